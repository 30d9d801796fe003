' Sets up the edit-mode panel, whose edit button opens a DataGrid window modally and disposes it
' once closed.
Option Strict On

Namespace ZallaLor
Public Class EditModeActivityUI

    Public Sub New()
        InitializeComponent()



    End Sub

    Private Sub ButtonEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit.Click
        Using dg As New DataGrid
            dg.ShowDialog()
        End Using
    End Sub
End Class
End Namespace
