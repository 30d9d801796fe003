' A user control for choosing a low and a high number. Each keystroke in the two boxes is checked,
' and rejected keys beep. Leaving a box fills a blank value with 0 and then asks listeners to
' regenerate the activity through OnGenerateActivity.
Namespace ZallaLor
Public Class NumberRecognitionActivityUI

    Public Event OnGenerateActivity As EventHandler(Of MyEventArgs)

    Public Sub DoGenerateActivity()
        ' No event is raised while the workspace reports that an activity is loading.
        If My.Forms.Workspace.LoadingActivity Then Exit Sub
        RaiseEvent OnGenerateActivity(Me, New MyEventArgs)
    End Sub

    Private Sub TextBoxLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxLow.KeyPress
        ' The helper's result decides whether the key is swallowed. A swallowed key never reaches
        ' the box and is signalled with a beep.
        e.Handled = Utilities.HandleKeyPress(e)
        If e.Handled Then Beep()
    End Sub

    Private Sub TextBoxHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxHigh.KeyPress
        e.Handled = Utilities.HandleKeyPress(e)
        If e.Handled Then Beep()
    End Sub

    Private Sub TextBoxLow_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxLow.Leave
        If Trim(TextBoxLow.Text) = "" Then
            ' The integer 0 is converted implicitly to the text "0", so the range never stays
            ' blank when the activity is regenerated.
            TextBoxLow.Text = 0
        End If
        DoGenerateActivity()
    End Sub

    Private Sub TextBoxHigh_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxHigh.Leave
        If Trim(TextBoxHigh.Text) = "" Then
            TextBoxHigh.Text = 0
        End If
        DoGenerateActivity()
    End Sub

End Class
End Namespace
