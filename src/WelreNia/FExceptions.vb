' Dialog that displays the exception report built by MExceptionHandler.HandleException, which
' fills txtException before showing this form modally. The user can close it, copy the report to
' the clipboard, or save it as a text file. Errors while copying or saving go back to
' HandleException, which opens another instance of this dialog.
Namespace WelreNia
Public Class FExceptions
    ' ------------------------------------------------------------------------------------------------------------
    ' Class constructor
    ' ------------------------------------------------------------------------------------------------------------
    Public Sub New()

        InitializeComponent()

    End Sub


    ' ------------------------------------------------------------------------------------------------------------
    ' Close form when OK is clicked
    ' ------------------------------------------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Close()

    End Sub


    ' ------------------------------------------------------------------------------------------------------------
    ' Put exception info on clipboard
    ' ------------------------------------------------------------------------------------------------------------
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        Try
            ' Clipboard access can throw when the clipboard is unavailable, so the error is
            ' reported rather than allowed to escape the click handler.
            System.Windows.Forms.Clipboard.SetDataObject(Me.txtException.Text)
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try

    End Sub


    ' ------------------------------------------------------------------------------------------------------------
    ' Write file contents
    ' ------------------------------------------------------------------------------------------------------------
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim objWriter As System.IO.StreamWriter
        Dim objSaveFileDialog As System.Windows.Forms.SaveFileDialog

        objSaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Try
            ' The dialog starts in the user's Documents folder, and RestoreDirectory resets the
            ' process working directory after the dialog closes.
            Dim strInitialDirectory As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            objSaveFileDialog.Filter = "txt files (*.txt)|*.txt"
            objSaveFileDialog.InitialDirectory = strInitialDirectory
            objSaveFileDialog.RestoreDirectory = True
            objSaveFileDialog.FileName = "WelreNia Exception.txt"
            If objSaveFileDialog.ShowDialog = DialogResult.OK Then
                ' CreateText replaces any existing file at the chosen path, while a cancelled
                ' dialog writes nothing.
                objWriter = System.IO.File.CreateText(objSaveFileDialog.FileName)
                If Not objWriter Is Nothing Then
                    Try
                        objWriter.Write(Me.txtException.Text)
                    Finally
                        ' Closing in Finally releases the file handle even when Write fails,
                        ' before the outer Catch reports the error.
                        objWriter.Close()
                    End Try
                End If
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(Me.Name, ex)
        End Try

    End Sub

End Class
End Namespace
