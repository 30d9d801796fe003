' Renders one DocumentPage onto a GDI+ Graphics surface. Each routine clears the surface to white,
' draws the page header, then draws table outlines, grid lines and cell text. Every coordinate is
' multiplied by page.Scale. DrawCardPage draws every table on the page and labels each table with
' its number when there are several. DrawCallPage draws only the first table. Each routine creates
' and disposes its own pens, brushes, fonts and string formats, so the caller owns only the
' Graphics and the page.
Imports System.Drawing
Imports System.Drawing.Graphics

Namespace ZallaLor
Module MyGraphics

    Sub DrawCardPage(ByVal graphics As Graphics, ByVal page As DocumentPage)
        ' These locals are Integer, so each scaled Single is rounded to whole pixels; for example,
        ' Left 10.3 at scale 1.5 gives 15.45, which becomes 15.
        Dim i, w, h, l, t, rh, rw As Integer
        Dim p As Pen
        Dim br As SolidBrush
        Dim t1 As Table
        Dim c1 As Cell
        Dim f, f1 As Font

        ' If creating this bold Arial font fails, f stays Nothing, and the check before the page
        ' font is created handles that case.
        Try
            f = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Catch ex As Exception

        End Try

        Dim scale As Single = page.Scale
        Dim fontSize As Single = page.Font.Size * scale
        ' The font size is kept at 3 or more so small scales still yield a usable font; for
        ' example, size 10 at scale 0.25 gives 2.5, which is raised to 3.
        If fontSize < 3 Then
            fontSize = 3
        End If
        If Not f Is Nothing Then f.Dispose()
        f = New System.Drawing.Font(page.Font.Name, fontSize, page.Font.Style)

        Dim lineWidth As Single = page.LineWidth * scale
        p = New Pen(page.LineColor, lineWidth)

        br = New SolidBrush(page.FontColor)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        graphics.Clear(Color.White)

        ' The header text is centred horizontally and pinned to the top of its box, unlike the
        ' cell text, which is centred both ways.
        Dim cf As New StringFormat
        cf.Alignment = StringAlignment.Center
        cf.LineAlignment = StringAlignment.Near
        Dim headerText As String = page.Header.Text
        l = page.Header.Left * scale
        t = page.Header.Top * scale
        w = page.Header.Width * scale
        h = page.Header.Height * scale
        Dim r As New RectangleF(l, t, w, h)
        ' The header size depends only on the scale, not on page.Font.Size; scale 0.5 gives 8.
        fontSize = 16 * scale
        If fontSize < 3 Then
            fontSize = 3
        End If
        f1 = New System.Drawing.Font(page.Font.Name, fontSize, page.Font.Style)
        graphics.DrawString(headerText, f1, br, r, cf)

        For Each t1 In page.Tables
            l = t1.Left * scale
            t = t1.Top * scale
            w = t1.Width * scale
            h = t1.Height * scale
            graphics.DrawRectangle(p, l, t, w, h)
            ' Starting at 1 skips row 0, so one full-width horizontal line is drawn at the top of
            ' each later row.
            For i = 1 To t1.Rows.Count - 1
                l = t1.Left * scale
                rw = (t1.Left + t1.Width) * scale
                t = t1.Rows(i).Top * scale
                rh = t1.Rows(i).Top * scale
                graphics.DrawLine(p, l, t, rw, rh)
            Next
            ' Vertical lines start at the top of row 1, so the first row is not split by columns;
            ' Rows(1) must exist whenever the table has more than one column.
            For i = 1 To t1.Cols.Count - 1
                l = t1.Cols(i).Left * scale
                rw = t1.Cols(i).Left * scale
                t = t1.Rows(1).Top * scale
                rh = (t1.Top + t1.Height) * scale
                graphics.DrawLine(p, l, t, rw, rh)
            Next

            ' The corner label is sized at 35% of the first cell's shorter side; for a 40 by 60
            ' cell at scale 1, the box is 14 by 14 and the font is 8.4.
            If page.Tables.Count > 1 Then
                c1 = t1.Cells.Item(0)
                l = t1.Left * scale
                t = t1.Top * scale
                If c1.Width <= c1.Height Then
                    w = c1.Width * 0.35 * scale
                    h = c1.Width * 0.35 * scale
                Else
                    w = c1.Height * 0.35 * scale
                    h = c1.Height * 0.35 * scale
                End If
                ' Index plus one is converted to text, so the tables are numbered from 1.
                headerText = t1.Index + 1
                r = New RectangleF(l, t, w, h)
                fontSize = w * 0.6
                If fontSize < 3 Then
                    fontSize = 3
                End If
                Dim f2 As New System.Drawing.Font(page.Font.Name, fontSize, page.Font.Style)
                graphics.DrawString(headerText, f2, br, r, sf)
                f2.Dispose()
            End If


            i = 0
            ' c1 is re-read by position i on each pass, so the cells are drawn in index order,
            ' once for each enumerated cell.
            For Each c1 In t1.Cells
                c1 = t1.Cells(i)
                i += 1
                headerText = c1.Text
                l = c1.Left * scale
                t = c1.Top * scale
                w = c1.Width * scale
                h = c1.Height * scale
                r = New RectangleF(l, t, w, h)
                graphics.DrawString(headerText, f, br, r, sf)
            Next
        Next

        ' All GDI objects made here are released before returning; f2 was already released inside
        ' the loop.
        f.Dispose()
        f1.Dispose()
        p.Dispose()
        br.Dispose()
        sf.Dispose()
        cf.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the page the same way as DrawCardPage but uses only the first table and draws no
    ''' corner number; the page must hold at least one table.
    ''' </summary>
    Sub DrawCallPage(ByVal graphics As Graphics, ByVal page As DocumentPage)
        Dim i, w, h, l, t, rh, rw As Integer
        Dim p As Pen
        Dim br As SolidBrush
        Dim c1 As Cell
        Dim t1 As Table
        Dim f, f1 As Font

        Try
            f = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Catch ex As Exception

        End Try


        Dim scale As Single = page.Scale
        Dim fontSize As Single = page.Font.Size * scale
        If fontSize < 3 Then
            fontSize = 3
        End If
        If Not f Is Nothing Then f.Dispose()
        f = New System.Drawing.Font(page.Font.Name, fontSize, page.Font.Style)

        Dim lineWidth As Single = page.LineWidth * scale
        p = New Pen(page.LineColor, lineWidth)

        br = New SolidBrush(page.FontColor)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        graphics.Clear(Color.White)

        Dim cf As New StringFormat
        cf.Alignment = StringAlignment.Center
        cf.LineAlignment = StringAlignment.Near

        Dim headerText As String = page.Header.Text
        l = page.Header.Left * scale
        t = page.Header.Top * scale
        w = page.Header.Width * scale
        h = page.Header.Height * scale
        Dim r As New RectangleF(l, t, w, h)
        fontSize = 16 * scale
        If fontSize < 3 Then
            fontSize = 3
        End If
        f1 = New System.Drawing.Font(page.Font.Name, fontSize, page.Font.Style)
        graphics.DrawString(headerText, f1, br, r, cf)

        t1 = page.Tables.Item(0)

        With t1
            l = .Left * scale
            t = .Top * scale
            w = .Width * scale
            h = .Height * scale
            graphics.DrawRectangle(p, l, t, w, h)
            For i = 1 To .Rows.Count - 1
                l = .Left * scale
                rw = (.Left + .Width) * scale
                t = .Rows(i).Top * scale
                rh = .Rows(i).Top * scale
                graphics.DrawLine(p, l, t, rw, rh)
            Next
            graphics.DrawLine(p, l, t, rw, rh)
            For i = 1 To .Cols.Count - 1
                l = .Cols(i).Left * scale
                rw = .Cols(i).Left * scale
                t = .Rows(1).Top * scale
                rh = (.Top + .Height) * scale
                graphics.DrawLine(p, l, t, rw, rh)
            Next

            i = 0
            ' As in DrawCardPage, each cell is fetched by running index and its text is drawn
            ' centred in its scaled bounds with the page font.
            For Each c1 In .Cells
                c1 = t1.Cells(i)
                i += 1
                headerText = c1.Text
                l = c1.Left * scale
                t = c1.Top * scale
                w = c1.Width * scale
                h = c1.Height * scale
                r = New RectangleF(l, t, w, h)
                graphics.DrawString(headerText, f, br, r, sf)
            Next
        End With
        ' These disposals mirror the ones in DrawCardPage, and each object created here is
        ' released.
        f.Dispose()
        f1.Dispose()
        p.Dispose()
        br.Dispose()
        sf.Dispose()
        cf.Dispose()
    End Sub

End Module
End Namespace
