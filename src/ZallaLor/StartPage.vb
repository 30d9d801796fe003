Namespace ZallaLor
Public Class StartPage

    '/// <summary>
    '/// Resize screen so watermark disappears at 800 (or less) 
    '/// </summary>
    Private Sub StartPage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ResizePage()
    End Sub

    '/// <summary>
    '/// Resize screen so watermark disappears at 800 (or less) 
    '/// </summary>
    Private Sub ResizePage()

        Try

            ' The test uses the primary screen's working area, not this control's width. Nothing
            ' here sets Visible back to True once it is hidden.
            If Screen.PrimaryScreen.WorkingArea.Width <= 800 Then
                PictureBoxWatermark.Visible = False
            Else
                ' The watermark keeps a Left of at least 460, so on a narrow panel it stays to the
                ' right of that point instead of following the right edge. For example, a 500-wide
                ' panel with a 90-wide watermark gives 410, so Left becomes 460.
                If pnlBorder.Width - PictureBoxWatermark.Width < 460 Then
                    'There's not enough room to move it to where we want it.
                    PictureBoxWatermark.Left = 460
                Else
                    ' This leaves a 10-pixel gap on the right. For example, 923 - 90 - 10 puts
                    ' Left at 823.
                    PictureBoxWatermark.Left = pnlBorder.Width - PictureBoxWatermark.Width - 10
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    '/// <summary>
    '/// Resize screen so watermark disappears at 800 (or less) 
    '/// </summary>
    Private Sub pnlBorder_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlBorder.Resize
        ResizePage()
    End Sub


    '/// <summary>
    '/// Go to website
    '/// </summary>
    Private Sub PictureBoxThumbnailWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxThumbnailWebsite.Click
        LinkToWebsite()
    End Sub

    '/// <summary>
    '/// Go to forums.
    '/// </summary>
    Private Sub PictureBoxThumbnailForums_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxThumbnailForums.Click
        LinkToForums()
    End Sub

    '/// <summary>
    '/// Link to website
    '/// </summary>
    Private Sub lnkWebsite_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkWebsite.LinkClicked
        LinkToWebsite()
    End Sub

    '/// <summary>
    '/// Link to forums
    '/// </summary>
    Private Sub lnkForums_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkForums.LinkClicked
        LinkToForums()
    End Sub

    '/// <summary>
    '/// Go to the helpdesk.
    '/// </summary>
    Private Sub PictureBoxboxSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxboxHelpDesk.Click
        LinkToSupport()
    End Sub

    '/// <summary>
    '/// Link to support
    '/// </summary>
    Private Sub lnkSupport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkHelpDesk.LinkClicked
        LinkToSupport()
    End Sub

    '/// <summary>
    '/// Go to the website
    '/// </summary>
    Friend Shared Sub LinkToWebsite()

        Try
            'Launch Webpage.
            Dim urlString As String
            urlString = "http://www.worksheetvendor.example"
            ' Opening the URL goes through the shell's default browser. Any exception from the
            ' launch goes to Utilities.NoBrowserAccess.
            System.Diagnostics.Process.Start(urlString)

        Catch ex As Exception
            Utilities.NoBrowserAccess()
        End Try

    End Sub

    '/// <summary>
    '/// Links to the forums
    '/// </summary>
    Friend Shared Sub LinkToForums()

        Try
            'Launch Webpage.
            Dim urlString As String
            urlString = "http://www.worksheetvendor.example/helpdesk/index.php?pg=forums.topics&id=6"
            System.Diagnostics.Process.Start(urlString)

        Catch ex As Exception
            Utilities.NoBrowserAccess()
        End Try

    End Sub

    '/// <summary>
    '/// Links to the helpdesk
    '/// </summary>
    Private Shared Sub LinkToSupport()

        Try
            'Launch Webpage.
            Dim urlString As String
            urlString = "http://www.worksheetvendor.example/helpdesk"
            System.Diagnostics.Process.Start(urlString)

        Catch ex As Exception
            Utilities.NoBrowserAccess()
        End Try

    End Sub

    ''' <summary>
    ''' One handler serves both the thumbnail and the link label. The label is wired to Click, not
    ''' LinkClicked.
    ''' </summary>
    Private Sub picThumbnailDiagram_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picThumbnailDiagram.Click, lnkLeastYouNeedToKnow.Click
        Dim newBigPicture As BigPicture = New BigPicture
        newBigPicture.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        newBigPicture.Dispose()
    End Sub

End Class
End Namespace
