' Sets up the traditional bingo screen on top of CActivityUI: the base constructor gets the parent
' first, then the controls panel is shown and repainted and the content title border hidden.
Namespace WelreNia
Public Class CTraditionalBingoUI
    Inherits CActivityUI

    Private _strModuleName As String = "CTraditionalBingoUI"

    Public Sub New(ByVal objParent As Object)
        MyBase.New(objParent)

        Try

            ' Show the controls
            ' =================
            Me.pnlControls.Visible = True
            Me.pnlControls.Refresh()
            Me.pnlContentTitleBorder.Visible = False

        Catch ex As Exception
            Call MExceptionHandler.HandleException(_strModuleName, ex)
            Exit Sub
        End Try
    End Sub

End Class
End Namespace
