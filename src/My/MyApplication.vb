' Handles the application's lifetime events. At startup it turns on trial mode and records any
' file path passed on the command line. A second launch hands its file path to the Workspace that
' is already open. An unhandled exception is reported without ending the program, after the
' workspace's cursor and loading flags are reset.
Imports System.Windows.Forms
Imports ZallaLor

Namespace My
    Partial Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup

            GlobalVariables.MyGlobalVariables.Trial = True

            Dim CommandLineParameters As String = String.Empty

            ' The arguments are joined with single spaces and then trimmed, so a path split across
            ' several arguments becomes one string again; the arguments "My" and "List.xml" become
            ' "My List.xml".
            For Each CommandLineParameter As String In e.CommandLine
                CommandLineParameters = CommandLineParameters & " " & CommandLineParameter
            Next

            ' The path is only stored here, not checked or opened.
            If CommandLineParameters.Trim <> String.Empty Then

                'Open with

                GlobalVariables.MyGlobalVariables.OpenWithFilePath = CommandLineParameters.Trim

            End If
        End Sub

        Private Sub MyApplication_StartupNextInstance(sender As Object, e As ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance

            'Single instance already running. This instance is being opened with another file

            Dim CommandLineParameters As String = String.Empty

            For Each CommandLineParameter As String In e.CommandLine
                CommandLineParameters = CommandLineParameters & " " & CommandLineParameter
            Next

            If CommandLineParameters.Trim <> String.Empty Then

                ' Unlike startup, the joined path must name an existing file before Workspace
                ' opens it; anything else is ignored.
                If IO.File.Exists(CommandLineParameters.Trim) Then
                    My.Forms.Workspace.OpenWithFile(CommandLineParameters.Trim)
                End If

            End If

        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            My.Forms.Workspace.Cursor = Cursors.Default
            ' A load cut short by the error leaves its flags set; they are cleared so the toolbars,
            ' tabs and activity settings respond again.
            My.Forms.Workspace.LoadingActivity = False
            My.Forms.Workspace.LoadingSavedActivity = False
            My.Forms.Workspace.BlockToolbarEvents = False
            My.Forms.Workspace.AllowTabProcessing = True
            ExceptionHandler.HandleException(e.Exception)
            ' Setting ExitApplication to False keeps the application running after the exception
            ' has been reported.
            e.ExitApplication = False
        End Sub

        Private Sub MyApplication_Shutdown(sender As Object, e As System.EventArgs) Handles Me.Shutdown

        End Sub
    End Class
End Namespace
