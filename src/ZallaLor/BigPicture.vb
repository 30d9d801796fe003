' Closes this form when its ButtonClose button is clicked.
Namespace ZallaLor
Public Class BigPicture

    Private Sub ButtonClose_Click(sender As System.Object, e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
End Namespace
