' Partial form code that keeps the workspace's shared state in properties and runs its startup
' sequence when the form loads. The Load handler hands off to LoadRoutines, which fixes folder
' paths and then builds the bars and reads user settings. It then adjusts the title for trial
' builds, sets up tooltips and toolbars, closes the splash form, applies printer settings, shows
' the start page and opens any file passed at launch. Failures go to HandleException instead of
' escaping the form. CheckDefaultFonts repairs the two default font names held in AppSettings.
Imports System.IO
Imports DevComponents.DotNetBar
Imports System.Drawing.Printing
Imports ZallaLor.PrintAdjust

Namespace WelreNia
Partial Friend Class FWorkspace
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Properties"
    ''' <summary>
    ''' CheckDefaultFonts reads and writes this object, so it must be assigned before that method
    ''' runs.
    ''' </summary>
    Public Property AppSettings() As CAppSettings
        Get
            Return _objAppSettings
        End Get
        Set(ByVal value As CAppSettings)
            _objAppSettings = value
        End Set
    End Property

    Public Property ActiveActivity() As Object
        Get
            Return _objActiveActivity
        End Get
        Set(ByVal Value As Object)
            _objActiveActivity = Value
        End Set
    End Property

    Public Property Activities() As CActivityCollection
        Get
            Return _objActivities
        End Get
        Set(ByVal value As CActivityCollection)
            _objActivities = value
        End Set
    End Property

    Public Property AllowTabProcessing() As Boolean
        Get
            Return _blnAllowTabProcessing
        End Get
        Set(ByVal Value As Boolean)
            _blnAllowTabProcessing = Value
        End Set
    End Property

    ''' <summary>
    ''' Filled in by GetFolderPaths during load, after the folder has been created.
    ''' </summary>
    Public Property ApplicationDataFolder() As String
        Get
            Return _strApplicationDataFolder
        End Get
        Set(ByVal Value As String)
            _strApplicationDataFolder = Value
        End Set
    End Property

    Public Property MyDocumentsFolder() As String
        Get
            Return _strMyDocumentsFolder
        End Get
        Set(ByVal Value As String)
            _strMyDocumentsFolder = Value
        End Set
    End Property

    Public Property LoadingActivity() As Boolean
        Get
            Return _blnLoadingActivity
        End Get
        Set(ByVal Value As Boolean)
            _blnLoadingActivity = Value
        End Set
    End Property

    Public Property LoadingSavedActivity() As Boolean
        Get
            Return _blnLoadingSavedActivity
        End Get
        Set(ByVal Value As Boolean)
            _blnLoadingSavedActivity = Value
        End Set
    End Property

    Public Property BlockToolbarEvents() As Boolean
        Get
            Return _blnBlockToolbarEvents
        End Get
        Set(ByVal Value As Boolean)
            _blnBlockToolbarEvents = Value
        End Set
    End Property

    Public Property ApplicationName() As String
        Get
            Return _strApplicationName
        End Get
        Set(ByVal value As String)
            _strApplicationName = value
        End Set
    End Property

    Public Property HelpFile() As String
        Get
            Return _strHelpFile
        End Get
        Set(ByVal value As String)
            _strHelpFile = value
        End Set
    End Property
#End Region

#Region "StartShutdown"

    Private Sub frmWorkspace_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        LoadRoutines()
    End Sub

    ''' <summary>
    ''' The order is fixed: folder paths come before settings that may depend on them, and the
    ''' splash form closes only after the window is set up. Any exception not caught by an inner
    ''' handler stops the remaining steps.
    ''' </summary>
    Private Sub LoadRoutines()
        Try
            GetFolderPaths()
            SetupBars()
            GetUserSettings()

            If MGlobalVariables.Global.Trial Then
                ApplicationName = "WelreNia Evaluation"
                Me.Text = "WelreNia Evaluation"
            End If

            lblStatusDate.Text = DateTime.Today.ToLongDateString

            SetToolTips()
            DisableToolbars()

            ' This runs after DisableToolbars, so the close button's enabled state is the last one
            ' applied.
            btnClose.Enabled = True

            ' Tab processing is switched on only here, after the toolbars and settings are in
            ' place.
            Me.AllowTabProcessing = True


            frmSplash.Close()

            'Kill system load and stability issues on some comps
            Me.Refresh()

            'Restore the FPU status
            FixFPU()

            ' The printer settings are fixed only when a printer is present. Any failure while
            ' doing so is swallowed, so a bad printer setup cannot stop startup.
            If PrinterInstalled() Then
                Dim objPageSettings As New Drawing.Printing.PrinterSettings
                Try
                    FixPrinterSettings(objPageSettings)
                Catch ex As Exception
                    'Pass silently
                End Try
            End If

            ' Repeated after the printer step, as it was after the splash form closed.
            FixFPU()

            Try
                Dim objStartPage As CStartPage
                ' The start page has its own handler, so if it fails the later launch-file step
                ' still runs.
                objStartPage = CStartPage.Create()
                objStartPage.LoadStartPage(Me)

            Catch ex As ArithmeticException
                'Fail silently, called functions log for debug
            Catch ex As Exception
                HandleException(Me.Name, ex)
            End Try


            ' Repeated after the start page loads, before any launch file is opened.
            FixFPU()

            ' An empty path means nothing was passed at launch. A path to a file that no longer
            ' exists is skipped without a message.
            If MGlobalVariables.Global.OpenWithFilePath <> "" Then
                If System.IO.File.Exists(MGlobalVariables.Global.OpenWithFilePath) Then
                    OpenWithFile(MGlobalVariables.Global.OpenWithFilePath)
                End If
            End If

        Catch ex As Exception
            HandleException(Me.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Creates the company folder under roaming application data and then the product subfolder
    ''' inside it. ApplicationDataFolder is set only once both folders exist. If creation fails,
    ''' neither folder property is updated by this call.
    ''' </summary>
    Private Sub GetFolderPaths()
        Try

            Dim strAppDataPath As String
            Dim strZallaLornologiesPath As String
            Dim strApplicationDataPath As String

            'Combine the base folder with your specific folder....
            strAppDataPath = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            strZallaLornologiesPath = strAppDataPath & "\Jalbebex Technologies"

            'Check to see if Jalbebex Technologies company folder exists; if not, create it....
            If Not IO.Directory.Exists(strZallaLornologiesPath) Then
                IO.Directory.CreateDirectory(strZallaLornologiesPath)
            End If

            strApplicationDataPath = strAppDataPath & "\Jalbebex Technologies\WelreNia"

            'If the folder doesn't exist create it....
            If Not IO.Directory.Exists(strApplicationDataPath) Then
                IO.Directory.CreateDirectory(strApplicationDataPath)
            End If

            ApplicationDataFolder = strApplicationDataPath

            MyDocumentsFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        Catch ex As Exception
            HandleException(Me.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each default font is replaced by the result of GetFullStyleSansSerifFont in two cases: its
    ''' name is not installed, or it lacks the full set of styles. For example, a worksheet font
    ''' that was uninstalled since the last session is swapped out here. IsFontFullStyle is only
    ''' reached for names that exist.
    ''' </summary>
    Public Sub CheckDefaultFonts()
        Try

            If FontNameExists(AppSettings.DefaultInterfaceFont) = False Then
                AppSettings.DefaultInterfaceFont = GetFullStyleSansSerifFont()
            Else
                If IsFontFullStyle(AppSettings.DefaultInterfaceFont) = False Then
                    AppSettings.DefaultInterfaceFont = GetFullStyleSansSerifFont()
                End If
            End If

            If FontNameExists(AppSettings.DefaultWorksheetFont) = False Then
                AppSettings.DefaultWorksheetFont = GetFullStyleSansSerifFont()
            Else
                If IsFontFullStyle(AppSettings.DefaultWorksheetFont) = False Then
                    AppSettings.DefaultWorksheetFont = GetFullStyleSansSerifFont()
                End If
            End If

        Catch ex As Exception
            HandleException(Me.Name, ex)
        End Try
    End Sub

#End Region

End Class
End Namespace
