' Relays edits of the low and high bounds into a generate request. Keystrokes in either box are
' filtered through HandleKeyPress, and leaving a box fills a blank value with 0 and then raises
' OnGenerateActivity.
Namespace ZallaLor
Public Class RomanNumeralsActivityUI

    Public Event OnGenerateActivity As EventHandler(Of MyEventArgs)
    Public Sub DoGenerateActivity()
        ' Both Leave handlers end here, so while an activity is loading neither box triggers a
        ' generate.
        If Workspace.LoadingActivity Then
            Exit Sub
        End If

        RaiseEvent OnGenerateActivity(Me, New MyEventArgs)
    End Sub

    Private Sub TextBoxLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxLow.KeyPress
        ' A True result from HandleKeyPress swallows the character and sounds a beep, while False
        ' lets it through.
        e.Handled = HandleKeyPress(e)
        If e.Handled Then
            Beep()
        End If
    End Sub

    Private Sub TextBoxHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxHigh.KeyPress
        e.Handled = HandleKeyPress(e)
        If e.Handled Then
            Beep()
        End If
    End Sub

    Private Sub TextBoxLow_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxLow.Leave
        ' A blank or whitespace-only entry becomes the text "0" before generating.
        If Trim(TextBoxLow.Text) = "" Then
            TextBoxLow.Text = 0
        End If
        DoGenerateActivity()
    End Sub

    Private Sub TextBoxHigh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxHigh.Leave
        If Trim(TextBoxHigh.Text) = "" Then
            TextBoxHigh.Text = 0
        End If
        DoGenerateActivity()
    End Sub

End Class
End Namespace
