' Builds the form's DotNetBar menu bar, standard toolbar and status bar in code, and restores
' window, header panel and tree folder state from an XML settings file. SetupBars creates each
' item, adds it to its bar, and registers a copy with DotNetBarManager. It keeps the instances
' other code in the class needs in fields such as tbMenu, btnClose, cboZoom, cboFonts,
' cboFontSize, btnBold, btnItalic, lblStatusPage and lblStatusDate. GetUserSettings fills
' AppSettings, from the file or from a new CAppSettings, and then applies it to the form, so the
' header controls and treeview nodes must exist before it runs. Both methods pass any exception to
' MExceptionHandler.HandleException with the form's Name instead of throwing it to the caller.
Imports Microsoft.Win32
Imports System
Imports System.IO

Imports System.Data.SqlTypes
Imports System.Data.OleDb

Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports DotNetMagic.Common
Imports DotNetMagic.Controls

Imports DevComponents.DotNetBar
Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization
Imports System.Xml

Namespace WelreNia
Partial Friend Class FWorkspace
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

#Region " DotNetBar ToolBar, MenuBar, & Status Bar Controls "
    ' Declare menu bar, toolbar and status bar items

    Private Sub SetupBars()

        ' One Try covers the whole build, so an exception part way through leaves the bars and
        ' items added before it in place, and the rest of the setup is skipped.
        Try

            ' Specify a style for DotNetBarManager
            DotNetBarManager.Style = eDotNetBarStyle.VS2005

            ' Assign our IconList to the Manager
            DotNetBarManager.Images = imglstToolBar

