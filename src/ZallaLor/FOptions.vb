' Lets the user choose the division and multiplication symbols kept in
' Workspace.AppSettings.Operators, and optionally delete saved settings files from the application
' data folder. The Load handler sets the radio buttons from the current symbols. The OK handler
' writes the chosen symbols back and then runs the deletions the checkboxes ask for. Deleting
' application settings removes appsettings.xml and sets BlockAppSettingsSave. Deleting worksheet
' settings removes the other .xml files in the same folder.
Namespace ZallaLor
Public Class FOptions

#Region " Declarations "
    Private _objActiveActivity As Object
#End Region

#Region " Properties "
    Public Property ActiveActivity() As Object
        Get
            Return _objActiveActivity
        End Get
        Set(ByVal Value As Object)
            _objActiveActivity = Value
        End Set
    End Property
#End Region

    'load methods
    Private Sub FOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any stored value other than "÷" selects the second option, which OK then saves as ":".
        If Workspace.AppSettings.Operators.Division = "÷" Then
            optDivision1.Checked = True
        Else
            optDivision2.Checked = True
        End If
        If Workspace.AppSettings.Operators.Multiplication = "×" Then
            optMultiplication1.Checked = True
        Else
            optMultiplication2.Checked = True
        End If
    End Sub

    'Click event registered as handler for Cancel buttons. Closes the form
    'without any further action.
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    'Click event registered as handler for OK buttons. Saves pertinent
    'values to the appropriate objects, then closes the form.
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        'Save the options to the application variables.
        If optDivision1.Checked = True Then
            Workspace.AppSettings.Operators.Division = CStr("÷")
        Else
            Workspace.AppSettings.Operators.Division = CStr(":")
        End If
        If optMultiplication1.Checked = True Then
            Workspace.AppSettings.Operators.Multiplication = CStr("×")
        Else
            Workspace.AppSettings.Operators.Multiplication = CStr("·")
        End If

        'check the status of the checkboxes and proceed with the deletions as appropriate
        Dim strAppSettingsFile As String = String.Empty
        Dim blnDeleted As Boolean = False
        If chkApplicationSettings.Checked = True Then
            strAppSettingsFile = Utilities.GetApplicationDataFolder() & "\appsettings.xml"
            If System.IO.File.Exists(strAppSettingsFile) = True Then
                System.IO.File.Delete(strAppSettingsFile)
            End If
            ' Set whether or not the file existed, so the flag follows only the checkbox.
            GlobalVariables.MyGlobalVariables.BlockAppSettingsSave = True
        End If
        If chkWorksheetSettings.Checked = True Then
            Dim dirApp As New System.IO.DirectoryInfo(Utilities.GetApplicationDataFolder())
            Dim files() As System.IO.FileInfo
            Try
                ' If the folder cannot be listed, the handler returns here and no worksheet files
                ' are deleted; the symbols and application settings steps above have already run.
                files = dirApp.GetFiles()
            Catch exp As Exception
                Exit Sub
            Finally

            End Try
            Try
                Dim xmlFile As System.IO.FileInfo
                Dim blnFailed As Boolean = False
                For Each xmlFile In files
                    ' Keeps appsettings.xml and globalformatting.xml; every other file with an
                    ' .xml extension in the folder is deleted.
                    If xmlFile.Extension = ".xml" And Not xmlFile.Name = "appsettings.xml" And Not xmlFile.Name = "globalformatting.xml" Then
                        Try
                            xmlFile.Delete()
                        Catch
                            ' A failed delete is recorded and the loop goes on, so one message
                            ' covers every file that could not be removed.
                            blnFailed = True
                        End Try
                    End If
                Next
                If blnFailed Then
                    MessageBox.Show(Me, "Some activity settings files could not be deleted.")
                End If
            Catch
            Finally

            End Try
        End If

    End Sub

    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        ' Opens the options topic of the help file found in the application's startup folder.
        Help.ShowHelp(Me, Application.StartupPath & "\WelreNia.chm", HelpNavigator.Topic, "/html/Tools - Options.htm")
    End Sub
End Class
End Namespace
