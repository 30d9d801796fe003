' Keeps one activity's display and layout settings in a serializable form and moves them between
' the running program and this object. SaveSettings copies values from the activity's Document,
' the Workspace application name and the layout-settings form into these fields. Along the way it
' turns each Font into name, size and style text, and each Color into a decimal ARGB string.
' ApplySettings runs the other way: it rebuilds Font and Color objects from that text and pushes
' them into the toolbar, the Document and the form. The two methods mirror each other field by
' field, so a new setting needs a matching line in both.
Namespace ZallaLor
<Serializable()>
Public Class ActivitySettings

    Private _strApplicationName As String
    Private _strActivityName As String
    Private _strActivityTitle As String
    ''' <summary>
    ''' The four nested objects are created with the settings, so SaveSettings can write their
    ''' members directly without creating them first.
    ''' </summary>
    Private _objCardPageFont As New CardPageFont
    Private _objCardPageLine As New Line
    Private _objCallPageFont As New CallPageFont
    Private _objCallPageLine As New Line
    ''' <summary>
    ''' Copied unchanged to and from Document.Zoom; the default 0.5 holds only until the first
    ''' SaveSettings.
    ''' </summary>
    Private _sngZoom As Single = 0.5
    ''' <summary>
    ''' IncludeFree and ShowAnswers hold a check box CheckState as an integer (0 unchecked, 1
    ''' checked, 2 indeterminate); the default 1 is checked.
    ''' </summary>
    Private _intIncludeFree As Integer = 1
    Private _intShowAnswers As Integer = 1
    Private _intNumberOfCardPages As Integer = 1
    Private _intNumberOfCallPages As Integer = 1
    Private _intDataColumnItems As Integer = 10
    ''' <summary>
    ''' Stored as the layout combo box's text and never parsed here; ApplySettings writes it
    ''' straight back into the combo.
    ''' </summary>
    Private _cardLayout As String = "2 x 1"
    Private _header As String
    ''' <summary>
    ''' Default comes from the application resources when the object is built; each SaveSettings
    ''' replaces it with the free-cell text box.
    ''' </summary>
    Private _freeCellText As String = My.Resources.stringFreeCell

    Public Property ApplicationName() As String
        Get
            Return _strApplicationName
        End Get
        Set(ByVal Value As String)
            _strApplicationName = Value
        End Set
    End Property

    '-------------------------------------------------------------------------------------
    '       DO NOT CHANGE THE CASE OF THIS PROPERTY
    '
    '-------------------------------------------------------------------------------------
    Public Property ActivityName() As String
        Get
            Return _strActivityName
        End Get
        Set(ByVal Value As String)
            _strActivityName = Value
        End Set
    End Property

    Public Property ActivityTitle() As String
        Get
            Return _strActivityTitle
        End Get
        Set(ByVal Value As String)
            _strActivityTitle = Value
        End Set
    End Property

    Public Property CardPageFont() As CardPageFont
        Get
            Return _objCardPageFont
        End Get
        Set(ByVal Value As CardPageFont)
            _objCardPageFont = Value
        End Set
    End Property

    Public Property CallPageFont() As CallPageFont
        Get
            Return _objCallPageFont
        End Get
        Set(ByVal Value As CallPageFont)
            _objCallPageFont = Value
        End Set
    End Property

    Public Property CardPageLine() As Line
        Get
            Return _objCardPageLine
        End Get
        Set(ByVal Value As Line)
            _objCardPageLine = Value
        End Set
    End Property

    Public Property CallPageLine() As Line
        Get
            Return _objCallPageLine
        End Get
        Set(ByVal Value As Line)
            _objCallPageLine = Value
        End Set
    End Property

    Public Property Zoom() As Single
        Get
            Return _sngZoom
        End Get
        Set(ByVal Value As Single)
            _sngZoom = Value
        End Set
    End Property

    Public Property IncludeFree() As Integer
        Get
            Return _intIncludeFree
        End Get
        Set(ByVal Value As Integer)
            _intIncludeFree = Value
        End Set
    End Property

    Public Property ShowAnswers() As Integer
        Get
            Return _intShowAnswers
        End Get
        Set(ByVal Value As Integer)
            _intShowAnswers = Value
        End Set
    End Property

    Public Property NumberOfCardPages() As Integer
        Get
            Return _intNumberOfCardPages
        End Get
        Set(ByVal Value As Integer)
            _intNumberOfCardPages = Value
        End Set
    End Property

    Public Property NumberOfCallPages() As Integer
        Get
            Return _intNumberOfCallPages
        End Get
        Set(ByVal Value As Integer)
            _intNumberOfCallPages = Value
        End Set
    End Property

    Public Property CardLayout() As String
        Get
            Return _cardLayout
        End Get
        Set(ByVal Value As String)
            _cardLayout = Value
        End Set
    End Property

    Public Property DataColumnItems() As Integer
        Get
            Return _intDataColumnItems
        End Get
        Set(ByVal Value As Integer)
            _intDataColumnItems = Value
        End Set
    End Property

    Public Property Header() As String
        Get
            Return _header
        End Get
        Set(ByVal Value As String)
            _header = Value
        End Set
    End Property

    Public Property FreeCellText() As String
        Get
            Return _freeCellText
        End Get
        Set(ByVal Value As String)
            _freeCellText = Value
        End Set
    End Property

    ''' <summary>
    ''' Only reads the activity and the form. Document.CardPageFont and Document.CallPageFont must
    ''' be set, because their Name and Size are read.
    ''' </summary>
    Friend Sub SaveSettings(ByVal activity As Activity, ByVal activityLayoutSettings As ActivityLayoutSettings)
        With activity
            ' Taken from the shared Workspace rather than from the activity parameter.
            Me.ApplicationName = Workspace.ApplicationName
            Me.ActivityName = .ActivityName
            Me.ActivityTitle = .ActivityTitle

            Me.CardPageFont.Name = .Document.CardPageFont.Name.ToString()
            Me.CardPageFont.Size = .Document.CardPageFont.Size
            ' FontStyle flags become text, e.g. Bold|Italic gives "Bold, Italic"; ApplySettings
            ' recognises only "Bold", "Italic" and "Bold, Italic", so a style such as "Bold,
            ' Underline" comes back as Regular.
            Me.CardPageFont.Style = .Document.CardPageFont.Style.ToString

            Dim tempColor As Color
            Dim tempArgb As Integer
            Dim tempString As String

            ' Opaque red, for example, has ToArgb 0xFFFF0000 and is stored as "-65536"; CInt and
            ' Color.FromArgb in ApplySettings turn that back into the same ARGB value.
            tempColor = .Document.CardPageFontColor
            tempArgb = tempColor.ToArgb
            tempString = CStr(tempArgb)
            Me.CardPageFont.Color = tempString

            tempColor = .Document.CardPageLineColor
            tempArgb = tempColor.ToArgb
            tempString = CStr(tempArgb)
            Me.CardPageLine.Color = tempString

            Me.CardPageLine.Width() = .Document.CardPageLineWidth

            Me.CallPageFont.Name = .Document.CallPageFont.Name.ToString()
            Me.CallPageFont.Size = .Document.CallPageFont.Size
            Me.CallPageFont.Style = .Document.CallPageFont.Style.ToString

            tempColor = .Document.CallPageFontColor
            tempArgb = tempColor.ToArgb
            tempString = CStr(tempArgb)
            Me.CallPageFont.Color = tempString

            tempColor = .Document.CallPageLineColor
            tempArgb = tempColor.ToArgb
            tempString = CStr(tempArgb)
            Me.CallPageLine.Color = tempString

            Me.CallPageLine.Width() = .Document.CallPageLineWidth
            Me.Zoom = .Document.Zoom
        End With

        With activityLayoutSettings
            ' Text is converted implicitly to Integer, so these two text boxes and the data-column
            ' combo must hold whole numbers; text such as "abc" raises an InvalidCastException.
            Me.NumberOfCardPages = .TextBoxNumberOfCardSheets.Text
            Me.CardLayout = .ComboBoxCardLayout.Text
            Me.NumberOfCallPages = .TextBoxNumberOfCallSheets.Text
            Me.DataColumnItems = .ComboBoxDataColumnItems.Text
            ' CheckState converts to 0, 1 or 2.
            Me.IncludeFree = .CheckBoxIncludeFree.CheckState
            Me.ShowAnswers = .CheckBoxShowAnswers.CheckState
            Me.Header = .TextBoxHeader.Text
            Me.FreeCellText = .TextBoxFreeCell.Text
        End With
    End Sub

    ''' <summary>
    ''' Restores in three stages: first the toolbar controls from the card-page font, then the
    ''' Document's fonts, colors, widths, zoom and free-cell settings, then the layout form's
    ''' controls. This can change the object itself, because a font name that is not found is
    ''' replaced here.
    ''' </summary>
    Friend Sub ApplySettings(ByVal activity As Activity, ByVal activityLayoutSettings As ActivityLayoutSettings)
        With activity
            Dim tempFont As Font
            Dim tempFontStyle As FontStyle
            Dim tempFontSize As Single

            '        Set the properties to the settings and
            '        raise the change event if the settings are
            '        different from the current values
            Workspace.FontToolStripComboBox.Text = Me.CardPageFont.Name
            Workspace.FontSizeToolStripComboBox.Text = CStr(Me.CardPageFont.Size)
            ' Only the three recognised style texts check toolbar buttons, and nothing here
            ' unchecks them.
            Select Case Me.CardPageFont.Style
                Case "Bold"
                    Workspace.FontBoldToolStripButton.Checked = True
                    tempFontStyle = FontStyle.Bold
                Case "Italic"
                    Workspace.FontItalicToolStripButton.Checked = True
                    tempFontStyle = FontStyle.Italic
                Case "Bold, Italic"
                    Workspace.FontBoldToolStripButton.Checked = True
                    Workspace.FontItalicToolStripButton.Checked = True
                    tempFontStyle = FontStyle.Bold Or FontStyle.Italic
                Case Else
                    tempFontStyle = FontStyle.Regular
            End Select
            ' Only the Font built here gets the raised size; a stored size of 2 gives a 3-point
            ' Font, while the toolbar box shows "2" and CardPageFont.Size stays 2.
            tempFontSize = Me.CardPageFont.Size
            'quick checks for font size < 3 and font name is valid
            If tempFontSize < 3 Then
                tempFontSize = 3
            End If
            ' When FontNameExists returns False, the name is overwritten with what
            ' GetFullStyleSansSerifFont returns, so the replacement also stays in these settings
            ' and in any later save.
            If Utilities.FontNameExists(Me.CardPageFont.Name) = True Then
                tempFont = New Font(Me.CardPageFont.Name, tempFontSize, tempFontStyle)
            Else
                Me.CardPageFont.Name = Utilities.GetFullStyleSansSerifFont
                tempFont = New Font(Me.CardPageFont.Name, tempFontSize, tempFontStyle)
            End If

            .Document.CardPageFont = tempFont
            Dim tempArgb As Integer
            ' CInt parses the decimal ARGB text; text that is not a whole number throws after the
            ' card font has already been set on the Document.
            tempArgb = CInt(Me.CardPageFont.Color)
            .Document.CardPageFontColor = Color.FromArgb(tempArgb)

            tempArgb = CInt(CardPageLine.Color)
            .Document.CardPageLineColor = Color.FromArgb(tempArgb)
            .Document.CardPageLineWidth = CardPageLine.Width

            ' Same style mapping as for the card page, but the toolbar buttons are not touched
            ' here; they follow only the card-page font.
            Select Case Me.CallPageFont.Style
                Case "Bold"
                    tempFontStyle = FontStyle.Bold
                Case "Italic"
                    tempFontStyle = FontStyle.Italic
                Case "Bold, Italic"
                    tempFontStyle = FontStyle.Bold Or FontStyle.Italic
                Case Else
                    tempFontStyle = FontStyle.Regular
            End Select
            tempFontSize = Me.CallPageFont.Size
            'quick checks for font size < 3 and font name is valid
            If tempFontSize < 3 Then
                tempFontSize = 3
            End If
            If Utilities.FontNameExists(Me.CallPageFont.Name) = True Then
                tempFont = New Font(Me.CallPageFont.Name, tempFontSize, tempFontStyle)
            Else
                Me.CallPageFont.Name = Utilities.GetFullStyleSansSerifFont
                tempFont = New Font(Me.CallPageFont.Name, tempFontSize, tempFontStyle)
            End If

            .Document.CallPageFont = tempFont
            tempArgb = CInt(Me.CallPageFont.Color)
            .Document.CallPageFontColor = Color.FromArgb(tempArgb)
            tempArgb = CInt(CallPageLine.Color)
            .Document.CallPageLineColor = Color.FromArgb(tempArgb)
            .Document.CallPageLineWidth = CallPageLine.Width

            ' Passed through with no range check.
            .Document.Zoom = Me.Zoom
            .Document.FreeCellText = Me.FreeCellText 'do this *before setting IncludeFree
            ' CBool gives False for 0 and True for any other value, including 2 from an
            ' indeterminate check box.
            .Document.FreeCell = CBool(Me.IncludeFree)
        End With

        With activityLayoutSettings
            ' Numbers go back to the form as text through CStr, the reverse of the implicit
            ' conversion in SaveSettings.
            .TextBoxNumberOfCardSheets.Text = CStr(Me.NumberOfCardPages)
            .ComboBoxCardLayout.Text = Me.CardLayout
            .TextBoxNumberOfCallSheets.Text = CStr(Me.NumberOfCallPages)
            .ComboBoxDataColumnItems.Text = CStr(Me.DataColumnItems)
            ' The stored integer is assigned straight to CheckState, so 0, 1 and 2 restore
            ' unchecked, checked and indeterminate.
            .CheckBoxIncludeFree.CheckState = Me.IncludeFree
            .CheckBoxShowAnswers.CheckState = Me.ShowAnswers
            .TextBoxHeader.Text = Me.Header
            .TextBoxFreeCell.Text = Me.FreeCellText
        End With
    End Sub

End Class
End Namespace
