' Captures an activity's page fonts, colors, zoom, layout panel values and data column list in one
' serializable object, and restores them later. SaveSettings reads from the activity, its Document
' and the controls returned by AcquireActivityLayoutSettings. ApplySettings writes the same values
' back in matching groups and also updates the workspace font toolbar. Colors and font styles are
' stored as text and parsed again on the way back.
Namespace ZallaLor
<Serializable()> Public Class CActivityData

    Public Property ActivityTitle As String
    Public Property ActivityName As String

    Public Property CardPageFontName As String
    Public Property CardPageFontSize As Single
    Public Property CardPageFontStyle As String
    Public Property CardPageFontColor As String
    Public Property CardPageLineColor As String
    Public Property CardPageLineWidth As Single
    Public Property CallPageFontName As String
    Public Property CallPageFontSize As Single
    Public Property CallPageFontStyle As String
    Public Property CallPageFontColor As String

    Public Property ApplicationName As String
    Public Property CallPageLineColor As String
    Public Property Zoom As Single

    Public Property IncludeFree As Integer

    Public Property Header As String
    ''' <summary>
    ''' Starts as a resource string, but SaveSettings overwrites it from the free cell text box.
    ''' </summary>
    Public Property FreeCellText As String = My.Resources.stringFreeCell

    Public Property ShowAnswers As Integer

    Public Property NumberOfCardPages As Integer
    Public Property NumberOfCallSheets As Integer

    Public Property CardLayout As String
    Public Property DataColumnItems As Integer
    ''' <summary>
    ''' The collection instance is created once and never replaced; both methods change only its
    ''' contents.
    ''' </summary>
    Public ReadOnly Property DataColumns As New Collections.ObjectModel.Collection(Of CDataColumn)

    Public Sub SaveSettings(activity As Activity)
        With activity
            ApplicationName = Workspace.ApplicationName
            ActivityName = .ActivityName
            ActivityTitle = .ActivityTitle

            CardPageFontName = .Document.CardPageFont.Name.ToString
            CardPageFontSize = .Document.CardPageFont.Size
            ' The flags enum's text puts Bold plus Italic as "Bold, Italic", the exact form
            ' ApplySettings matches.
            CardPageFontStyle = .Document.CardPageFont.Style.ToString
            ' ToArgb packs alpha, red, green and blue into one Integer saved as decimal text;
            ' opaque red becomes "-65536", which FromArgb in ApplySettings turns back into the
            ' same color.
            CardPageFontColor = .Document.CardPageFontColor.ToArgb.ToString
            CardPageLineColor = .Document.CardPageLineColor.ToArgb.ToString
            CardPageLineWidth = .Document.CardPageLineWidth

            CallPageFontName = .Document.CallPageFont.Name.ToString
            CallPageFontSize = .Document.CallPageFont.Size
            CallPageFontStyle = .Document.CallPageFont.Style.ToString
            CallPageFontColor = .Document.CallPageFontColor.ToArgb.ToString
            CallPageLineColor = .Document.CallPageLineColor.ToArgb.ToString

            Zoom = .Document.Zoom

            ' Save ActivityLayoutSettings values...
            With .AcquireActivityLayoutSettings
                ' CInt throws on text that is not a number, so a bad entry here aborts the save
                ' partway, with earlier properties already updated.
                NumberOfCardPages = CInt(.TextBoxNumberOfCardSheets.Text)
                CardLayout = .ComboBoxCardLayout.Text
                NumberOfCallSheets = CInt(.TextBoxNumberOfCallSheets.Text)
                DataColumnItems = CInt(.ComboBoxDataColumnItems.Text)

                ' CheckState converts implicitly to Integer: 0 Unchecked, 1 Checked, 2
                ' Indeterminate.
                IncludeFree = .CheckBoxIncludeFree.CheckState
                ShowAnswers = .CheckBoxShowAnswers.CheckState
                Header = .TextBoxHeader.Text
                FreeCellText = .TextBoxFreeCell.Text
            End With

            ' Clearing first stops repeated saves from piling up duplicates; columns are added in
            ' the activity's current order.
            DataColumns.Clear()
            For Each dc In .DataColumns
                DataColumns.Add(dc)
            Next
        End With
    End Sub

    Public Sub ApplySettings(activity As Activity)
        With activity
            Workspace.FontToolStripComboBox.Text = CardPageFontName
            Workspace.FontSizeToolStripComboBox.Text = CStr(CardPageFontSize)
            Dim style As FontStyle
            ' Only Bold, Italic and their combination are recognised; any other text, such as
            ' "Regular" or a style that includes Underline, yields Regular. For the card page, a
            ' matched style also checks the toolbar bold and italic buttons.
            Select Case CardPageFontStyle
                Case "Bold"
                    Workspace.FontBoldToolStripButton.Checked = True
                    style = FontStyle.Bold
                Case "Italic"
                    Workspace.FontItalicToolStripButton.Checked = True
                    style = FontStyle.Italic
                Case "Bold, Italic"
                    Workspace.FontBoldToolStripButton.Checked = True
                    Workspace.FontItalicToolStripButton.Checked = True
                    style = FontStyle.Bold Or FontStyle.Italic
                Case Else
                    style = FontStyle.Regular
            End Select
            Dim pageFont = New Font(CardPageFontName, CardPageFontSize, style)
            .Document.CardPageFont = pageFont
            .Document.CardPageFontColor = Color.FromArgb(CInt(CardPageFontColor))
            .Document.CardPageLineColor = Color.FromArgb(CInt(CardPageLineColor))
            .Document.CardPageLineWidth = CardPageLineWidth

            ' The call page uses the same matching, but it does not touch the toolbar buttons.
            Select Case CallPageFontStyle
                Case "Bold"
                    style = FontStyle.Bold
                Case "Italic"
                    style = FontStyle.Italic
                Case "Bold, Italic"
                    style = FontStyle.Bold Or FontStyle.Italic
                Case Else
                    style = FontStyle.Regular
            End Select
            pageFont = New Font(CallPageFontName, CallPageFontSize, style)
            .Document.CallPageFont = pageFont
            .Document.CallPageFontColor = Color.FromArgb(CInt(CallPageFontColor))
            .Document.CallPageLineColor = Color.FromArgb(CInt(CallPageLineColor))

            .Document.Zoom = Zoom
            .Document.FreeCellText = FreeCellText
            ' CBool turns 0 into False and any nonzero state, Checked or Indeterminate, into True.
            .Document.FreeCell = CBool(IncludeFree)
            ' Apply values from data object to the prototype...

            With .AcquireActivityLayoutSettings
                .TextBoxNumberOfCardSheets.Text = NumberOfCardPages.ToString
                .ComboBoxCardLayout.Text = CardLayout
                .TextBoxNumberOfCallSheets.Text = NumberOfCallSheets.ToString
                .ComboBoxDataColumnItems.Text = DataColumnItems.ToString

                .CheckBoxIncludeFree.CheckState = CType(IncludeFree, CheckState)
                .CheckBoxShowAnswers.CheckState = CType(ShowAnswers, CheckState)
                .TextBoxHeader.Text = Header
                .TextBoxFreeCell.Text = FreeCellText

            End With

            ' Empties the activity's list and refills it from the saved columns in stored order,
            ' mirroring the copy in SaveSettings.
            .DataColumns.Clear()
            For Each columnItem In DataColumns
                .DataColumns.Add(columnItem)
            Next

        End With
    End Sub

End Class

End Namespace
