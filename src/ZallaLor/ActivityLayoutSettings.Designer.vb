Namespace ZallaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActivityLayoutSettings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBoxLayoutSettings = New System.Windows.Forms.GroupBox
        Me.TextBoxFreeCell = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxHeader = New System.Windows.Forms.TextBox
        Me.CheckBoxShowAnswers = New System.Windows.Forms.CheckBox
        Me.CheckBoxIncludeFree = New System.Windows.Forms.CheckBox
        Me.ComboBoxDataColumnItems = New System.Windows.Forms.ComboBox
        Me.ComboBoxCardLayout = New System.Windows.Forms.ComboBox
        Me.TextBoxNumberOfCallSheets = New System.Windows.Forms.TextBox
        Me.TextBoxNumberOfCardSheets = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBoxLayoutSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxLayoutSettings
        '
        Me.GroupBoxLayoutSettings.Controls.Add(Me.TextBoxFreeCell)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.Label5)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.TextBoxHeader)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.CheckBoxShowAnswers)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.CheckBoxIncludeFree)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.ComboBoxDataColumnItems)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.ComboBoxCardLayout)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.TextBoxNumberOfCallSheets)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.TextBoxNumberOfCardSheets)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.Label4)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.Label3)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.Label2)
        Me.GroupBoxLayoutSettings.Controls.Add(Me.Label1)
        Me.GroupBoxLayoutSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxLayoutSettings.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxLayoutSettings.Name = "GroupBoxLayoutSettings"
        Me.GroupBoxLayoutSettings.Size = New System.Drawing.Size(219, 228)
        Me.GroupBoxLayoutSettings.TabIndex = 0
        Me.GroupBoxLayoutSettings.TabStop = False
        Me.GroupBoxLayoutSettings.Text = "Activity Layout Settings"
        '
        'TextBoxFreeCell
        '
        Me.TextBoxFreeCell.Location = New System.Drawing.Point(134, 125)
        Me.TextBoxFreeCell.MaxLength = 30
        Me.TextBoxFreeCell.Name = "TextBoxFreeCell"
        Me.TextBoxFreeCell.Size = New System.Drawing.Size(79, 20)
        Me.TextBoxFreeCell.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 180)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Header text:"
        '
        'TextBoxHeader
        '
        Me.TextBoxHeader.Location = New System.Drawing.Point(10, 196)
        Me.TextBoxHeader.MaxLength = 70
        Me.TextBoxHeader.Name = "TextBoxHeader"
        Me.TextBoxHeader.Size = New System.Drawing.Size(203, 20)
        Me.TextBoxHeader.TabIndex = 12
        '
        'CheckBoxShowAnswers
        '
        Me.CheckBoxShowAnswers.AutoSize = True
        Me.CheckBoxShowAnswers.Location = New System.Drawing.Point(14, 151)
        Me.CheckBoxShowAnswers.Name = "CheckBoxShowAnswers"
        Me.CheckBoxShowAnswers.Size = New System.Drawing.Size(139, 17)
        Me.CheckBoxShowAnswers.TabIndex = 10
        Me.CheckBoxShowAnswers.Text = My.Resources.Resources.checkBoxShowAnswersOnCards
        Me.CheckBoxShowAnswers.UseVisualStyleBackColor = True
        '
        'CheckBoxIncludeFree
        '
        Me.CheckBoxIncludeFree.AutoSize = True
        Me.CheckBoxIncludeFree.Location = New System.Drawing.Point(14, 127)
        Me.CheckBoxIncludeFree.Name = "CheckBoxIncludeFree"
        Me.CheckBoxIncludeFree.Size = New System.Drawing.Size(104, 17)
        Me.CheckBoxIncludeFree.TabIndex = 8
        Me.CheckBoxIncludeFree.Text = "&Include free cell:"
        Me.CheckBoxIncludeFree.UseVisualStyleBackColor = True
        '
        'ComboBoxDataColumnItems
        '
        Me.ComboBoxDataColumnItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDataColumnItems.FormattingEnabled = True
        Me.ComboBoxDataColumnItems.Items.AddRange(New Object() {"5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.ComboBoxDataColumnItems.Location = New System.Drawing.Point(134, 98)
        Me.ComboBoxDataColumnItems.Name = "ComboBoxDataColumnItems"
        Me.ComboBoxDataColumnItems.Size = New System.Drawing.Size(79, 21)
        Me.ComboBoxDataColumnItems.TabIndex = 7
        '
        'ComboBoxCardLayout
        '
        Me.ComboBoxCardLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCardLayout.FormattingEnabled = True
        Me.ComboBoxCardLayout.Items.AddRange(New Object() {"1 x 1", "2 x 1", "3 x 1", "1 x 2", "2 x 2", "3 x 2", "1 x 3", "2 x 3", "3 x 3"})
        Me.ComboBoxCardLayout.Location = New System.Drawing.Point(134, 45)
        Me.ComboBoxCardLayout.Name = "ComboBoxCardLayout"
        Me.ComboBoxCardLayout.Size = New System.Drawing.Size(79, 21)
        Me.ComboBoxCardLayout.TabIndex = 3
        '
        'TextBoxNumberOfCallSheets
        '
        Me.TextBoxNumberOfCallSheets.Location = New System.Drawing.Point(134, 72)
        Me.TextBoxNumberOfCallSheets.MaxLength = 2
        Me.TextBoxNumberOfCallSheets.Name = "TextBoxNumberOfCallSheets"
        Me.TextBoxNumberOfCallSheets.Size = New System.Drawing.Size(79, 20)
        Me.TextBoxNumberOfCallSheets.TabIndex = 5
        '
        'TextBoxNumberOfCardSheets
        '
        Me.TextBoxNumberOfCardSheets.Location = New System.Drawing.Point(134, 19)
        Me.TextBoxNumberOfCardSheets.MaxLength = 3
        Me.TextBoxNumberOfCardSheets.Name = "TextBoxNumberOfCardSheets"
        Me.TextBoxNumberOfCardSheets.Size = New System.Drawing.Size(79, 20)
        Me.TextBoxNumberOfCardSheets.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(11, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Call items per column:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(112, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Number of call sheets:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Card sheet layout:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Number of card sheets:"
        '
        'ActivityLayoutSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxLayoutSettings)
        Me.Name = "ActivityLayoutSettings"
        Me.Size = New System.Drawing.Size(219, 228)
        Me.GroupBoxLayoutSettings.ResumeLayout(False)
        Me.GroupBoxLayoutSettings.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxLayoutSettings As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxHeader As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxShowAnswers As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxIncludeFree As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBoxDataColumnItems As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCardLayout As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxNumberOfCallSheets As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNumberOfCardSheets As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFreeCell As System.Windows.Forms.TextBox
End Class
End Namespace
