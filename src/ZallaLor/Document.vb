' Holds the printable layout for an activity: a list of card pages followed by call pages, the
' fonts, colours and line widths for each kind, and a PrintDocument set up from the application's
' saved printer settings. CreateDocumentPages builds the pages from the page area left after
' margins, then CardCaptions and CallCaptions fill their table cells with column headers and
' randomly picked questions or answers from the Activity's data columns. DrawPage renders the page
' at CurrentPage through the Activity's graphics for on-screen display. Print shows the print
' dialog and lets PrintPages draw one page per PrintPage event, walking the page list with two
' counters kept on the instance. PageSetup saves the chosen settings back to the application
' settings and asks the Activity to regenerate.
Option Explicit On
Option Strict On

Imports System.Collections.ObjectModel
Imports System.Drawing.Printing
Imports System.Globalization

Namespace ZallaLor
Public Class Document
    Implements IDisposable

    ''' <summary>
    ''' Index into Pages of the next page PrintPages will draw; Print sets it to 0 before printing
    ''' starts and PrintPages sets it back to 0 after the last page.
    ''' </summary>
    Dim _intPageNumber As Integer
    ''' <summary>
    ''' Countdown of pages still to print; Print sets it to Pages.Count and PrintPages lowers it
    ''' once per page, stopping the job when it reaches zero.
    ''' </summary>
    Dim _intPagesToPrint As Integer

    Public Property Activity() As Activity
        Get
            Return _activity
        End Get
        Set(ByVal value As Activity)
            _activity = value
        End Set
    End Property
    Private _activity As Activity

    Public ReadOnly Property Pages() As Collection(Of DocumentPage)
        Get
            Return _objPages
        End Get
    End Property
    ''' <summary>
    ''' Pages are stored in creation order, card pages first and call pages after them, and
    ''' CreateDocumentPages clears and refills this collection on each call.
    ''' </summary>
    Private _objPages As New Collection(Of DocumentPage)

    Public Property MyPrintDoc() As PrintDocument
        Get
            Return _myPrintDoc
        End Get
        Set(ByVal value As PrintDocument)
            _myPrintDoc = value
        End Set
    End Property
    ''' <summary>
    ''' Each Document owns its own PrintDocument, which Dispose releases; the constructor, PageSetup
    ''' and Print all configure this same object.
    ''' </summary>
    Private _myPrintDoc As New PrintDocument

    ''' <summary>
    ''' Setting the font also updates every page already marked "cardpage", so a style change
    ''' reaches existing pages without rebuilding them; pages created later get the stored value
    ''' through CreateDocumentPages.
    ''' </summary>
    Public Property CardPageFont() As Font
        Get
            Return _objCardPageFont
        End Get
        Set(ByVal value As Font)
            _objCardPageFont = value
            'Update CardPage Font
            For Each objDocumentPage As DocumentPage In Pages
                If objDocumentPage.PageType = "cardpage" Then
                    objDocumentPage.Font = _objCardPageFont
                End If
            Next
        End Set
    End Property
    Private _objCardPageFont As Font
    ''' <summary>
    ''' Works like CardPageFont but applies only to pages marked "callpage".
    ''' </summary>
    Public Property CallPageFont() As Font
        Get
            Return _objCallPageFont
        End Get
        Set(ByVal value As Font)
            _objCallPageFont = value
            'Update CallPage Font
            For Each objDocumentPage As DocumentPage In Pages
                If objDocumentPage.PageType = "callpage" Then
                    objDocumentPage.Font = _objCallPageFont
                End If
            Next
        End Set
    End Property
    Private _objCallPageFont As Font
    ''' <summary>
    ''' This and the other colour and line-width setters below follow one rule: store the value,
    ''' then copy it onto every existing page of the matching type, leaving the other page type
    ''' untouched.
    ''' </summary>
    Public Property CardPageFontColor() As Color
        Get
            Return _strCardPageFontColor
        End Get
        Set(ByVal value As Color)
            _strCardPageFontColor = value
            'Update CardPage FontColor
            For Each objDocumentPage As DocumentPage In Pages
                If objDocumentPage.PageType = "cardpage" Then
                    objDocumentPage.FontColor = value
                End If
            Next
        End Set
    End Property
    Private _strCardPageFontColor As Color = Color.Black
    Public Property CardPageLineColor() As Color
        Get
            Return _strCardPageLineColor
        End Get
        Set(ByVal value As Color)
            _strCardPageLineColor = value
            'Update CardPage LineColor
            For Each objDocumentPage As DocumentPage In Pages
                If objDocumentPage.PageType = "cardpage" Then
                    objDocumentPage.LineColor = value
                End If
            Next
        End Set
    End Property
    Private _strCardPageLineColor As Color = Color.Black
    Public Property CardPageLineWidth() As Single
        Get
            Return _sngCardPageLineWidth
        End Get
        Set(ByVal value As Single)
            _sngCardPageLineWidth = value
            'Update CardPage LineWidth
            For Each objDocumentPage As DocumentPage In Pages
                If objDocumentPage.PageType = "cardpage" Then
                    objDocumentPage.LineWidth = value
                End If
            Next
        End Set
    End Property
    Private _sngCardPageLineWidth As Single = 1
    Public Property CallPageFontColor() As Color
        Get
            Return _strCallPageFontColor
        End Get
        Set(ByVal value As Color)
            _strCallPageFontColor = value
            'Update CallPage FontColor
            For Each objDocumentPage As DocumentPage In Pages
                If objDocumentPage.PageType = "callpage" Then
                    objDocumentPage.FontColor = value
                End If
            Next
        End Set
    End Property
    Private _strCallPageFontColor As Color = Color.Black
    Public Property CallPageLineColor() As Color
        Get
            Return _strCallPageLineColor
        End Get
        Set(ByVal value As Color)
            _strCallPageLineColor = value
            'Update CallPage LineColor
            For Each objDocumentPage As DocumentPage In Pages
                If objDocumentPage.PageType = "callpage" Then
                    objDocumentPage.LineColor = value
                End If
            Next
        End Set
    End Property
    Private _strCallPageLineColor As Color = Color.Black
    Public Property CallPageLineWidth() As Single
        Get
            Return _sngCallPageLineWidth
        End Get
        Set(ByVal value As Single)
            _sngCallPageLineWidth = value
            'Update CallPage LineWidth
            For Each objDocumentPage As DocumentPage In Pages
                If objDocumentPage.PageType = "callpage" Then
                    objDocumentPage.LineWidth = value
                End If
            Next
        End Set
    End Property
    Private _sngCallPageLineWidth As Single = 1
    ''' <summary>
    ''' Unlike the style properties, zoom is not split by page type: every page's Scale is set to
    ''' the new value.
    ''' </summary>
    Public Property Zoom() As Single
        Get
            Return _sngZoom
        End Get
        Set(ByVal value As Single)
            _sngZoom = value
            'Update Page with zoom
            For Each objDocumentPage As DocumentPage In Pages
                objDocumentPage.Scale = value
            Next
        End Set
    End Property
    ''' <summary>
    ''' Pages start at half scale until Zoom is set.
    ''' </summary>
    Private _sngZoom As Single = 0.5

    ''' <summary>
    ''' CurrentPage is an index into Pages and is used directly by DrawPage, so it must lie between
    ''' 0 and Pages.Count - 1 before drawing.
    ''' </summary>
    Public Property CurrentPage() As Integer
        Get
            Return _intCurrentPage
        End Get
        Set(ByVal value As Integer)
            _intCurrentPage = value
        End Set
    End Property
    Private _intCurrentPage As Integer
    ''' <summary>
    ''' Setting the type also moves CurrentPage to the first page of that type.
    ''' </summary>
    Public Property CurrentPageType() As String
        Get
            Return _strCurrentPageType
        End Get
        Set(ByVal value As String)
            _strCurrentPageType = value
            ' "cardpage" goes straight to index 0 because CreateDocumentPages always adds card
            ' pages first. "callpage" takes the Index of the first call page found. If no call
            ' page exists, or any other string is given, only the stored type changes and
            ' CurrentPage keeps its value.
            Select Case _strCurrentPageType
                Case "cardpage"
                    CurrentPage = 0
                Case "callpage"
                    For Each objDocPage As DocumentPage In Pages
                        If objDocPage.PageType = "callpage" Then
                            CurrentPage = objDocPage.Index
                            Exit Property
                        End If
                    Next
            End Select
        End Set
    End Property
    Private _strCurrentPageType As String = "cardpage"
    Public Property FreeCell() As Boolean
        Get
            Return _blnFreeCell
        End Get
        Set(ByVal value As Boolean)
            _blnFreeCell = value
        End Set
    End Property
    ''' <summary>
    ''' When True, CardCaptions puts FreeCellText in the middle cell of the third column instead of
    ''' an item.
    ''' </summary>
    Private _blnFreeCell As Boolean = True


    Public Property FreeCellText() As String
        Get
            Return _freeCellText
        End Get
        Set(ByVal value As String)
            _freeCellText = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to the localized text from the application resources.
    ''' </summary>
    Private _freeCellText As String = My.Resources.stringFreeCell

    Public Property ShowAnswersOnCards() As Boolean
        Get
            Return _blnShowAnswersOnCards
        End Get
        Set(ByVal value As Boolean)
            _blnShowAnswersOnCards = value
        End Set
    End Property
    ''' <summary>
    ''' This flag switches both generators: on cards it picks Answer over Question, and on call
    ''' sheets it decides which of the two is shown first and which goes in brackets.
    ''' </summary>
    Private _blnShowAnswersOnCards As Boolean = True
    Public Property HeaderText() As String
        Get
            Return _strHeaderText
        End Get
        Set(ByVal value As String)
            _strHeaderText = value
        End Set
    End Property
    Private _strHeaderText As String = ""
    ''' <summary>
    ''' Width and height are in the page-settings units of the PrintDocument, taken from the page
    ''' bounds, and still include the margins; CreateDocumentPages subtracts the margins to get the
    ''' area it lays pages out in.
    ''' </summary>
    Public Property PageWidth() As Integer
        Get
            Return _intPageWidth
        End Get
        Set(ByVal value As Integer)
            _intPageWidth = value
        End Set
    End Property
    Private _intPageWidth As Integer
    Public Property PageHeight() As Integer
        Get
            Return _intPageHeight
        End Get
        Set(ByVal value As Integer)
            _intPageHeight = value
        End Set
    End Property
    Private _intPageHeight As Integer

    ''' <summary>
    ''' Builds the print setup from the saved application settings in a fixed order: printer first,
    ''' then paper, orientation and margins. The page size is read last because the bounds depend on
    ''' all of these.
    ''' </summary>
    Sub New(ByVal activity As Activity)
        Me.Activity = activity

        'Code to handle printing on custom paper sizes
        Try
            ' Any exception from the paper-size adjustment is ignored, so the document can still
            ' be built when it fails.
            PrintAdjust.FixPrinterSettings(MyPrintDoc.PrinterSettings)
        Catch ex As Exception
            'do nothing
        End Try


        'Default the printer controller to prevent the print dialog from displaying
        MyPrintDoc.PrintController = New Drawing.Printing.StandardPrintController()


        ' The saved printer name is tried first. If the PrinterSettings say that printer is not
        ' valid, the previous printer name is put back, so the document always points at the
        ' printer it started with or the saved one.
        If Utilities.PrinterInstalled() Then
            Dim strOldPrinter As String = MyPrintDoc.PrinterSettings.PrinterName
            'Set the printername with the printername in Options
            MyPrintDoc.PrinterSettings.PrinterName = My.Forms.Workspace.AppSettings.PrinterSettings.PrinterName
            If MyPrintDoc.PrinterSettings.IsValid = False Then
                MyPrintDoc.PrinterSettings.PrinterName = strOldPrinter
            End If
        End If

        'Set the papersize
        If Utilities.PrinterInstalled() Then
            ' Paper sizes are matched by name against the saved setting. With no match the default
            ' paper size stays, and if several sizes share the name the last one found is kept.
            For Each objPaperSize As PaperSize In MyPrintDoc.PrinterSettings.PaperSizes
                If objPaperSize.PaperName = My.Forms.Workspace.AppSettings.PrinterSettings.PaperName Then
                    MyPrintDoc.DefaultPageSettings.PaperSize = objPaperSize
                End If
            Next
        End If


        'Set Portrait/Landscape printing orientation
        MyPrintDoc.DefaultPageSettings.Landscape = My.Forms.Workspace.AppSettings.PrinterSettings.Landscape


        'Set the Margins, The default values are _intPageWidth=850 and _intPageHeight=1100
        MyPrintDoc.DefaultPageSettings.Margins.Left = My.Forms.Workspace.AppSettings.PrinterSettings.Margins.Left
        MyPrintDoc.DefaultPageSettings.Margins.Top = My.Forms.Workspace.AppSettings.PrinterSettings.Margins.Top
        MyPrintDoc.DefaultPageSettings.Margins.Right = My.Forms.Workspace.AppSettings.PrinterSettings.Margins.Right
        MyPrintDoc.DefaultPageSettings.Margins.Bottom = My.Forms.Workspace.AppSettings.PrinterSettings.Margins.Bottom


        'Set printer document name
        MyPrintDoc.DocumentName = Me.Activity.ActivityName

        ' Bounds reflect the paper size and orientation set above. Without an installed printer,
        ' fixed fallback values are used so layout can still run.
        If Utilities.PrinterInstalled() Then
            PageWidth = MyPrintDoc.DefaultPageSettings.Bounds.Width
            PageHeight = MyPrintDoc.DefaultPageSettings.Bounds.Height
        Else
            PageWidth = 850
            PageHeight = 1100
        End If

        'CardPageFont Font
        Try
            ' The fonts are assigned through the properties, so any pages that already exist would
            ' get them too; at this point Pages is still empty.
            CardPageFont = New Font("Arial", CSng(20))
        Catch ex As Exception
            'do nothing
        End Try
        CardPageFont = New Font("Arial", CSng(20))

        'CallPageFont Font
        Try
            CallPageFont = New Font("Arial", CSng(14))
        Catch ex As Exception
            'do nothing
        End Try
        CallPageFont = New Font("Arial", CSng(14))
    End Sub
    ''' <summary>
    ''' Rebuilds Pages from scratch. The first cardPages pages are card pages laid out as pageRows
    ''' by pageCols tables, and the callPages pages after them are call pages with one table each.
    ''' Every page is built with the current style, zoom and header values, and all pages share the
    ''' same top-left position and size.
    ''' </summary>
    Public Sub CreateDocumentPages(ByVal cardPages As Integer, ByVal callPages As Integer, ByVal pageRows As Integer, ByVal pageCols As Integer, ByVal dataColumnItems As Integer, ByVal headerText As String)
        Dim i As Integer
        Dim intPageHeight As Integer
        Dim intPageWidth As Integer
        Dim intPageNumber As Integer
        Dim objPS As PageSettings = MyPrintDoc.DefaultPageSettings
        ' The page origin is placed at the margins. PrintPages later subtracts these margins again
        ' because printing uses OriginAtMargins.
        Dim pageTop As Integer = objPS.Margins.Top
        Dim pageLeft As Integer = objPS.Margins.Left

        If Utilities.PrinterInstalled() = False Then
            intPageHeight = 950
            intPageWidth = 750
        Else
            ' The usable area is the page bounds minus the margins; for example, width 850 with
            ' left and right margins of 100 each gives 650.
            intPageHeight = PageHeight - objPS.Margins.Top - objPS.Margins.Bottom
            intPageWidth = PageWidth - objPS.Margins.Left - objPS.Margins.Right
        End If

        'release the page settings
        objPS = Nothing

        ' Any previous pages are dropped, so calling this twice does not add to the old set.
        Pages.Clear()

        For i = 0 To cardPages - 1
            Dim myCardDocumentPage As New DocumentPage(intPageNumber, "cardpage", dataColumnItems, pageTop, pageLeft, intPageHeight, intPageWidth, pageRows, pageCols, CardPageFont, CardPageFontColor, CardPageLineColor, CardPageLineWidth, Zoom, headerText)
            Pages.Add(myCardDocumentPage)
            ' Page numbers run on across both loops. With 3 card pages and 2 call pages, the cards
            ' get 0 to 2 and the call pages get 3 and 4, which is what CurrentPageType relies on.
            intPageNumber += 1
        Next
        'Call sheets are filled with one document page, one table, and one cell
        pageRows = 1
        pageCols = 1

        For i = 0 To callPages - 1
            Dim myCallDocumentPage As New DocumentPage(intPageNumber, "callpage", dataColumnItems, pageTop, pageLeft, intPageHeight, intPageWidth, pageRows, pageCols, CallPageFont, CallPageFontColor, CallPageLineColor, CallPageLineWidth, Zoom, headerText)
            Pages.Add(myCallDocumentPage)
            intPageNumber += 1
        Next

        ' The view is reset to the first page, which is a card page whenever cardPages is greater
        ' than 0.
        CurrentPage = 0
    End Sub

    'Write the BINGO captions to the cards
    Public Sub CardCaptions(ByVal dataColumnItems As Integer)
        Dim r As Integer
        Dim i As Integer
        ' In Visual Basic the bound is the upper index, so the array holds dataColumnItems + 1
        ' slots; the card loops read only slots 0 to 4.
        Dim answer(dataColumnItems) As Integer
        Dim dataColumns As Collection(Of CDataColumn)
        Dim myActivityColumns As Collection(Of CDataColumn)
        Dim objTable As Table
        Dim myRandomGen As New RandomGenerator


        ' DataColumns supplies the header captions, while SubDataColumns supplies the items placed
        ' in the body cells.
        dataColumns = Activity.DataColumns
        myActivityColumns = Activity.SubDataColumns

        For Each myDocumentPage As DocumentPage In Pages
            If myDocumentPage.PageType = "cardpage" Then
                For Each objTable In myDocumentPage.Tables
                    With objTable
                        For i = 0 To 4
                            .Cells.Item(i).Text = dataColumns.Item(i).ColumnHeader
                        Next i
                        'BINGO card answers
                        If ShowAnswersOnCards Then
                            ' The indices RandomNumbers writes into answer are used directly as
                            ' DataItems positions, so each one must be inside that column's item
                            ' list.
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            ' Stepping by 5 from 5 visits one column top to bottom: 5, 10, 15, 20,
                            ' 25 for the first column, with r running from 0 to 4 alongside it.
                            For i = 5 To 25 Step 5
                                .Cells.Item(i).Text = myActivityColumns.Item(0).DataItems.Item(answer(r)).Answer
                                r += 1
                            Next i
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 6 To 26 Step 5
                                .Cells.Item(i).Text = myActivityColumns.Item(1).DataItems.Item(answer(r)).Answer
                                r += 1
                            Next i
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 7 To 27 Step 5
                                ' Cell 17 is the third of cells 7, 12, 17, 22, 27, so it is the
                                ' centre of the card. When FreeCell is on, r is not advanced
                                ' there, so the column uses answer(0) to answer(3) and the rest of
                                ' the column keeps its order.
                                If FreeCell And i = 17 Then
                                    .Cells.Item(i).Text = FreeCellText
                                Else
                                    .Cells.Item(i).Text = myActivityColumns.Item(2).DataItems.Item(answer(r)).Answer
                                    r += 1
                                End If
                            Next i
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 8 To 28 Step 5
                                .Cells.Item(i).Text = myActivityColumns.Item(3).DataItems.Item(answer(r)).Answer
                                r += 1
                            Next i
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 9 To 29 Step 5
                                .Cells.Item(i).Text = myActivityColumns.Item(4).DataItems.Item(answer(r)).Answer
                                r += 1
                            Next i
                        Else
                            'BINGO card questions
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 5 To 25 Step 5
                                .Cells.Item(i).Text = myActivityColumns.Item(0).DataItems.Item(answer(r)).Question
                                r += 1
                            Next i
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 6 To 26 Step 5
                                .Cells.Item(i).Text = myActivityColumns.Item(1).DataItems.Item(answer(r)).Question
                                r += 1
                            Next i
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 7 To 27 Step 5
                                If FreeCell And i = 17 Then
                                    .Cells.Item(i).Text = FreeCellText
                                Else
                                    .Cells.Item(i).Text = myActivityColumns.Item(2).DataItems.Item(answer(r)).Question
                                    r += 1
                                End If
                            Next i
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 8 To 28 Step 5
                                .Cells.Item(i).Text = myActivityColumns.Item(3).DataItems.Item(answer(r)).Question
                                r += 1
                            Next i
                            myRandomGen.RandomNumbers(answer)
                            r = 0
                            For i = 9 To 29 Step 5
                                .Cells.Item(i).Text = myActivityColumns.Item(4).DataItems.Item(answer(r)).Question
                                r += 1
                            Next i
                        End If
                    End With
                Next
            End If
        Next
    End Sub
    'Write the BINGO captions to the call sheets
    Public Sub CallCaptions(ByVal dataColumnItems As Integer, ByVal totalDataColumnItems As Integer)
        'dataColumnItems = Number of question/answers placed on each page
        'totalDataColumnItems = Total number of questions/answers eligable for printing
        Dim i As Integer
        Dim r As Integer
        ' With totalDataColumnItems = 75 each column reads answer(0) to answer(14), so
        ' dataColumnItems must be at least 14 for r to stay inside the array.
        Dim answer(dataColumnItems) As Integer

        Dim myCellText As String = ""
        Dim Question As String = ""
        Dim strAnswer As String = ""

        Dim myActivityColumns As Collection(Of CDataColumn)
        Dim dataColumns As Collection(Of CDataColumn)
        Dim myTable As Table
        Dim myRandomGen As New RandomGenerator

        myActivityColumns = Activity.SubDataColumns
        dataColumns = Activity.DataColumns

        For Each myDocumentPage As DocumentPage In Pages
            If myDocumentPage.PageType = "callpage" Then
                myTable = myDocumentPage.Tables(0)
                With myTable
                    For i = 0 To 4
                        .Cells.Item(i).Text = dataColumns.Item(i).ColumnHeader
                    Next i
                    'BINGO call sheet
                    If ShowAnswersOnCards Then
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        ' For i = 5 To 75 Step 5 gives 15 iterations, matching the 15 random
                        ' indices read through r.
                        For i = 5 To totalDataColumnItems Step 5
                            Question = myActivityColumns.Item(0).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(0).DataItems.Item(answer(r)).Answer
                            ' In answers mode the call text is shown as "question (answer)"; the
                            ' other branch reverses this to "answer (question)".
                            myCellText = Question + " (" & strAnswer & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        For i = 6 To totalDataColumnItems + 1 Step 5
                            Question = myActivityColumns.Item(1).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(1).DataItems.Item(answer(r)).Answer
                            myCellText = Question + " (" & strAnswer & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        For i = 7 To totalDataColumnItems + 2 Step 5
                            Question = myActivityColumns.Item(2).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(2).DataItems.Item(answer(r)).Answer
                            myCellText = Question + " (" & strAnswer & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        For i = 8 To totalDataColumnItems + 3 Step 5
                            Question = myActivityColumns.Item(3).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(3).DataItems.Item(answer(r)).Answer
                            myCellText = Question + " (" & strAnswer & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        For i = 9 To totalDataColumnItems + 4 Step 5
                            Question = myActivityColumns.Item(4).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(4).DataItems.Item(answer(r)).Answer
                            myCellText = Question + " (" & strAnswer & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                    Else
                        'BINGO call sheet
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        ' Same walk as the branch above, with only the order of question and
                        ' answer swapped in the cell text.
                        For i = 5 To totalDataColumnItems Step 5
                            Question = myActivityColumns.Item(0).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(0).DataItems.Item(answer(r)).Answer
                            myCellText = strAnswer + " (" & Question & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        For i = 6 To totalDataColumnItems + 1 Step 5
                            Question = myActivityColumns.Item(1).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(1).DataItems.Item(answer(r)).Answer
                            myCellText = strAnswer + " (" & Question & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        For i = 7 To totalDataColumnItems + 2 Step 5
                            Question = myActivityColumns.Item(2).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(2).DataItems.Item(answer(r)).Answer
                            myCellText = strAnswer + " (" & Question & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        For i = 8 To totalDataColumnItems + 3 Step 5
                            Question = myActivityColumns.Item(3).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(3).DataItems.Item(answer(r)).Answer
                            myCellText = strAnswer + " (" & Question & ")"
                            .Cells.Item(i).Text = myCellText

                            r += 1
                        Next i
                        myRandomGen.RandomNumbers(answer)
                        r = 0
                        For i = 9 To totalDataColumnItems + 4 Step 5
                            Question = myActivityColumns.Item(4).DataItems.Item(answer(r)).Question
                            strAnswer = myActivityColumns.Item(4).DataItems.Item(answer(r)).Answer
                            myCellText = strAnswer + " (" & Question & ")"
                            .Cells.Item(i).Text = myCellText
                            r += 1
                        Next i
                    End If
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Shows the page setup dialog on MyPrintDoc, then copies the printer, paper, orientation and
    ''' margins into the saved application settings. It refreshes PageWidth and PageHeight before
    ''' calling Activity.Generate, so anything Generate lays out sees the new size. Choosing a
    ''' custom paper kind ends the method before anything is saved.
    ''' </summary>
    Public Sub PageSetup()
        'Code to handle printing on custom paper sizes
        Try
            PrintAdjust.FixPrinterSettings(MyPrintDoc.PrinterSettings, MyPrintDoc.DefaultPageSettings)
        Catch ex As Exception
            'do nothing
        End Try

        Dim mDlg As New PageSetupDialog

        ' Binding the document makes the dialog edit MyPrintDoc's default page settings, which is
        ' why the values saved below are read from MyPrintDoc.DefaultPageSettings.
        mDlg.Document = MyPrintDoc
        ' For metric regions, margins are multiplied by 2.54 before the dialog opens; for example,
        ' a margin of 100 becomes 254.
        If RegionInfo.CurrentRegion.IsMetric = True Then
            mDlg.PageSettings.Margins.Top = CInt(mDlg.PageSettings.Margins.Top * 2.54)
            mDlg.PageSettings.Margins.Bottom = CInt(mDlg.PageSettings.Margins.Bottom * 2.54)
            mDlg.PageSettings.Margins.Left = CInt(mDlg.PageSettings.Margins.Left * 2.54)
            mDlg.PageSettings.Margins.Right = CInt(mDlg.PageSettings.Margins.Right * 2.54)
        End If

        ' The condition reads as "dialog not OK and region is metric". On cancel the scaling is
        ' undone, so 254 goes back to 100 after rounding by CInt.
        If mDlg.ShowDialog = Windows.Forms.DialogResult.OK = False And RegionInfo.CurrentRegion.IsMetric = True Then
            mDlg.PageSettings.Margins.Top = CInt(mDlg.PageSettings.Margins.Top / 2.54)
            mDlg.PageSettings.Margins.Bottom = CInt(mDlg.PageSettings.Margins.Bottom / 2.54)
            mDlg.PageSettings.Margins.Left = CInt(mDlg.PageSettings.Margins.Left / 2.54)
            mDlg.PageSettings.Margins.Right = CInt(mDlg.PageSettings.Margins.Right / 2.54)
        End If

        'Make sure we can support the paper size
        If mDlg.PageSettings.PaperSize.Kind = PaperKind.Custom Then
            MessageBox.Show(My.Resources.stringSelectedPaperSizeNotSupported, My.Resources.stringPageSetup, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Utilities.GetMessageBoxOptions)
            Exit Sub
        End If

        'Set the printername with the printername in Options
        My.Forms.Workspace.AppSettings.PrinterSettings.PrinterName = MyPrintDoc.DefaultPageSettings.PrinterSettings.PrinterName
        My.Forms.Workspace.AppSettings.PrinterSettings.PaperName = MyPrintDoc.DefaultPageSettings.PaperSize.PaperName

        'Set the orientation
        My.Forms.Workspace.AppSettings.PrinterSettings.Landscape = MyPrintDoc.DefaultPageSettings.Landscape

        'Set the margins
        My.Forms.Workspace.AppSettings.PrinterSettings.Margins.Top = MyPrintDoc.DefaultPageSettings.Margins.Top
        My.Forms.Workspace.AppSettings.PrinterSettings.Margins.Bottom = MyPrintDoc.DefaultPageSettings.Margins.Bottom
        My.Forms.Workspace.AppSettings.PrinterSettings.Margins.Left = MyPrintDoc.DefaultPageSettings.Margins.Left
        My.Forms.Workspace.AppSettings.PrinterSettings.Margins.Right = MyPrintDoc.DefaultPageSettings.Margins.Right

        ' Bounds now reflect the new paper and orientation. They still include the margins, which
        ' CreateDocumentPages subtracts.
        PageWidth = MyPrintDoc.DefaultPageSettings.Bounds.Width
        PageHeight = MyPrintDoc.DefaultPageSettings.Bounds.Height

        'Regenerate the activity
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Me.Activity.Generate()
        Windows.Forms.Cursor.Current = Cursors.Default

        mDlg.Dispose()
    End Sub
    ''' <summary>
    ''' Renders only the page at CurrentPage, choosing the call-page or card-page routine by its
    ''' PageType; pages of any other type draw nothing.
    ''' </summary>
    Public Sub DrawPage()
        'Draw the current page
        Select Case Pages.Item(CurrentPage).PageType
            Case Is = "cardpage"
                MyGraphics.DrawCardPage(Activity.MyGraphics, Pages.Item(CurrentPage))
            Case Is = "callpage"
                MyGraphics.DrawCallPage(Activity.MyGraphics, Pages.Item(CurrentPage))
        End Select
    End Sub
    Public Sub Print()
        Dim objPrintdialog As New PrintDialog
        Dim dlgResult As DialogResult
        Dim strPrintDocumentName As String

        'Code to handle printing on custom paper sizes
        Try
            PrintAdjust.FixPrinterSettings(MyPrintDoc.PrinterSettings)
        Catch ex As Exception
            'do nothing
        End Try

        ' The printer name is saved before the dialog opens, so a change of printer in the dialog
        ' can be noticed afterwards.
        strPrintDocumentName = MyPrintDoc.PrinterSettings.PrinterName

        objPrintdialog.AllowPrintToFile = False
        objPrintdialog.AllowSelection = False
        objPrintdialog.AllowSomePages = False
        objPrintdialog.UseEXDialog = False
        objPrintdialog.Document = MyPrintDoc
        dlgResult = objPrintdialog.ShowDialog

        ' Nothing prints unless the dialog returns OK.
        If dlgResult = Windows.Forms.DialogResult.OK Then  ' IF PRINTDIALOG

            'Test to see if the document was set to a different printer, if so then give a warning and offer a chance
            'to cancel the print operation so that the printer preferences settings can be used to set the printer setting to the layout printer.
            If MyPrintDoc.PrinterSettings.PrinterName <> strPrintDocumentName Then
                Dim dResult As DialogResult = MessageBox.Show(My.Resources.stringSelectedPrinterNotPrinterLayoutBasedOn, My.Resources.stringPrinterSelection, MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, Utilities.GetMessageBoxOptions)
                If dResult = Windows.Forms.DialogResult.No Then Exit Sub
            End If

            ' The handler is attached only for this print job and removed in Finally. This keeps
            ' repeated prints from stacking handlers, which would otherwise draw pages more than
            ' once per event.
            AddHandler MyPrintDoc.PrintPage, AddressOf PrintPages
            ' Both counters are reset here because PrintPages reads them on each PrintPage event
            ' during MyPrintDoc.Print.
            _intPageNumber = 0
            _intPagesToPrint = Me.Pages.Count

            ' With OriginAtMargins, drawing coordinates start at the top-left margin. That is why
            ' PrintPages subtracts the margins from layout positions, which CreateDocumentPages
            ' made relative to the page edge.
            MyPrintDoc.OriginAtMargins = True

            Try
                MyPrintDoc.Print()
            Finally
                RemoveHandler MyPrintDoc.PrintPage, AddressOf PrintPages
            End Try
        End If ' IF PRINTDIALOG

        objPrintdialog.Dispose()
    End Sub
    ''' <summary>
    ''' Handles one PrintPage event by drawing Pages(_intPageNumber): the header text, each table's
    ''' outline, an optional banner, the grid lines, and the text of every cell. At the end it
    ''' advances the counters and sets HasMorePages. Card pages can hold several tables and are
    ''' numbered when there is more than one, while call pages draw only their first table.
    ''' </summary>
    Private Sub PrintPages(ByVal obj As Object, ByVal e As Printing.PrintPageEventArgs)
        Dim i As Integer
        Dim r As Integer
        Dim pencil As SolidBrush
        Dim objCell As Cell
        Dim objFont As Font
        Dim objText As String
        Dim objStringFormat As StringFormat

        Dim objFont1 As Font
        Dim re As RectangleF
        Dim x1 As Integer
        Dim y1 As Integer
        Dim w1 As Integer
        Dim h1 As Integer
        Dim objCellFont As Font = Nothing

        ' Display units on a printer are hundredths of an inch, the same units as the margins and
        ' page bounds used by the layout.
        e.Graphics.PageUnit = GraphicsUnit.Display

        'Use actual margins
        Dim intLeft As Integer = e.PageSettings.Margins.Left
        Dim intTop As Integer = e.PageSettings.Margins.Top

        ' The header format centres text both ways and is used for cells, banners and table
        ' numbers. objStringFormat centres horizontally but aligns to the top, and is used for the
        ' page header text.
        Dim objHdrStringFormat As New StringFormat

        objHdrStringFormat.Alignment = StringAlignment.Center
        objHdrStringFormat.LineAlignment = StringAlignment.Center

        objStringFormat = New StringFormat

        objStringFormat.Alignment = StringAlignment.Center
        objStringFormat.LineAlignment = StringAlignment.Near

        With Pages.Item(_intPageNumber)
            If .PageType = "cardpage" Then
                ' The cell font is built twice. An exception from the first attempt is ignored,
                ' while one from the second goes to ExceptionHandler, and the font from the first
                ' attempt is disposed once the second one exists.
                Try
                    objCellFont = New Font(Me.CardPageFont.Name, Me.CardPageFont.Size, Me.CardPageFont.Style)
                Catch ex As Exception
                    'do nothing
                End Try
                Try
                    Dim objFirstFont As Font = objCellFont
                    objCellFont = New Font(Me.CardPageFont.Name, Me.CardPageFont.Size, Me.CardPageFont.Style)
                    If objFirstFont IsNot Nothing Then objFirstFont.Dispose()
                Catch Second_Try_Ex As Exception
                    ExceptionHandler.HandleException(Second_Try_Ex)
                End Try

                Dim pen As New Pen(CardPageLineColor, CardPageLineWidth)
                pencil = New SolidBrush(CardPageFontColor)

                objText = .Header.Text

                ' Every layout position has the margin subtracted to match the margin-based
                ' origin; for example, a header at Left 100 with a 100 left margin is drawn at x =
                ' 0.
                x1 = .Header.Left - intLeft
                y1 = .Header.Top - intTop
                w1 = .Header.Width
                h1 = .Header.Height

                re = New RectangleF(CInt(x1), CInt(y1), CInt(w1), CInt(h1))
                ' The page header always uses size 16 in the page's own font name and style,
                ' whatever the card font size is.
                Dim sizeF As Single = 16
                objFont1 = New Font(.Font.Name, sizeF, .Font.Style)

                e.Graphics.DrawString(objText, objFont1, pencil, re, objStringFormat)

                For Each objTable As Table In .Tables

                    'Draw Outline
                    e.Graphics.DrawRectangle(pen, objTable.Left - intLeft, objTable.Top - intTop, objTable.Width, objTable.Height)

                    ' When the global banner flag is set, a fixed grey caption is centred over
                    ' each table, after the outline and before the grid and cell text.
                    If GlobalVariables.MyGlobalVariables.PrintWithBanner Then
                        Dim watermarkBrush As New SolidBrush(Color.DimGray)
                        Dim watermarkSize As Single = 32

                        Dim watermarkFont As New Font(.Font.Name, watermarkSize, .Font.Style)

                        objText = "UNLICENSED EVALUATION"

                        x1 = objTable.Left - intLeft
                        y1 = objTable.Top - intTop
                        w1 = objTable.Width
                        h1 = objTable.Height

                        re = New RectangleF(CInt(x1), CInt(y1), CInt(w1), CInt(h1))

                        e.Graphics.DrawString(objText, watermarkFont, watermarkBrush, re, objHdrStringFormat)
                    End If

                    ' The names are reused here. x1 and y1 are the table's left and right x, and
                    ' h1 and w1 both hold the row's top y, so DrawLine(x1, h1, y1, w1) draws one
                    ' horizontal line across the table. Starting at r = 1 skips row 0, whose top
                    ' edge the outline already draws.
                    For r = 1 To objTable.Rows.Count - 1
                        x1 = CInt(objTable.Left - intLeft)
                        y1 = CInt(objTable.Left + objTable.Width - intLeft)
                        h1 = CInt(objTable.Rows.Item(r).Top - intTop)
                        w1 = CInt(objTable.Rows.Item(r).Top - intTop)

                        'Horizontals
                        e.Graphics.DrawLine(pen, x1, h1, y1, w1)
                    Next
                    ' Vertical lines start at the top of row 1 and run to the table bottom, so the
                    ' header row has no inner dividers. Starting at r = 1 skips column 0, whose
                    ' left edge is the outline.
                    For r = 1 To objTable.Cols.Count - 1
                        x1 = CInt(objTable.Cols.Item(r).Left - intLeft)
                        y1 = CInt(objTable.Cols.Item(r).Left - intLeft)
                        h1 = CInt(objTable.Rows.Item(1).Top - intTop)
                        w1 = CInt(objTable.Top + objTable.Height - intTop)

                        'Verticals
                        e.Graphics.DrawLine(pen, x1, h1, y1, w1)
                    Next

                    ' Table numbers are drawn only when the page holds more than one table, as the
                    ' 1-based Index in a square at the table's top-left corner.
                    If .Tables.Count > 1 Then
                        objCell = objTable.Cells.Item(0)
                        x1 = objTable.Left - intLeft
                        h1 = objTable.Top - intTop

                        ' The square's side is 35% of the first cell's smaller dimension; for a
                        ' 100 by 80 cell that is CInt(28) = 28, and the number's font size is 28 *
                        ' 0.6 = 16.8.
                        If objCell.Width <= objCell.Height Then
                            y1 = CInt(objCell.Width * 0.35)
                            w1 = CInt(objCell.Width * 0.35)
                        Else
                            y1 = CInt(objCell.Height * 0.35)
                            w1 = CInt(objCell.Height * 0.35)
                        End If

                        objText = CStr(objTable.Index + 1)

                        re = New RectangleF(CInt(x1), CInt(h1), CInt(y1), CInt(w1))

                        Dim sizeTable As Double = y1 * 0.6

                        Dim objTableFont As New Font(Me.CardPageFont.Name, CSng(sizeTable), Me.CardPageFont.Style)

                        e.Graphics.DrawString(objText, objTableFont, pencil, re, objHdrStringFormat)
                        objTableFont.Dispose()
                    End If

                    ' Each cell's text is centred in its own rectangle using the shared cell font
                    ' built above.
                    For Each objCell In objTable.Cells

                        objText = objCell.Text

                        x1 = objCell.Left - intLeft
                        h1 = objCell.Top - intTop
                        y1 = objCell.Width
                        w1 = objCell.Height
                        re = New RectangleF(CInt(x1), CInt(h1), CInt(y1), CInt(w1))
                        e.Graphics.DrawString(objText, objCellFont, pencil, re, objHdrStringFormat)

                    Next
                Next
                ' The cell and header fonts, brush and pen are created once per page and disposed
                ' once every table on the page has been drawn.
                If objCellFont IsNot Nothing Then objCellFont.Dispose()
                objFont1.Dispose()
                pencil.Dispose()
                pen.Dispose()
            Else

                ' Same double font build as the card branch, using the call-page font.
                Try
                    objCellFont = New Font(Me.CallPageFont.Name, Me.CallPageFont.Size, Me.CallPageFont.Style)
                Catch ex As Exception
                    'do nothing
                End Try
                Try
                    Dim objFirstFont As Font = objCellFont
                    objCellFont = New Font(Me.CallPageFont.Name, Me.CallPageFont.Size, Me.CallPageFont.Style)
                    If objFirstFont IsNot Nothing Then objFirstFont.Dispose()
                Catch Second_Try_Ex As Exception
                    ExceptionHandler.HandleException(Second_Try_Ex)
                End Try

                Dim pen As New Pen(CallPageLineColor, CallPageLineWidth)
                pencil = New SolidBrush(CallPageFontColor)

                objText = .Header.Text

                x1 = .Header.Left - intLeft
                y1 = .Header.Top - intTop
                w1 = .Header.Width
                h1 = .Header.Height

                re = New RectangleF(CInt(x1), CInt(y1), CInt(w1), CInt(h1))
                Dim sizeF As Single = 16
                objFont1 = New Font(.Font.Name, sizeF, .Font.Style)

                e.Graphics.DrawString(objText, objFont1, pencil, re, objStringFormat)

                ' Call pages are built with a single table, so only Tables(0) is drawn.
                r = 0 '1 Table per page

                With .Tables.Item(r)

                    'Draw Outline
                    e.Graphics.DrawRectangle(pen, .Left - intLeft, .Top - intTop, .Width, .Height)

                    If GlobalVariables.MyGlobalVariables.PrintWithBanner Then
                        Dim watermarkBrush As New SolidBrush(Color.DimGray)
                        ' The call-page banner uses size 48, larger than the 32 used on card
                        ' tables.
                        Dim watermarkSize As Single = 48

                        Dim watermarkFont As New Font(Pages.Item(_intPageNumber).Font.Name, watermarkSize, Pages.Item(_intPageNumber).Font.Style)

                        objText = "UNLICENSED EVALUATION"

                        x1 = .Left - intLeft
                        y1 = .Top - intTop
                        w1 = .Width
                        h1 = .Height

                        re = New RectangleF(CInt(x1), CInt(y1), CInt(w1), CInt(h1))

                        e.Graphics.DrawString(objText, watermarkFont, watermarkBrush, re, objHdrStringFormat)
                    End If

                    ' Same line layout as the card branch: x1 and y1 are the left and right x, and
                    ' h1 and w1 the row top, so each iteration draws one horizontal rule.
                    For r = 1 To .Rows.Count - 1
                        x1 = CInt(.Left - intLeft)
                        y1 = CInt(.Left + .Width - intLeft)
                        h1 = CInt(.Rows.Item(r).Top - intTop)
                        w1 = CInt(.Rows.Item(r).Top - intTop)

                        'Horizontals
                        e.Graphics.DrawLine(pen, x1, h1, y1, w1)
                    Next
                    ' Verticals again start at row 1, which leaves the header row of column titles
                    ' without dividers.
                    For r = 1 To .Cols.Count - 1
                        x1 = CInt(.Cols.Item(r).Left - intLeft)
                        y1 = CInt(.Cols.Item(r).Left - intLeft)
                        h1 = CInt(.Rows.Item(1).Top - intTop)
                        w1 = CInt(.Top + .Height - intTop)

                        'Verticals
                        e.Graphics.DrawLine(pen, x1, h1, y1, w1)
                    Next

                    For Each objCell In .Cells

                        objText = objCell.Text

                        x1 = objCell.Left - intLeft
                        h1 = objCell.Top - intTop
                        y1 = objCell.Width
                        w1 = objCell.Height
                        re = New RectangleF(CInt(x1), CInt(h1), CInt(y1), CInt(w1))
                        e.Graphics.DrawString(objText, objCellFont, pencil, re, objHdrStringFormat)

                    Next
                End With
                If objCellFont IsNot Nothing Then objCellFont.Dispose()
                objFont1.Dispose()
                pencil.Dispose()
                pen.Dispose()
            End If
        End With
        objStringFormat.Dispose()
        objHdrStringFormat.Dispose()

        'More pages?
        _intPageNumber += 1
        _intPagesToPrint -= 1
        If _intPagesToPrint > 0 Then
            e.HasMorePages = True
        Else
            _intPageNumber = 0
            e.HasMorePages = False
        End If
    End Sub

#Region "IDisposable Support"
    ''' <summary>
    ''' Set after the first call to Dispose(Boolean), so later calls release nothing.
    ''' </summary>
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                _myPrintDoc.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub


    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' No finalizer is declared in this class, but SuppressFinalize keeps the standard pattern
        ' in place for any subclass that adds one.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
End Namespace
