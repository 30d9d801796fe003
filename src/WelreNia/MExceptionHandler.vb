Imports System
Imports WelreNia

Namespace WelreNia
''' <summary>
''' Builds a plain-text report from an exception and shows it in FExceptions. The caller is blocked
''' until the user closes the dialog.
''' </summary>
Module MExceptionHandler

    ' ------------------------------------------------------------------------------------------------------------
    ' Purposes:  Pops up the exceptions form in catch blocks, includes information in message sent to tech support
    '
    ' Inputs:    strModule as String - name of the module in which the exception occurred
    '            ex as System.Exception - the exception that occurred
    '  
    ' Returns:   Void
    ' ------------------------------------------------------------------------------------------------------------
    Public Sub HandleException(ByVal strModule As String, ByVal ex As Exception)

        Dim strException As String = String.Empty
        Dim strVersion As String = String.Empty
        Dim strApplication As String
        Dim strEmail As String
        Dim strDate As String
        strApplication = String.Empty
        strEmail = String.Empty
        strDate = String.Empty

        ' This Try has no Catch, so a failure while building or showing the report propagates to
        ' the caller.
        Try
            ' -------------------------------------------------------------------
            ' Initialize local variables
            ' -------------------------------------------------------------------
            Dim vrsn As System.Version = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version
            strVersion = "Version " & vrsn.Major & "." & vrsn.Minor & "." & vrsn.Build
            vrsn = Nothing

            strApplication = MStart.Workspace.ApplicationName
            strEmail = "support@zallalor.example"
            strDate = Date.Today.ToLongDateString

            Dim strBeginStack As String = String.Empty
            Dim intColonPosition As Int32 = 0
            Dim intRightAnglePosition As Int32 = 0
            Dim strStack As String = String.Empty
            Dim strEndStack As String = String.Empty

            ' NOTE:  The call stack for release code consists of sequential string segments which are separated
            ' NOTE:  by single carat characters (\) except for one segment which is separated by a double carat 
            ' NOTE:  (\\) in the form of [SEGMENT]\[SEGMENT]\[SEGMENT]\\[SEGMENT]\[SEGMENT]\[SEGMENT]. The confusing,
            ' NOTE:  difficult to read double slash with the MSFT-created-segment at the end of the call stack, which
            ' NOTE:  incorrectly sets the starting location of the incident to one module removed from where it actually
            ' NOTE:  occurred, is replaced in this code with a more readable single slash.

            ' NOTE:  This routine expects the ending portion of the stack, which includes the actual module where the
            ' NOTE:  exception occured, to be separated by a colon from the line number in the module. It extracts the 
            ' NOTE:  the segment and line number ( K:\PRODUCTSourceDebug\DMD.vb:line 1684 ) and the remainder of the
            ' NOTE:  the call stack, which is concatinated into a more easily-read single string ( for display below ).

            Try
                ' -------------------------------------------------------------------
                ' Find the double slash in the call stack
                ' -------------------------------------------------------------------
                intColonPosition = ex.StackTrace.IndexOf("\")
                ' The colon is the first one after that backslash, the one before the first
                ' frame's line number. Only the first frame's path is left out of the report.
                intRightAnglePosition = ex.StackTrace.IndexOf(":", intColonPosition)
                ' Keeps the text up to two characters before the first backslash. For example, a
                ' backslash at index 20 keeps characters 0 to 17. With no backslash, IndexOf gives
                ' -1, the length is negative and Substring throws. The Catch then keeps the whole
                ' trace and strEndStack stays empty. A trace of Nothing also ends in the Catch.
                strBeginStack = ex.StackTrace.Substring(0, intColonPosition - 2)
                strEndStack = ex.StackTrace.Substring(intRightAnglePosition + 1)
            Catch strError As Exception
                ' If a double slash is not detected ( debug mode ), nothing need be done on a best
                ' effort basis, except to handle the error
                ' Do nothing except copy the entire call stack
                strBeginStack = ex.StackTrace
            End Try

            ' -------------------------------------------------------------------
            ' Concatenate the pieces for display
            ' -------------------------------------------------------------------
            strException = "EXCEPTION: " & ex.Message & vbCrLf & _
                            "E-MAIL TO:  " & strEmail & vbCrLf & _
                            "APPLICATION:  " & strApplication & vbCrLf & _
                            "VERSION:  " & strVersion & vbCrLf & _
                            "DATE:  " & strDate & vbCrLf & _
                            "MODULE:  " & strModule & vbCrLf & _
                            "METHOD:  " & ex.TargetSite.Name & vbCrLf & _
                            "STACK: " & strBeginStack & strEndStack

            ' -------------------------------------------------------------------
            ' Instantiate error message form
            ' -------------------------------------------------------------------
            Dim objExceptionForm As FExceptions
            objExceptionForm = New FExceptions

            ' Place exception info in textbox property
            objExceptionForm.txtException.Text = objExceptionForm.txtException.Text & strException
            ' Modal. Each call creates a new dialog, and the report text is read only from this
            ' form.
            objExceptionForm.ShowDialog()
            objExceptionForm.Dispose()

        Finally

        End Try

    End Sub

End Module
End Namespace
