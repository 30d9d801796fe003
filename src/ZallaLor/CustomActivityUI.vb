' Clicking the edit button shows a DataGrid modally, disposing it once the dialog closes.
Namespace ZallaLor
Public Class CustomActivityUI

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click

        Using Grid As New DataGrid

            Grid.ShowDialog()

        End Using

    End Sub

End Class
End Namespace
