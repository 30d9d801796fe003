' Collects activity settings from the form's controls and raises OnGenerateActivity whenever a
' setting changes: a combo box selection, a check box toggle, Enter in a text box, or focus
' leaving a text box. Every trigger goes through DoGenerateActivity, which does nothing while the
' workspace form reports it is loading an activity. The event arguments carry only the
' include-free flag, the free-cell text and the show-answers flag. The two sheet-count boxes share
' HandleKeyPress to reject non-numeric keys, and they are reset to 0 if left blank.
Namespace ZallaLor
Public Class ActivityLayoutSettings

    ''' <summary>
    ''' Listeners rebuild the activity from the GenerateEventArgs passed with this event.
    ''' </summary>
    Public Event OnGenerateActivity As EventHandler(Of GenerateEventArgs)


    Public Sub DoGenerateActivity()
        ' Changes made to the controls while an activity is loading would otherwise fire many
        ' regenerations, so they are ignored here.
        If My.Forms.Workspace.LoadingActivity Then Exit Sub

        Dim bIncludeFree As Boolean = CheckBoxIncludeFree.Checked
        Dim strFreeCellText As String = TextBoxFreeCell.Text
        Dim bShowAnswers As Boolean = CheckBoxShowAnswers.Checked

        RaiseEvent OnGenerateActivity(Me, New GenerateEventArgs(bIncludeFree, strFreeCellText, bShowAnswers))

    End Sub

    ''' <summary>
    ''' The layout text must start and end with a digit, because each dimension is read as one
    ''' character. For example, "5x5" gives 5 * 5 = 25 call sheets. A layout like "10x10" would read
    ''' as 1 and 0, and non-digit ends make CInt throw.
    ''' </summary>
    Private Sub CheckBoxCardLayout_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxCardLayout.SelectedIndexChanged
        Dim intWidth As Integer
        Dim intLength As Integer

        Dim strLayout As String = ComboBoxCardLayout.Text

        intWidth = CInt(strLayout.Substring(0, 1))
        intLength = CInt(strLayout.Substring((strLayout.Length - 1)))

        ' Setting Text in code does not raise Leave, so regeneration is called explicitly below.
        TextBoxNumberOfCallSheets.Text = CStr(intWidth * intLength)

        DoGenerateActivity()
    End Sub

    Private Sub CheckBoxDataColumnItems_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxDataColumnItems.SelectedIndexChanged
        DoGenerateActivity()
    End Sub

    Private Sub CheckBoxIncludeFree_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxIncludeFree.CheckStateChanged
        DoGenerateActivity()
    End Sub

    Private Sub CheckBoxShowAnswers_CheckStateChanged(sender As System.Object, e As System.EventArgs) Handles CheckBoxShowAnswers.CheckStateChanged
        DoGenerateActivity()
    End Sub
    Private Sub TextBoxNumberOfCardSheets_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNumberOfCardSheets.KeyPress
        ' Setting Handled to True stops the character from reaching the text box, so only accepted
        ' keys are typed.
        e.Handled = HandleKeyPress(e)
        If e.Handled Then
            Beep()
        End If
    End Sub
    Private Sub TextBoxNumberOfCallSheets_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxNumberOfCallSheets.KeyPress
        e.Handled = HandleKeyPress(e)
        If e.Handled Then
            Beep()
        End If
    End Sub

    Private Sub TextBoxNumberOfCardSheets_Leave(sender As System.Object, e As System.EventArgs) Handles TextBoxNumberOfCardSheets.Leave
        ' A blank box becomes "0", so the field never stays empty after focus leaves it.
        If Trim(TextBoxNumberOfCardSheets.Text) = "" Then
            TextBoxNumberOfCardSheets.Text = CStr(0)
        End If
        DoGenerateActivity()
    End Sub

    Private Sub TextBoxNumberOfCallSheets_Leave(sender As System.Object, e As System.EventArgs) Handles TextBoxNumberOfCallSheets.Leave
        If Trim(TextBoxNumberOfCallSheets.Text) = "" Then
            TextBoxNumberOfCallSheets.Text = CStr(0)
        End If
        DoGenerateActivity()
    End Sub

    ''' <summary>
    ''' Returns True to reject a key. A missing argument is rejected. Control characters such as
    ''' Backspace are allowed so editing still works. IsNumber also admits numeric characters that
    ''' are not plain digits, for example '½'.
    ''' </summary>
    Public Shared Function HandleKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs) As Boolean
        If e Is Nothing Then Return True
        If Char.IsDigit(e.KeyChar) OrElse _
            Char.IsControl(e.KeyChar) OrElse _
            Char.IsNumber(e.KeyChar) Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub TextBoxHeader_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxHeader.KeyUp
        ' Enter regenerates at once without needing focus to leave the box.
        If e.KeyCode = Keys.Enter Then
            DoGenerateActivity()
        End If
    End Sub


    Private Sub TextBoxHeader_Leave(sender As System.Object, e As System.EventArgs) Handles TextBoxHeader.Leave
        DoGenerateActivity()
    End Sub

    Private Sub TextBoxFreeCell_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFreeCell.KeyUp
        If e.KeyCode = Keys.Enter Then
            DoGenerateActivity()
        End If
    End Sub

    Private Sub TextBoxFreeCell_Leave(sender As System.Object, e As System.EventArgs) Handles TextBoxFreeCell.Leave
        DoGenerateActivity()
    End Sub
End Class
End Namespace
