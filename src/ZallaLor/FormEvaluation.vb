' Opens the product purchase page when the Buy button is clicked, and calls NoBrowserAccess if
' starting it throws any exception.
Namespace ZallaLor
Public Class FormEvaluation

    Private Sub ButtonBuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonBuy.Click
        Try

            Dim ProductUrl As String = "http://www.bingo-vendor.example/products/bingo/purchase.aspx"
            System.Diagnostics.Process.Start(ProductUrl)
        Catch ex As Exception
            NoBrowserAccess()
        End Try
    End Sub
End Class
End Namespace
