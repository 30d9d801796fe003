' Toolbar and dialog handlers for the workspace form. Font, font colour, line colour and line
' width choices are written to the active document, to its card-page settings when the current
' page's PageType is "cardpage" and to its call-page settings otherwise, and DrawPage then
' repaints the page. Calendar, options and about forms are shown modally and disposed once closed,
' and ShowStartPage reuses an open start tab before it builds one. ChangeFont builds a font from
' the toolbar combos and the bold and italic buttons, and falls back to a style the family
' supports. Every method except the click handler catches exceptions and passes them, with the
' form's Name, to MExceptionHandler.
Option Strict Off
Option Explicit On

Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices

Namespace WelreNia
Partial Friend Class FWorkspace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Seeds the dialog with the current page's font. The dialog's result is not tested, so its
    ''' Font is written to the combos and the page whichever button closes it; on Cancel that is the
    ''' font it was seeded with.
    ''' </summary>
    Private Sub FontDialog()
        Try
            Dim myFontDialog As New FontDialog

            With ActiveActivity.Document
                myFontDialog.Font = .Pages(.CurrentPage).Font

                myFontDialog.ShowEffects = False
                myFontDialog.ShowDialog()
                ' The flag is set only for the two combo writes and cleared straight after them.
                BlockToolbarEvents = True
                cboFonts.ComboBoxEx.Text = myFontDialog.Font.Name
                ' The point size goes to the combo as a whole number, and CInt rounds half to
                ' even. For example, 10.5 pt shows as 10 and 11.5 pt shows as 12.
                cboFontSize.ComboBoxEx.Text = CStr(CInt(myFontDialog.Font.SizeInPoints))
                BlockToolbarEvents = False
                ' The comparison is an exact string match, so any other PageType value, including
                ' "CardPage", changes the call-page settings instead.
                If .Pages(.CurrentPage).PageType = "cardpage" Then
                    .CardPageFont = myFontDialog.Font
                Else
                    .CallPageFont = myFontDialog.Font
                End If
                .DrawPage()
            End With

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    ''' <summary>
    ''' Applies only when the dialog returns OK, and the chosen colour goes to the card-page or
    ''' call-page font colour.
    ''' </summary>
    Private Sub FontColorDialog()
        Try
            Dim ObjDialog As New ColorDialog

            ObjDialog.AllowFullOpen = True
            ObjDialog.AnyColor = True
            ObjDialog.SolidColorOnly = False
            ObjDialog.ShowHelp = True
            ' Cancel or close returns before the document is touched, so the page is not redrawn.
            If ObjDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            If ActiveActivity.Document.Pages(ActiveActivity.Document.CurrentPage).PageType = "cardpage" Then
                ActiveActivity.Document.CardPageFontColor = ObjDialog.Color
            Else
                ActiveActivity.Document.CallPageFontColor = ObjDialog.Color
            End If
            ActiveActivity.Document.DrawPage()

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as FontColorDialog, but the colour goes to the line colour of the current page
    ''' kind.
    ''' </summary>
    Private Sub LineColorDialog()
        Try

            Dim ObjDialog As New ColorDialog

            ObjDialog.AllowFullOpen = True
            ObjDialog.AnyColor = True
            ObjDialog.SolidColorOnly = False
            ObjDialog.ShowHelp = True
            If ObjDialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

            With ActiveActivity.Document
                If .Pages(.CurrentPage).PageType = "cardpage" Then
                    .CardPageLineColor = ObjDialog.Color
                Else
                    .CallPageLineColor = ObjDialog.Color
                End If
                .DrawPage()
            End With

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try

    End Sub

    ''' <summary>
    ''' The width is stored as given, with no range check here, and then the page is redrawn.
    ''' </summary>
    Private Sub ChangeLineWidth(ByVal intWidth As Integer)
        Try

            With ActiveActivity.Document
                If .Pages(.CurrentPage).PageType = "cardpage" Then
                    .CardPageLineWidth = intWidth
                Else
                    .CallPageLineWidth = intWidth
                End If
                .DrawPage()
            End With

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    Private Sub Generate()
        Try

            ' The wait cursor is reset only on the success path. The Catch block does not restore
            ' Cursor.Current.
            Cursor.Current = Cursors.WaitCursor
            ActiveActivity.Generate()
            ' MenuUpdate runs only after ActiveActivity.Generate returns without throwing.
            MenuUpdate()
            Cursor.Current = Cursors.Default

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    Private Sub Calendar()

        Try

            Dim myCalendar As New FCalendar

            myCalendar.ShowDialog()
            ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is
            ' released here explicitly.
            myCalendar.Dispose()

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    Private Sub OptionsDialog()

        Try

            Dim myOptions As New FOptions

            myOptions.ShowDialog()
            myOptions.Dispose()

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try

    End Sub

    Private Sub ShowStartPage()

        Dim I As Integer
        Dim objStartPage As CStartPage

        Try

            ' Finds an open start tab by its exact Title text. The first match is selected and the
            ' method returns, so at most one new start page is created per call.
            For I = 0 To tabWorkspace.TabPages.Count - 1
                If tabWorkspace.TabPages.Item(I).Title = "Start Page" Then
                    tabWorkspace.SelectedTab = tabWorkspace.TabPages.Item(I)
                    Exit Sub
                    'this tab is already open
                End If
            Next
            ' Reached only when no tab titled "Start Page" exists. The new start page is handed
            ' this form through LoadStartPage.
            objStartPage = CStartPage.Create
            objStartPage.LoadStartPage(Me)

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    Private Sub ShowAbout()

        Try

            Dim myAbout As New FAbout

            myAbout.ShowDialog()
            myAbout.Dispose()

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a font from the font-name and size combos and the Bold and Italic buttons, then
    ''' stores it as the card-page or call-page font and redraws.
    ''' </summary>
    Public Sub ChangeFont()
        Dim blnAvailableRegular As Boolean
        Dim blnAvailableBold As Boolean
        Dim blnAvailableItalic As Boolean
        Dim blnAvailableBoldItalic As Boolean

        Dim myStyle As FontStyle
        Dim fntFont As Font = Nothing
        Dim fntUse As FontFamily
        Dim sngFontSize As Single
        Dim strFontName As String
        Dim strStyle As String = String.Empty

        Try
            FixFPU()
            Try
                ' Arial 9 Bold is the preset result. If both later Font constructions throw, this
                ' font is still what gets applied to the page.
                fntFont = New Font("Arial", 9, FontStyle.Bold)
            Catch ex As Exception
            End Try

            strFontName = cboFonts.ComboBoxEx.Text


            ' Non-numeric size text makes CSng throw. The outer Catch then reports it, and no font
            ' change is applied.
            sngFontSize = CSng(cboFontSize.ComboBoxEx.Text)

            ' Matches the installed family by exact Name. If none matches, every availability flag
            ' stays False and myStyle keeps its default of 0, which is FontStyle.Regular.
            For Each fntUse In FontFamily.Families

                If fntUse.Name = strFontName Then

                    'figure out what styles are available
                    'the FontFamily listing provides and
                    'easy way to find out


                    If fntUse.IsStyleAvailable(FontStyle.Regular) Then
                        blnAvailableRegular = True
                    End If

                    If fntUse.IsStyleAvailable(FontStyle.Bold) Then
                        blnAvailableBold = True
                    End If

                    If fntUse.IsStyleAvailable(FontStyle.Italic) Then
                        blnAvailableItalic = True
                    End If

                    If fntUse.IsStyleAvailable(FontStyle.Bold Or FontStyle.Italic) Then
                        blnAvailableBoldItalic = True
                    End If

                    Exit For
                End If

            Next fntUse

            ' Later checks override earlier ones. With both buttons checked, "Bold" then "Italic"
            ' are replaced by "BoldItalic", and with neither checked the result is "Regular".
            If btnBold.Checked Then
                strStyle = "Bold"
            End If

            If btnItalic.Checked Then
                strStyle = "Italic"
            End If

            If btnBold.Checked And btnItalic.Checked Then
                strStyle = "BoldItalic"
            End If

            If Not btnBold.Checked And Not btnItalic.Checked Then
                strStyle = "Regular"
            End If

            'determine what style the user wants

            Select Case strStyle
                ' Each case tries the requested style first, then Regular, then the remaining
                ' styles in a fixed order. For example, asking for Bold on a family with only
                ' Regular and Italic gives Regular.
                Case "Bold"

                    If blnAvailableBold Then
                        myStyle = FontStyle.Bold
                    ElseIf blnAvailableRegular Then
                        myStyle = FontStyle.Regular
                    ElseIf blnAvailableItalic Then
                        myStyle = FontStyle.Italic
                    ElseIf blnAvailableBoldItalic Then
                        myStyle = FontStyle.Bold Or FontStyle.Italic
                    End If


                Case "Italic"

                    If blnAvailableItalic Then
                        myStyle = FontStyle.Italic
                    ElseIf blnAvailableRegular Then
                        myStyle = FontStyle.Regular
                    ElseIf blnAvailableBold Then
                        myStyle = FontStyle.Bold
                    ElseIf blnAvailableBoldItalic Then
                        myStyle = FontStyle.Bold Or FontStyle.Italic
                    End If

                ' If the family offers none of the four styles, no branch assigns, and myStyle
                ' stays Regular.
                Case "BoldItalic"

                    If blnAvailableBoldItalic Then
                        myStyle = FontStyle.Bold Or FontStyle.Italic
                    ElseIf blnAvailableRegular Then
                        myStyle = FontStyle.Regular
                    ElseIf blnAvailableBold Then
                        myStyle = FontStyle.Bold
                    ElseIf blnAvailableItalic Then
                        myStyle = FontStyle.Italic
                    End If

                Case "Regular"

                    If blnAvailableRegular Then
                        myStyle = FontStyle.Regular
                    ElseIf blnAvailableBold Then
                        myStyle = FontStyle.Bold
                    ElseIf blnAvailableItalic Then
                        myStyle = FontStyle.Italic
                    ElseIf blnAvailableBoldItalic Then
                        myStyle = FontStyle.Bold Or FontStyle.Italic
                    End If

            End Select

            ' A failure here is discarded silently.
            Try

                fntFont = New Font(strFontName, sngFontSize, myStyle)


            Catch exceptionF As Exception
            End Try

            ' The same constructor runs again with the same arguments. A failure is reported this
            ' time, but execution continues and the page receives whatever fntFont last held.
            Try

                fntFont = New Font(strFontName, sngFontSize, myStyle)


            Catch eException As System.Exception
                MExceptionHandler.HandleException(Name, eException)
            End Try

            ' The new font goes to the card-page or call-page setting, chosen by the same exact
            ' "cardpage" test as the other handlers.
            With ActiveActivity.Document
                If .Pages(.CurrentPage).PageType = "cardpage" Then
                    .CardPageFont = fntFont
                Else
                    .CallPageFont = fntFont
                End If

                .DrawPage()
            End With

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    ''' <summary>
    ''' Greys out each listed toolbar item by its key, together with the header text box and its
    ''' update picture.
    ''' </summary>
    Private Sub DisableToolbars()
        Try
            With DotNetBarManager
                .Items("bClose").Enabled = False
                .Items("bSave").Enabled = False
                .Items("bSaveAs").Enabled = False
                .Items("bPageSetup").Enabled = False
                .Items("bPrint").Enabled = False
                .Items("bCardSheets").Enabled = False
                .Items("bCallSheets").Enabled = False
                .Items("bZoom").Enabled = False
                .Items("bZoomIn").Enabled = False
                .Items("bZoomOut").Enabled = False
                .Items("bFirstPage").Enabled = False
                .Items("bPreviousPage").Enabled = False
                .Items("bNextPage").Enabled = False
                .Items("bLastPage").Enabled = False
                .Items("bFont").Enabled = False
                .Items("bFontDialog").Enabled = False
                .Items("bFontColorDialog").Enabled = False
                .Items("bFontSize").Enabled = False
                .Items("bBold").Enabled = False
                .Items("bItalic").Enabled = False
                .Items("bLineColorDialog").Enabled = False
                .Items("bLineWidth").Enabled = False
                .Items("bGenerate").Enabled = False
                .Items("bEditMode").Enabled = False
            End With
            'disable them all
            txtHeader.Enabled = False
            picUpdateHeader.Enabled = False
            ' Image index 1 marks the disabled state, and EnableToolbars switches it back to index
            ' 0.
            picUpdateHeader.Image = imglstButtons.Images(1)

        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables the same set of items that DisableToolbars switches off, so the two lists must be
    ''' kept in step.
    ''' </summary>
    Private Sub EnableToolbars()
        Try
            With DotNetBarManager
                .Items("bClose").Enabled = True
                .Items("bSave").Enabled = True
                .Items("bSaveAs").Enabled = True
                .Items("bPageSetup").Enabled = True
                .Items("bPrint").Enabled = True
                .Items("bCardSheets").Enabled = True
                .Items("bCallSheets").Enabled = True
                .Items("bZoom").Enabled = True
                .Items("bZoomIn").Enabled = True
                .Items("bZoomOut").Enabled = True
                .Items("bFirstPage").Enabled = True
                .Items("bPreviousPage").Enabled = True
                .Items("bNextPage").Enabled = True
                .Items("bLastPage").Enabled = True
                .Items("bFont").Enabled = True
                .Items("bFontDialog").Enabled = True
                .Items("bFontColorDialog").Enabled = True
                .Items("bFontSize").Enabled = True
                .Items("bBold").Enabled = True
                .Items("bItalic").Enabled = True
                .Items("bLineColorDialog").Enabled = True
                .Items("bLineWidth").Enabled = True
                .Items("bGenerate").Enabled = True
                .Items("bEditMode").Enabled = True
            End With

            txtHeader.Enabled = True
            picUpdateHeader.Enabled = True
            picUpdateHeader.Image = imglstButtons.Images(0)
        Catch eException As System.Exception
            MExceptionHandler.HandleException(Name, eException)
        End Try
    End Sub

    ''' <summary>
    ''' Clicking the status-bar date opens the modal calendar; errors are handled inside Calendar.
    ''' </summary>
    Private Sub lblStatusDate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblStatusDate.Click
        'Open the calendar
        '* Each time the user clicks the date on the status bar, we
        '* open the calendar for use.
        Calendar()
    End Sub
End Class
End Namespace
