' Holds the settings panel for a basic-facts arithmetic activity, with ranges for addition,
' subtraction, multiplication and division. Every setting change that should rebuild the activity
' goes through DoGenerateActivity, which raises OnGenerateActivity for the owner to handle. The
' m_blockEvents flag is shared by all the check box handlers so that one user action raises at
' most one regeneration. Key presses are filtered by Utilities.HandleKeyPress, and Leave handlers
' refill blank boxes so that every range box keeps a value.
Namespace ZallaLor
Public Class BasicFactsActivityUI
    ''' <summary>
    ''' Starts True so that CheckStateChanged events raised while the controls are being set up
    ''' before Load do not regenerate. The basic-facts handlers also set it while they change other
    ''' check boxes programmatically.
    ''' </summary>
    Private m_blockEvents As Boolean = True

    Public Event OnGenerateActivity As EventHandler(Of MyEventArgs)

    ''' <summary>
    ''' Every regeneration request goes through here, and it is skipped while
    ''' Workspace.LoadingActivity is set. Restoring a saved activity writes into these controls, so
    ''' without this guard each restored setting would rebuild the activity.
    ''' </summary>
    Public Sub DoGenerateActivity()
        If (Workspace.LoadingActivity) Then Return
        RaiseEvent OnGenerateActivity(Me, New MyEventArgs())
    End Sub

    ''' <summary>
    ''' Regeneration is allowed only once the form has loaded and its initial check states are in
    ''' place.
    ''' </summary>
    Private Sub BasicFactsActivityUI_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        m_blockEvents = False
    End Sub


    ''' <summary>
    ''' A key is suppressed when Utilities.HandleKeyPress returns True. The beep is the only
    ''' feedback the user gets for a rejected key.
    ''' </summary>
    Private Sub TextBoxAdd1Low_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) _
        Handles TextBoxAdd1Low.KeyPress, TextBoxAdd2Low.KeyPress, TextBoxAdd1High.KeyPress, TextBoxAdd2High.KeyPress, TextBoxLimitSums.KeyPress, _
                TextBoxSub1Low.KeyPress, TextBoxSub2Low.KeyPress, TextBoxSub1High.KeyPress, TextBoxSub2High.KeyPress, _
                TextBoxMult1Low.KeyPress, TextBoxMult2Low.KeyPress, TextBoxMult1High.KeyPress, TextBoxMult2High.KeyPress, _
                TextBoxDiv1Low.KeyPress, TextBoxDiv2Low.KeyPress, TextBoxDiv1High.KeyPress, TextBoxDiv2High.KeyPress, _
                TextBoxLimitDifferences.KeyPress, TextBoxDiv1High.KeyPress

        e.Handled = Utilities.HandleKeyPress(e)
        If (e.Handled) Then
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Each Leave handler refills a blank or all-space box when focus moves away, so later reads of
    ''' the range never find empty text. Assigning the integer 0 to Text stores the string "0".
    ''' </summary>
    Private Sub TextBoxAdd2Low_Leave(sender As Object, e As System.EventArgs) Handles TextBoxAdd2Low.Leave
        If (Trim(TextBoxAdd2Low.Text) = "") Then
            TextBoxAdd2Low.Text = 0
        End If
    End Sub

    Private Sub TextBoxAdd2High_Leave(sender As Object, e As System.EventArgs) Handles TextBoxAdd2High.Leave
        If (Trim(TextBoxAdd2High.Text) = "") Then
            TextBoxAdd2High.Text = 0
        End If
    End Sub

    Private Sub TextBoxAdd1Low_Leave(sender As Object, e As System.EventArgs) Handles TextBoxAdd1Low.Leave
        If (Trim(TextBoxAdd1Low.Text) = "") Then
            TextBoxAdd1Low.Text = 0
        End If
    End Sub

    Private Sub TextBoxAdd1High_Leave(sender As Object, e As System.EventArgs) Handles TextBoxAdd1High.Leave
        If (Trim(TextBoxAdd1High.Text) = "") Then
            TextBoxAdd1High.Text = 0
        End If
    End Sub

    ''' <summary>
    ''' The limit boxes follow the same rule, and a cleared limit becomes 0.
    ''' </summary>
    Private Sub TextBoxLimitSums_Leave(sender As Object, e As System.EventArgs) Handles TextBoxLimitSums.Leave
        If (Trim(TextBoxLimitSums.Text) = "") Then
            TextBoxLimitSums.Text = 0
        End If
    End Sub


    '  SUBTRACTION
    '
    Private Sub TextBoxSub2Low_Leave(sender As Object, e As System.EventArgs) Handles TextBoxSub2Low.Leave
        If (Trim(TextBoxSub2Low.Text) = "") Then
            TextBoxSub2Low.Text = 0
        End If
    End Sub

    Private Sub TextBoxSub2High_Leave(sender As Object, e As System.EventArgs) Handles TextBoxSub2High.Leave
        If (Trim(TextBoxSub2High.Text) = "") Then
            TextBoxSub2High.Text = 0
        End If
    End Sub

    Private Sub TextBoxSub1Low_Leave(sender As Object, e As System.EventArgs) Handles TextBoxSub1Low.Leave
        If (Trim(TextBoxSub1Low.Text) = "") Then
            TextBoxSub1Low.Text = 0
        End If
    End Sub

    Private Sub TextBoxSub1High_Leave(sender As Object, e As System.EventArgs) Handles TextBoxSub1High.Leave
        If (Trim(TextBoxSub1High.Text) = "") Then
            TextBoxSub1High.Text = 0
        End If
    End Sub

    Private Sub TextBoxLimitDifferences_Leave(sender As Object, e As System.EventArgs) Handles TextBoxLimitDifferences.Leave
        If (Trim(TextBoxLimitDifferences.Text) = "") Then
            TextBoxLimitDifferences.Text = 0
        End If
    End Sub

    '  MULTIPLICATION
    '
    Private Sub TextBoxMult2Low_Leave(sender As Object, e As System.EventArgs) Handles TextBoxMult2Low.Leave
        If (Trim(TextBoxMult2Low.Text) = "") Then
            TextBoxMult2Low.Text = 0
        End If
    End Sub

    Private Sub TextBoxMult2High_Leave(sender As Object, e As System.EventArgs) Handles TextBoxMult2High.Leave
        If (Trim(TextBoxMult2High.Text) = "") Then
            TextBoxMult2High.Text = 0
        End If
    End Sub

    Private Sub TextBoxMult1Low_Leave(sender As Object, e As System.EventArgs) Handles TextBoxMult1Low.Leave
        If (Trim(TextBoxMult1Low.Text) = "") Then
            TextBoxMult1Low.Text = 0
        End If
    End Sub

    Private Sub TextBoxMult1High_Leave(sender As Object, e As System.EventArgs) Handles TextBoxMult1High.Leave
        If (Trim(TextBoxMult1High.Text) = "") Then
            TextBoxMult1High.Text = 0
        End If
    End Sub
    '
    '  DIVISION
    '
    Private Sub TextBoxDiv2Low_Leave(sender As Object, e As System.EventArgs) Handles TextBoxDiv2Low.Leave
        ' The division boxes use 1 instead of 0, and they also replace an exact "0". This keeps
        ' zero out of the division ranges when a box is left empty or set to zero. Text with
        ' spaces around the zero, such as " 0 ", is trimmed first and also becomes 1.
        If (Trim(TextBoxDiv2Low.Text) = "" Or Trim(TextBoxDiv2Low.Text) = "0") Then
            TextBoxDiv2Low.Text = 1
        End If
    End Sub

    Private Sub TextBoxDiv2High_Leave(sender As Object, e As System.EventArgs) Handles TextBoxDiv2High.Leave
        If (Trim(TextBoxDiv2High.Text) = "" Or Trim(TextBoxDiv2High.Text) = "0") Then
            TextBoxDiv2High.Text = 1
        End If
    End Sub

    Private Sub TextBoxDiv1Low_Leave(sender As Object, e As System.EventArgs) Handles TextBoxDiv1Low.Leave
        ' This is the same check, written with String.Empty, which compares equal to "".
        If (Trim(TextBoxDiv1Low.Text) = String.Empty Or Trim(TextBoxDiv1Low.Text) = "0") Then
            TextBoxDiv1Low.Text = 1
        End If
    End Sub

    Private Sub TextBoxDiv1High_Leave(sender As Object, e As System.EventArgs) Handles TextBoxDiv1High.Leave
        If (Trim(TextBoxDiv1High.Text) = "" Or Trim(TextBoxDiv1High.Text) = "0") Then
            TextBoxDiv1High.Text = 1
        End If
    End Sub

    '  ADDITION
    '
    Private Sub CheckBoxAddBasicFacts_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxAddBasicFacts.CheckStateChanged
        ' Blocking is needed because unchecking CheckBoxLimitSums below would otherwise raise its
        ' own regeneration before the one at the end of this branch, which would give two rebuilds
        ' for one click.
        m_blockEvents = True
        If (CheckBoxAddBasicFacts.CheckState = CheckState.Checked) Then
            ' Basic facts fix both addends at 1 to 9 and lock the boxes, so the largest sum is 9 +
            ' 9 = 18. The sum limit is cleared and disabled because it has no use over a fixed
            ' range.
            TextBoxAdd1Low.Text = 1
            TextBoxAdd1High.Text = 9
            TextBoxAdd2Low.Text = 1
            TextBoxAdd2High.Text = 9
            TextBoxAdd1Low.Enabled = False
            TextBoxAdd1High.Enabled = False
            TextBoxAdd2Low.Enabled = False
            TextBoxAdd2High.Enabled = False
            CheckBoxLimitSums.CheckState = CheckState.Unchecked
            CheckBoxLimitSums.Enabled = False
            TextBoxLimitSums.Enabled = False
            DoGenerateActivity()
        Else
            ' Unchecking only unlocks the boxes and leaves the 1 to 9 values in place. No
            ' regeneration happens here, because the ranges are unchanged until the user edits
            ' them.
            TextBoxAdd1Low.Enabled = True
            TextBoxAdd1High.Enabled = True
            TextBoxAdd2Low.Enabled = True
            TextBoxAdd2High.Enabled = True
            CheckBoxLimitSums.Enabled = True
            TextBoxLimitSums.Enabled = True
        End If
        ' The flag is cleared unconditionally, so other check boxes regenerate normally afterward.
        m_blockEvents = False
    End Sub

    '  SUBTRACTION
    '
    Private Sub CheckBoxSubBasicFacts_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxSubBasicFacts.CheckStateChanged
        m_blockEvents = True
        If (CheckBoxSubBasicFacts.CheckState = CheckState.Checked) Then
            ' The first subtraction number runs from 1 to 18 and the second from 1 to 9. This
            ' matches the addition facts in reverse: for example, 18 - 9 = 9 undoes 9 + 9 = 18.
            ' The difference limit is cleared and disabled for the same reason as the sum limit.
            TextBoxSub1Low.Text = 1
            TextBoxSub1High.Text = 18
            TextBoxSub2Low.Text = 1
            TextBoxSub2High.Text = 9
            TextBoxSub1Low.Enabled = False
            TextBoxSub1High.Enabled = False
            TextBoxSub2Low.Enabled = False
            TextBoxSub2High.Enabled = False
            CheckBoxLimitDifferences.CheckState = CheckState.Unchecked
            CheckBoxLimitDifferences.Enabled = False
            TextBoxLimitDifferences.Enabled = False
            DoGenerateActivity()
        Else
            TextBoxSub1Low.Enabled = True
            TextBoxSub1High.Enabled = True
            TextBoxSub2Low.Enabled = True
            TextBoxSub2High.Enabled = True
            CheckBoxLimitDifferences.Enabled = True
            TextBoxLimitDifferences.Enabled = True
        End If
        m_blockEvents = False
    End Sub

    '  MULTIPLICATION
    '
    Private Sub CheckBoxMultiplicationBasicFacts_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxMultBasicFacts.CheckStateChanged
        ' Multiplication has no limit check box, so checking only fixes both factors at 1 to 9,
        ' locks them and regenerates.
        m_blockEvents = True
        If (CheckBoxMultBasicFacts.CheckState = CheckState.Checked) Then
            TextBoxMult1Low.Text = 1
            TextBoxMult1High.Text = 9
            TextBoxMult2Low.Text = 1
            TextBoxMult2High.Text = 9
            TextBoxMult1Low.Enabled = False
            TextBoxMult1High.Enabled = False
            TextBoxMult2Low.Enabled = False
            TextBoxMult2High.Enabled = False
            DoGenerateActivity()
        Else
            TextBoxMult1Low.Enabled = True
            TextBoxMult1High.Enabled = True
            TextBoxMult2Low.Enabled = True
            TextBoxMult2High.Enabled = True
        End If
        m_blockEvents = False
    End Sub

    '  DIVISION
    '
    Private Sub CheckBoxDivBasicFacts_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxDivBasicFacts.CheckStateChanged
        ' Division also fixes both ranges at 1 to 9, which keeps them in line with the nonzero
        ' rule the Leave handlers enforce. It has no limit check box to clear.
        m_blockEvents = True
        If (CheckBoxDivBasicFacts.CheckState = CheckState.Checked) Then
            TextBoxDiv1Low.Text = 1
            TextBoxDiv1High.Text = 9
            TextBoxDiv2Low.Text = 1
            TextBoxDiv2High.Text = 9
            TextBoxDiv1Low.Enabled = False
            TextBoxDiv1High.Enabled = False
            TextBoxDiv2Low.Enabled = False
            TextBoxDiv2High.Enabled = False
            DoGenerateActivity()
        Else
            TextBoxDiv1Low.Enabled = True
            TextBoxDiv1High.Enabled = True
            TextBoxDiv2Low.Enabled = True
            TextBoxDiv2High.Enabled = True
        End If
        m_blockEvents = False
    End Sub

    ''' <summary>
    ''' This regenerates only on a user change. It is skipped when CheckBoxAddBasicFacts unchecks it
    ''' while m_blockEvents is set, and before Load.
    ''' </summary>
    Private Sub CheckBoxLimitSums_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxLimitSums.CheckStateChanged
        If Not (m_blockEvents) Then
            DoGenerateActivity()
        End If
    End Sub

    ''' <summary>
    ''' This is skipped when CheckBoxSubBasicFacts unchecks it while the flag is set.
    ''' </summary>
    Private Sub CheckBoxLimitDifferences_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxLimitDifferences.CheckStateChanged
        If Not (m_blockEvents) Then
            DoGenerateActivity()
        End If
    End Sub

    ''' <summary>
    ''' The four operation check boxes regenerate on every change once the form has loaded. Nothing
    ''' in this class sets them programmatically while the flag is raised.
    ''' </summary>
    Private Sub CheckBoxDivision_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxDivision.CheckStateChanged
        If Not (m_blockEvents) Then
            DoGenerateActivity()
        End If
    End Sub

    Private Sub CheckBoxMultiplication_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxMultiplication.CheckStateChanged
        If Not (m_blockEvents) Then
            DoGenerateActivity()
        End If
    End Sub

    Private Sub CheckBoxAddition_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxAddition.CheckStateChanged
        If Not (m_blockEvents) Then
            DoGenerateActivity()
        End If
    End Sub

    ''' <summary>
    ''' Subtraction uses the same guard as the other operation toggles, so a toggle made before Load
    ''' is ignored.
    ''' </summary>
    Private Sub CheckBoxSubtraction_CheckStateChanged(sender As Object, e As System.EventArgs) Handles CheckBoxSubtraction.CheckStateChanged
        If Not (m_blockEvents) Then
            DoGenerateActivity()
        End If
    End Sub

End Class
End Namespace
