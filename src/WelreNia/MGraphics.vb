' Renders document pages onto a graphics surface that is typed as Object, so its Clear,
' DrawString, DrawRectangle and DrawLine calls are bound at run time. Both routines call FixFPU
' first, build a scaled font, pen, brush and string formats from the page's settings, clear the
' surface to white, draw the header, and then draw table borders, gridlines and cell text. Every
' page coordinate is multiplied by the page Scale and rounded with CInt. DrawCardPage draws every
' table on the page and numbers them when there is more than one, while DrawCallPage draws only
' the first table. Errors go to HandleException, and the Finally blocks dispose whatever GDI
' objects were created.
Option Explicit On

Namespace WelreNia
Module MGraphics
    ''' <summary>
    ''' Passed to HandleException so that reported errors name this module as their source.
    ''' </summary>
    Private _strModuleName As String = "MGraphics"

    ''' <summary>
    ''' Draws the header and every table of the page, and stamps a table number in each table's
    ''' top-left corner when the page holds two or more tables.
    ''' </summary>
    Friend Sub DrawCardPage(ByVal objGraphics As Object, _
        ByVal objPage As CDocumentPage)

        'local variable(s) to hold property value(s)
        Dim intRow As Integer
        Dim intX As Integer
        Dim intY As Integer
        Dim intWidth As Integer
        Dim intHeight As Integer
        Dim objTable As CTable
        Dim objCell As CCell
        Dim sngFontSize As Single
        Dim sngLineWidth As Single
        Dim sngScale As Single
        Dim strText As String
        Dim objFontColor As SolidBrush
        Dim objFont As Font
        Dim objHeaderFont As Font
        Dim objFormat As StringFormat
        Dim objPen As Pen
        Dim objRectF As RectangleF
        Dim objSubFont As Font
        Dim objSubFormat As StringFormat

        Try
            Call FixFPU()

            'set default
            Try
                ' A failure here is swallowed and leaves objFont as Nothing, which is harmless
                ' because the font is disposed and replaced with the page font a few lines later.
                objFont = New Font("Arial", 9, FontStyle.Bold)

            Catch objEx As Exception

            End Try

            'get the scale factor
            sngScale = objPage.Scale

            'adjust the font size
            sngFontSize = objPage.Font.Size * sngScale
            ' Clamps tiny sizes to 3 points: a 9 point page font at scale 0.25 gives 2.25, which
            ' becomes 3.
            If sngFontSize < 3 Then
                sngFontSize = 3
            End If

            'set the font
            If objFont IsNot Nothing Then objFont.Dispose()
            ' Only the size is scaled; the page font's name and style are kept.
            objFont = New Font(objPage.Font.Name, sngFontSize, _
                objPage.Font.Style)

            'adjust the line width
            sngLineWidth = objPage.LineWidth * sngScale

            'set the pen
            objPen = New Pen(objPage.LineColor, sngLineWidth)

            'set the font color
            objFontColor = New SolidBrush(objPage.FontColor)

            'set the cell format
            objSubFormat = New StringFormat
            ' Centered both ways; this format is shared by the cell text and the table number.
            objSubFormat.Alignment = StringAlignment.Center
            objSubFormat.LineAlignment = StringAlignment.Center

            'clear the existing graphics on the surface
            objGraphics.Clear(Color.White)

            'set the header format
            objFormat = New StringFormat
            objFormat.Alignment = StringAlignment.Center
            ' Near line alignment puts the header text at the top of its rectangle, centered
            ' horizontally.
            objFormat.LineAlignment = StringAlignment.Near

            'get the header
            strText = objPage.Header.Text

            'get the x and y coordinates for the header
            intX = CInt(objPage.Header.Left * sngScale)
            ' CInt rounds to the nearest integer with ties to even, so a Top of 21 at scale 0.5
            ' gives 10.5, which becomes 10.
            intY = CInt(objPage.Header.Top * sngScale)

            'get the width and height
            intWidth = CInt(objPage.Header.Width * sngScale)
            intHeight = CInt(objPage.Header.Height * sngScale)

            objRectF = New RectangleF(intX, intY, intWidth, intHeight)

            'adjust the font size
            sngFontSize = 16 * sngScale
            ' The header size is a fixed 16 points times the scale and ignores the page font size;
            ' at scale 0.15 it would be 2.4 and is clamped to 3.
            If sngFontSize < 3 Then
                sngFontSize = 3
            End If

            'set the header font
            objHeaderFont = New Font(objPage.Font.Name, sngFontSize, _
                objPage.Font.Style)

            'draw the header
            objGraphics.DrawString(strText, objHeaderFont, objFontColor, _
                objRectF, objFormat)

            For Each objTable In objPage.Tables
                intX = CInt(objTable.Left * sngScale)
                intY = CInt(objTable.Top * sngScale)

                intWidth = CInt(objTable.Width * sngScale)
                intHeight = CInt(objTable.Height * sngScale)

                'draw the exterior border
                objGraphics.DrawRectangle(objPen, intX, intY, _
                    intWidth, intHeight)

                'draw the horizontal gridlines
                For intRow = 1 To objTable.Rows.Count - 1
                    ' Starts at row 1 because row 0's top lies on the border already drawn; each
                    ' line spans the full table width at that row's Top, and with fewer than two
                    ' rows the loop does not run.
                    intX = CInt(objTable.Left * sngScale)
                    ' Left and Width are added before scaling, so the line ends on the border's
                    ' right edge up to rounding.
                    Dim intX2 As Integer = CInt((objTable.Left + objTable.Width) * sngScale)

                    intY = CInt(objTable.Rows(intRow).Top * sngScale)
                    Dim intY2 As Integer = CInt(objTable.Rows(intRow).Top * sngScale)

                    objGraphics.DrawLine(objPen, intX, intY, intX2, intY2)
                Next intRow

                'draw the vertical gridlines
                For intRow = 1 To objTable.Cols.Count - 1
                    ' Vertical lines need a second row because they start at Rows(1).Top, which
                    ' leaves the first row undivided across the whole width.
                    If objTable.Rows.Count < 2 Then Exit For
                    intX = CInt(objTable.Cols(intRow).Left * sngScale)
                    Dim intX2 As Integer = CInt(objTable.Cols(intRow).Left * sngScale)

                    intY = CInt(objTable.Rows(1).Top * sngScale)
                    ' Each column line runs from the second row's top down to the table's bottom
                    ' edge.
                    Dim intY2 As Integer = CInt((objTable.Top + objTable.Height) * sngScale)

                    objGraphics.DrawLine(objPen, intX, intY, intX2, intY2)
                Next intRow

                ' The number label appears only on pages with more than one table, at the table's
                ' top-left corner.
                If objPage.Tables.Count > 1 Then

                    'get the cell
                    objCell = objTable.Cells(0)

                    'get the location & dimensions
                    intX = CInt(objTable.Left * sngScale)
                    intY = CInt(objTable.Top * sngScale)

                    ' The label square is 35% of the first cell's shorter side: a 200 by 80 cell
                    ' at scale 1 gives 80 * 0.35 = 28, so the square is 28 by 28.
                    If objCell.Width <= objCell.Height Then

                        intWidth = CInt(objCell.Width * 0.35 * sngScale)
                        intHeight = CInt(objCell.Width * 0.35 * sngScale)
                    Else
                        intWidth = CInt(objCell.Height * 0.35 * sngScale)
                        intHeight = CInt(objCell.Height * 0.35 * sngScale)
                    End If

                    'get the text
                    strText = CStr(objTable.Index + 1)

                    ' The label text is Index + 1, so the table with Index 0 is labelled 1.
                    objRectF = New RectangleF(intX, intY, intWidth, intHeight)

                    'adjust the font size
                    sngFontSize = CSng(intWidth * 0.6)
                    ' The label font is 60% of the square's width, so a 28 wide square gives 16.8
                    ' points, with the same 3 point floor.
                    If sngFontSize < 3 Then
                        sngFontSize = 3
                    End If

                    'set the font
                    If objSubFont IsNot Nothing Then objSubFont.Dispose()
                    ' The previous table's label font is disposed before it is replaced, so only
                    ' the last one is left for the Finally block.
                    objSubFont = New Font(objPage.Font.Name, sngFontSize, _
                        objPage.Font.Style)

                    'draw the cell
                    objGraphics.DrawString(strText, objSubFont, objFontColor, _
                        objRectF, objSubFormat)

                End If

                'draw the text
                intRow = 0
                ' Each pass replaces the enumerated cell with Cells(intRow) and then advances the
                ' counter, so the cells are drawn by index 0, 1, 2 and so on.
                For Each objCell In objTable.Cells
                    objCell = objTable.Cells(intRow)

                    intRow = intRow + 1

                    'get the text
                    strText = objCell.Text

                    'get the location & dimensions
                    intX = CInt(objCell.Left * sngScale)
                    intY = CInt(objCell.Top * sngScale)

                    intWidth = CInt(objCell.Width * sngScale)
                    intHeight = CInt(objCell.Height * sngScale)

                    ' Cell text uses the scaled page font and is centered both ways within the
                    ' cell's scaled bounds.
                    objRectF = New RectangleF(intX, intY, intWidth, intHeight)

                    'draw the cell
                    objGraphics.DrawString(strText, objFont, objFontColor, _
                        objRectF, objSubFormat)
                Next objCell
            Next objTable

        Catch objException As Exception
            ' The exception is not rethrown, so the caller gets back whatever was drawn before the
            ' failure.
            Call HandleException(_strModuleName, objException)

        Finally
            ' Each object is disposed only if it was created, because an exception can occur
            ' before any of them exists; the RectangleF is a structure and needs no disposal.
            If objFont IsNot Nothing Then objFont.Dispose()
            If objHeaderFont IsNot Nothing Then objHeaderFont.Dispose()
            If objSubFont IsNot Nothing Then objSubFont.Dispose()
            If objPen IsNot Nothing Then objPen.Dispose()
            If objFontColor IsNot Nothing Then objFontColor.Dispose()
            If objFormat IsNot Nothing Then objFormat.Dispose()
            If objSubFormat IsNot Nothing Then objSubFormat.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Does the same preparation and header drawing as DrawCardPage, but draws only Tables(0) and
    ''' never adds a table number.
    ''' </summary>
    Friend Sub DrawCallPage(ByVal objGraphics As Object, _
    ByVal objPage As CDocumentPage)

        'local variable(s) to hold property value(s)
        Dim intRow As Integer = 0
        Dim intX As Integer
        Dim intX2 As Integer
        Dim intY As Integer
        Dim intY2 As Integer
        Dim intWidth As Integer
        Dim intHeight As Integer
        Dim objTable As CTable
        Dim objCell As CCell
        Dim sngFontSize As Single
        Dim sngLineWidth As Single
        Dim sngScale As Single
        Dim strText As String
        Dim objFontColor As SolidBrush
        Dim objFont As Font
        Dim objHeaderFont As Font
        Dim objFormat As StringFormat
        Dim objPen As Pen
        Dim objRectF As RectangleF
        Dim objSubFormat As StringFormat

        Try
            Call FixFPU()

            'set default
            Try
                objFont = New Font("Arial", 9, FontStyle.Bold)

            Catch objEx As Exception

            End Try

            'get the scale factor
            sngScale = objPage.Scale

            'adjust the font size
            sngFontSize = objPage.Font.Size * sngScale
            If sngFontSize < 3 Then
                sngFontSize = 3
            End If

            'set the font
            If objFont IsNot Nothing Then objFont.Dispose()
            objFont = New Font(objPage.Font.Name, sngFontSize, _
                objPage.Font.Style)

            'adjust the line width
            sngLineWidth = objPage.LineWidth * sngScale

            'set the pen
            objPen = New Pen(objPage.LineColor, sngLineWidth)

            'set the font color
            objFontColor = New SolidBrush(objPage.FontColor)

            'set the cell format
            objSubFormat = New StringFormat
            objSubFormat.Alignment = StringAlignment.Center
            objSubFormat.LineAlignment = StringAlignment.Center

            'clear the existing graphics on the surface
            objGraphics.Clear(Color.White)

            'set the header format
            objFormat = New StringFormat
            objFormat.Alignment = StringAlignment.Center
            objFormat.LineAlignment = StringAlignment.Near

            'get the header
            strText = objPage.Header.Text

            'get the x and y coordinates for the header
            intX = CInt(objPage.Header.Left * sngScale)
            intY = CInt(objPage.Header.Top * sngScale)

            'get the width and height
            intWidth = CInt(objPage.Header.Width * sngScale)
            intHeight = CInt(objPage.Header.Height * sngScale)

            objRectF = New RectangleF(intX, intY, intWidth, intHeight)

            'adjust the font size
            sngFontSize = 16 * sngScale
            If sngFontSize < 3 Then
                sngFontSize = 3
            End If

            'set the header font
            objHeaderFont = New Font(objPage.Font.Name, sngFontSize, _
                objPage.Font.Style)

            'draw the header
            objGraphics.DrawString(strText, objHeaderFont, objFontColor, _
                objRectF, objFormat)

            'get the table
            objTable = objPage.Tables(0)

            ' Every member access inside this With block refers to the first table.
            With objTable
                intX = CInt(.Left * sngScale)
                intY = CInt(.Top * sngScale)

                intWidth = CInt(.Width * sngScale)
                intHeight = CInt(.Height * sngScale)

                'draw the exterior border
                objGraphics.DrawRectangle(objPen, intX, intY, _
                    intWidth, intHeight)

                'draw the horizontal gridlines
                For intRow = 1 To .Rows.Count - 1
                    intX = CInt(.Left * sngScale)
                    intX2 = CInt((.Left + .Width) * sngScale)

                    intY = CInt(.Rows(intRow).Top * sngScale)
                    intY2 = CInt(.Rows(intRow).Top * sngScale)

                    objGraphics.DrawLine(objPen, intX, intY, intX2, intY2)
                Next intRow

                ' After the loop, intX through intY2 still hold the last row's line, so with two
                ' or more rows that line is drawn a second time.
                If .Rows.Count > 1 Then objGraphics.DrawLine(objPen, intX, intY, intX2, intY2)

                'draw the vertical gridlines
                For intRow = 1 To .Cols.Count - 1
                    ' As in DrawCardPage, column lines are drawn only when there are at least two
                    ' rows, and each runs from Rows(1).Top to the table's bottom.
                    If .Rows.Count < 2 Then Exit For
                    intX = CInt(.Cols(intRow).Left * sngScale)
                    intX2 = CInt(.Cols(intRow).Left * sngScale)

                    intY = CInt(.Rows(1).Top * sngScale)
                    intY2 = CInt((.Top + .Height) * sngScale)

                    objGraphics.DrawLine(objPen, intX, intY, intX2, intY2)
                Next intRow

                'draw the text
                intRow = 0
                ' The counter replaces the enumerated cell so that drawing follows index order,
                ' with each cell's text centered in its scaled rectangle.
                For Each objCell In .Cells
                    objCell = .Cells(intRow)

                    intRow = intRow + 1

                    'get the text
                    strText = objCell.Text

                    'get the location & dimensions
                    intX = CInt(objCell.Left * sngScale)
                    intY = CInt(objCell.Top * sngScale)

                    intWidth = CInt(objCell.Width * sngScale)
                    intHeight = CInt(objCell.Height * sngScale)

                    objRectF = New RectangleF(intX, intY, intWidth, intHeight)

                    'draw the cell
                    objGraphics.DrawString(strText, objFont, objFontColor, _
                        objRectF, objSubFormat)
                Next objCell

            End With

        Catch objException As Exception
            ' Errors are reported with the module name and swallowed, leaving a partly drawn page.
            Call HandleException(_strModuleName, objException)

        Finally
            ' Disposes the GDI objects this routine created; it has no label font to release.
            If objFont IsNot Nothing Then objFont.Dispose()
            If objHeaderFont IsNot Nothing Then objHeaderFont.Dispose()
            If objPen IsNot Nothing Then objPen.Dispose()
            If objFontColor IsNot Nothing Then objFontColor.Dispose()
            If objFormat IsNot Nothing Then objFormat.Dispose()
            If objSubFormat IsNot Nothing Then objSubFormat.Dispose()

        End Try

    End Sub

End Module
End Namespace
