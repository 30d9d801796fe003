Namespace WelreNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlDarkLine As System.Windows.Forms.Panel
    Friend WithEvents pnlLightLine As System.Windows.Forms.Panel
    Friend WithEvents lblCallSheets As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents optDivision1 As System.Windows.Forms.RadioButton
    Friend WithEvents optDivision2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblDivision As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMultiplication As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents optMultiplication1 As System.Windows.Forms.RadioButton
    Friend WithEvents optMultiplication2 As System.Windows.Forms.RadioButton
    
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlDarkLine = New System.Windows.Forms.Panel
        Me.pnlLightLine = New System.Windows.Forms.Panel
        Me.lblCallSheets = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblDivision = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.optDivision1 = New System.Windows.Forms.RadioButton
        Me.optDivision2 = New System.Windows.Forms.RadioButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblMultiplication = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.optMultiplication1 = New System.Windows.Forms.RadioButton
        Me.optMultiplication2 = New System.Windows.Forms.RadioButton
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDarkLine
        '
        Me.pnlDarkLine.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlDarkLine.Location = New System.Drawing.Point(15, 192)
        Me.pnlDarkLine.Name = "pnlDarkLine"
        Me.pnlDarkLine.Size = New System.Drawing.Size(411, 1)
        Me.pnlDarkLine.TabIndex = 7
        '
        'pnlLightLine
        '
        Me.pnlLightLine.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlLightLine.Location = New System.Drawing.Point(15, 193)
        Me.pnlLightLine.Name = "pnlLightLine"
        Me.pnlLightLine.Size = New System.Drawing.Size(411, 1)
        Me.pnlLightLine.TabIndex = 8
        '
        'lblCallSheets
        '
        Me.lblCallSheets.AutoSize = True
        Me.lblCallSheets.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCallSheets.Location = New System.Drawing.Point(8, 6)
        Me.lblCallSheets.Name = "lblCallSheets"
        Me.lblCallSheets.Size = New System.Drawing.Size(149, 17)
        Me.lblCallSheets.TabIndex = 13
        Me.lblCallSheets.Text = "Alternate Operator Symbols  "
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(192, 206)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(272, 206)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'btnHelp
        '
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHelp.Location = New System.Drawing.Point(352, 206)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.TabIndex = 6
        Me.btnHelp.Text = "Help"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lblDivision)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.optDivision1)
        Me.Panel3.Controls.Add(Me.optDivision2)
        Me.Panel3.Location = New System.Drawing.Point(19, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(407, 69)
        Me.Panel3.TabIndex = 14
        '
        'lblDivision
        '
        Me.lblDivision.AutoSize = True
        Me.lblDivision.Location = New System.Drawing.Point(6, 4)
        Me.lblDivision.Name = "lblDivision"
        Me.lblDivision.Size = New System.Drawing.Size(50, 17)
        Me.lblDivision.TabIndex = 11
        Me.lblDivision.Text = "Division  "
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel4.Location = New System.Drawing.Point(50, 13)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel4.Size = New System.Drawing.Size(350, 1)
        Me.Panel4.TabIndex = 10
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel5.Location = New System.Drawing.Point(50, 12)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(350, 1)
        Me.Panel5.TabIndex = 9
        '
        'optDivision1
        '
        Me.optDivision1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optDivision1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDivision1.Location = New System.Drawing.Point(24, 20)
        Me.optDivision1.Name = "optDivision1"
        Me.optDivision1.Size = New System.Drawing.Size(248, 24)
        Me.optDivision1.TabIndex = 0
        Me.optDivision1.Text = "÷"
        '
        'optDivision2
        '
        Me.optDivision2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optDivision2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDivision2.Location = New System.Drawing.Point(24, 42)
        Me.optDivision2.Name = "optDivision2"
        Me.optDivision2.Size = New System.Drawing.Size(262, 24)
        Me.optDivision2.TabIndex = 1
        Me.optDivision2.Text = " :"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblMultiplication)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.Panel6)
        Me.Panel1.Controls.Add(Me.optMultiplication1)
        Me.Panel1.Controls.Add(Me.optMultiplication2)
        Me.Panel1.Location = New System.Drawing.Point(19, 96)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(407, 69)
        Me.Panel1.TabIndex = 15
        '
        'lblMultiplication
        '
        Me.lblMultiplication.AutoSize = True
        Me.lblMultiplication.Location = New System.Drawing.Point(6, 4)
        Me.lblMultiplication.Name = "lblMultiplication"
        Me.lblMultiplication.Size = New System.Drawing.Size(77, 17)
        Me.lblMultiplication.TabIndex = 11
        Me.lblMultiplication.Text = "Multiplication  "
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel2.Location = New System.Drawing.Point(50, 13)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Panel2.Size = New System.Drawing.Size(350, 1)
        Me.Panel2.TabIndex = 10
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel6.Location = New System.Drawing.Point(50, 12)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(350, 1)
        Me.Panel6.TabIndex = 9
        '
        'optMultiplication1
        '
        Me.optMultiplication1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optMultiplication1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMultiplication1.Location = New System.Drawing.Point(24, 20)
        Me.optMultiplication1.Name = "optMultiplication1"
        Me.optMultiplication1.Size = New System.Drawing.Size(248, 24)
        Me.optMultiplication1.TabIndex = 2
        Me.optMultiplication1.Text = "×"
        '
        'optMultiplication2
        '
        Me.optMultiplication2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optMultiplication2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMultiplication2.Location = New System.Drawing.Point(24, 42)
        Me.optMultiplication2.Name = "optMultiplication2"
        Me.optMultiplication2.Size = New System.Drawing.Size(262, 24)
        Me.optMultiplication2.TabIndex = 3
        Me.optMultiplication2.Text = " ·"
        '
        'FOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(442, 240)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblCallSheets)
        Me.Controls.Add(Me.pnlLightLine)
        Me.Controls.Add(Me.pnlDarkLine)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
