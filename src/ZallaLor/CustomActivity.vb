Option Strict On
Option Explicit On
Option Infer Off
Imports System.IO

Imports System.Security.Permissions
Imports System.Xml.Serialization
Namespace ZallaLor
''' <summary>
''' Customizable activity. Its layout settings are kept per activity name in an XML file under the
''' application data folder, loaded on construction and written back by SaveActivitySettings.
''' </summary>
Public Class CustomActivity
    Inherits Activity
    Implements IDisposable

    ' Maintains a count of instances of this activity in case
    ' multiple instances are needed.
    Private Shared m_activityCount As Integer

    ' Activity user interface
    Private _activityUI As CustomActivityUI = _
        New CustomActivityUI()

    Private _activitySettings As ActivitySettings = _
        New ActivitySettings()

    ' Derived class Activity user interface
    Public Property ActivityUI() As CustomActivityUI
        Get
            Return _activityUI
        End Get
        Set(ByVal value As CustomActivityUI)
            _activityUI = value
        End Set
    End Property

    ' Activity layout settings
    Public Property ActivitySettings() As ActivitySettings
        Get
            Return _activitySettings
        End Get
        Set(ByVal value As ActivitySettings)
            _activitySettings = value
        End Set
    End Property


    ''' <summary>
    ''' Every instance increments the shared count, so titles are always numbered, e.g. the second
    ''' "Custom" is "Custom 2". Saved settings are applied before the generate handler is attached.
    ''' </summary>
    Public Sub New(ByVal activityName As String)

        ' Increment activity count to track launched instances of activity
        m_activityCount += 1

        ' Set activity name
        Me.ActivityName = activityName

        ' Set activity tab title
        Me.ActivityTitle = activityName & " " & CStr(m_activityCount)

        Me.Document = New Document(Me)

        ' Retrieve previously saved activity settings
        GetActivitySettings()

        AddHandler ActivityUI.ActivityLayoutSettings.OnGenerateActivity, AddressOf Me.OnGenerateLayout

    End Sub

#Region " Subs "
    ''' <summary>
    ''' The file name is the lowercased activity name plus ".xml", so "Custom" reads "custom.xml".
    ''' With no file, the defaults of a new ActivitySettings are applied.
    ''' </summary>
    Private Sub GetActivitySettings()
        Dim filePath As String = Workspace.ApplicationDataFolder & "\" & Me.ActivityName.ToLowerInvariant & ".xml"

        If System.IO.File.Exists(filePath) Then
            ' file exists

            ' Create StreamReader object to load setting data from file path
            Dim sr As New IO.StreamReader(filePath)

            ' Create XmlSerializer object to configure deserialization data type
            Dim formatter As New Xml.Serialization.XmlSerializer(GetType(ActivitySettings))

            Try
                ' Deserialize setting data into object
                Me.ActivitySettings = CType(formatter.Deserialize(sr), ActivitySettings)
                sr.Close()
            Catch ex As Exception
                sr.Close()
                ' A file that cannot be deserialized is deleted, so later launches start from
                ' defaults instead of failing again. The current settings are still applied below.
                System.IO.File.Delete(filePath)
            End Try
        End If

        ' Apply settings to activity layout panel
        Me.ActivitySettings.ApplySettings(Me, ActivityUI.ActivityLayoutSettings)

    End Sub
    Public Overrides Sub SaveActivitySettings()

        ' Panel values are copied into ActivitySettings first so the file holds what the user last
        ' set.
        Me.ActivitySettings.SaveSettings(Me, ActivityUI.ActivityLayoutSettings)
        Dim filePath As String = Workspace.ApplicationDataFolder & "\" & Me.ActivityName.ToLowerInvariant & ".xml"
        Dim sw As StreamWriter = Nothing

        ' Create StreamWriter object to save setting data to file path
        Try
            sw = New StreamWriter(filePath)
            ' The runtime type is used so a derived settings object serializes its own fields.
            Dim serializer As XmlSerializer = New XmlSerializer(Me.ActivitySettings.GetType())
            serializer.Serialize(sw, Me.ActivitySettings)

        Catch ex As Exception

        Finally
            ' Write errors are swallowed, but the writer is still closed so the file handle is
            ' released.
            If sw IsNot Nothing Then
                sw.Close()
            End If
        End Try

    End Sub
#End Region


    ' Creates controls associated with right pane of activity editing interface and
    ' returns a reference to the user control containing those controls.
    Public Overrides Function AcquireActivityUI() As System.Windows.Forms.UserControl
        ActivityUI.Dock = DockStyle.Fill
        Return ActivityUI
    End Function

    Public Overrides Function AcquirePictureBoxPage() As System.Windows.Forms.PictureBox
        Return ActivityUI.PictureBoxPage
    End Function

    ' Creates controls associated with left pane of activity editing interface and
    ' returns a reference to the user control containing those controls.
    Public Overrides Function AcquireActivityLayoutSettings() As ActivityLayoutSettings
        Return ActivityUI.ActivityLayoutSettings
    End Function

    ' Retrieves layout settings captured by the activity run-time interface at generation time;
    ' builds and displays activity pages in activity run-time interface
    Public Overrides Sub Generate()
        Cursor.Current = Cursors.WaitCursor

        '' examine controls and set proper defaults
        '' check for zeros
        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text.Trim = String.Empty Or ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = "0" Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCardSheets.Text = My.Resources.stringNumber1
        End If
        '' check for null
        If ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text.Trim = String.Empty Then
            ActivityUI.ActivityLayoutSettings.TextBoxNumberOfCallSheets.Text = My.Resources.stringNumber0
        End If

        BuildPages(ActivityUI.ActivityLayoutSettings)
        LoadPageData(ActivityUI.ActivityLayoutSettings)
        ShowDocument(ActivityUI.PictureBoxPage)
        RefreshPageSize()

        Cursor.Current = Cursors.Default
    End Sub

#Region " IDisposable Support "

    ''' <summary>
    ''' The owned UI is disposed at most once. The flag is also set when called with disposing
    ''' False.
    ''' </summary>
    Protected Overloads Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' DO NOT TAKE OUT.
                Me._activityUI.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
End Namespace
