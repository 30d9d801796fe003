Namespace WelreNia
''' <summary>
''' Module used as the entry point. Forms declared here stay on the thread that runs Main.
''' </summary>
Module MStart

#Region "Member Variables"
    ' Name of module for error handling
    Private _strModuleName As String = "Start"

    ' Add known forms here to keep them in the same thread
    Friend Workspace As New FWorkspace
    Friend frmSplash As FSplash
#End Region

#Region "Main"
    ' This is the starting point of the application
    <STAThread()>
    Public Sub Main(ByVal args() As String)
        Try

            ' Set Global to Trial
            [Global].Trial = True

            ' Fix FPU Overflow
            FixFPU()

            ' Save any command line data for out index to know what to open
            Dim strArgs As String = ""
            Dim strArg As String = ""

            ' Arguments are joined with spaces, so a path split at its spaces comes back whole.
            ' One trailing space is left on the end.
            For Each strArg In args
                strArgs = strArgs & strArg & " "
            Next

            ' An empty or all-blank command line leaves OpenWithFilePath as it was.
            If strArgs.Trim <> "" Then
                [Global].OpenWithFilePath = strArgs
            End If

            ' Show the splash screen
            frmSplash = New FSplash
            frmSplash.Show()
            ' Refresh paints the splash now, because the message loop only starts at
            ' Application.Run.
            frmSplash.Refresh()

            ' Put a small delay on while the splash screen shows
            Threading.Thread.Sleep(100)

            ' Run the application
            Application.Run(Workspace)

        Catch ex As Exception

            ' Notify user of any error that occurs
            HandleException(_strModuleName, ex)

        End Try
    End Sub
#End Region

End Module

End Namespace