#Region " MenuBar Items "
            ' Setup mnuBar --> have to do programmatically b/c it uses the DotNetBarManager
            ' MenuBar
            Dim DotNetBar As New Bar("Menu Bar")
            ' MenuBar marks this bar as the form's main menu; Stretch makes it fill the width of
            ' its dock side instead of sizing to its items.
            DotNetBar.MenuBar = True
            DotNetBar.Stretch = True
            DotNetBar.DisplayMoreItemsOnMenu = True
            ' The bar is added to the manager's Bars collection first and only then given its dock
            ' side; the toolbar and status bar below use the same order.
            DotNetBarManager.Bars.Add(DotNetBar)
            DotNetBar.DockSide = eDockSide.Top
            ' The bar is kept in tbMenu so the rest of the class can reach it after this method
            ' returns.
            tbMenu = DotNetBar

            '''''''''''''''''''File Menu

            ' File ItemContainer
            Dim bFile As New ButtonItem("bFile", "&File")
            ' Top-level menus appear on the bar in the order they are added (File, View, Format,
            ' Tools, Help), and each menu's entries appear in the order of their SubItems.Add
            ' calls.
            DotNetBar.Items.Add(bFile)

            Dim bNew As New ButtonItem("bNew", "&New Custom")
            ' ImageIndex and DisabledImageIndex point into imglstToolBar, which was given to the
            ' manager above; the indices used in this method run up to 47, so that list needs at
            ' least 48 images for all of them to resolve.
            bNew.ImageIndex = 25
            bFile.SubItems.Add(bNew)

            Dim bOpen As New ButtonItem("bOpen", "&Open...")
            bOpen.ImageIndex = 1
            ' DisabledImageIndex gives the image used while the item is disabled, in place of
            ' ImageIndex.
            bOpen.DisabledImageIndex = 28
            bFile.SubItems.Add(bOpen)

            Dim bClose As New ButtonItem("bClose", "&Close")
            bClose.Category = "File"
            bFile.SubItems.Add(bClose)
            ' A copy of the item is added to the manager's own Items collection, while the
            ' original stays in the File menu.
            DotNetBarManager.Items.Add(bClose.Copy)
            ' btnClose keeps the menu instance, not the copy registered with the manager, so code
            ' that changes btnClose changes the entry shown in the File menu.
            btnClose = bClose

            Dim bSave As New ButtonItem("bSave", "&Save")
            bSave.ImageIndex = 2
            bSave.DisabledImageIndex = 29
            ' BeginGroup puts a separator before the item, which splits the File menu into
            ' New/Open/Close, Save/Save As, Page Setup/Print and Exit.
            bSave.BeginGroup = True
            bFile.SubItems.Add(bSave)

            Dim bSaveAs As New ButtonItem("bSaveAs", "Save &As...")
            bFile.SubItems.Add(bSaveAs)
            DotNetBarManager.Items.Add(bSaveAs.Copy)

            Dim bPageSetup As New ButtonItem("bPageSetup", "Page Set&up...")
            bPageSetup.ImageIndex = 3
            bPageSetup.DisabledImageIndex = 30

            bPageSetup.BeginGroup = True
            bFile.SubItems.Add(bPageSetup)

            Dim bPrint As New ButtonItem("bPrint", "&Print...")
            bPrint.ImageIndex = 4
            bPrint.DisabledImageIndex = 31
            ' Ctrl+P is attached only to this menu item; the Print button on the toolbar has no
            ' shortcut of its own.
            bPrint.Shortcuts.Add(eShortcut.CtrlP)
            bFile.SubItems.Add(bPrint)

            Dim bExit As New ButtonItem("bExit", "E&xit")
            bExit.BeginGroup = True
            bExit.Category = "File"
            bFile.SubItems.Add(bExit)
            DotNetBarManager.Items.Add(bExit.Copy)

            '''''''''''''''''End File Menu

            ''''''''''''''''''View Menu

            ' View ItemContainer
            Dim bView As New ButtonItem("bView", "&View")
            ' The View menu reuses the image indices of the matching toolbar buttons built further
            ' down (7 and 8 for the sheets, 9 and 10 for zoom, 11 to 14 for paging), with the same
            ' disabled images.
            DotNetBar.Items.Add(bView)

            Dim bCardSheets As New ButtonItem("bCardSheets", "&CardSheets")
            bCardSheets.ImageIndex = 7
            bCardSheets.DisabledImageIndex = 46
            bView.SubItems.Add(bCardSheets)

            Dim bCallSheets As New ButtonItem("bCallSheets", "C&allSheets")
            bCallSheets.ImageIndex = 8
            bCallSheets.DisabledImageIndex = 47
            bView.SubItems.Add(bCallSheets)

            Dim bZoomIn As New ButtonItem("bZoomIn", "Zoom &In")
            ' The separators before Zoom In and First Page split View into sheet, zoom and paging
            ' groups.
            bZoomIn.BeginGroup = True
            bZoomIn.ImageIndex = 9
            bZoomIn.DisabledImageIndex = 33
            bView.SubItems.Add(bZoomIn)

            Dim bZoomOut As New ButtonItem("bZoomOut", "Zoom &Out")
            bZoomOut.ImageIndex = 10
            bZoomOut.DisabledImageIndex = 34
            bView.SubItems.Add(bZoomOut)

            Dim bFirstPage As New ButtonItem("bFirstPage", "&First Page")
            bFirstPage.BeginGroup = True
            bFirstPage.ImageIndex = 11
            bFirstPage.DisabledImageIndex = 38
            bView.SubItems.Add(bFirstPage)

            Dim bPreviousPage As New ButtonItem("bPreviousPage", "&Previous Page")
            bPreviousPage.ImageIndex = 12
            bPreviousPage.DisabledImageIndex = 39
            bView.SubItems.Add(bPreviousPage)

            Dim bNextPage As New ButtonItem("bNextPage", "&Next Page")
            bNextPage.ImageIndex = 13
            bNextPage.DisabledImageIndex = 40
            bView.SubItems.Add(bNextPage)

            Dim bLastPage As New ButtonItem("bLastPage", "&Last Page")
            bLastPage.ImageIndex = 14
            bLastPage.DisabledImageIndex = 41
            bView.SubItems.Add(bLastPage)

            '''''''''''''''''End View Menu

            ''''''''''''''''''Format Menu

            ' Format ItemContainer
            Dim bFormat As New ButtonItem("bFormat", "F&ormat")
            DotNetBar.Items.Add(bFormat)

            Dim bFontDialog As New ButtonItem("bFontDialog", "&Font...")
            bFontDialog.ImageIndex = 24
            bFontDialog.DisabledImageIndex = 37
            ' This Format entry is filed under the "File" category, and a copy of it is registered
            ' with the manager.
            bFontDialog.Category = "File"
            bFormat.SubItems.Add(bFontDialog)
            DotNetBarManager.Items.Add(bFontDialog.Copy)

            Dim bFontColorDialog As New ButtonItem("bFontColorDialog", "Font &Color...")
            bFontColorDialog.ImageIndex = 17
            bFontColorDialog.DisabledImageIndex = 44
            bFormat.SubItems.Add(bFontColorDialog)

            Dim bLineColorDialog As New ButtonItem("bLineColorDialog", "&Line Color...")
            bLineColorDialog.ImageIndex = 18
            bLineColorDialog.DisabledImageIndex = 45
            bFormat.SubItems.Add(bLineColorDialog)

            Dim bLineWidth As New ButtonItem("bLineWidth", "Line &Width")
            ' Line Width is added to the menu before its images and sub-items are set; later
            ' changes still apply because the variable refers to the item already placed in the
            ' menu.
            bFormat.SubItems.Add(bLineWidth)
            bLineWidth.ImageIndex = 19
            bLineWidth.DisabledImageIndex = 43

            ' The four widths form a submenu under Line Width, with images 20 to 23; the point
            ' value appears only in each item's text and name.
            Dim b1Point As New ButtonItem("b1Point", "1 Point")
            b1Point.ImageIndex = 20
            bLineWidth.SubItems.Add(b1Point)

            Dim b2Point As New ButtonItem("b2Point", "2 Points")
            b2Point.ImageIndex = 21
            bLineWidth.SubItems.Add(b2Point)

            Dim b3Point As New ButtonItem("b3Point", "3 Points")
            b3Point.ImageIndex = 22
            bLineWidth.SubItems.Add(b3Point)

            Dim b4Point As New ButtonItem("b4Point", "4 Points")
            b4Point.ImageIndex = 23
            bLineWidth.SubItems.Add(b4Point)

            '''''''''''''''''End Format Menu

            ''''''''''''''''''Tools Menu

            ' Tools ItemContainer
            Dim bTools As New ButtonItem("bTools", "&Tools")
            DotNetBar.Items.Add(bTools)

            Dim bGenerate As New ButtonItem("bGenerate", "&Generate")
            bGenerate.ImageIndex = 5
            bGenerate.DisabledImageIndex = 32
            ' Ctrl+G is bound to Generate in the menu only, the same way Ctrl+P is bound to Print.
            bGenerate.Shortcuts.Add(eShortcut.CtrlG)
            bTools.SubItems.Add(bGenerate)

            Dim bEditMode As New ButtonItem("bEditMode", "Open in &Edit Mode")
            bEditMode.ImageIndex = 6
            bEditMode.DisabledImageIndex = 42
            bTools.SubItems.Add(bEditMode)


            Dim bCalendar As New ButtonItem("bCalendar", "&Calendar")
            bCalendar.ImageIndex = 26
            bCalendar.BeginGroup = True
            ' Calendar has an image but no disabled image, unlike Generate and Edit Mode above it.
            bTools.SubItems.Add(bCalendar)

            Dim bOptions As New ButtonItem("bOptions", "&Options...")
            bOptions.BeginGroup = True
            bOptions.Category = "Tools"
            bTools.SubItems.Add(bOptions)
            ' Options is the only Tools item whose copy is registered with the manager.
            DotNetBarManager.Items.Add(bOptions.Copy)

            '''''''''''''''''End Tools Menu

            ''''''''''''''''''Help Menu

            ' Help ItemContainer
            Dim bHelp As New ButtonItem("bHelp", "&Help")
            DotNetBar.Items.Add(bHelp)

            Dim bHelpContents As New ButtonItem("bHelpContents", "&Contents...")
            bHelpContents.Category = "Help"
            ' F1 opens Help Contents.
            bHelpContents.Shortcuts.Add(eShortcut.F1)
            bHelp.SubItems.Add(bHelpContents)
            ' Each Help entry is given the "Help" category, and a copy of each is registered with
            ' the manager, seven in all.
            DotNetBarManager.Items.Add(bHelpContents.Copy)

            Dim bHelpIndex As New ButtonItem("bHelpIndex", "&Index...")
            bHelpIndex.Category = "Help"
            bHelp.SubItems.Add(bHelpIndex)
            DotNetBarManager.Items.Add(bHelpIndex.Copy)

            Dim bHelpSearch As New ButtonItem("bHelpSearch", "&Search...")
            bHelpSearch.Category = "Help"
            bHelp.SubItems.Add(bHelpSearch)
            DotNetBarManager.Items.Add(bHelpSearch.Copy)

            Dim bStartPage As New ButtonItem("bStartPage", "Show Start &Page")
            bStartPage.BeginGroup = True
            bStartPage.Category = "Help"
            bHelp.SubItems.Add(bStartPage)
            DotNetBarManager.Items.Add(bStartPage.Copy)

            Dim bOnline As New ButtonItem("bOnline", "Maplewood Software &Online")
            bOnline.BeginGroup = True
            bOnline.Category = "Help"
            bHelp.SubItems.Add(bOnline)
            DotNetBarManager.Items.Add(bOnline.Copy)

            Dim bForums As New ButtonItem("bForums", "Maplewood Software Community &Forums")
            bForums.Category = "Help"
            bHelp.SubItems.Add(bForums)
            DotNetBarManager.Items.Add(bForums.Copy)

            Dim bAbout As New ButtonItem("bAbout", "&About WelreNia...")
            bAbout.BeginGroup = True
            bAbout.Category = "Help"
            bHelp.SubItems.Add(bAbout)
            DotNetBarManager.Items.Add(bAbout.Copy)

            '''''''''''''''''End Help Menu

#End Region

#Region " ToolBar Items "

            ' Tool Bar Items
            ' Standard ToolBar
            Dim DotNetBarStandardBar As New Bar("Standard")
            ' The standard toolbar is also docked at the top, with DockLine 1.
            DotNetBarStandardBar.DockLine = 1
            ' These settings fix the toolbar in place: it cannot be hidden, undocked, customized,
            ' or docked at the bottom, left or right, and it has no grab handle.
            DotNetBarStandardBar.CanHide = False
            DotNetBarStandardBar.GrabHandleStyle = eGrabHandleStyle.None
            DotNetBarStandardBar.Stretch = True
            ' WrapItemsDock lets buttons wrap onto another row when the docked bar is too narrow
            ' to show them all in one.
            DotNetBarStandardBar.WrapItemsDock = True
            DotNetBarStandardBar.CanDockBottom = False
            DotNetBarStandardBar.CanDockLeft = False
            DotNetBarStandardBar.CanDockRight = False
            DotNetBarStandardBar.CanUndock = False
            DotNetBarStandardBar.CanCustomize = False
            DotNetBarManager.Bars.Add(DotNetBarStandardBar)
            DotNetBarStandardBar.DockSide = eDockSide.Top
            ' Inside this With block, .Items refers to the standard toolbar's items, so every
            ' button below is added to that bar.
            With DotNetBarStandardBar

#Region " Standard Toolbar New"

                ' Toolbar \ New
                Dim tbNew As New ButtonItem("bNew")
                tbNew.ImageIndex = 25
                ' The toolbar New button has a disabled image (27), while the menu New item sets
                ' only ImageIndex 25.
                tbNew.DisabledImageIndex = 27
                tbNew.Category = "Standard"
                tbNew.Tooltip = "New"
                .Items.Add(tbNew)
                DotNetBarManager.Items.Add(tbNew.Copy)

                '''''''''''''''''Toolbar File

                ' Toolbar \ Open
                Dim tbOpen As New ButtonItem("bOpen")
                tbOpen.ImageIndex = 1
                tbOpen.DisabledImageIndex = 28
                tbOpen.Category = "Standard"
                tbOpen.Tooltip = "Open"
                .Items.Add(tbOpen)
                DotNetBarManager.Items.Add(tbOpen.Copy)

                ' Toolbar \ Save
                Dim tbSave As New ButtonItem("bSave")
                tbSave.ImageIndex = 2
                tbSave.DisabledImageIndex = 29
                tbSave.Category = "Standard"
                tbSave.Tooltip = "Save"
                .Items.Add(tbSave)
                DotNetBarManager.Items.Add(tbSave.Copy)

                ' Toolbar \ PageSetup
                Dim tbPageSetup As New ButtonItem("bPageSetup")
                tbPageSetup.ImageIndex = 3
                tbPageSetup.DisabledImageIndex = 30
                tbPageSetup.Category = "Standard"
                ' BeginGroup on Page Setup, Generate and Card Sheets gives the toolbar four
                ' groups: New/Open/Save, Page Setup/Print, Generate/Edit, and Card Sheets through
                ' the last width button, because no later item starts a group.
                tbPageSetup.BeginGroup = True
                tbPageSetup.Tooltip = "Page Setup"
                .Items.Add(tbPageSetup)
                DotNetBarManager.Items.Add(tbPageSetup.Copy)

                ' Toolbar \ Print
                Dim tbPrint As New ButtonItem("bPrint")
                tbPrint.ImageIndex = 4
                tbPrint.DisabledImageIndex = 31
                tbPrint.Category = "Standard"
                tbPrint.Tooltip = "Print"
                .Items.Add(tbPrint)
                DotNetBarManager.Items.Add(tbPrint.Copy)

                ''''''''''''''''End Toolbar File

                ''''''''''''''''''Toolbar \ Reports
                ' Toolbar \ Generate
                Dim tbGenerate As New ButtonItem("bGenerate")
                tbGenerate.ImageIndex = 5
                tbGenerate.DisabledImageIndex = 32
                tbGenerate.BeginGroup = True
                tbGenerate.Category = "Standard"
                tbGenerate.Tooltip = "Generate"
                .Items.Add(tbGenerate)
                DotNetBarManager.Items.Add(tbGenerate.Copy)

                ' Toolbar \ Edit Mode
                Dim tbEditMode As New ButtonItem("bEditMode")
                tbEditMode.ImageIndex = 6
                tbEditMode.Category = "Standard"
                tbEditMode.Tooltip = "Edit"
                tbEditMode.DisabledImageIndex = 42
                .Items.Add(tbEditMode)
                DotNetBarManager.Items.Add(tbEditMode.Copy)

                ' Toolbar \ CardSheets
                Dim tbCardSheets As New ButtonItem("bCardSheets")
                tbCardSheets.ImageIndex = 7
                tbCardSheets.Category = "Standard"
                tbCardSheets.Tooltip = "Card Sheets"
                tbCardSheets.DisabledImageIndex = 46
                tbCardSheets.BeginGroup = True
                .Items.Add(tbCardSheets)
                DotNetBarManager.Items.Add(tbCardSheets.Copy)

                ' Toolbar \ CallSheets
                Dim tbCallSheets As New ButtonItem("bCallSheets")
                tbCallSheets.ImageIndex = 8
                tbCallSheets.Category = "Standard"
                tbCallSheets.Tooltip = "Call Sheets"
                tbCallSheets.DisabledImageIndex = 47
                .Items.Add(tbCallSheets)
                DotNetBarManager.Items.Add(tbCallSheets.Copy)

                ''''''''''''''''End Toolbar \ Reports

                '''''''''''''''Toolbar \ View

                ' Toolbar \ FirstPage
                Dim tbFirstPage As New ButtonItem("bFirstPage")
                tbFirstPage.ImageIndex = 11
                tbFirstPage.DisabledImageIndex = 38
                tbFirstPage.Category = "Standard"
                tbFirstPage.Tooltip = "First Page"
                .Items.Add(tbFirstPage)
                DotNetBarManager.Items.Add(tbFirstPage.Copy)

                ' Toolbar \ PreviousPage
                Dim tbPreviousPage As New ButtonItem("bPreviousPage")
                tbPreviousPage.ImageIndex = 12
                tbPreviousPage.DisabledImageIndex = 39
                tbPreviousPage.Category = "Standard"
                tbPreviousPage.Tooltip = "Previous Page"
                .Items.Add(tbPreviousPage)
                DotNetBarManager.Items.Add(tbPreviousPage.Copy)

                ' Toolbar \ NextPage
                Dim tbNextPage As New ButtonItem("bNextPage")
                tbNextPage.ImageIndex = 13
                tbNextPage.DisabledImageIndex = 40
                tbNextPage.Category = "Standard"
                tbNextPage.Tooltip = "Next Page"
                .Items.Add(tbNextPage)
                DotNetBarManager.Items.Add(tbNextPage.Copy)

                ' Toolbar \ LastPage
                Dim tbLastPage As New ButtonItem("bLastPage")
                tbLastPage.ImageIndex = 14
                tbLastPage.DisabledImageIndex = 41
                tbLastPage.Category = "Standard"
                tbLastPage.Tooltip = "Last Page"
                .Items.Add(tbLastPage)
                DotNetBarManager.Items.Add(tbLastPage.Copy)

                ' Toolbar \ Zoom
                Dim cboZoom As New ComboBoxItem("bZoom")
                cboZoom.Category = "Standard"
                cboZoom.Tooltip = "Zoom"
                cboZoom.ComboWidth = 60
                .Items.Add(cboZoom)
                DotNetBarManager.Items.Add(cboZoom.Copy)
                ' The entries are added after the copy is registered, to the instance later kept
                ' in Me.cboZoom: eight values from 30% to 100% in steps of 10.
                cboZoom.Items.Add("30%")
                cboZoom.Items.Add("40%")
                cboZoom.Items.Add("50%")
                cboZoom.Items.Add("60%")
                cboZoom.Items.Add("70%")
                cboZoom.Items.Add("80%")
                cboZoom.Items.Add("90%")
                cboZoom.Items.Add("100%")
                ' The local and the field share the name cboZoom, so Me is needed to assign the
                ' field.
                Me.cboZoom = cboZoom

                ' Toolbar \ ZoomIn
                Dim tbZoomIn As New ButtonItem("bZoomIn")
                tbZoomIn.ImageIndex = 9
                tbZoomIn.DisabledImageIndex = 33
                tbZoomIn.Category = "Standard"
                tbZoomIn.Tooltip = "Zoom In"
                .Items.Add(tbZoomIn)
                DotNetBarManager.Items.Add(tbZoomIn.Copy)


                ' Toolbar \ ZoomOut
                Dim tbZoomOut As New ButtonItem("bZoomOut")
                tbZoomOut.ImageIndex = 10
                tbZoomOut.DisabledImageIndex = 34
                tbZoomOut.Category = "Standard"
                tbZoomOut.Tooltip = "Zoom Out"
                .Items.Add(tbZoomOut)
                DotNetBarManager.Items.Add(tbZoomOut.Copy)

                ''''''''End Toolbar View

                ''''''''''''''Toolbar Format

                Call MUtilities.FixFPU()

                ' Toolbar \ Font
                Dim cboFonts As New ComboBoxItem("bFont")
                ' The font combo is created right after MUtilities.FixFPU is called.
                cboFonts.Category = "Standard"
                cboFonts.Tooltip = "Font"
                cboFonts.ComboWidth = 120
                ' FontCombo is switched on, and unlike the zoom and size combos no entries are
                ' added to it here.
                cboFonts.FontCombo = True
                ' The drop-down list is 280 pixels wide while the closed box is 120, so the list
                ' opens wider than the box.
                cboFonts.ComboBoxEx.DropDownWidth = 280
                .Items.Add(cboFonts)
                DotNetBarManager.Items.Add(cboFonts.Copy)
                ' Me.cboFonts keeps the toolbar instance of the font combo for use elsewhere in
                ' the class.
                Me.cboFonts = cboFonts

                ' Toolbar \ FontSize
                Dim cboFontSize As New ComboBoxItem("bFontSize")
                cboFontSize.Category = "Standard"
                cboFontSize.Tooltip = "Font Size"
                cboFontSize.ComboWidth = 50
                .Items.Add(cboFontSize)
                DotNetBarManager.Items.Add(cboFontSize.Copy)
                ' Sixteen sizes from 8 to 72, in steps of one from 8 to 12, then of two up to 28,
                ' and then 36, 48 and 72.
                cboFontSize.Items.Add("8")
                cboFontSize.Items.Add("9")
                cboFontSize.Items.Add("10")
                cboFontSize.Items.Add("11")
                cboFontSize.Items.Add("12")
                cboFontSize.Items.Add("14")
                cboFontSize.Items.Add("16")
                cboFontSize.Items.Add("18")
                cboFontSize.Items.Add("20")
                cboFontSize.Items.Add("22")
                cboFontSize.Items.Add("24")
                cboFontSize.Items.Add("26")
                cboFontSize.Items.Add("28")
                cboFontSize.Items.Add("36")
                cboFontSize.Items.Add("48")
                cboFontSize.Items.Add("72")
                Me.cboFontSize = cboFontSize

                ' Toolbar \ Bold
                Dim bBold As New ButtonItem("bBold")
                ' Bold, Italic, Font Color and Line Color set Text as well as Tooltip, which other
                ' toolbar buttons do not.
                bBold.ImageIndex = 15
                bBold.Category = "Standard"
                bBold.Tooltip = "Bold"
                bBold.Text = "Bold"
                bBold.DisabledImageIndex = 35
                .Items.Add(bBold)
                DotNetBarManager.Items.Add(bBold.Copy)
                ' The bar instance, not the registered copy, is kept in btnBold, as it is in
                ' btnItalic below.
                Me.btnBold = bBold
                ' Toolbar \ Italic
                Dim bItalic As New ButtonItem("bItalic")
                bItalic.ImageIndex = 16
                bItalic.Category = "Standard"
                bItalic.Tooltip = "Italic"
                bItalic.Text = "Italic"
                bItalic.DisabledImageIndex = 36
                .Items.Add(bItalic)
                DotNetBarManager.Items.Add(bItalic.Copy)
                Me.btnItalic = bItalic

                ' Toolbar \ Font Color
                Dim tbFontColorDialog As New ButtonItem("bFontColorDialog")
                tbFontColorDialog.ImageIndex = 17
                tbFontColorDialog.Category = "Standard"
                tbFontColorDialog.Tooltip = "Font Color"
                tbFontColorDialog.Text = "Font Color"
                tbFontColorDialog.DisabledImageIndex = 44
                .Items.Add(tbFontColorDialog)
                DotNetBarManager.Items.Add(tbFontColorDialog.Copy)

                ' Toolbar \ Line Color
                Dim tbLineColorDialog As New ButtonItem("bLineColorDialog")
                tbLineColorDialog.ImageIndex = 18
                tbLineColorDialog.Category = "Standard"
                tbLineColorDialog.Tooltip = "Line Color"
                tbLineColorDialog.Text = "Line Color"
                tbLineColorDialog.DisabledImageIndex = 45
                .Items.Add(tbLineColorDialog)
                DotNetBarManager.Items.Add(tbLineColorDialog.Copy)

                ' Toolbar \ Line Width
                Dim tbLineWidth As New ButtonItem("bLineWidth")
                tbLineWidth.ImageIndex = 19
                tbLineWidth.Category = "Standard"
                tbLineWidth.Tooltip = "Line Width"
                tbLineWidth.DisabledImageIndex = 43
                .Items.Add(tbLineWidth)
                ' The copy of Line Width is registered before its four sub-items are added below;
                ' each sub-item then gets its own registered copy.
                DotNetBarManager.Items.Add(tbLineWidth.Copy)

                ' 1 Point
                Dim tb1Point As New ButtonItem("b1Point", "1 Point")
                tb1Point.ImageIndex = 20
                tb1Point.Category = "Standard"
                tbLineWidth.SubItems.Add(tb1Point)
                DotNetBarManager.Items.Add(tb1Point.Copy)

                ' 2 Points
                Dim tb2Point As New ButtonItem("b2Point", "2 Points")
                tb2Point.ImageIndex = 21
                tb2Point.Category = "Standard"
                tbLineWidth.SubItems.Add(tb2Point)
                DotNetBarManager.Items.Add(tb2Point.Copy)

                ' 3 Points
                Dim tb3Point As New ButtonItem("b3Point", "3 Points")
                tb3Point.ImageIndex = 22
                tb3Point.Category = "Standard"
                tbLineWidth.SubItems.Add(tb3Point)
                DotNetBarManager.Items.Add(tb3Point.Copy)

                ' 4 Points
                Dim tb4Point As New ButtonItem("b4Point", "4 Points")
                tb4Point.ImageIndex = 23
                tb4Point.Category = "Standard"
                tbLineWidth.SubItems.Add(tb4Point)
                DotNetBarManager.Items.Add(tb4Point.Copy)

#End Region

            End With

#End Region

#Region " Status Bar "

            ' Application Status Bar
            Dim DotNetBarStatusBar As New Bar("StatusBar")
            ' The status bar is docked at the bottom, with 2 pixels between items and a resize
            ' handle instead of a grab handle.
            DotNetBarStatusBar.ItemSpacing = 2
            DotNetBarStatusBar.Stretch = True
            DotNetBarStatusBar.GrabHandleStyle = eGrabHandleStyle.ResizeHandle
            DotNetBarManager.Bars.Add(DotNetBarStatusBar)
            DotNetBarStatusBar.DockSide = eDockSide.Bottom

            With DotNetBarStatusBar

                ' StatusBar Items
                ' SpaceHolder1
                Dim bSpacer1 As New LabelItem("bSpacer1")
                bSpacer1.Category = "StatusBar"
                bSpacer1.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
                bSpacer1.SingleLineColor = SystemColors.ControlDark
                bSpacer1.Text = ""
                bSpacer1.Width = 210
                .Items.Add(bSpacer1)
                DotNetBarManager.Items.Add(bSpacer1.Copy)

                ' Page Number Indicator
                Dim lblStatusPage As New LabelItem("bPageNumber")
                lblStatusPage.Category = "StatusBar"
                lblStatusPage.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
                lblStatusPage.SingleLineColor = SystemColors.ControlDark
                lblStatusPage.Width = 80
                lblStatusPage.TextAlignment = StringAlignment.Center
                lblStatusPage.Text = "Start Page"
                .Items.Add(lblStatusPage)
                DotNetBarManager.Items.Add(lblStatusPage.Copy)
                Me.lblStatusPage = lblStatusPage

                ' SpaceHolder2
                Dim bSpacer2 As New LabelItem("bSpacer2")
                bSpacer2.Category = "StatusBar"
                bSpacer2.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
                bSpacer2.SingleLineColor = SystemColors.ControlDark
                bSpacer2.Stretch = True
                bSpacer2.Text = ""
                .Items.Add(bSpacer2)
                DotNetBarManager.Items.Add(bSpacer2.Copy)

                ' Date Indicator
                Dim Date1 As New LabelItem("bDate")
                Date1.Category = "StatusBar"
                Date1.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
                Date1.SingleLineColor = SystemColors.ControlDark
                Date1.Width = 200
                Date1.TextAlignment = StringAlignment.Center
                Date1.Text = "Date"
                .Items.Add(Date1)
                DotNetBarManager.Items.Add(Date1.Copy)
                Me.lblStatusDate = Date1

            End With

#End Region

        Catch ex As Exception
            ' Errors from any step above are reported with the form's Name; nothing is rolled
            ' back.
            Call MExceptionHandler.HandleException(Name, ex)
        End Try

    End Sub

#End Region

#Region " Application Setting Variables "

    ''' <summary>
    ''' Loads AppSettings and applies it to the form's window, header panel and tree folders; every
    ''' later step reads AppSettings, so each path through the load assigns it first.
    ''' </summary>
    Public Sub GetUserSettings()

        Try

            ' Get appsettings.xml deserialized into AppSettings object
            Dim xmlAppSettingsFile As String = ApplicationDataFolder & "\" & "appsettings.xml"
            ' With no settings file, a new CAppSettings is used instead.
            If File.Exists(xmlAppSettingsFile) Then

                ' Read settings file if it exists
                Dim xmlTextReader As New XmlTextReader(xmlAppSettingsFile)
                ' With XmlResolver set to Nothing, the reader does not fetch external resources,
                ' such as a DTD, that the file refers to.
                xmlTextReader.XmlResolver = Nothing
                ' The serializer is built for CAppSettings, so the file's root must match that
                ' type's serialized form.
                Dim xmlAppSettingsDeserializer As New XmlSerializer(GetType(CAppSettings))
                Try

                    ' Deserialize AppSettings object
                    AppSettings = CType(xmlAppSettingsDeserializer.Deserialize(xmlTextReader), CAppSettings)
                    ' The reader is closed on success too, so the file is not left open after
                    ' loading.
                    xmlTextReader.Close()

                Catch

                    ' Couldn't deserialize
                    ' Blank app settings xml
                    xmlTextReader.Close()
                    ' The reader was closed just before this, releasing the file so it can be
                    ' deleted; any failure to deserialize discards the file and falls back to a
                    ' new CAppSettings. If the delete itself throws, the outer Catch handles it
                    ' and AppSettings is not reassigned.
                    File.Delete(xmlAppSettingsFile)
                    AppSettings = New CAppSettings

                End Try

            Else

                ' If we get here, settings file does not exist
                ' Create blank settings object
                AppSettings = New CAppSettings

            End If

            ' Set maximized, with width and height
            If AppSettings.MainWindow.WindowState = FormWindowState.Maximized Then
                ' When maximized, the saved size and location are not applied.
                Me.WindowState = FormWindowState.Maximized
            Else
                ' Any saved state other than Maximized, Minimized included, is restored as Normal
                ' with the saved bounds; for example size 800 by 600 at location 100, 50 gives a
                ' form 800 wide and 600 high whose top-left corner is at 100, 50.
                Me.WindowState = FormWindowState.Normal
                Me.Height = AppSettings.MainWindow.Size.Height
                Me.Width = AppSettings.MainWindow.Size.Width
                Me.Left = AppSettings.MainWindow.Location.Left
                Me.Top = AppSettings.MainWindow.Location.Top
            End If

            ' Get header text
            txtHeader.Text = AppSettings.Header.Text

            ' Determine if header panel is visible
            If Not AppSettings.Header.PanelVisible Then
                ' Exactly one of the two header panels is visible at a time: the closed panel when
                ' PanelVisible is False, the open one otherwise.
                Me.pnlHeaderOpen.Visible = False
                Me.pnlHeaderClosed.Visible = True
            Else
                Me.pnlHeaderOpen.Visible = True
                Me.pnlHeaderClosed.Visible = False
            End If

            ' Expand treeview folders
            For Each trFolders As TreeNode In trviewActivities.Nodes
                ' "Mathematics" takes its state from Folder1IsExpanded and "Vocabulary" from
                ' Folder2IsExpanded; a renamed node would match neither and stay as it is.
                If trFolders.Text = "Mathematics" Then
                    If AppSettings.Treeview.Folder1IsExpanded Then
                        trFolders.Expand()
                    Else
                        trFolders.Collapse()
                    End If
                End If
                If trFolders.Text = "Vocabulary" Then
                    If AppSettings.Treeview.Folder2IsExpanded Then
                        trFolders.Expand()
                    Else
                        trFolders.Collapse()
                    End If
                End If
            Next

        Catch ex As Exception
            ' An exception in any step above stops the steps after it; for example a failure while
            ' setting the window bounds leaves the header text, panels and folders unchanged.
            Call MExceptionHandler.HandleException(Name, ex)
        End Try

    End Sub

#End Region

End Class
End Namespace
