' Base for activities whose subclasses supply generation, the UI, the layout settings and the page
' picture box. Up to 100 operations fill five data columns, and LoadSubDataSet then copies a
' random selection of non-blank items into five matching sub columns for the Document's card and
' call captions. BuildPages creates the pages from the layout settings, and PageSizing,
' RefreshPageSize and RefreshPage draw the Document into a bitmap shown in the picture box. While
' Workspace.LoadingActivity is set, the generate handlers do nothing. SaveActivityData writes a
' snapshot of the activity as XML.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Serialization

Imports System.Windows.Forms

Namespace ZallaLor
Public MustInherit Class Activity

    ''' <summary>
    ''' The array has slots 0 to 100, but every loop here uses only 0 to 99, which
    ''' LoadDataColumnValues spreads over five columns of twenty items.
    ''' </summary>
    Friend Operations(100) As Operations.ActivityOperations
    Private _activityName As String = String.Empty
    Private _activityTitle As String = String.Empty
    Private _activityFilePath As String = String.Empty
    ''' <summary>
    ''' Starts True, so a new activity counts as unsaved until SaveActivityData succeeds.
    ''' </summary>
    Private _activityIsDirty As Boolean = True
    Private _myGraphics As Graphics        'Used to draw objects
    Private _document As Document

    ''' <summary>
    ''' Five full data columns, indexed 0 to 4, created by the constructor.
    ''' </summary>
    Private _dataColumns As New Collections.ObjectModel.Collection(Of CDataColumn)

    ''' <summary>
    ''' Five matching columns that LoadSubDataSet refills with the items chosen for the cards and
    ''' calls.
    ''' </summary>
    Private _subDataColumns As New Collections.ObjectModel.Collection(Of CDataColumn)
    'Number of items in each data column
    Private _dataColumnItems As Integer = 10
    'Total number of different data items
    Private _totalDataColumnItems As Integer = 10

    ''' <summary>
    ''' Default headers for DataColumns 0 to 4. Changing these properties has no effect on the
    ''' columns until LoadDataColumnHeaders runs again.
    ''' </summary>
    Private _dataColumnHeader0 As String = "B"
    Private _dataColumnHeader1 As String = "I"
    Private _dataColumnHeader2 As String = "N"
    Private _dataColumnHeader3 As String = "G"
    Private _dataColumnHeader4 As String = "O"
    Private _pictureBoxPage As PictureBox

    Public MustOverride Sub Generate()
    Public MustOverride Function AcquireActivityUI() As UserControl
    Public MustOverride Function AcquireActivityLayoutSettings() As ActivityLayoutSettings
    Public MustOverride Function AcquirePictureBoxPage() As PictureBox


