Namespace ZallaLor
''' <summary>
''' Shown by the application framework while the workspace loads.
''' </summary>
Public Class Splash

    Private Sub Splash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblProductName.Text = My.Application.Info.ProductName
    End Sub

End Class
End Namespace
