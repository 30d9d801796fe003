' Generates a traditional bingo activity by filling each data column with 15 random numbers from
' its own shifted range, then building, loading and showing pages in the UI's picture box. Layout
' settings are read at construction from an XML file named after the activity in the application
' data folder, and SaveActivitySettings writes them back. The constructor attaches
' OnGenerateLayout to the layout control's OnGenerateActivity, so layout edits drive regeneration.
' Disposing the activity disposes its UI control.
Imports System.IO
Imports System.Xml.Serialization
Imports System.Xml
Imports Xceed.Grid

Namespace ZallaLor
Public Class TraditionalBingoActivity
    Inherits Activity
    Implements IDisposable

    ' number of times this activity is instanced
    Private Shared m_activityCount As Integer

    Private _activityUI As New TraditionalBingoActivityUI
    Public Property ActivityUI() As TraditionalBingoActivityUI
        Get
            Return _activityUI
        End Get
        Set(ByVal value As TraditionalBingoActivityUI)
            _activityUI = value
        End Set
    End Property

    Private _activitySettings As New ActivitySettings
    Public Property ActivitySettings() As ActivitySettings
        Get
            Return _activitySettings
        End Get
        Set(ByVal value As ActivitySettings)
            _activitySettings = value
        End Set
    End Property

    Public Sub New(ByVal activityName As String)
        ' The shared counter is never decremented, so titles keep numbering across instances. For
        ' example, the third activity built gets activityName followed by " 3".
        m_activityCount += 1
        Me.ActivityName = activityName
        Me.ActivityTitle = activityName & " " & m_activityCount
        Me.Document = New Document(Me)

        ' Settings are loaded and applied to the layout control before the generate handler is
        ' attached below.
        GetActivitySettings()

        ' need to track control change events that trigger generate events from the child's usercontrol to the activity obj
        AddHandler Me.ActivityUI.ActivityLayoutSettings.OnGenerateActivity, AddressOf OnGenerateLayout
    End Sub

    Private Sub GetActivitySettings()
        ' get the layout settings for this activity
        Dim filePath As String = Workspace.ApplicationDataFolder & "\" & Me.ActivityName.ToLowerInvariant & ".xml"

        ' Without a settings file, the defaults of the freshly created ActivitySettings are
        ' applied.
        If File.Exists(filePath) Then
            ' deserialize your settings from disk
            Dim reader As New StreamReader(filePath)
            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(ActivitySettings))

            Try
                Me.ActivitySettings = CType(serializer.Deserialize(reader), ActivitySettings)
                reader.Close()
            Catch ex As Exception
                reader.Close()
                ' An unreadable or malformed file is closed and deleted, and the default settings
                ' stay in place.
                File.Delete(filePath)
            End Try
        End If

        Me.ActivitySettings.ApplySettings(Me, Me.ActivityUI.ActivityLayoutSettings)
    End Sub

    Public Overrides Function AcquireActivityUI() As System.Windows.Forms.UserControl
        Me.ActivityUI.Dock = DockStyle.Fill
        Return Me.ActivityUI
    End Function

    Public Overrides Function AcquirePictureBoxPage() As PictureBox
        Return Me.ActivityUI.PictureBoxPage
    End Function

    Public Overrides Function AcquireActivityLayoutSettings() As ActivityLayoutSettings
        Return Me.ActivityUI.ActivityLayoutSettings
    End Function

    Public Overrides Sub Generate()
        Cursor.Current = Cursors.WaitCursor

        ' An empty or "0" card sheet count is reset from a resource string, and an empty call
        ' sheet count likewise, before any pages are built.
        If Me.ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text.Trim = String.Empty _
            Or Me.ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = "0" Then
            Me.ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = My.Resources.stringNumber1
        End If

        If Me.ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text.Trim() = String.Empty Then
            Me.ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text = My.Resources.stringNumber0
        End If

        ' Column data is filled before pages are built and loaded, and the document is shown
        ' before the page size is refreshed.
        ResetOperations()

        LoadDataColumnValues()

        BuildPages(Me.ActivityUI.ActivityLayoutSettings)

        LoadPageData(Me.ActivityUI.ActivityLayoutSettings)

        ShowDocument(Me.ActivityUI.PictureBoxPage)

        RefreshPageSize()
        Cursor.Current = Cursors.Default
    End Sub

    Public Overrides Sub LoadDataColumnValues()
        ' obtain 15 numbers
        ' generate questions and answers for each data column for each page
        Dim nextMin As Integer = 1
        ' Column bounds shift by 15 each time: 1 and 16 for the first column, 16 and 31 for the
        ' second, 31 and 46 for the third.
        Dim nextMax As Integer = 16
        Dim number As Integer

        Dim numberGenerator As New NumberGenerator
        For Each column As CDataColumn In Me.DataColumns
            numberGenerator.GetMyNumbers(15, nextMin, nextMax)

            ' Requires at least 15 data items per column. The same number is stored as both
            ' question and answer.
            For i As Integer = 0 To 14
                number = numberGenerator.Numbers(i).Number1
                column.DataItems(i).Question = number
                column.DataItems(i).Answer = number
            Next

            nextMin += 15
            nextMax += 15
        Next
    End Sub

    Public Overrides Sub SaveActivitySettings()
        Me.ActivitySettings.SaveSettings(Me, Me.ActivityUI.ActivityLayoutSettings)

        ' This is the same path GetActivitySettings reads, so the next instance with this activity
        ' name picks up the saved file.
        Dim filePath As String = Workspace.ApplicationDataFolder & "\" & Me.ActivityName.ToLowerInvariant & ".xml"

        ' serialize your settings to disk
        Dim writer As StreamWriter = Nothing

        Try
            writer = New StreamWriter(filePath)
            ' The settings are serialized with their runtime type. Any exception is discarded, and
            ' the writer is still closed in Finally.
            Dim serializer As New XmlSerializer(Me.ActivitySettings.GetType)
            serializer.Serialize(writer, Me.ActivitySettings)
        Catch ex As Exception
        Finally
            If writer IsNot Nothing Then
                writer.Close()
            End If
        End Try
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            ' Only an explicit Dispose releases the UI control. Once disposedValue is set, later
            ' calls skip the release.
            If disposing Then
                _activityUI.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
End Namespace
