Imports System.Drawing.Printing
Imports System.Globalization
Imports Microsoft.VisualBasic.ControlChars
Imports ZallaLor.PrintAdjust

Namespace WelreNia
    ''' <summary>
    ''' Holds the pages of one bingo document and the PrintDocument they are printed with. The font,
    ''' colour, line width and zoom properties keep a document-wide value and also push each change
    ''' into the pages that already exist, so the change shows without a rebuild. Pages built later
    ''' by CreateDocumentPages take the stored values.
    ''' </summary>
    Public Class CDocument
        Private _strModuleName As String = "CDocument"

        ''' <summary>
        ''' Parent is late bound. Index, ActivityName, DataColumns, SubDataColumns, MyGraphics,
        ''' Controls and Generate are all looked up on it at run time, so a parent lacking one of
        ''' them fails only when that member is reached.
        ''' </summary>
        Private _objParent As Object
        Private _objPages As New CDocumentPageCollection
        Private _objPrintDoc As New PrintDocument
        Private _objPrintDialog As New PrintDialog
        Private _objPageSetupDialog As New PageSetupDialog
        Private _intPageNumber As Integer
        Private _intPagesToPrint As Integer

        Private _objCardPageFont As Font
        Private _objCallPageFont As Font
        Private _strCardPageFontColor As Color = Color.Black
        Private _strCardPageLineColor As Color = Color.Black
        Private _sngCardPageLineWidth As Single = 1.0F
        Private _strCallPageFontColor As Color = Color.Black
        Private _strCallPageLineColor As Color = Color.Black
        Private _sngCallPageLineWidth As Single = 1.0F
        Private _sngZoom As Single = 0.5
        Private _intCurrentPage As Integer = 0
        Private _strCurrentPageType As String = "cardpage"
        Private _blnFreeCell As Boolean = True
        Private _intIndex As Integer = 0
        Private _blnShowAnswersOnCards As Boolean = True
        Private _strHeaderText As String = ""
        Private _intPageWidth As Integer = 0
        Private _intPageHeight As Integer = 0

        Public Property Index() As Integer
            Get
                Return _intIndex
            End Get
            Set(ByVal Value As Integer)
                _intIndex = Value
            End Set
        End Property

        Public Property Parent() As Object
            Get
                Return _objParent
            End Get
            Set(ByVal Value As Object)
                _objParent = Value
            End Set
        End Property

        Public Property Pages() As CDocumentPageCollection
            Get
                Return _objPages
            End Get
            Set(ByVal Value As CDocumentPageCollection)
                _objPages = Value
            End Set
        End Property

        Public Property PrintDoc() As PrintDocument
            Get
                Return _objPrintDoc
            End Get
            Set(ByVal Value As PrintDocument)
                _objPrintDoc = Value
            End Set
        End Property

        Public Property CardPageFont() As Font
            Get
                Return _objCardPageFont
            End Get
            Set(ByVal Value As Font)
                _objCardPageFont = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    ' Only card pages take this font; call pages keep their own.
                    If mydocumentpage.PageType = "cardpage" Then
                        mydocumentpage.Font = _objCardPageFont
                    End If
                Next
            End Set
        End Property

        Public Property CallPageFont() As Font
            Get
                Return _objCallPageFont
            End Get
            Set(ByVal Value As Font)
                _objCallPageFont = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "callpage" Then
                        mydocumentpage.Font = _objCallPageFont
                    End If
                Next
            End Set
        End Property

        Public Property CardPageFontColor() As Color
            Get
                Return _strCardPageFontColor
            End Get
            Set(ByVal Value As Color)
                _strCardPageFontColor = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "cardpage" Then
                        mydocumentpage.FontColor = Value
                    End If
                Next
            End Set
        End Property

        Public Property CardPageLineColor() As Color
            Get
                Return _strCardPageLineColor
            End Get
            Set(ByVal Value As Color)
                _strCardPageLineColor = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "cardpage" Then
                        mydocumentpage.LineColor = Value
                    End If
                Next
            End Set
        End Property

        Public Property CardPageLineWidth() As Single
            Get
                Return _sngCardPageLineWidth
            End Get
            Set(ByVal Value As Single)
                _sngCardPageLineWidth = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "cardpage" Then
                        mydocumentpage.LineWidth = Value
                    End If
                Next
            End Set
        End Property

        Public Property CallPageFontColor() As Color
            Get
                Return _strCallPageFontColor
            End Get
            Set(ByVal Value As Color)
                _strCallPageFontColor = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "callpage" Then
                        mydocumentpage.FontColor = Value
                    End If
                Next
            End Set
        End Property

        Public Property CallPageLineColor() As Color
            Get
                Return _strCallPageLineColor
            End Get
            Set(ByVal Value As Color)
                _strCallPageLineColor = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "callpage" Then
                        mydocumentpage.LineColor = Value
                    End If
                Next
            End Set
        End Property

        Public Property CallPageLineWidth() As Single
            Get
                Return _sngCallPageLineWidth
            End Get
            Set(ByVal Value As Single)
                _sngCallPageLineWidth = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "callpage" Then
                        mydocumentpage.LineWidth = Value
                    End If
                Next
            End Set
        End Property

        Public Property Zoom() As Single
            Get
                Return _sngZoom
            End Get
            Set(ByVal Value As Single)
                _sngZoom = Value

                Dim mydocumentpage As CDocumentPage
                For Each mydocumentpage In Pages
                    ' Zoom applies to every page whatever its type, unlike the font, colour and
                    ' line settings.
                    mydocumentpage.Scale = Value
                Next
            End Set
        End Property

        Public Property CurrentPage() As Integer
            Get
                Return _intCurrentPage
            End Get
            Set(ByVal Value As Integer)
                _intCurrentPage = Value
            End Set
        End Property

        Public Property CurrentPageType() As String
            Get
                Return _strCurrentPageType
            End Get
            Set(ByVal Value As String)
                _strCurrentPageType = Value

                Dim mydocumentpage As CDocumentPage
                ' Card pages are always added first, so the first card page is page 0. For
                ' "callpage" the first call page in collection order is chosen, which is the
                ' lowest call page number. If there is no call page, or the value is any other
                ' string, CurrentPage keeps its old value.
                Select Case _strCurrentPageType
                    Case "cardpage"
                        CurrentPage = 0
                    Case "callpage"
                        For Each mydocumentpage In Pages
                            If mydocumentpage.PageType = "callpage" Then
                                CurrentPage = mydocumentpage.Index
                                Exit For
                            End If
                        Next
                End Select
            End Set
        End Property

        Public Property FreeCell() As Boolean
            Get
                Return _blnFreeCell
            End Get
            Set(ByVal Value As Boolean)
                _blnFreeCell = Value
            End Set
        End Property

        Public Property ShowAnswersOnCards() As Boolean
            Get
                Return _blnShowAnswersOnCards
            End Get
            Set(ByVal Value As Boolean)
                _blnShowAnswersOnCards = Value
            End Set
        End Property

        Public Property HeaderText() As String
            Get
                Return _strHeaderText
            End Get
            Set(ByVal Value As String)
                _strHeaderText = Value
            End Set
        End Property

        Public Property PageWidth() As Integer
            Get
                Return _intPageWidth
            End Get
            Set(ByVal Value As Integer)
                _intPageWidth = Value
            End Set
        End Property

        Public Property PageHeight() As Integer
            Get
                Return _intPageHeight
            End Get
            Set(ByVal Value As Integer)
                _intPageHeight = Value
            End Set
        End Property

        ' Document
        Public Sub New(ByVal objParent As Object)
            ' Sets up the PrintDocument from the stored printer settings and picks the default
            ' fonts. Everything runs inside one Try, so an exception at any step skips the rest.
            ' That includes the font setup, and CardPageFont and CallPageFont then stay Nothing.
            Try
                Parent = objParent
                ' Index is copied from the parent once, here, and is not kept in step with it
                ' afterwards.
                Index = Parent.Index

                ' Fix FPU exception bug (not sure if needed)
                FixFPU()
                ' Fix common printer driver bug
                Try
                    FixPrinterSettings(PrintDoc.PrinterSettings)
                Catch ex As Exception
                End Try
                ' StandardPrintController prints without the progress dialog that PrintDocument
                ' shows by default.
                PrintDoc.PrintController = New StandardPrintController

                ' Preset the report to the last printer and paper size entered...
                ' Also fix FPU exception bug again
                If PrinterInstalled() Then
                    ' The saved printer name is tried first. If it no longer names a valid
                    ' printer, the previous name is put back, so an invalid printer never stays
                    ' selected.
                    Dim strOldPrinterName As String = PrintDoc.PrinterSettings.PrinterName
                    PrintDoc.PrinterSettings.PrinterName = Workspace.AppSettings.PrinterSettings.PrinterName
                    If Not PrintDoc.PrinterSettings.IsValid Then
                        PrintDoc.PrinterSettings.PrinterName = strOldPrinterName
                    End If
                End If
                FixFPU()

                If PrinterInstalled() Then
                    ' Paper sizes are matched by name only. If the selected printer does not offer
                    ' the saved name, its default paper stays; if the name occurs more than once,
                    ' the last match wins.
                    For Each ps As PaperSize In PrintDoc.PrinterSettings.PaperSizes
                        If ps.PaperName = Workspace.AppSettings.PrinterSettings.PaperName Then
                            PrintDoc.DefaultPageSettings.PaperSize = ps
                        End If
                    Next
                End If
                FixFPU()

                ' Now get values from the saved printer settings
                PrintDoc.DefaultPageSettings.Landscape = Workspace.AppSettings.PrinterSettings.Landscape
                ' The saved orientation and margins are applied even when no printer is installed,
                ' so CreateDocumentPages still takes its margins from the stored settings.
                PrintDoc.DefaultPageSettings.Margins.Left = Workspace.AppSettings.PrinterSettings.Margins.Left
                PrintDoc.DefaultPageSettings.Margins.Top = Workspace.AppSettings.PrinterSettings.Margins.Top
                PrintDoc.DefaultPageSettings.Margins.Right = Workspace.AppSettings.PrinterSettings.Margins.Right
                PrintDoc.DefaultPageSettings.Margins.Bottom = Workspace.AppSettings.PrinterSettings.Margins.Bottom

                ' Set the Document Name
                ' Use an identifier similar to the form name is use in the
                ' values displayed at the top of report dialogs
                PrintDoc.DocumentName = Parent.ActivityName()

                ' Calculate our actual page width and height values
                If PrinterInstalled() Then
                    ' Bounds are in hundredths of an inch and already reflect Landscape, so this
                    ' has to come after the orientation is set. Without a printer, a portrait page
                    ' of 8.5 by 11 inches is assumed.
                    PageWidth = PrintDoc.DefaultPageSettings.Bounds.Width
                    PageHeight = PrintDoc.DefaultPageSettings.Bounds.Height
                Else
                    PageWidth = 850
                    PageHeight = 1100
                End If

                ' Set the default document font and font colors and line colors
                ' Note: this is due to a bug with certain printer drivers that crash
                ' when the font face is not installed or cannot be substituted.
                ' The reason such printer drivers crash is because they do not properly
                ' handle exceptions themselves. Calling a font width or height property
                ' without a parent is an invalid operation and will throw an exception
                ' thus the source of the exception lies within whatever printer driver
                ' attempts to do its own font width or height calculations without a
                ' parent graphics object.
                ' Set a very commonly known gaurantee-to-be-installed font.
                Try
                    ' A failure on this first attempt is ignored and the same font is created
                    ' again; only a failure on the second attempt is reported. The property setter
                    ' also pushes the font into existing pages, but the page list is still empty
                    ' at this point.
                    CardPageFont = New Font("Arial", 20)
                Catch ex As Exception
                End Try

                Try
                    CardPageFont = New Font("Arial", 20)
                Catch ex As Exception
                    HandleException(_strModuleName, ex)
                End Try

                Try
                    ' This follows the same pattern; call pages default to 14 point against 20 for
                    ' card pages.
                    CallPageFont = New Font("Arial", 14)
                Catch ex As Exception
                End Try

                Try
                    CallPageFont = New Font("Arial", 14)
                Catch ex As Exception
                    HandleException(_strModuleName, ex)
                End Try

            Catch ex As Exception
                HandleException(_strModuleName, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Rebuilds the page list from scratch. The old pages are cleared, then the card pages and
        ''' the call pages are numbered consecutively from 0, with all card pages before all call
        ''' pages. A count of zero adds no pages of that kind. The layout area is the page size less
        ''' the margins: an 850 by 1100 page with 100 on every side gives 650 by 900.
        ''' </summary>
        Public Sub CreateDocumentPages(ByVal intCardPages As Integer, ByVal intCallPages As Integer, ByVal intPageRows As Integer, ByVal intPageCols As Integer, ByVal intDataColumnItems As Integer, ByVal strHeaderText As String)
            Dim i As Integer
            Dim intPageHeigth As Integer
            Dim intPageWidth As Integer
            Dim intPageNumber As Integer = 0
            Dim intMarginTop As Integer
            Dim intMarginLeft As Integer
            Dim mydocumentpage As CDocumentPage
            Try
                HeaderText = strHeaderText

                ' Calculates the "true" maximum page height and width less the margins
                ' to then assign to each created document page.
                ' Fix FPU exception bug (not sure if needed)
                FixFPU()
                ' The margins are still passed to every page, so page coordinates include the
                ' margin offset; PrintPages subtracts it again.
                With PrintDoc.DefaultPageSettings
                    intMarginTop = .Margins.Top
                    intMarginLeft = .Margins.Left
                    If Not PrinterInstalled() Then
                        ' Without a printer a fixed area is used in place of PageHeight and
                        ' PageWidth, so the stored margins do not change it.
                        intPageHeigth = 950
                        intPageWidth = 750
                    Else
                        intPageHeigth = PageHeight - .Margins.Top - .Margins.Bottom
                        intPageWidth = PageWidth - .Margins.Left - .Margins.Right
                    End If
                End With
                ' Fix FPU exception bug (not sure if needed)
                FixFPU()

                ' Clear our page collection
                Pages.Clear()

                ' Add Card Pages
                For i = 0 To intCardPages - 1
                    mydocumentpage = New CDocumentPage(intPageNumber, _
                    "cardpage", _
                    intDataColumnItems, _
                    intMarginTop, _
                    intMarginLeft, _
                    intPageHeigth, _
                    intPageWidth, _
                    intPageRows, _
                    intPageCols, _
                    CardPageFont, _
                    CardPageFontColor, _
                    CardPageLineColor, _
                    CardPageLineWidth, _
                    Zoom, _
                    HeaderText)
                    Pages.Add(mydocumentpage)
                    intPageNumber = intPageNumber + 1
                Next

                ' Call pages always hold a single table, whatever layout the caller asked for.
                ' PrintPages uses a table count above one to decide where card numbers are drawn.
                intPageRows = 1
                intPageCols = 1

                ' Add Call Pages
                For i = 0 To intCallPages - 1
                    mydocumentpage = New CDocumentPage(intPageNumber, _
                    "callpage", _
                    intDataColumnItems, _
                    intMarginTop, _
                    intMarginLeft, _
                    intPageHeigth, _
                    intPageWidth, _
                    intPageRows, _
                    intPageCols, _
                    CallPageFont, _
                    CallPageFontColor, _
                    CallPageLineColor, _
                    CallPageLineWidth, _
                    Zoom, _
                    HeaderText)
                    Pages.Add(mydocumentpage)
                    intPageNumber = intPageNumber + 1
                Next

                ' Set the current page now so that we have an active page to start
                ' drawing on.
                CurrentPage = 0
            Catch ex As Exception
                HandleException(_strModuleName, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Fills every table on every card page with a new random card. Cells 0 to 4 are the column
        ''' headers and cells 5 to 29 are the 5 by 5 grid stored row by row. Grid column c therefore
        ''' uses cells 5 + c, 10 + c and so on up to 25 + c, and draws only from sub data column c.
        ''' The cells show each item's Answer when ShowAnswersOnCards is set and its Question
        ''' otherwise.
        ''' </summary>
        Public Sub CardCaptions(ByVal intDataColumnItems As Integer)
            Dim intColCounter As Integer = 0
            Dim mydocumentpage As CDocumentPage
            Dim mytable As CTable
            Dim mydatacolumns As CDataColumnCollection
            Dim mysubdatacolumns As CDataColumnCollection

            Dim strCaption As String

            Dim intRandomNumbers() As Integer
            Dim intStep As Integer = 0
            Dim intMin As Integer = 0
            Dim intMax As Integer = 0
            Dim strNumber As String

            Dim myrandom As CRandomGenerator

            Try
                myrandom = New CRandomGenerator

                ' ReDim takes an upper bound, so the array holds intDataColumnItems + 1 entries.
                ' Each column reads entries 0 to 4 only, so intDataColumnItems must be at least 4.
                ' Every value read from the array must be a valid index into that sub data
                ' column's items.
                ReDim intRandomNumbers(intDataColumnItems)
                mydatacolumns = Parent.DataColumns
                mysubdatacolumns = Parent.SubDataColumns

                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "cardpage" Then
                        intMin = 0


                        ' Each table draws its own numbers, so the cards on one page differ from
                        ' each other.
                        For Each mytable In mydocumentpage.Tables
                            With mytable

                                ' Card page column headers
                                For intColCounter = 0 To 4
                                    ' Headers come from DataColumns, while the grid items come
                                    ' from SubDataColumns; both are read by position 0 to 4.
                                    .Cells(intColCounter).Text = mydatacolumns(intColCounter).ColumnHeader
                                Next

                                If ShowAnswersOnCards Then

                                    ' Card numbers

                                    ' Column 5 (column 1)
                                    myrandom.RandomNumbers(intRandomNumbers)

                                    ' intMin is a position in the random array, not a minimum; it
                                    ' restarts at 0 for every column.
                                    intMin = 0
                                    ' Note: going down the columns of the grid
                                    ' Go through the list of random numbers, each to correspond
                                    ' with a particular data item defined by index.

                                    For intColCounter = 5 To 25 Step 5
                                        ' Lookup the next unique random number
                                        .Cells(intColCounter).Text = mysubdatacolumns(0).DataItems(intRandomNumbers(intMin)).Answer
                                        strNumber = intRandomNumbers(intMin).ToString
                                        strCaption = .Cells(intColCounter).Text
                                        intMin = intMin + 1
                                    Next

                                    ' Column 6 (column 2)
                                    myrandom.RandomNumbers(intRandomNumbers)
                                    intMin = 0
                                    For intColCounter = 6 To 26 Step 5
                                        ' Lookup the next unique random number
                                        .Cells(intColCounter).Text = mysubdatacolumns(1).DataItems(intRandomNumbers(intMin)).Answer
                                        intMin = intMin + 1
                                    Next

                                    ' Column 7 (column 3)
                                    myrandom.RandomNumbers(intRandomNumbers)
                                    intMin = 0
                                    For intColCounter = 7 To 27 Step 5
                                        ' Cell 17 is row 2, grid column 2 (5 + 2 + 10), which is
                                        ' the centre of the grid. The free cell does not advance
                                        ' intMin, so this column then reads only four random
                                        ' entries.
                                        If FreeCell And intColCounter = 17 Then
                                            .Cells(intColCounter).Text = "FREE"
                                        Else
                                            ' Lookup the next unique random number
                                            .Cells(intColCounter).Text = mysubdatacolumns(2).DataItems(intRandomNumbers(intMin)).Answer
                                            intMin = intMin + 1
                                        End If
                                    Next

                                    ' Column 8 (column 4)
                                    myrandom.RandomNumbers(intRandomNumbers)
                                    intMin = 0
                                    For intColCounter = 8 To 28 Step 5
                                        ' Lookup the next unique random number
                                        .Cells(intColCounter).Text = mysubdatacolumns(3).DataItems(intRandomNumbers(intMin)).Answer
                                        intMin = intMin + 1
                                    Next

                                    ' Column 9 (column 5)
                                    myrandom.RandomNumbers(intRandomNumbers)
                                    intMin = 0
                                    For intColCounter = 9 To 29 Step 5
                                        ' Lookup the next unique random number
                                        .Cells(intColCounter).Text = mysubdatacolumns(4).DataItems(intRandomNumbers(intMin)).Answer
                                        intMin = intMin + 1
                                    Next
                                Else

                                    ' Card numbers

                                    ' Column 5 (column 1)
                                    myrandom.RandomNumbers(intRandomNumbers)

                                    intMin = 0
                                    ' Note: going down the columns of the grid
                                    ' Go through the list of random numbers, each to correspond
                                    ' with a particular data item defined by index.

                                    For intColCounter = 5 To 25 Step 5
                                        ' Lookup the next unique random number
                                        .Cells(intColCounter).Text = mysubdatacolumns(0).DataItems(intRandomNumbers(intMin)).Question
                                        intMin = intMin + 1
                                    Next

                                    ' Column 6 (column 2)
                                    myrandom.RandomNumbers(intRandomNumbers)
                                    intMin = 0
                                    For intColCounter = 6 To 26 Step 5
                                        ' Lookup the next unique random number
                                        .Cells(intColCounter).Text = mysubdatacolumns(1).DataItems(intRandomNumbers(intMin)).Question
                                        intMin = intMin + 1
                                    Next

                                    ' Column 7 (column 3)
                                    myrandom.RandomNumbers(intRandomNumbers)
                                    intMin = 0
                                    For intColCounter = 7 To 27 Step 5
                                        ' This is the same centre cell as on answer cards; the
                                        ' layout matches, and only Question takes the place of
                                        ' Answer.
                                        If FreeCell And intColCounter = 17 Then
                                            .Cells(intColCounter).Text = "FREE"
                                        Else
                                            ' Lookup the next unique random number
                                            .Cells(intColCounter).Text = mysubdatacolumns(2).DataItems(intRandomNumbers(intMin)).Question
                                            intMin = intMin + 1
                                        End If
                                    Next

                                    ' Column 8 (column 4)
                                    myrandom.RandomNumbers(intRandomNumbers)
                                    intMin = 0
                                    For intColCounter = 8 To 28 Step 5
                                        ' Lookup the next unique random number
                                        .Cells(intColCounter).Text = mysubdatacolumns(3).DataItems(intRandomNumbers(intMin)).Question
                                        intMin = intMin + 1
                                    Next

                                    ' Column 9 (column 5)
                                    myrandom.RandomNumbers(intRandomNumbers)
                                    intMin = 0
                                    For intColCounter = 9 To 29 Step 5
                                        ' Lookup the next unique random number
                                        .Cells(intColCounter).Text = mysubdatacolumns(4).DataItems(intRandomNumbers(intMin)).Question
                                        intMin = intMin + 1
                                    Next
                                End If


                            End With
                        Next
                    End If
                Next
            Catch ex As Exception
                HandleException(_strModuleName, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Fills the single table of each call page. Column c of the call list takes cells 5 + c,
        ''' 10 + c and so on up to intTotalDataColumnItems + c. With intTotalDataColumnItems = 25,
        ''' column 0 fills cells 5, 10, 15, 20 and 25 and column 4 fills 9 up to 29, giving five
        ''' calls per column. Each cell reads one random entry, so the calls per column must not
        ''' exceed intDataColumnItems + 1, and the table must hold every cell number reached. Each
        ''' call page draws its own order.
        ''' </summary>
        Public Sub CallCaptions(ByVal intDataColumnItems As Integer, ByVal intTotalDataColumnItems As Integer)
            Dim intColCounter As Integer = 0
            Dim intMin As Integer = 0
            Dim intRandomCalls As Integer = 0

            Dim intRandomNumbers() As Integer
            Dim mydataColumns As CDataColumnCollection
            Dim mydocumentpage As CDocumentPage
            Dim mysubdatacolumns As CDataColumnCollection
            Dim mytable As CTable

            Dim strCallString As String = ""
            Dim strQuestionString As String = ""
            Dim strAnswerString As String = ""

            Dim myrandom As CRandomGenerator

            Try
                myrandom = New CRandomGenerator
                ReDim intRandomNumbers(intDataColumnItems)
                mysubdatacolumns = Parent.SubDataColumns
                mydataColumns = Parent.DataColumns

                For Each mydocumentpage In Pages
                    If mydocumentpage.PageType = "callpage" Then
                        intMin = 0
                        mytable = mydocumentpage.Tables(0)
                        With mytable
                            ' Call Page column headers
                            For intColCounter = 0 To 4
                                .Cells(intColCounter).Text = mydataColumns(intColCounter).ColumnHeader
                            Next

                            ' The first loop starts with the index of 5 which is the first
                            ' cell you will assign data to.
                            ' The next loops will start with a value of 6 until the last loop that
                            ' starts with the a value of 9!
                            If ShowAnswersOnCards Then

                                ' Call page calls
                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 5 To intTotalDataColumnItems Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(0).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(0).DataItems(intRandomNumbers(intMin)).Answer
                                    ' When the cards show answers, the caller reads the question
                                    ' and the answer follows in brackets, in the form "question
                                    ' (answer)".
                                    strCallString = strQuestionString & " (" & strAnswerString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next

                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 6 To intTotalDataColumnItems + 1 Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(1).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(1).DataItems(intRandomNumbers(intMin)).Answer
                                    strCallString = strQuestionString & " (" & strAnswerString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next

                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 7 To intTotalDataColumnItems + 2 Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(2).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(2).DataItems(intRandomNumbers(intMin)).Answer
                                    strCallString = strQuestionString & " (" & strAnswerString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next

                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 8 To intTotalDataColumnItems + 3 Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(3).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(3).DataItems(intRandomNumbers(intMin)).Answer
                                    strCallString = strQuestionString & " (" & strAnswerString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next

                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 9 To intTotalDataColumnItems + 4 Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(4).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(4).DataItems(intRandomNumbers(intMin)).Answer
                                    strCallString = strQuestionString & " (" & strAnswerString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next
                            Else
                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 5 To intTotalDataColumnItems Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(0).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(0).DataItems(intRandomNumbers(intMin)).Answer
                                    ' This is reversed for cards that show questions: the answer
                                    ' comes first and the question follows in brackets.
                                    strCallString = strAnswerString & " (" & strQuestionString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next

                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 6 To intTotalDataColumnItems + 1 Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(1).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(1).DataItems(intRandomNumbers(intMin)).Answer
                                    strCallString = strAnswerString & " (" & strQuestionString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next

                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 7 To intTotalDataColumnItems + 2 Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(2).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(2).DataItems(intRandomNumbers(intMin)).Answer
                                    strCallString = strAnswerString & " (" & strQuestionString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next

                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 8 To intTotalDataColumnItems + 3 Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(3).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(3).DataItems(intRandomNumbers(intMin)).Answer
                                    strCallString = strAnswerString & " (" & strQuestionString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next

                                myrandom.RandomNumbers(intRandomNumbers)
                                intMin = 0
                                For intColCounter = 9 To intTotalDataColumnItems + 4 Step 5
                                    ' Lookup first random number
                                    strQuestionString = mysubdatacolumns(4).DataItems(intRandomNumbers(intMin)).Question
                                    strAnswerString = mysubdatacolumns(4).DataItems(intRandomNumbers(intMin)).Answer
                                    strCallString = strAnswerString & " (" & strQuestionString & ")"
                                    .Cells(intColCounter).Text = strCallString
                                    intMin = intMin + 1
                                Next
                            End If
                        End With
                    End If
                Next
            Catch ex As Exception
                HandleException(_strModuleName, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Shows the page setup dialog on the live PrintDocument and stores the result as the
        ''' settings later documents start from. It then regenerates this document through
        ''' Parent.Generate so the layout matches the new page.
        ''' </summary>
        Public Sub PageSetup()
            Try
                ' Fix FPU exception bug (not sure if needed)
                FixFPU()
                ' Fix common printer driver bug
                Try
                    FixPrinterSettings(PrintDoc.PrinterSettings)
                Catch ex As Exception

                End Try

                ' Setting Document makes the dialog's PageSettings the same object as
                ' PrintDoc.DefaultPageSettings. The scaling below and the user's choices therefore
                ' land directly in PrintDoc.
                _objPageSetupDialog.Document = PrintDoc
                ' Margins are kept in hundredths of an inch. In metric regions the dialog reads
                ' them as hundredths of a millimetre, so they are scaled up by 2.54 first. A one
                ' inch top margin of 100 goes in as 254.
                If RegionInfo.CurrentRegion.IsMetric Then
                    With _objPageSetupDialog.PageSettings.Margins
                        .Top = CInt(.Top * 2.54)
                        .Bottom = CInt(.Bottom * 2.54)
                        .Left = CInt(.Left * 2.54)
                        .Right = CInt(.Right * 2.54)
                    End With
                End If
                ' And does not short-circuit, and ShowDialog is on its left, so the dialog is
                ' shown in every region. The condition only decides whether a cancelled dialog's
                ' scaled margins are turned back, for example 254 back to 100. On OK the dialog
                ' hands back hundredths of an inch itself.
                If _objPageSetupDialog.ShowDialog() <> Windows.Forms.DialogResult.OK And RegionInfo.CurrentRegion.IsMetric Then
                    With _objPageSetupDialog.PageSettings.Margins
                        .Top = CInt(.Top / 2.54)
                        .Bottom = CInt(.Bottom / 2.54)
                        .Left = CInt(.Left / 2.54)
                        .Right = CInt(.Right / 2.54)
                    End With
                End If

                ' Custom paper sizes are not supported
                If _objPageSetupDialog.PageSettings.PaperSize.Kind = PaperKind.Custom Then
                    ' Returning here skips storing the settings and regenerating, but whatever the
                    ' dialog already wrote into PrintDoc stays in place.
                    Dim strCustomPaperSize As String = _objPageSetupDialog.PageSettings.PaperSize.PaperName
                    MessageBox.Show("The selected paper size is not supported.", "Page Setup", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' Store the last printer and paper settings used so that they
                ' can be reloaded each time this document type is run
                Workspace.AppSettings.PrinterSettings.PrinterName = PrintDoc.DefaultPageSettings.PrinterSettings.PrinterName
                ' This reads from PrintDoc rather than from the dialog; both hold the same
                ' PageSettings object.
                Workspace.AppSettings.PrinterSettings.PaperName = PrintDoc.DefaultPageSettings.PaperSize.PaperName
                Workspace.AppSettings.PrinterSettings.Landscape = PrintDoc.DefaultPageSettings.Landscape
                Workspace.AppSettings.PrinterSettings.Margins.Top = PrintDoc.DefaultPageSettings.Margins.Top
                Workspace.AppSettings.PrinterSettings.Margins.Bottom = PrintDoc.DefaultPageSettings.Margins.Bottom
                Workspace.AppSettings.PrinterSettings.Margins.Left = PrintDoc.DefaultPageSettings.Margins.Left
                Workspace.AppSettings.PrinterSettings.Margins.Right = PrintDoc.DefaultPageSettings.Margins.Right

                ' Recalculates the page width and height
                PageWidth = PrintDoc.DefaultPageSettings.Bounds.Width
                ' The size is read only after the dialog, so a new paper size or orientation
                ' reaches the regenerated layout.
                PageHeight = PrintDoc.DefaultPageSettings.Bounds.Height

                ' Fix FPU exception bug (not sure if needed)
                FixFPU()
                Cursor.Current = Cursors.WaitCursor
                ' Regenerate the document on the new layout
                Parent.Generate()
                Cursor.Current = Cursors.Default
            Catch ex As Exception
                HandleException(_strModuleName, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Draws only the page at CurrentPage onto the parent's graphics, then refreshes the
        ''' picture box so the result shows. CurrentPage must be a valid index into Pages.
        ''' </summary>
        Public Sub DrawPage()
            Try
                Select Case Pages(CurrentPage).PageType
                    Case "cardpage"
                        DrawCardPage(Parent.MyGraphics, Pages(CurrentPage))
                    Case "callpage"
                        DrawCallPage(Parent.MyGraphics, Pages(CurrentPage))
                End Select
                Parent.Controls.picPage.Refresh()
            Catch ex As Exception
                HandleException(_strModuleName, ex)
            End Try
        End Sub

        ''' <summary>
        ''' Asks for a printer and prints every page in Pages, one PrintPage event per page. Print
        ''' to file, selection and page ranges are switched off, so the user cannot pick a subset of
        ''' pages.
        ''' </summary>
        Public Sub Print()
            Dim dlgresult As DialogResult
            Dim strPrinterName As String

            Try

                Try
                    ' Fix common printer driver bug
                    FixPrinterSettings(PrintDoc.PrinterSettings)
                Catch ex As Exception
                End Try

                ' We get the name of the printer which the document layout was based on so
                ' that when the user selects a new printer, we can warn him that the
                ' margins are based on the other printer and the document may not print
                ' out correctly on the new printer.
                strPrinterName = PrintDoc.PrinterSettings.PrinterName

                ' Configure the dialog from within code
                ' In theory, you could display a prompt to the
                ' user to let him select how many copies to print
                _objPrintDialog.AllowPrintToFile = False
                _objPrintDialog.AllowSelection = False
                _objPrintDialog.AllowSomePages = False
                _objPrintDialog.Document = PrintDoc

                ' Display dialog
                dlgresult = _objPrintDialog.ShowDialog()
                ' Fix FPU exception bug (not sure if needed)
                FixFPU()

                If dlgresult = DialogResult.OK Then

                    ' Warn the user if the selected printer is not the one the
                    ' document layout was based on

                    If Not PrintDoc.PrinterSettings.PrinterName = strPrinterName Then
                        ' Answering No leaves the document unprinted; the handler has not been
                        ' added yet, so nothing needs undoing.
                        Dim dlgResult2 As DialogResult = MessageBox.Show("The printer selected is not the printer the document layout was based on which may affect the size and positioning of the document margins. It is recommended that you make your printer selection in the Page Setup dialog prior to sending the document to the printer. Do you want to send this document to the selected printer anyway?", "Printer Selection", MessageBoxButtons.YesNo, MessageBoxIcon.Information)
                        If dlgResult2 = DialogResult.No Then
                            ' The user does not want to print to this printer now but
                            ' will use the page setup dialog to set up the new
                            ' printer's page settings first.
                            Exit Sub
                        End If
                    End If

                    ' Add a handler for the PrintPage event
                    AddHandler PrintDoc.PrintPage, AddressOf PrintPages

                    ' Reset counters
                    _intPageNumber = 0
                    ' PrintDoc.Print raises PrintPage for every page before it returns, so the
                    ' handler is detached once the job is done. Without that, a later call would
                    ' attach a second handler and PrintPages would run twice per event. Both
                    ' counters restart here on every job. OriginAtMargins below puts the graphics
                    ' origin at the top-left margin, which is why PrintPages subtracts the margins
                    ' from layout coordinates.
                    _intPagesToPrint = Pages.Count

                    ' Makes upper margin inside printable area of page
                    PrintDoc.OriginAtMargins = True
                    ' Begin print
                    Try
                        PrintDoc.Print()
                    Finally
                        ' Remove the handler for the PrintPage event
                        RemoveHandler PrintDoc.PrintPage, AddressOf PrintPages
                    End Try
                End If
                ' Fix FPU exception bug (not sure if needed)
                FixFPU()
            Catch ex As Exception
                HandleException(_strModuleName, ex)
            End Try
        End Sub

        ' PrintPage
        Private Sub PrintPages(ByVal obj As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

            ' Prints the page at _intPageNumber and moves on to the next one. GraphicsUnit.Display
            ' is hundredths of an inch on a printer, the same unit as the layout and the margins,
            ' so nothing is rescaled. An exception on a page is reported and leaves HasMorePages
            ' at its default of False, which ends the job at that page.
            Dim i As Integer
            Dim x As Integer
            Dim y As Integer
            Dim w As Integer
            Dim h As Integer
            Dim x2 As Integer
            Dim y2 As Integer
            Dim objBrush As SolidBrush = Nothing
            Dim objCell As CCell
            Dim objFont As Font = Nothing
            Dim objPen As Pen = Nothing
            Dim objRect As RectangleF
            Dim objStringFormat As StringFormat = Nothing
            Dim objTable As CTable
            Dim PageLeftMargin As Integer = 0
            Dim PageTopMargin As Integer = 0
            Dim sngFontSize As Single

            Dim objHeaderTextStringFormat As StringFormat = Nothing

            Dim strText As String
            Dim objFont2 As Font = Nothing
            Dim csngFontSize As Single
            Dim objorderbyfont As Font = Nothing
            Dim csngFontSize2 As Single
            Dim objBrush3 As SolidBrush = Nothing
            Dim objCurrentPage As CDocumentPage

            Try
                ' Fix FPU exception bug (not sure if needed)
                FixFPU()

                ' Render in Display units, not what is set inside PageSettingsClass
                e.Graphics.PageUnit = GraphicsUnit.Display

                ' Get margins so we can subtract them off the true x and y co-ordinates of
                ' each object before plotting them out (so that we start IN the margins) by using the
                ' newly created PageSettings instance which is inherited from e event.
                PageLeftMargin = e.PageSettings.Margins.Left
                PageTopMargin = e.PageSettings.Margins.Top

                ' Page Number Text
                objStringFormat = New StringFormat
                objStringFormat.Alignment = StringAlignment.Center ' horizontal alignment
                objStringFormat.LineAlignment = StringAlignment.Center   ' vertical alignment

                ' Header text string format
                objHeaderTextStringFormat = New StringFormat
                objHeaderTextStringFormat.Alignment = StringAlignment.Center
                objHeaderTextStringFormat.LineAlignment = StringAlignment.Near

                ' Grab this because we will whip through the array by page and even
                ' the first page could be stored in the 2 array position.
                objCurrentPage = Pages(_intPageNumber)
                ' The font, pen and brush come from the document-level card or call settings. The
                ' font is created twice; a failure on the first attempt is ignored and only the
                ' second is reported. If both fail, objFont stays Nothing and the first cell drawn
                ' throws. A page type other than these two leaves the pen and brush unset, so the
                ' border drawing throws.
                Select Case objCurrentPage.PageType
                Case "cardpage"
                    Try
                        objFont = New Font(CardPageFont.Name, CardPageFont.Size, CardPageFont.Style)
                    Catch ex2 As Exception
                    End Try

                    Try
                        Dim objFirstFont As Font = objFont
                        objFont = New Font(CardPageFont.Name, CardPageFont.Size, CardPageFont.Style)
                        If objFirstFont IsNot Nothing Then objFirstFont.Dispose()
                    Catch ex3 As Exception
                        Dim strErr As String = "LoadFont1"
                        HandleException(_strModuleName, ex3)
                    End Try

                    ' Page line pen
                    objPen = New Pen(CardPageLineColor, CardPageLineWidth)

                    ' Page font color brush
                    objBrush = New SolidBrush(CardPageFontColor)

                Case "callpage"
                    Try
                        objFont = New Font(CallPageFont.Name, CallPageFont.Size, CallPageFont.Style)
                    Catch ex2 As Exception
                    End Try

                    Try
                        Dim objFirstFont As Font = objFont
                        objFont = New Font(CallPageFont.Name, CallPageFont.Size, CallPageFont.Style)
                        If objFirstFont IsNot Nothing Then objFirstFont.Dispose()
                    Catch ex3 As Exception
                        Dim strErr As String = "LoadFont2"
                        HandleException(_strModuleName, ex3)
                    End Try

                    ' Page line pen
                    objPen = New Pen(CallPageLineColor, CallPageLineWidth)

                    ' Page font color brush
                    objBrush = New SolidBrush(CallPageFontColor)

                End Select


                ' Draw the header on each CDocumentPage object control
                strText = objCurrentPage.Header.Text
                ' Layout positions include the page margin, but with OriginAtMargins set the
                ' origin already sits at the margin. Subtracting the margin puts the header where
                ' the layout meant it: a header at Left 100 with a 100 margin is drawn at x = 0.
                x = objCurrentPage.Header.Left - PageLeftMargin
                y = objCurrentPage.Header.Top - PageTopMargin
                w = objCurrentPage.Header.Width
                h = objCurrentPage.Header.Height

                ' Note: we convert the x, y, w and h to single here to save space
                objRect = New RectangleF(x, y, w, h)

                ' Hard set font size here...not sure if we want a zoom factor!
                sngFontSize = 16

                ' The header is always 16 point in the page font's face and style, whatever the
                ' page's own font size and Zoom.
                objFont2 = New Font(objCurrentPage.Font.Name, sngFontSize, objCurrentPage.Font.Style)
                e.Graphics.DrawString(strText, objFont2, objBrush, objRect, objHeaderTextStringFormat)

                ' Draw the tables on each CDocumentPage object control
                For Each objTable In objCurrentPage.Tables
                    With objTable
                        ' Table border
                        e.Graphics.DrawRectangle(objPen, .Left - PageLeftMargin, .Top - PageTopMargin, .Width, .Height)

                        ' The watermark is drawn before the grid lines and the cell text, so those
                        ' print over it.
                        If MGlobalVariables.[Global].Trial Then
                            objBrush3 = New SolidBrush(Color.Gray)
                            csngFontSize2 = 36
                            objorderbyfont = New Font(objCurrentPage.Font.Name, csngFontSize2, objCurrentPage.Font.Style)
                            strText = "Unlicensed Trial Version"
                            x = .Left - PageLeftMargin
                            y = .Top - PageTopMargin
                            w = .Width
                            h = .Height
                            objRect = New RectangleF(x, y, w, h)
                            e.Graphics.DrawString(strText, objorderbyfont, objBrush3, objRect, objStringFormat)
                        End If
                        If objBrush3 IsNot Nothing Then objBrush3.Dispose()
                        objBrush3 = Nothing
                        If objorderbyfont IsNot Nothing Then objorderbyfont.Dispose()
                        objorderbyfont = Nothing

                        ' Horizontal Lines
                        For i = 1 To .Rows.Count - 1
                            ' The top edge of row 0 is part of the border already drawn, so the
                            ' lines start at row 1.
                            x = .Left - PageLeftMargin
                            x2 = .Left + .Width - PageLeftMargin

                            y = .Rows(i).Top - PageTopMargin
                            y2 = .Rows(i).Top - PageTopMargin

                            e.Graphics.DrawLine(objPen, x, y, x2, y2)
                        Next

                        ' Vertical Lines
                        For i = 1 To .Cols.Count - 1
                            ' Vertical lines start at the top of row 1, so row 0 gets no column
                            ' dividers. A table with more than one column needs at least two rows.
                            x = .Cols(i).Left - PageLeftMargin
                            x2 = .Cols(i).Left - PageLeftMargin

                            y = .Rows(1).Top - PageTopMargin
                            y2 = .Top + .Height - PageTopMargin

                            e.Graphics.DrawLine(objPen, x, y, x2, y2)
                        Next

                        ' Render the table objects right here
                        If objCurrentPage.Tables.Count > 1 Then
                            ' CARD PAGES - Draw the number on each card
                            objCell = .Cells(0)
                            ' Card numbers are drawn only on pages with more than one table, so a
                            ' card page laid out 1 by 1 gets no number. The box sits at the
                            ' table's top-left corner, over cell 0.
                            x = .Left - PageLeftMargin
                            y = .Top - PageTopMargin
                            ' The number box is a square of 35% of the cell's shorter side, and
                            ' the font is 60% of the box. A 150 by 120 cell gives a 42 by 42 box
                            ' and a 25.2 point font. w and h are integers, so fractions are
                            ' rounded: a 125 side gives 43.75, stored as 44.
                            If objCell.Width <= objCell.Height Then
                                w = objCell.Width * 0.35
                                h = objCell.Width * 0.35
                            Else
                                w = objCell.Height * 0.35
                                h = objCell.Height * 0.35
                            End If
                            ' The number is the table's Index plus one, so Index 0 prints as 1.
                            strText = CStr(.Index + 1)

                            ' Note: we convert the x, y, w and h to single here to save space
                            objRect = New RectangleF(x, y, w, h)

                            ' Size the font to the number box
                            csngFontSize = CSng(w * 0.6)

                            If objFont2 IsNot Nothing Then objFont2.Dispose()
                            objFont2 = New Font(CardPageFont.Name, csngFontSize, CardPageFont.Style)
                            e.Graphics.DrawString(strText, objFont2, objBrush, objRect, objHeaderTextStringFormat)
                        End If

                        ' Now deal with the table cells, text and line
                        For Each objCell In .Cells
                            strText = objCell.Text

                            x = objCell.Left - PageLeftMargin
                            y = objCell.Top - PageTopMargin
                            w = objCell.Width
                            h = objCell.Height

                            ' Note: we convert the x, y, w and h to single here to save space
                            objRect = New RectangleF(x, y, w, h)

                            ' Text is centred both ways in its cell in the page font; DrawString
                            ' wraps it within the cell rectangle and clips what does not fit.
                            e.Graphics.DrawString(strText, objFont, objBrush, objRect, objStringFormat)
                        Next
                    End With
                Next


                ' Increment the current page
                objCurrentPage = Nothing
                ' _intPagesToPrint starts at Pages.Count, so this runs once per page. For three
                ' pages the count goes 3, 2, 1, 0, and the third call reports no more pages.
                _intPageNumber += 1

                ' Decrement the page counter
                _intPagesToPrint -= 1

                ' Now check to see if we have any more pages to print: if so, set
                ' e.HasMorePages to True to tell the print controller to call us back
                ' for another page. In other words, keep sending out PrintPage
                ' events until all pages have been printed.
                If _intPagesToPrint > 0 Then
                    e.HasMorePages = True
                Else
                    ' Note: you must set this to false when we're done printing
                    ' so that we are ready to have PrintPages raise more events
                    ' when we print again...otherwise the first page only will print again
                    _intPageNumber = 0
                    e.HasMorePages = False
                End If
            Catch ex As Exception
                HandleException(_strModuleName, ex)
            Finally
                If objFont IsNot Nothing Then objFont.Dispose()
                If objFont2 IsNot Nothing Then objFont2.Dispose()
                If objorderbyfont IsNot Nothing Then objorderbyfont.Dispose()
                If objBrush3 IsNot Nothing Then objBrush3.Dispose()
                If objPen IsNot Nothing Then objPen.Dispose()
                If objBrush IsNot Nothing Then objBrush.Dispose()
                If objStringFormat IsNot Nothing Then objStringFormat.Dispose()
                If objHeaderTextStringFormat IsNot Nothing Then objHeaderTextStringFormat.Dispose()
            End Try
        End Sub

    End Class
End Namespace
