' Builds and runs a four-tab settings panel in which each tab sets the operand ranges for one
' arithmetic operation: addition, subtraction, multiplication or division. The constructor calls
' AddControls once. AddControls sizes a framed panel, puts a tab control inside it, and places
' every label, check box and text box on its page, giving each focusable control the next
' tab-order number. After that, event handlers do the work. KeyPress handlers pass each keystroke
' to HandleKeyPress and beep on rejected ones, Leave handlers refill blank fields, and check-box
' handlers call Update. The Basic Facts boxes load fixed ranges and lock the fields, and they
' raise BlockClickEvents meanwhile so that clearing a limit box does not call Update a second
' time.
Option Strict Off
Option Explicit On


Namespace WelreNia
''' <summary>
''' Every operation page uses the same grid: a header check box, a Low/High caption row, two operand
''' rows and a Basic Facts row. Only the addition and subtraction pages add a limit row below that.
''' </summary>
Public Class CBasicFactsUI
    Inherits CActivityUI

    '********************************************************************
    '*     Methods                                                      *
    '********************************************************************
    '********************************************************************
    '*     Constructor/Destructor                                       *
    '********************************************************************
    'Constructor begins the construction process
    Public Sub New(ByVal objParent As Object)
        ' The base constructor runs before the Try block. A failure there goes to the caller
        ' instead of reaching MExceptionHandler.
        MyBase.New(objParent)

        Try

            ' In Visual Basic, field initializers run right after MyBase.New. Every panel, tab
            ' page and control used by AddControls therefore already exists when this call runs.
            AddControls()

        Catch ex As Exception
            ' The error is reported under this class's module name and not rethrown. The object is
            ' still created even if the layout stops partway.
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    '********************************************************************
    '*     Subroutines/Functions                                        *
    '********************************************************************
    Private Sub AddControls()
        ' Running tab-order counter. Each focusable control takes the next value, so Tab moves
        ' through controls in the order they are added below. Labels never take a number.
        Dim intIdx As Integer = 0
        ' Shared x position of the header check boxes, the row captions and the Basic Facts and
        ' limit check boxes.
        Dim intFirstControlLeft As Integer = 0
        ' Shared right edge of every High box, High caption and limit box.
        Dim intRightEdge As Integer = 0
        ' The row positions below are vertical centres, each one built on the one before: 11, 28,
        ' 47, 73, 99 and 119. Each control later sets its Top to centre minus half its height, so
        ' controls of different heights line up on one centre line.
        Dim intHeaderChkTop As Integer = 11
        Dim intLblTop As Integer = intHeaderChkTop + 17
        Dim intFirst1stTop As Integer = intLblTop + 19
        Dim intSecond2ndTop As Integer = intFirst1stTop + 26
        Dim intFacts3rdTop As Integer = intSecond2ndTop + 26
        Dim intLimitsTop As Integer = intFacts3rdTop + 20

        Try
            ''Establish the right edge of the High TextBox fields.
            intRightEdge = RightAlign - 7    '7 instead of 6 to pick up the border in the RichTextBox

            ''Control Panel
            ''NOTE:  Do not try to use any other control panel
            ''borders.  They end up being all wrong.
            pnlControls.Controls.Add(pnlOpsBaseBorder)
            ' The outer panel has a one-pixel DockPadding and a ControlDark background, and the
            ' inner panel docked to fill it covers everything else. The result is a one-pixel dark
            ' frame around the operations area.
            With pnlOpsBaseBorder
                .Name = "pnlOpsBaseBorder"
                ' Width comes from ControlPanelWidth. The height of 170 is fixed and does not
                ' depend on the page contents.
                .Size = New Size(ControlPanelWidth, 170)
                With .DockPadding
                    .All = 1
                End With
                .BackColor = SystemColors.ControlDark
                .Left = 0
                ' Placed one pixel above the bottom of the title border so the two frames overlap
                ' into a single line. For example, a title border at Top 0 with Height 25 gives
                ' Top 24.
                .Top = pnlContentTitleBorder.Top + pnlContentTitleBorder.Height - 1
            End With

            With pnlOpsBase
                ' The inner panel fills the frame. Its padding of 3 on the left and 4 on top
                ' insets the tab control, and the right and bottom padding of 0 let it reach the
                ' frame there.
                pnlOpsBaseBorder.Controls.Add(pnlOpsBase)
                .Name = "pnlOpsBase"
                .Dock = DockStyle.Fill
                With .DockPadding
                    .Left = 3
                    .Right = 0
                    .Top = 4
                    .Bottom = 0
                End With
                .BackColor = SystemColors.Control
            End With

            With tabOperations
                pnlOpsBase.Controls.Add(tabOperations)
                .Name = "tabOperations"
                ' Pages are added in operation order: addition, subtraction, multiplication,
                ' division. The image indexes below take icons from imglstOperands by position in
                ' that same order, 0 to 3.
                .Controls.Add(tbPage1)
                .Controls.Add(tbPage2)
                .Controls.Add(tbPage3)
                .Controls.Add(tbPage4)
                tbPage1.ImageIndex = 0
                tbPage2.ImageIndex = 1
                tbPage3.ImageIndex = 2
                tbPage4.ImageIndex = 3
                ' The tab headers are flat buttons of a fixed 28 by 22 size. No page is given
                ' text, so each header shows only its icon.
                .Appearance = TabAppearance.FlatButtons
                .Dock = DockStyle.Fill
                .Height = 156
                .ImageList = MStart.Workspace.imglstOperands
                .SizeMode = TabSizeMode.Fixed
                .Padding = New Point(2, 3)
                .ItemSize = New Size(28, 22)
                .Location = New Point(3, 16)
                ' The addition page is selected at the start.
                .SelectedIndex = 0
                intIdx += 1
                ' The tab control takes tab index 1 and the four pages take 2 to 5. The first text
                ' or check control therefore starts at 6.
                .TabIndex = intIdx
            End With

            With tbPage1
                .Name = "tbPage1"
                .Dock = DockStyle.Fill
                intIdx += 1
                .TabIndex = intIdx
            End With

            With tbPage2
                .Name = "tbPage2"
                .Dock = DockStyle.Fill
                intIdx += 1
                .TabIndex = intIdx
                ' The subtraction, multiplication and division pages start hidden. Only the
                ' selected addition page is shown at first.
                .Visible = False
            End With

            With tbPage3
                .Name = "tbPage3"
                .Dock = DockStyle.Fill
                intIdx += 1
                .TabIndex = intIdx
                .Visible = False
            End With

            With tbPage4
                .Name = "tbPage4"
                .Dock = DockStyle.Fill
                intIdx += 1
                .TabIndex = intIdx
                .Visible = False
            End With

            ' Addition page. Each operand row has a Low box at the fixed x of 124 and a High box
            ' whose right side meets intRightEdge.
            tbPage1.Controls.Add(chkAddition)
            With chkAddition
                .Name = "chkAddition"
                .FlatStyle = FlatStyle.System
                ' Addition is the only operation checked by default. Setting CheckState here
                ' raises CheckStateChanged, which runs chkAddition_CheckStateChanged during
                ' construction.
                .CheckState = CheckState.Checked
                .Size = New Size(160, 14)
                .Text = " Include Addition"
                .Left = intFirstControlLeft
                ' A height of 14 centred on 11 gives Top 11 - 7 = 4.
                .Top = CInt(intHeaderChkTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage1.Controls.Add(lblAddLow)
            With lblAddLow
                .Name = "lblAddLow"
                .Size = New Size(30, 15)
                .Text = "Low"
                .Left = 124
                ' A 15-high caption centred on 28 gives 28 - 7.5 = 20.5. CInt rounds halves to the
                ' even number, so Top becomes 20.
                .Top = CInt(intLblTop - (.Height / 2))
            End With

            tbPage1.Controls.Add(lblAddHigh)
            With lblAddHigh
                .Name = "lblAddHigh"
                .Size = New Size(30, 15)
                .Text = "High"
                ' Right-aligned: with intRightEdge of 193, the 30-wide caption starts at 163,
                ' directly above the High boxes.
                .Left = intRightEdge - .Width
                .Top = CInt(intLblTop - (.Height / 2))
            End With

            tbPage1.Controls.Add(lbl1stAddend)
            With lbl1stAddend
                .Name = "lbl1stAddend"
                ' Top below is worked out from whatever height AutoSize has given the label at
                ' this point, so it stays centred on the row for any font.
                .AutoSize = True
                .Text = "1st Addend:"
                .Left = intFirstControlLeft
                .Top = CInt(intFirst1stTop - (.Height / 2))
            End With

            tbPage1.Controls.Add(txtAdd1Low)
            With txtAdd1Low
                .Name = "txtAdd1Low"
                .Size = New Size(30, 20)
                .Text = "1"
                ' Every range box starts at 1 for Low and 9 for High and accepts at most three
                ' characters.
                .MaxLength = 3
                .Left = 124
                ' A 20-high box centred on 47 gets Top 37.
                .Top = CInt(intFirst1stTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage1.Controls.Add(txtAdd1High)
            With txtAdd1High
                .Name = "txtAdd1High"
                .Size = New Size(30, 20)
                .Text = "9"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intFirst1stTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage1.Controls.Add(lbl2ndAddend)
            With lbl2ndAddend
                .Name = "lbl2ndAddend"
                .AutoSize = True
                .Text = "2nd Addend:"
                .Left = intFirstControlLeft
                .Top = CInt(intSecond2ndTop - (.Height / 2))
            End With

            tbPage1.Controls.Add(txtAdd2Low)
            With txtAdd2Low
                .Name = "txtAdd2Low"
                .Size = New Size(30, 20)
                .Text = "1"
                .MaxLength = 3
                .Left = 124
                .Top = CInt(intSecond2ndTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage1.Controls.Add(txtAdd2High)
            With txtAdd2High
                .Name = "txtAdd2High"
                .Size = New Size(30, 20)
                .Text = "9"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intSecond2ndTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            ' Basic Facts starts unchecked. Checking it later fills and locks the four operand
            ' boxes and the limit row.
            tbPage1.Controls.Add(chkAddBasicFacts)
            With chkAddBasicFacts
                .Name = "chkAddBasicFacts"
                .FlatStyle = FlatStyle.System
                .Size = New Size(120, 14)
                .Text = " Basic Facts"
                .Left = intFirstControlLeft
                .Top = CInt(intFacts3rdTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            ' Limit row. Only the addition and subtraction pages have one, and its check box
            ' starts unchecked.
            tbPage1.Controls.Add(chkLimitSums)
            With chkLimitSums
                .Name = "chkLimitSums"
                .FlatStyle = FlatStyle.System
                .Size = New Size(120, 14)
                .Text = " Limit Sums to:"
                .Left = intFirstControlLeft
                .Top = CInt(intLimitsTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage1.Controls.Add(txtLimitSums)
            With txtLimitSums
                .Name = "txtLimitSums"
                .Size = New Size(30, 20)
                ' Default limit of 10, in the High column.
                .Text = "10"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intLimitsTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            ' The subtraction page repeats the addition layout, with the Basic Facts check box and
            ' the limit row in the same places.
            tbPage2.Controls.Add(chkSubtraction)
            With chkSubtraction
                .Name = "chkSubtraction"
                .FlatStyle = FlatStyle.System
                .Size = New Size(160, 14)
                .Text = " Include Subtraction"
                .Left = intFirstControlLeft
                .Top = CInt(intHeaderChkTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage2.Controls.Add(lblSubLow)
            With lblSubLow
                .Name = "lblSubLow"
                .Size = New Size(30, 15)
                .Text = "Low"
                .Left = 124
                .Top = CInt(intLblTop - (.Height / 2))
            End With

            tbPage2.Controls.Add(lblSubHigh)
            With lblSubHigh
                .Name = "lblSubHigh"
                .Size = New Size(30, 15)
                .Text = "High"
                .Left = intRightEdge - .Width
                .Top = CInt(intLblTop - (.Height / 2))
            End With

            ' The Subtrahend caption sits on the second row beside txtSub2Low and txtSub2High.
            ' lblMinuend, added later, labels the first row beside txtSub1Low and txtSub1High.
            tbPage2.Controls.Add(lblSubtrahend)
            With lblSubtrahend
                .Name = "lblSubtrahend"
                .AutoSize = True
                .Text = "Subtrahend:"
                .Left = intFirstControlLeft
                .Top = CInt(intSecond2ndTop - (.Height / 2))
            End With

            tbPage2.Controls.Add(txtSub1Low)
            With txtSub1Low
                .Name = "txtSub1Low"
                .Size = New Size(30, 20)
                .Text = "1"
                .MaxLength = 3
                .Left = 124
                ' The first-row boxes are added before the Minuend caption. Tab order still
                ' reaches the first row before the second.
                .Top = CInt(intFirst1stTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage2.Controls.Add(txtSub1High)
            With txtSub1High
                .Name = "txtSub1High"
                .Size = New Size(30, 20)
                .Text = "9"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intFirst1stTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage2.Controls.Add(lblMinuend)
            With lblMinuend
                .Name = "lblMinuend"
                .AutoSize = True
                .Text = "Minuend:"
                .Left = intFirstControlLeft
                .Top = CInt(intFirst1stTop - (.Height / 2))
            End With

            tbPage2.Controls.Add(txtSub2Low)
            With txtSub2Low
                .Name = "txtSub2Low"
                .Size = New Size(30, 20)
                .Text = "1"
                .MaxLength = 3
                .Left = 124
                .Top = CInt(intSecond2ndTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage2.Controls.Add(txtSub2High)
            With txtSub2High
                .Name = "txtSub2High"
                .Size = New Size(30, 20)
                .Text = "9"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intSecond2ndTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage2.Controls.Add(chkSubBasicFacts)
            With chkSubBasicFacts
                .Name = "chkSubBasicFacts"
                .FlatStyle = FlatStyle.System
                .Size = New Size(120, 14)
                .Text = " Basic Facts"
                .Left = intFirstControlLeft
                .Top = CInt(intFacts3rdTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage2.Controls.Add(chkLimitDifferences)
            With chkLimitDifferences
                .Name = "chkLimitDifferences"
                .FlatStyle = FlatStyle.System
                .Size = New Size(125, 14)
                .Text = " Limit Differences to:"
                .Left = intFirstControlLeft
                .Top = CInt(intLimitsTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage2.Controls.Add(txtLimitDifferences)
            With txtLimitDifferences
                .Name = "txtLimitDifferences"
                .Size = New Size(30, 20)
                .Text = "10"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intLimitsTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            ' The multiplication page has no limit row. Its last control is the Basic Facts check
            ' box on the 99 row.
            tbPage3.Controls.Add(chkMultiplication)
            With chkMultiplication
                .Name = "chkMultiplication"
                .FlatStyle = FlatStyle.System
                .Size = New Size(160, 14)
                .Text = " Include Multiplication"
                .Left = intFirstControlLeft
                .Top = CInt(intHeaderChkTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage3.Controls.Add(lblMultLow)
            With lblMultLow
                .Name = "lblMultLow"
                .Size = New Size(30, 15)
                .Text = "Low"
                .Left = 124
                .Top = CInt(intLblTop - (.Height / 2))
            End With

            tbPage3.Controls.Add(lblMultHigh)
            With lblMultHigh
                .Name = "lblMultHigh"
                .Size = New Size(30, 15)
                .Text = "High"
                .Left = intRightEdge - .Width
                .Top = CInt(intLblTop - (.Height / 2))
            End With

            tbPage3.Controls.Add(lbl1stFactor)
            With lbl1stFactor
                .Name = "lbl1stFactor"
                .AutoSize = True
                .Text = "1st Factor:"
                .Left = intFirstControlLeft
                .Top = CInt(intFirst1stTop - (.Height / 2))
            End With

            tbPage3.Controls.Add(txtMult1Low)
            With txtMult1Low
                .Name = "txtMult1Low"
                .Size = New Size(30, 20)
                .Text = "1"
                .MaxLength = 3
                .Left = 124
                .Top = CInt(intFirst1stTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage3.Controls.Add(txtMult1High)
            With txtMult1High
                .Name = "txtMult1High"
                .Size = New Size(30, 20)
                .Text = "9"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intFirst1stTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage3.Controls.Add(lbl2ndFactor)
            With lbl2ndFactor
                .Name = "lbl2ndFactor"
                .AutoSize = True
                .Text = "2nd Factor:"
                .Left = intFirstControlLeft
                .Top = CInt(intSecond2ndTop - (.Height / 2))
            End With

            tbPage3.Controls.Add(txtMult2Low)
            With txtMult2Low
                .Name = "txtMult2Low"
                .Size = New Size(30, 20)
                .Text = "1"
                .MaxLength = 3
                .Left = 124
                .Top = CInt(intSecond2ndTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage3.Controls.Add(txtMult2High)
            With txtMult2High
                .Name = "txtMult2High"
                .Size = New Size(30, 20)
                .Text = "9"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intSecond2ndTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage3.Controls.Add(chkMultBasicFacts)
            With chkMultBasicFacts
                .Name = "chkMultBasicFacts"
                .FlatStyle = FlatStyle.System
                .Size = New Size(120, 14)
                .Text = " Basic Facts"
                .Left = intFirstControlLeft
                .Top = CInt(intFacts3rdTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            ' Division page. The divisor takes the first row (txtDiv1) and the quotient the second
            ' (txtDiv2).
            tbPage4.Controls.Add(chkDivision)
            With chkDivision
                .Name = "chkDivision"
                .FlatStyle = FlatStyle.System
                .Size = New Size(160, 14)
                .Text = " Include Division"
                .Left = intFirstControlLeft
                .Top = CInt(intHeaderChkTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage4.Controls.Add(lblDivLow)
            With lblDivLow
                .Name = "lblDivLow"
                .Size = New Size(30, 15)
                .Text = "Low"
                .Left = 124
                .Top = CInt(intLblTop - (.Height / 2))
            End With

            tbPage4.Controls.Add(lblDivHigh)
            With lblDivHigh
                .Name = "lblDivHigh"
                .Size = New Size(30, 15)
                .Text = "High"
                .Left = intRightEdge - .Width
                .Top = CInt(intLblTop - (.Height / 2))
            End With

            tbPage4.Controls.Add(lblDivisor)
            With lblDivisor
                .Name = "lblDivisor"
                .AutoSize = True
                .Text = "Divisor:"
                .Left = intFirstControlLeft
                .Top = CInt(intFirst1stTop - (.Height / 2))
            End With

            tbPage4.Controls.Add(txtDiv1Low)
            With txtDiv1Low
                .Name = "txtDiv1Low"
                .Size = New Size(30, 20)
                .Text = "1"
                .MaxLength = 3
                .Left = 124
                .Top = CInt(intFirst1stTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage4.Controls.Add(txtDiv1High)
            With txtDiv1High
                .Name = "txtDiv1High"
                .Size = New Size(30, 20)
                .Text = "9"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intFirst1stTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage4.Controls.Add(lblQuotient)
            With lblQuotient
                .Name = "lblQuotient"
                .AutoSize = True
                .Text = "Quotient:"
                .Left = intFirstControlLeft
                .Top = CInt(intSecond2ndTop - (.Height / 2))
            End With

            tbPage4.Controls.Add(txtDiv2Low)
            With txtDiv2Low
                .Name = "txtDiv2Low"
                .Size = New Size(30, 20)
                .Text = "1"
                .MaxLength = 3
                .Left = 124
                .Top = CInt(intSecond2ndTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage4.Controls.Add(txtDiv2High)
            With txtDiv2High
                .Name = "txtDiv2High"
                .Size = New Size(30, 20)
                .Text = "9"
                .MaxLength = 3
                .Left = intRightEdge - .Width
                .Top = CInt(intSecond2ndTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            tbPage4.Controls.Add(chkDivBasicFacts)
            With chkDivBasicFacts
                .Name = "chkDivBasicFacts"
                .FlatStyle = FlatStyle.System
                .Size = New Size(120, 14)
                .Text = " Basic Facts"
                .Left = intFirstControlLeft
                .Top = CInt(intFacts3rdTop - (.Height / 2))
                intIdx += 1
                .TabIndex = intIdx
            End With

            ''Finally, start to show the box.
            With pnlControls
                ' Shows the host panel only after every control has been added. Refresh repaints
                ' it at once instead of waiting for the next paint message.
                .Visible = True
                .Refresh()
            End With

        Catch ex As Exception
            ' Layout errors are reported and swallowed here, so a failure leaves any controls
            ' added before it in place.
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Setting Handled to True stops the TextBox from inserting the character. A True result from
    ''' HandleKeyPress therefore means the key is rejected, and the beep tells the user. Every range
    ''' and limit box below uses this same filter.
    ''' </summary>
    Private Sub txtAdd1Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdd1Low.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtAdd1High_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdd1High.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtAdd2Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdd2Low.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtAdd2High_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAdd2High.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    ''' <summary>
    ''' The sum limit box goes through the same key filter as the operand boxes.
    ''' </summary>
    Private Sub txtLimitSums_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLimitSums.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtSub1Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSub1Low.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtSub1High_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSub1High.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtSub2Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSub2Low.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtSub2High_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSub2High.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    ''' <summary>
    ''' The difference limit box uses the same key filter.
    ''' </summary>
    Private Sub txtLimitDifferences_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLimitDifferences.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtMult1Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMult1Low.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtMult1High_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMult1High.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtMult2Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMult2Low.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtMult2High_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMult2High.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    ''' <summary>
    ''' The division boxes are filtered the same way. Their zero handling is in their Leave
    ''' handlers.
    ''' </summary>
    Private Sub txtDiv1Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiv1Low.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtDiv1High_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiv1High.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtDiv2Low_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiv2Low.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    Private Sub txtDiv2High_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDiv2High.KeyPress

        e.Handled = HandleKeyPress(e)
        If e.Handled Then Beep()

    End Sub

    ''' <summary>
    ''' Trim makes an entry of only spaces count as empty. With Option Strict Off, the integer 0 is
    ''' turned into the text "0". Any non-blank text is left as typed.
    ''' </summary>
    Private Sub txtAdd2Low_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd2Low.Leave

        If (Trim(txtAdd2Low.Text) = "") Then txtAdd2Low.Text = 0

    End Sub

    Private Sub txtAdd2High_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd2High.Leave

        If (Trim(txtAdd2High.Text) = "") Then txtAdd2High.Text = 0

    End Sub

    ''' <summary>
    ''' A blank Low box for the first addend becomes "0" when focus leaves it.
    ''' </summary>
    Private Sub txtAdd1Low_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd1Low.Leave

        If (Trim(txtAdd1Low.Text) = "") Then txtAdd1Low.Text = 0

    End Sub

    Private Sub txtAdd1High_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd1High.Leave

        If (Trim(txtAdd1High.Text) = "") Then txtAdd1High.Text = 0

    End Sub

    Private Sub txtLimitSums_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLimitSums.Leave

        ' A blank sum limit also becomes "0" instead of staying empty.
        If (Trim(txtLimitSums.Text) = "") Then txtLimitSums.Text = 0

    End Sub

    ''' <summary>
    ''' The subtraction boxes follow the same rule: blank becomes "0".
    ''' </summary>
    Private Sub txtSub2Low_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSub2Low.Leave

        If (Trim(txtSub2Low.Text) = "") Then txtSub2Low.Text = 0

    End Sub

    Private Sub txtSub2High_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSub2High.Leave

        If (Trim(txtSub2High.Text) = "") Then txtSub2High.Text = 0

    End Sub

    Private Sub txtSub1Low_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSub1Low.Leave

        If (Trim(txtSub1Low.Text) = "") Then txtSub1Low.Text = 0

    End Sub

    Private Sub txtSub1High_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSub1High.Leave

        If (Trim(txtSub1High.Text) = "") Then txtSub1High.Text = 0

    End Sub

    Private Sub txtLimitDifferences_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLimitDifferences.Leave

        ' A blank difference limit becomes "0".
        If (Trim(txtLimitDifferences.Text) = "") Then txtLimitDifferences.Text = 0

    End Sub

    ''' <summary>
    ''' The multiplication boxes also turn blank into "0" when focus leaves.
    ''' </summary>
    Private Sub txtMult2Low_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMult2Low.Leave

        If (Trim(txtMult2Low.Text) = "") Then txtMult2Low.Text = 0

    End Sub

    Private Sub txtMult2High_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMult2High.Leave

        If (Trim(txtMult2High.Text) = "") Then txtMult2High.Text = 0

    End Sub

    Private Sub txtMult1Low_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMult1Low.Leave

        If (Trim(txtMult1Low.Text) = "") Then txtMult1Low.Text = 0

    End Sub

    Private Sub txtMult1High_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMult1High.Leave

        If (Trim(txtMult1High.Text) = "") Then txtMult1High.Text = 0

    End Sub

    Private Sub txtDiv2Low_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiv2Low.Leave

        ' The division fields use 1 instead of 0. Both a blank entry and a literal "0" become "1",
        ' so focus cannot leave one of these boxes with either value. Other text, such as "00", is
        ' not covered by this test.
        If (Trim(txtDiv2Low.Text) = "" Or Trim(txtDiv2Low.Text) = "0") Then txtDiv2Low.Text = 1

    End Sub

    Private Sub txtDiv2High_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiv2High.Leave

        If (Trim(txtDiv2High.Text) = "" Or Trim(txtDiv2High.Text) = "0") Then txtDiv2High.Text = 1

    End Sub

    Private Sub txtDiv1Low_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiv1Low.Leave

        If (Trim(txtDiv1Low.Text) = "" Or Trim(txtDiv1Low.Text) = "0") Then txtDiv1Low.Text = 1

    End Sub

    Private Sub txtDiv1High_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiv1High.Leave

        If (Trim(txtDiv1High.Text) = "" Or Trim(txtDiv1High.Text) = "0") Then txtDiv1High.Text = 1

    End Sub

    ''' <summary>
    ''' Toggles basic-facts mode for addition. When checked, it loads ranges of 1 to 9 for both
    ''' addends, locks them, and clears and locks the sum limit. When unchecked, it only unlocks
    ''' them.
    ''' </summary>
    Private Sub chkAddBasicFacts_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAddBasicFacts.CheckStateChanged

        Try

            ' Skipped entirely while an activity is loading. Restoring saved settings then neither
            ' overwrites the ranges, nor changes which fields are enabled, nor calls Update.
            If (Not MStart.Workspace.LoadingActivity) Then

                ' Set before chkLimitSums is cleared below. chkLimitSums_CheckStateChanged then
                ' skips its own Update, so only the single Update later in this branch runs.
                BlockClickEvents = True

                If (chkAddBasicFacts.CheckState = CheckState.Checked) Then
                    ' The values are set before the boxes are disabled. Option Strict Off lets
                    ' integers be assigned to Text.
                    txtAdd1Low.Text = 1
                    txtAdd1High.Text = 9
                    txtAdd2Low.Text = 1
                    txtAdd2High.Text = 9

                    txtAdd1Low.Enabled = False
                    txtAdd1High.Enabled = False
                    txtAdd2Low.Enabled = False
                    txtAdd2High.Enabled = False

                    ' The sum limit is cleared and locked because basic-facts mode already bounds
                    ' both addends.
                    chkLimitSums.CheckState = CheckState.Unchecked
                    chkLimitSums.Enabled = False
                    txtLimitSums.Enabled = False

                    ' One Update after all changes, so later code sees the new ranges together.
                    If (Not MStart.Workspace.LoadingActivity) Then Update()
                Else
                    ' Unchecking only unlocks the fields. The 1 to 9 values stay, chkLimitSums
                    ' stays unchecked, and no Update is called here.
                    txtAdd1Low.Enabled = True
                    txtAdd1High.Enabled = True
                    txtAdd2Low.Enabled = True
                    txtAdd2High.Enabled = True
                    chkLimitSums.Enabled = True
                    txtLimitSums.Enabled = True
                End If

                ' Reset after either branch. If an exception skips this line, BlockClickEvents
                ' stays True, and the operation and limit check boxes stop calling Update until
                ' something resets it.
                BlockClickEvents = False

            End If

        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Subtraction version of the basic-facts toggle. Its ranges differ from addition's and it
    ''' locks the difference limit.
    ''' </summary>
    Private Sub chkSubBasicFacts_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSubBasicFacts.CheckStateChanged

        Try

            If (Not MStart.Workspace.LoadingActivity) Then

                BlockClickEvents = True

                If (chkSubBasicFacts.CheckState = CheckState.Checked) Then
                    ' The first row (Minuend) gets 1 to 18 and the second row (Subtrahend) gets 1
                    ' to 9.
                    txtSub1Low.Text = 1
                    txtSub1High.Text = 18
                    txtSub2Low.Text = 1
                    txtSub2High.Text = 9

                    txtSub1Low.Enabled = False
                    txtSub1High.Enabled = False
                    txtSub2Low.Enabled = False
                    txtSub2High.Enabled = False

                    ' The difference limit is cleared while BlockClickEvents is set, so its own
                    ' handler does not call Update as well.
                    chkLimitDifferences.CheckState = CheckState.Unchecked
                    chkLimitDifferences.Enabled = False
                    txtLimitDifferences.Enabled = False

                    If (Not MStart.Workspace.LoadingActivity) Then Update()
                Else
                    txtSub1Low.Enabled = True
                    txtSub1High.Enabled = True
                    txtSub2Low.Enabled = True
                    txtSub2High.Enabled = True

                    ' Unchecking re-enables the limit controls but leaves the limit box unchecked.
                    chkLimitDifferences.Enabled = True
                    txtLimitDifferences.Enabled = True
                End If

                BlockClickEvents = False

            End If

        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Multiplication version. There are no limit controls, so only the four factor boxes are
    ''' filled with 1 to 9 and locked.
    ''' </summary>
    Private Sub chkMultBasicFacts_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMultBasicFacts.CheckStateChanged

        Try

            If (Not MStart.Workspace.LoadingActivity) Then

                BlockClickEvents = True

                If (chkMultBasicFacts.CheckState = CheckState.Checked) Then
                    txtMult1Low.Text = 1
                    txtMult1High.Text = 9
                    txtMult2Low.Text = 1
                    txtMult2High.Text = 9

                    txtMult1Low.Enabled = False
                    txtMult1High.Enabled = False
                    txtMult2Low.Enabled = False
                    txtMult2High.Enabled = False

                    If (Not MStart.Workspace.LoadingActivity) Then Update()
                Else
                    ' Unchecking unlocks the factor boxes and keeps their values.
                    txtMult1Low.Enabled = True
                    txtMult1High.Enabled = True
                    txtMult2Low.Enabled = True
                    txtMult2High.Enabled = True
                End If

                BlockClickEvents = False

            End If

        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Division version. It fills both divisor and quotient ranges with 1 to 9 and locks them.
    ''' There is no limit row to clear.
    ''' </summary>
    Private Sub chkDivBasicFacts_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDivBasicFacts.CheckStateChanged

        Try

            If (Not MStart.Workspace.LoadingActivity) Then

                BlockClickEvents = True

                If (chkDivBasicFacts.CheckState = CheckState.Checked) Then
                    ' These values are all at least 1, which matches the Leave handlers that turn
                    ' blank or "0" into 1.
                    txtDiv1Low.Text = 1
                    txtDiv1High.Text = 9
                    txtDiv2Low.Text = 1
                    txtDiv2High.Text = 9

                    txtDiv1Low.Enabled = False
                    txtDiv1High.Enabled = False
                    txtDiv2Low.Enabled = False
                    txtDiv2High.Enabled = False

                    If (Not MStart.Workspace.LoadingActivity) Then Update()
                Else
                    ' Unchecking unlocks the division boxes with their current values.
                    txtDiv1Low.Enabled = True
                    txtDiv1High.Enabled = True
                    txtDiv2Low.Enabled = True
                    txtDiv2High.Enabled = True
                End If

                BlockClickEvents = False

            End If

        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try

    End Sub

    Private Sub chkLimitSums_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLimitSums.CheckStateChanged

        ' Each operation and limit check box calls Update only while BlockClickEvents is False.
        ' The Basic Facts handlers set it while they clear a limit box.
        If (Not BlockClickEvents) Then Update()

    End Sub

    Private Sub chkLimitDifferences_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLimitDifferences.CheckStateChanged

        ' Same gate for the difference limit. Clearing it from chkSubBasicFacts does not call
        ' Update here.
        If (Not BlockClickEvents) Then Update()

    End Sub

    Private Sub chkDivision_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDivision.CheckStateChanged

        ' Turning division on or off calls Update unless the flag is set.
        If (Not BlockClickEvents) Then Update()

    End Sub

    Private Sub chkMultiplication_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMultiplication.CheckStateChanged

        If (Not BlockClickEvents) Then Update()

    End Sub

    Private Sub chkAddition_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAddition.CheckStateChanged

        ' This also runs during AddControls, when chkAddition is first set to Checked.
        If (Not BlockClickEvents) Then Update()

    End Sub

    Private Sub chkSubtraction_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSubtraction.CheckStateChanged

        If (Not BlockClickEvents) Then Update()

    End Sub

    '********************************************************************
    '*     Member Variables                                             *
    '********************************************************************
    Private _strModuleName As String = "CBasicFactsUI"
    Private _blnBlockClickChanges As Boolean = False

    '********************************************************************
    '*     Objects                                                      *
    '********************************************************************
    Public WithEvents pnlOpsBaseBorder As New System.Windows.Forms.Panel
    ''' <summary>
    ''' Inner panel that fills the frame panel and holds the tab control.
    ''' </summary>
    Public WithEvents pnlOpsBase As New System.Windows.Forms.Panel
    ''' <summary>
    ''' Holds the four operation pages. Its ImageList comes from MStart.Workspace.
    ''' </summary>
    Public WithEvents tabOperations As New System.Windows.Forms.TabControl
    Public WithEvents tbPage1 As New System.Windows.Forms.TabPage
    Public WithEvents tbPage2 As New System.Windows.Forms.TabPage
    Public WithEvents tbPage3 As New System.Windows.Forms.TabPage
    Public WithEvents tbPage4 As New System.Windows.Forms.TabPage
    ''' <summary>
    ''' Addition page controls. They are WithEvents so the Handles clauses above connect their
    ''' KeyPress, Leave and CheckStateChanged events.
    ''' </summary>
    Public WithEvents chkAddition As New System.Windows.Forms.CheckBox
    Public WithEvents lbl2ndAddend As New System.Windows.Forms.Label
    Public WithEvents lbl1stAddend As New System.Windows.Forms.Label
    Public WithEvents lblAddHigh As New System.Windows.Forms.Label
    Public WithEvents lblAddLow As New System.Windows.Forms.Label
    Public WithEvents txtAdd2Low As New System.Windows.Forms.TextBox
    Public WithEvents txtAdd2High As New System.Windows.Forms.TextBox
    Public WithEvents txtAdd1Low As New System.Windows.Forms.TextBox
    Public WithEvents txtAdd1High As New System.Windows.Forms.TextBox
    Public WithEvents txtLimitSums As New System.Windows.Forms.TextBox
    Public WithEvents chkLimitSums As New System.Windows.Forms.CheckBox
    Public WithEvents chkAddBasicFacts As New System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Subtraction page controls. txtSub1 is the Minuend row and txtSub2 the Subtrahend row.
    ''' </summary>
    Public WithEvents chkSubtraction As New System.Windows.Forms.CheckBox
    Public WithEvents lblSubtrahend As New System.Windows.Forms.Label
    Public WithEvents lblMinuend As New System.Windows.Forms.Label
    Public WithEvents lblSubHigh As New System.Windows.Forms.Label
    Public WithEvents lblSubLow As New System.Windows.Forms.Label
    Public WithEvents txtSub2Low As New System.Windows.Forms.TextBox
    Public WithEvents txtSub2High As New System.Windows.Forms.TextBox
    Public WithEvents txtSub1Low As New System.Windows.Forms.TextBox
    Public WithEvents txtSub1High As New System.Windows.Forms.TextBox
    Public WithEvents txtLimitDifferences As New System.Windows.Forms.TextBox
    Public WithEvents chkLimitDifferences As New System.Windows.Forms.CheckBox
    Public WithEvents chkSubBasicFacts As New System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Multiplication page controls. There is no limit check box or limit box.
    ''' </summary>
    Public WithEvents chkMultiplication As New System.Windows.Forms.CheckBox
    Public WithEvents lbl2ndFactor As New System.Windows.Forms.Label
    Public WithEvents lbl1stFactor As New System.Windows.Forms.Label
    Public WithEvents lblMultHigh As New System.Windows.Forms.Label
    Public WithEvents lblMultLow As New System.Windows.Forms.Label
    Public WithEvents txtMult2Low As New System.Windows.Forms.TextBox
    Public WithEvents txtMult2High As New System.Windows.Forms.TextBox
    Public WithEvents txtMult1Low As New System.Windows.Forms.TextBox
    Public WithEvents txtMult1High As New System.Windows.Forms.TextBox
    Public WithEvents chkMultBasicFacts As New System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Division page controls. txtDiv1 is the divisor row and txtDiv2 the quotient row.
    ''' </summary>
    Public WithEvents chkDivision As New System.Windows.Forms.CheckBox
    Public WithEvents lblQuotient As New System.Windows.Forms.Label
    Public WithEvents lblDivisor As New System.Windows.Forms.Label
    Public WithEvents lblDivHigh As New System.Windows.Forms.Label
    Public WithEvents lblDivLow As New System.Windows.Forms.Label
    Public WithEvents txtDiv2Low As New System.Windows.Forms.TextBox
    Public WithEvents txtDiv2High As New System.Windows.Forms.TextBox
    Public WithEvents txtDiv1Low As New System.Windows.Forms.TextBox
    Public WithEvents txtDiv1High As New System.Windows.Forms.TextBox
    Public WithEvents chkDivBasicFacts As New System.Windows.Forms.CheckBox
End Class
End Namespace
