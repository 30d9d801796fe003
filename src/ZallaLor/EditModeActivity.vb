Option Strict On
Option Explicit On
Option Infer Off
Imports System.Windows.Forms
Imports System.IO

Imports System.Security.Permissions
Imports System.Xml.Serialization
Namespace ZallaLor
''' <summary>
''' Activity for the editing mode. It owns one EditModeActivityUI and releases it when disposed.
''' </summary>
Public Class EditModeActivity
    Inherits Activity
    Implements IDisposable

    ' Maintains a count of instances of this activity in case
    ' multiple instances are needed.
    Private Shared m_activityCount As Integer

    ' Activity user interface
    Private _activityUI As EditModeActivityUI = _
        New EditModeActivityUI()

    ' Derived class Activity user interface
    Public Property ActivityUI() As EditModeActivityUI
        Get
            Return _activityUI
        End Get
        Set(ByVal value As EditModeActivityUI)
            _activityUI = value
        End Set
    End Property

    Public Sub New(ByVal activityName As String)
        Dim substring As String = String.Empty

        ' Only an activity named exactly "Edit" gets a numbered tab title. The shared count is
        ' never decremented, so the third "Edit" instance is titled "Edit 3". Any other name keeps
        ' its bare title.
        If activityName = "Edit" Then
            ' Increment activity count to track launched instances of activity
            m_activityCount += 1
            substring = " " & CStr(m_activityCount)
        End If

        ' Set activity name
        Me.ActivityName = activityName

        ' Set activity tab title
        Me.ActivityTitle = activityName & substring

        Me.Document = New Document(Me)

        ' The settings panel's generate request is routed to OnGenerateLayout. The handler is
        ' bound to the panel that exists now, so assigning a new ActivityUI later does not move
        ' it.
        AddHandler ActivityUI.ActivityLayoutSettings.OnGenerateActivity, AddressOf Me.OnGenerateLayout

    End Sub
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

        ' Pages must exist before page data is loaded into them, and must be shown before the page
        ' size is refreshed. With no card layout (a file that could not be read) no pages are built.
        If Not BuildPages(ActivityUI.ActivityLayoutSettings) Then Exit Sub
        LoadPageData(ActivityUI.ActivityLayoutSettings)
        ShowDocument(ActivityUI.PictureBoxPage)
        RefreshPageSize()

        Cursor.Current = Cursors.Default
    End Sub
    
    ' Creates controls associated with left pane of activity editing interface and
    ' returns a reference to the user control containing those controls.
    Public Overrides Function AcquireActivityLayoutSettings() As ActivityLayoutSettings
        Return ActivityUI.ActivityLayoutSettings
    End Function

    ' Creates controls associated with right pane of activity editing interface and
    ' returns a reference to the user control containing those controls.
    Public Overrides Function AcquireActivityUI() As System.Windows.Forms.UserControl
        ActivityUI.Dock = DockStyle.Fill
        Return ActivityUI
    End Function

    Public Overrides Function AcquirePictureBoxPage() As System.Windows.Forms.PictureBox
        Return ActivityUI.PictureBoxPage
    End Function

    ''' <summary>
    ''' Any read or parse failure shows a warning and returns without applying anything. The Finally
    ''' block still closes the reader on that early exit.
    ''' </summary>
    Public Overrides Sub ApplyActivityData(ByVal filePath As String)

        Dim sr As StreamReader = Nothing
        Dim activityDataSettings As CActivityData = New CActivityData()

        Try

            sr = New StreamReader(filePath)
            Dim serializer As XmlSerializer = New XmlSerializer(GetType(CActivityData))
            activityDataSettings = CType(serializer.Deserialize(sr), CActivityData)

            sr.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, Utilities.GetMessageBoxOptions)
            Exit Sub
        Finally
            If sr IsNot Nothing Then
                sr.Close()
            End If
        End Try

        ' Only reached when deserialization succeeded.
        activityDataSettings.ApplySettings(Me)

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