#Region "Properties"
    Public Property ActivityName() As String
        Get
            Return _activityName
        End Get
        Set(ByVal value As String)
            _activityName = value
        End Set
    End Property

    Public Property ActivityTitle() As String
        Get
            Return _activityTitle
        End Get
        Set(ByVal value As String)
            _activityTitle = value
        End Set
    End Property

    Public Property ActivityFilePath() As String
        Get
            Return _activityFilePath
        End Get
        Set(ByVal value As String)
            _activityFilePath = value
        End Set
    End Property
    Public Property ActivityIsDirty() As Boolean
        Get
            Return _activityIsDirty
        End Get
        Set(ByVal value As Boolean)
            _activityIsDirty = value
        End Set
    End Property
    Public Property MyGraphics() As Graphics
        Get
            Return _myGraphics
        End Get
        Set(ByVal value As Graphics)
            _myGraphics = value
        End Set
    End Property
    Public Property Document() As Document
        Get
            Return _document
        End Get
        Set(ByVal value As Document)
            _document = value
        End Set
    End Property
    Public ReadOnly Property DataColumns() As Collections.ObjectModel.Collection(Of CDataColumn)
        Get
            Return _dataColumns
        End Get
    End Property
    Public ReadOnly Property SubDataColumns() As Collections.ObjectModel.Collection(Of CDataColumn)
        Get
            Return _subDataColumns
        End Get
    End Property
    Public Property DataColumnItems() As Integer
        Get
            Return _dataColumnItems
        End Get
        Set(ByVal value As Integer)
            _dataColumnItems = value
        End Set
    End Property
    Public Property TotalDataColumnItems() As Integer
        Get
            Return _totalDataColumnItems
        End Get
        Set(ByVal value As Integer)
            _totalDataColumnItems = value
        End Set
    End Property
    Public Property DataColumnHeader0() As String
        Get
            Return _dataColumnHeader0
        End Get
        Set(ByVal value As String)
            _dataColumnHeader0 = value
        End Set
    End Property
    Public Property DataColumnHeader1() As String
        Get
            Return _dataColumnHeader1
        End Get
        Set(ByVal value As String)
            _dataColumnHeader1 = value
        End Set
    End Property
    Public Property DataColumnHeader2() As String
        Get
            Return _dataColumnHeader2
        End Get
        Set(ByVal value As String)
            _dataColumnHeader2 = value
        End Set
    End Property
    Public Property DataColumnHeader3() As String
        Get
            Return _dataColumnHeader3
        End Get
        Set(ByVal value As String)
            _dataColumnHeader3 = value
        End Set
    End Property
    Public Property DataColumnHeader4() As String
        Get
            Return _dataColumnHeader4
        End Get
        Set(ByVal value As String)
            _dataColumnHeader4 = value
        End Set
    End Property
    Public Property PictureBoxPage() As PictureBox
        Get
            Return _pictureBoxPage
        End Get
        Set(ByVal value As PictureBox)
            _pictureBoxPage = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Selects which Document page type ChangePageView shows.
    ''' </summary>
    Enum PageView
        CardPage
        CallPage
    End Enum

    ''' <summary>
    ''' Creating the columns here lets the loaders index DataColumns(0) to (4) and SubDataColumns(0)
    ''' to (4) without checking that they exist.
    ''' </summary>
    Friend Sub New()
        CreateDataColumns()
    End Sub

    ''' <summary>
    ''' Empty hook; Close calls it, and subclasses can override it to persist their settings.
    ''' </summary>
    Public Overridable Sub SaveActivitySettings()

    End Sub

    ''' <summary>
    ''' Clears the same 100 slots that LoadDataColumnValues reads.
    ''' </summary>
    Public Sub ResetOperations()

        For Index2 As Integer = 0 To 99
            Operations(Index2).Answer = ""
            Operations(Index2).Question = ""
            Operations(Index2).Operation = ""
        Next
    End Sub

    ''' <summary>
    ''' Skipped while an activity is loading, so restoring one does not regenerate pages partway
    ''' through. Menus are refreshed after each generate.
    ''' </summary>
    Friend Sub OnGenerateActivity(ByVal sender As System.Object, ByVal e As MyEventArgs)

        If Workspace.LoadingActivity = True Then Exit Sub
        Generate()
        Workspace.MenuUpdate()

    End Sub

    Friend Sub OnGenerateLayout(ByVal sender As System.Object, ByVal e As GenerateEventArgs)

        If Workspace.LoadingActivity = True Then Exit Sub

        ' The layout choices from the event are copied onto the Document before Generate runs, so
        ' the new pages use them.
        Document.FreeCell = e.FreeCell
        Document.FreeCellText = e.FreeCellText
        Document.ShowAnswersOnCards = e.ShowAnswers
        Generate()
        Workspace.MenuUpdate()

    End Sub

    ''' <summary>
    ''' Operations are dealt round-robin, so index n goes to column n Mod 5, item n \ 5. Operation 7
    ''' lands in column 2, item 1, and operation 99 in column 4, item 19. Each column must therefore
    ''' hold at least twenty items.
    ''' </summary>
    Public Overridable Sub LoadDataColumnValues()

        Dim column As Integer
        Dim item As Integer

        For index2 As Integer = 0 To 99

            DataColumns.Item(column).DataItems.Item(item).Question = Operations(index2).Question
            DataColumns.Item(column).DataItems.Item(item).Answer = Operations(index2).Answer

            column += 1

            If column = 5 Then
                column = 0
                item += 1
            End If

        Next

    End Sub

    Public Sub CreateDataColumns()
        ' Load data columns
        For Column As Integer = 0 To 4
            Dim dataColumn As New CDataColumn(Column)
            DataColumns.Add(dataColumn)
        Next
        ' The sub columns get no headers here; LoadSubDataSet blanks theirs.
        LoadDataColumnHeaders()

        ' Load sub data column used for each call
        For Column As Integer = 0 To 4
            Dim dataColumn As New CDataColumn(Column)
            SubDataColumns.Add(dataColumn)
        Next

    End Sub
    Public Sub LoadDataColumnHeaders()

        DataColumns(0).ColumnHeader = DataColumnHeader0
        DataColumns(1).ColumnHeader = DataColumnHeader1
        DataColumns(2).ColumnHeader = DataColumnHeader2
        DataColumns(3).ColumnHeader = DataColumnHeader3
        DataColumns(4).ColumnHeader = DataColumnHeader4

    End Sub

    ''' <summary>
    ''' Returns False without building anything when no card layout is selected, and True once pages
    ''' are created.
    ''' </summary>
    Friend Function BuildPages(ByVal activityLayout As ActivityLayoutSettings) As Boolean

        Dim numberOfCallSheets As Integer
        Dim numberOfCardSheets As Integer
        Dim numberOfColumns As Integer
        Dim numberOfRows As Integer
        Dim header As String = String.Empty

        Dim cardLayout As String = String.Empty


        If activityLayout.ComboBoxCardLayout.Text = String.Empty Then
            Return False
        End If

        cardLayout = activityLayout.ComboBoxCardLayout.Text
        ' The first character of the layout text is taken as the column count and the last as the
        ' row count, each converted implicitly: "4 x 3" gives 4 columns and 3 rows. Only
        ' single-digit counts are read correctly.
        numberOfColumns = cardLayout.Substring(0, 1)
        numberOfRows = cardLayout.Substring(cardLayout.Length - 1)

        ' A blank sheet count is replaced by 1 and written back to the textbox, so the user sees
        ' the value actually used.
        If activityLayout.TextBoxNumberOfCardSheets.Text.Trim = String.Empty Then activityLayout.TextBoxNumberOfCardSheets.Text = 1
        numberOfCardSheets = CInt(activityLayout.TextBoxNumberOfCardSheets.Text)

        If activityLayout.TextBoxNumberOfCallSheets.Text.Trim = String.Empty Then activityLayout.TextBoxNumberOfCallSheets.Text = 1
        numberOfCallSheets = CInt(activityLayout.TextBoxNumberOfCallSheets.Text)

        DataColumnItems = CInt(activityLayout.ComboBoxDataColumnItems.Text)

        header = activityLayout.TextBoxHeader.Text

        Document.CreateDocumentPages(numberOfCardSheets, numberOfCallSheets, numberOfColumns, numberOfRows, DataColumnItems, header)

        Return True

    End Function
    Friend Sub LoadPageData(ByVal activityLayout As ActivityLayoutSettings)


        DataColumnItems = CInt(activityLayout.ComboBoxDataColumnItems.Text)
        ' Five columns are assumed, so 15 items per column gives 75 in total.
        TotalDataColumnItems = DataColumnItems * 5

        LoadSubDataSet(DataColumnItems)

        Document.CardCaptions(DataColumnItems)
        Document.CallCaptions(DataColumnItems, TotalDataColumnItems)

    End Sub

    ''' <summary>
    ''' Every item in the sub columns is blanked first, so any item that this call does not fill
    ''' stays empty rather than keeping an earlier selection.
    ''' </summary>
    Public Sub LoadSubDataSet(ByVal itemCount As Integer)

        ' Used to create a sub set of data from the data set that was set up with specific targeted events

        Dim column As Integer
        Dim card As Integer
        Dim randomArray() As Integer

        For Each dataColumn As CDataColumn In SubDataColumns
            dataColumn.ColumnHeader = String.Empty
            For Each dataItem As CDataItem In dataColumn.DataItems
                dataItem.Answer = String.Empty
                dataItem.Question = String.Empty
            Next
        Next

        ' Create a set numbers in random order. Used to set up individual cards to select data from complete data set. This
        ' makes sure that each data set starts off with a different target number

        Dim randomNumberGen As New RandomGenerator
        For Each dataColumn As CDataColumn In DataColumns

            ' The array has 21 slots, but only the first 20 are read. Each value is used as an
            ' item position in the column, so it must be a valid index there.
            ReDim randomArray(20)

            randomArray = randomNumberGen.RandomNumbers(randomArray)

            If randomArray Is Nothing Then
                Continue For
            End If

            ' The card counter restarts for each column and rises only when an item is copied.
            card = 0

            For index As Integer = 0 To 19

                ' Items whose question and answer are both blank are skipped, so empty entries
                ' never reach the cards. If a column has fewer non-blank items than itemCount
                ' among the 20 positions, its remaining sub items stay blank.
                If dataColumn.DataItems(randomArray(index)).Question.Trim = "" And dataColumn.DataItems(randomArray(index)).Answer.Trim = "" Then
                Else
                    SubDataColumns(column).DataItems(card).Question = dataColumn.DataItems(randomArray(index)).Question
                    SubDataColumns(column).DataItems(card).Answer = dataColumn.DataItems(randomArray(index)).Answer
                    card += 1
                End If

                If card = itemCount Then
                    Exit For
                End If

            Next

            ' Advances with each column, so SubDataColumns(i) is filled from DataColumns(i).
            column += 1

        Next

    End Sub

    ''' <summary>
    ''' The box is always stored, but while a saved activity is loading it is neither shown nor
    ''' repainted.
    ''' </summary>
    Friend Sub ShowDocument(ByVal pageBox As PictureBox)

        PictureBoxPage = pageBox
        
        If Workspace.LoadingSavedActivity = False Then

            pageBox.Visible = True
            pageBox.Refresh()

        End If

    End Sub

    ''' <summary>
    ''' Resizes the box and recreates its bitmap before drawing. RefreshPage reuses the current
    ''' bitmap, so call this method instead after the zoom or the page size changes.
    ''' </summary>
    Public Sub RefreshPageSize()

        Dim pageBox As PictureBox = AcquirePictureBoxPage()

        PageSizing(pageBox)
        Document.DrawPage()
        pageBox.Refresh()

    End Sub

    Public Sub RefreshPage()

        Dim pageBox As PictureBox = AcquirePictureBoxPage()

        Document.DrawPage()
        pageBox.Refresh()

    End Sub


    Public Sub ChangePageView(ByVal view As Activity.PageView)

        Select Case view
            Case Activity.PageView.CallPage
                ' Document.CurrentPageType takes these lowercase strings.
                Document.CurrentPageType = "callpage"
            Case Activity.PageView.CardPage
                Document.CurrentPageType = "cardpage"
        End Select

        RefreshPage()

    End Sub

    ''' <summary>
    ''' A zoom below 0.3 is reset to 0.5. Without a printer, a fixed 850 by 1100 base is scaled,
    ''' giving 425 by 550 pixels at zoom 0.5. With a printer, the Document's page size is used, and
    ''' any dimension under 200 is reset to 850 or 1100.
    ''' </summary>
    Private Sub PageSizing(ByVal pageBox As PictureBox)

        'Sets size for certain window before print page sizes are acquired
        If Document.Zoom < 0.3 Then Document.Zoom = 0.5

        If PrinterInstalled() = False Then

            pageBox.Width = CSng(850 * Document.Zoom)
            pageBox.Height = CSng(1100 * Document.Zoom)

        Else

            If Document.PageWidth < 200 Then Document.PageWidth = 850
            If Document.PageHeight < 200 Then Document.PageHeight = 1100


            pageBox.Width = CSng(Document.PageWidth * Document.Zoom)
            pageBox.Height = CSng(Document.PageHeight * Document.Zoom)

        End If

        ' The old graphics and image are disposed only after the new bitmap is in place, so the
        ' box never holds a disposed image. MyGraphics then draws into the new bitmap.
        If MyGraphics IsNot Nothing Then MyGraphics.Dispose()
        Dim oldImage As Image = pageBox.Image
        pageBox.Image = New Bitmap(pageBox.Width, pageBox.Height, System.Drawing.Imaging.PixelFormat.Format24bppRgb)
        If oldImage IsNot Nothing Then oldImage.Dispose()
        MyGraphics = Graphics.FromImage(pageBox.Image)

    End Sub

    ''' <summary>
    ''' Settings are saved on close for any activity except one named "Edit".
    ''' </summary>
    Public Sub Close()

        If Me.ActivityName <> "Edit" Then
            SaveActivitySettings()
        End If

    End Sub

    ''' <summary>
    ''' Settings are copied into CActivityData before the file is opened, then serialized as XML.
    ''' ActivityIsDirty is cleared only after a successful write; on any failure the message is
    ''' shown and the flag keeps its value.
    ''' </summary>
    Public Sub SaveActivityData(ByVal filePath As String)

        Dim writer As StreamWriter = Nothing
        Dim bingoWriter As CActivityData = Nothing

        bingoWriter = New CActivityData
        bingoWriter.SaveSettings(Me)

        Try

            writer = New StreamWriter(filePath)
            Dim Serial As XmlSerializer = New XmlSerializer(bingoWriter.GetType())
            Serial.Serialize(writer, bingoWriter)
            writer.Close()
            ActivityIsDirty = False

        Catch exception As Exception
            MessageBox.Show(exception.Message, Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, _
                            MessageBoxDefaultButton.Button1, GetMessageBoxOptions)
        Finally
            If writer IsNot Nothing Then writer.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Empty hook for subclasses that restore an activity from a saved file.
    ''' </summary>
    Public Overridable Sub ApplyActivityData(ByVal filePath As String)

    End Sub


End Class
End Namespace
