' Swaps the workspace toolbar between a 16-pixel and a 24-pixel icon set, following the user's
' LargeToolStripIcons setting. One branch runs on each call. It first sets the toolstrip's
' ImageScalingSize, then gives each of twenty buttons the resource of matching size, so both
' branches must name the same controls for the toolbar to stay uniform.
Namespace ZallaLor
Partial Class Workspace
    Inherits System.Windows.Forms.Form

#Region "GENERATION VARIABLES"


#End Region

#Region "PRIVATE METHODS"

    ''' <summary>
    ''' Changes toolstrip buttons to large or small depending on user settings
    ''' </summary>
    ''' <remarks>
    ''' Uses 16 x 16 pixel icons on small settings, 24 x 24 for large settings, 
    '''    this isn't quite proper scaling (would be 16 x 16 vs. 32 x 32) 
    '''    but larger icons on a lowish-res laptop screen actually makes them much less legible 
    '''    the other way
    ''' CAUTION: ADDS A LOT TO CODE LENGTH / LOAD TIMES
    ''' </remarks>
    Private Sub ChangeToolStripIconSizes()

        'Handle larger vs. smaller icons here
        If AppSettings.LargeToolStripIcons = False Then
            ' Only an explicit False picks the small set. The strip's scaling size is set before
            ' the images, so items whose ImageScaling is SizeToFit lay out and draw at 16 by 16.
            ToolStripWorkspace.ImageScalingSize = New System.Drawing.Size(16, 16)
            ' Each button takes the icon_16 resource with the same suffix as its icon_24
            ' counterpart in the Else branch. A button added to only one branch keeps whatever
            ' image it last had when the setting flips, so the toolbar would show mixed sizes.
            NewCustomToolStripButton.Image = My.Resources.Resources.icon_16_newCustom
            OpenToolStripButton.Image = My.Resources.Resources.icon_16_open
            SaveToolStripButton.Image = My.Resources.Resources.icon_16_save
            PageSetupToolStripButton.Image = My.Resources.Resources.icon_16_pageSetup
            PrintToolStripButton.Image = My.Resources.Resources.icon_16_print
            GenerateToolStripButton.Image = My.Resources.Resources.icon_16_generate
            EditToolStripButton.Image = My.Resources.Resources.icon_16_edit
            CardSheetsToolStripButton.Image = My.Resources.Resources.icon_16_cardSheet
            CallSheetsToolStripButton.Image = My.Resources.Resources.icon_16_callSheet
            FirstPageToolStripButton.Image = My.Resources.Resources.icon_16_firstPage
            PreviousPageToolStripButton.Image = My.Resources.Resources.icon_16_previousPage
            NextPageToolStripButton.Image = My.Resources.Resources.icon_16_nextPage
            LastPageToolStripButton.Image = My.Resources.Resources.icon_16_lastPage
            ZoomOutToolStripButton.Image = My.Resources.Resources.icon_16_zoomOut
            ZoomInToolStripButton.Image = My.Resources.Resources.icon_16_zoomIn
            FontBoldToolStripButton.Image = My.Resources.Resources.icon_16_bold
            FontItalicToolStripButton.Image = My.Resources.Resources.icon_16_italic
            FontColorToolStripButton.Image = My.Resources.Resources.icon_16_fontColor
            LineColorToolStripButton.Image = My.Resources.Resources.icon_16_lineColor
            ' The line-width control is a drop-down button rather than a plain button, but its
            ' image is swapped the same way and has to follow the strip size too.
            LineWidthToolStripDropDownButton.Image = My.Resources.Resources.icon_16_lineWidth
        Else
            ' The True case lands here. Applying 24 by 24 to the whole strip first means a
            ' 24-pixel icon is drawn at full size instead of being shrunk to the earlier 16-pixel
            ' setting.
            ToolStripWorkspace.ImageScalingSize = New System.Drawing.Size(24, 24)
            NewCustomToolStripButton.Image = My.Resources.Resources.icon_24_newCustom
            OpenToolStripButton.Image = My.Resources.Resources.icon_24_open
            SaveToolStripButton.Image = My.Resources.Resources.icon_24_save
            PageSetupToolStripButton.Image = My.Resources.Resources.icon_24_pageSetup
            PrintToolStripButton.Image = My.Resources.Resources.icon_24_print
            GenerateToolStripButton.Image = My.Resources.Resources.icon_24_generate
            EditToolStripButton.Image = My.Resources.Resources.icon_24_edit
            CardSheetsToolStripButton.Image = My.Resources.Resources.icon_24_cardSheet
            CallSheetsToolStripButton.Image = My.Resources.Resources.icon_24_callSheet
            FirstPageToolStripButton.Image = My.Resources.Resources.icon_24_firstPage
            PreviousPageToolStripButton.Image = My.Resources.Resources.icon_24_previousPage
            NextPageToolStripButton.Image = My.Resources.Resources.icon_24_nextPage
            LastPageToolStripButton.Image = My.Resources.Resources.icon_24_lastPage
            ZoomOutToolStripButton.Image = My.Resources.Resources.icon_24_zoomOut
            ZoomInToolStripButton.Image = My.Resources.Resources.icon_24_zoomIn
            FontBoldToolStripButton.Image = My.Resources.Resources.icon_24_bold
            FontItalicToolStripButton.Image = My.Resources.Resources.icon_24_italic
            FontColorToolStripButton.Image = My.Resources.Resources.icon_24_fontColor
            LineColorToolStripButton.Image = My.Resources.Resources.icon_24_lineColor
            ' Last of the twenty large assignments, in the same order as the small branch. Keeping
            ' both lists aligned line for line makes a missing entry easy to spot.
            LineWidthToolStripDropDownButton.Image = My.Resources.Resources.icon_24_lineWidth
        End If
    End Sub

#End Region

End Class
End Namespace
