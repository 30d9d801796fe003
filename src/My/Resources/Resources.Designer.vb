Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZallaLor.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        Friend ReadOnly Property ArrowDown() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ArrowDown", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowLeft() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ArrowLeft", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowRight() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ArrowRight", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ArrowUp() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ArrowUp", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property bigPicture() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bigPicture", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property buttonCancel() As String
            Get
                Return ResourceManager.GetString("buttonCancel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property buttonCopy() As String
            Get
                Return ResourceManager.GetString("buttonCopy", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property buttonEditContent() As String
            Get
                Return ResourceManager.GetString("buttonEditContent", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property buttonHelp() As String
            Get
                Return ResourceManager.GetString("buttonHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property buttonOK() As String
            Get
                Return ResourceManager.GetString("buttonOK", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property buttonSave() As String
            Get
                Return ResourceManager.GetString("buttonSave", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxBasicFacts() As String
            Get
                Return ResourceManager.GetString("checkBoxBasicFacts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxIncludeAddition() As String
            Get
                Return ResourceManager.GetString("checkBoxIncludeAddition", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxIncludeDivision() As String
            Get
                Return ResourceManager.GetString("checkBoxIncludeDivision", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxIncludeFreeCell() As String
            Get
                Return ResourceManager.GetString("checkBoxIncludeFreeCell", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxIncludeMultiplication() As String
            Get
                Return ResourceManager.GetString("checkBoxIncludeMultiplication", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxIncludeSubtraction() As String
            Get
                Return ResourceManager.GetString("checkBoxIncludeSubtraction", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxLimitDifferencesTo() As String
            Get
                Return ResourceManager.GetString("checkBoxLimitDifferencesTo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxLimitSumsTo() As String
            Get
                Return ResourceManager.GetString("checkBoxLimitSumsTo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property checkBoxShowAnswersOnCards() As String
            Get
                Return ResourceManager.GetString("checkBoxShowAnswersOnCards", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property icon_14_refresh() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_14_refresh", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_14_refreshDisabled() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_14_refreshDisabled", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_14_refreshPressed() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_14_refreshPressed", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_bold() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_bold", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_calendar() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_calendar", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_callSheet() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_callSheet", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_cancel() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_cancel", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_cardSheet() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_cardSheet", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_clear() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_clear", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_done() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_done", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_edit() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_edit", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_firstPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_firstPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_font() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_font", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_fontColor() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_fontColor", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_generate() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_generate", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_help() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_help", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_import() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_import", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_italic() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_italic", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_lastPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_lastPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_line1point() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_line1point", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_line2points() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_line2points", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_line3points() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_line3points", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_line4points() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_line4points", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_lineColor() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_lineColor", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_lineWidth() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_lineWidth", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_newCustom() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_newCustom", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_nextPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_nextPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_open() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_open", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_pageSetup() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_pageSetup", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_previousPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_previousPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_print() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_print", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_save() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_save", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_startPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_startPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_zoomIn() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_zoomIn", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_16_zoomOut() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_16_zoomOut", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_bold() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_bold", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_callSheet() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_callSheet", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_cancel() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_cancel", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_cardSheet() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_cardSheet", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_clear() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_clear", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_done() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_done", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_edit() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_edit", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_firstPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_firstPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_fontColor() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_fontColor", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_generate() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_generate", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_help() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_help", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_import() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_import", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_italic() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_italic", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_lastPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_lastPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_lineColor() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_lineColor", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_lineWidth() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_lineWidth", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_newCustom() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_newCustom", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_nextPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_nextPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_open() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_open", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_pageSetup() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_pageSetup", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_previousPage() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_previousPage", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_print() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_print", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_save() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_save", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_zoomIn() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_zoomIn", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property icon_24_zoomOut() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon_24_zoomOut", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItem1Point() As String
            Get
                Return ResourceManager.GetString("menuStripItem1Point", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItem2Points() As String
            Get
                Return ResourceManager.GetString("menuStripItem2Points", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItem3Points() As String
            Get
                Return ResourceManager.GetString("menuStripItem3Points", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItem4Points() As String
            Get
                Return ResourceManager.GetString("menuStripItem4Points", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemAbout() As String
            Get
                Return ResourceManager.GetString("menuStripItemAbout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemBold() As String
            Get
                Return ResourceManager.GetString("menuStripItemBold", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemCalendar() As String
            Get
                Return ResourceManager.GetString("menuStripItemCalendar", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemCallSheets() As String
            Get
                Return ResourceManager.GetString("menuStripItemCallSheets", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemCardSheets() As String
            Get
                Return ResourceManager.GetString("menuStripItemCardSheets", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemClose() As String
            Get
                Return ResourceManager.GetString("menuStripItemClose", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemContents() As String
            Get
                Return ResourceManager.GetString("menuStripItemContents", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemExit() As String
            Get
                Return ResourceManager.GetString("menuStripItemExit", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemFile() As String
            Get
                Return ResourceManager.GetString("menuStripItemFile", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemFirstPage() As String
            Get
                Return ResourceManager.GetString("menuStripItemFirstPage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemFont() As String
            Get
                Return ResourceManager.GetString("menuStripItemFont", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemFontColor() As String
            Get
                Return ResourceManager.GetString("menuStripItemFontColor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemFontSize() As String
            Get
                Return ResourceManager.GetString("menuStripItemFontSize", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemFormat() As String
            Get
                Return ResourceManager.GetString("menuStripItemFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemForums() As String
            Get
                Return ResourceManager.GetString("menuStripItemForums", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemGenerate() As String
            Get
                Return ResourceManager.GetString("menuStripItemGenerate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemHelp() As String
            Get
                Return ResourceManager.GetString("menuStripItemHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemIndex() As String
            Get
                Return ResourceManager.GetString("menuStripItemIndex", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemItalic() As String
            Get
                Return ResourceManager.GetString("menuStripItemItalic", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemLargeToolBarButtons() As String
            Get
                Return ResourceManager.GetString("menuStripItemLargeToolBarButtons", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemLastPage() As String
            Get
                Return ResourceManager.GetString("menuStripItemLastPage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemLineColor() As String
            Get
                Return ResourceManager.GetString("menuStripItemLineColor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemLineWidth() As String
            Get
                Return ResourceManager.GetString("menuStripItemLineWidth", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemNewCustom() As String
            Get
                Return ResourceManager.GetString("menuStripItemNewCustom", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemNextPage() As String
            Get
                Return ResourceManager.GetString("menuStripItemNextPage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemOpen() As String
            Get
                Return ResourceManager.GetString("menuStripItemOpen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemOpenInEditMode() As String
            Get
                Return ResourceManager.GetString("menuStripItemOpenInEditMode", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemOptions() As String
            Get
                Return ResourceManager.GetString("menuStripItemOptions", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemPageSetup() As String
            Get
                Return ResourceManager.GetString("menuStripItemPageSetup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemPreviousPage() As String
            Get
                Return ResourceManager.GetString("menuStripItemPreviousPage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemPrint() As String
            Get
                Return ResourceManager.GetString("menuStripItemPrint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemSave() As String
            Get
                Return ResourceManager.GetString("menuStripItemSave", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemSaveAs() As String
            Get
                Return ResourceManager.GetString("menuStripItemSaveAs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemSearch() As String
            Get
                Return ResourceManager.GetString("menuStripItemSearch", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemShowStartPage() As String
            Get
                Return ResourceManager.GetString("menuStripItemShowStartPage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemTools() As String
            Get
                Return ResourceManager.GetString("menuStripItemTools", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemView() As String
            Get
                Return ResourceManager.GetString("menuStripItemView", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemWebsite() As String
            Get
                Return ResourceManager.GetString("menuStripItemWebsite", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemZoom() As String
            Get
                Return ResourceManager.GetString("menuStripItemZoom", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemZoomIn() As String
            Get
                Return ResourceManager.GetString("menuStripItemZoomIn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property menuStripItemZoomOut() As String
            Get
                Return ResourceManager.GetString("menuStripItemZoomOut", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property schoohousetechlogo() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schoohousetechlogo", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property startpage_bigPicture() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("startpage_bigPicture", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property startpage_ClickActivityButton() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("startpage_ClickActivityButton", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property startpage_faststart() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("startpage_faststart", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property startpage_leastknow() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("startpage_leastknow", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property startpage_Support() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("startpage_Support", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property startpage_website() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("startpage_website", resourceCulture)
                Return CType(obj,Global.System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property string2x1() As String
            Get
                Return ResourceManager.GetString("string2x1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringAbout() As String
            Get
                Return ResourceManager.GetString("stringAbout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringActivities() As String
            Get
                Return ResourceManager.GetString("stringActivities", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringActivityContentSettings() As String
            Get
                Return ResourceManager.GetString("stringActivityContentSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringActivityLayoutSettings() As String
            Get
                Return ResourceManager.GetString("stringActivityLayoutSettings", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringAddend1() As String
            Get
                Return ResourceManager.GetString("stringAddend1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringAddend2() As String
            Get
                Return ResourceManager.GetString("stringAddend2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringAllChangesWillBeLost() As String
            Get
                Return ResourceManager.GetString("stringAllChangesWillBeLost", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringAlternateOperatorSymbols() As String
            Get
                Return ResourceManager.GetString("stringAlternateOperatorSymbols", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringAntonyms() As String
            Get
                Return ResourceManager.GetString("stringAntonyms", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringBasicFacts() As String
            Get
                Return ResourceManager.GetString("stringBasicFacts", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringBasicFactsAndOperations() As String
            Get
                Return ResourceManager.GetString("stringBasicFactsAndOperations", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringBroswerCouldNotBeOpened() As String
            Get
                Return ResourceManager.GetString("stringBroswerCouldNotBeOpened", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringCallItemsPerColumn() As String
            Get
                Return ResourceManager.GetString("stringCallItemsPerColumn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringCardSheetLayout() As String
            Get
                Return ResourceManager.GetString("stringCardSheetLayout", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringContentEditor() As String
            Get
                Return ResourceManager.GetString("stringContentEditor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringCopyright() As String
            Get
                Return ResourceManager.GetString("stringCopyright", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringCountriesAndCapitals() As String
            Get
                Return ResourceManager.GetString("stringCountriesAndCapitals", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringCustom() As String
            Get
                Return ResourceManager.GetString("stringCustom", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringDivision() As String
            Get
                Return ResourceManager.GetString("stringDivision", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringDivisor() As String
            Get
                Return ResourceManager.GetString("stringDivisor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringDolchSightWords() As String
            Get
                Return ResourceManager.GetString("stringDolchSightWords", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringEditContent() As String
            Get
                Return ResourceManager.GetString("stringEditContent", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringEllipsis() As String
            Get
                Return ResourceManager.GetString("stringEllipsis", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringEvaluation() As String
            Get
                Return ResourceManager.GetString("stringEvaluation", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringExceptionMessage() As String
            Get
                Return ResourceManager.GetString("stringExceptionMessage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringFactor1() As String
            Get
                Return ResourceManager.GetString("stringFactor1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringFactor2() As String
            Get
                Return ResourceManager.GetString("stringFactor2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringFileAlreadyOpen() As String
            Get
                Return ResourceManager.GetString("stringFileAlreadyOpen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringFirstAddend() As String
            Get
                Return ResourceManager.GetString("stringFirstAddend", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringFirstFactor() As String
            Get
                Return ResourceManager.GetString("stringFirstFactor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringForum() As String
            Get
                Return ResourceManager.GetString("stringForum", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringFreeCell() As String
            Get
                Return ResourceManager.GetString("stringFreeCell", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringFrenchEnglish() As String
            Get
                Return ResourceManager.GetString("stringFrenchEnglish", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringHeader() As String
            Get
                Return ResourceManager.GetString("stringHeader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringHeaderText() As String
            Get
                Return ResourceManager.GetString("stringHeaderText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringHelpDesk() As String
            Get
                Return ResourceManager.GetString("stringHelpDesk", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringHigh() As String
            Get
                Return ResourceManager.GetString("stringHigh", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringHighRange() As String
            Get
                Return ResourceManager.GetString("stringHighRange", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringIndexNotValid() As String
            Get
                Return ResourceManager.GetString("stringIndexNotValid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringItemsPerColumn() As String
            Get
                Return ResourceManager.GetString("stringItemsPerColumn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringItMayBeCorrupt() As String
            Get
                Return ResourceManager.GetString("stringItMayBeCorrupt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringLiteraryTerms() As String
            Get
                Return ResourceManager.GetString("stringLiteraryTerms", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringLow() As String
            Get
                Return ResourceManager.GetString("stringLow", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringLowRange() As String
            Get
                Return ResourceManager.GetString("stringLowRange", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringMathematics() As String
            Get
                Return ResourceManager.GetString("stringMathematics", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringMinuend() As String
            Get
                Return ResourceManager.GetString("stringMinuend", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringMultiplication() As String
            Get
                Return ResourceManager.GetString("stringMultiplication", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNoCommonSansSerifFont() As String
            Get
                Return ResourceManager.GetString("stringNoCommonSansSerifFont", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNoPrinterInstalled() As String
            Get
                Return ResourceManager.GetString("stringNoPrinterInstalled", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumber0() As String
            Get
                Return ResourceManager.GetString("stringNumber0", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumber1() As String
            Get
                Return ResourceManager.GetString("stringNumber1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumber10() As String
            Get
                Return ResourceManager.GetString("stringNumber10", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumber100() As String
            Get
                Return ResourceManager.GetString("stringNumber100", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumber2() As String
            Get
                Return ResourceManager.GetString("stringNumber2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumber9() As String
            Get
                Return ResourceManager.GetString("stringNumber9", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumberOfCallSheets() As String
            Get
                Return ResourceManager.GetString("stringNumberOfCallSheets", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumberOfCardSheets() As String
            Get
                Return ResourceManager.GetString("stringNumberOfCardSheets", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringNumberRecognition() As String
            Get
                Return ResourceManager.GetString("stringNumberRecognition", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringOpen() As String
            Get
                Return ResourceManager.GetString("stringOpen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringOperatorDivision1() As String
            Get
                Return ResourceManager.GetString("stringOperatorDivision1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringOperatorDivision2() As String
            Get
                Return ResourceManager.GetString("stringOperatorDivision2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringOperatorMultiplcation2() As String
            Get
                Return ResourceManager.GetString("stringOperatorMultiplcation2", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringOperatorMultiplication1() As String
            Get
                Return ResourceManager.GetString("stringOperatorMultiplication1", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringOptions() As String
            Get
                Return ResourceManager.GetString("stringOptions", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringPageSetup() As String
            Get
                Return ResourceManager.GetString("stringPageSetup", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringPrint() As String
            Get
                Return ResourceManager.GetString("stringPrint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringPrinterDriverMustBeInstalled() As String
            Get
                Return ResourceManager.GetString("stringPrinterDriverMustBeInstalled", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringPrinterSelection() As String
            Get
                Return ResourceManager.GetString("stringPrinterSelection", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringQuickStart() As String
            Get
                Return ResourceManager.GetString("stringQuickStart", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringQuotient() As String
            Get
                Return ResourceManager.GetString("stringQuotient", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringRomanNumerals() As String
            Get
                Return ResourceManager.GetString("stringRomanNumerals", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringSaveChanges() As String
            Get
                Return ResourceManager.GetString("stringSaveChanges", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringWelreNia() As String
            Get
                Return ResourceManager.GetString("stringWelreNia", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringZallaLornologies() As String
            Get
                Return ResourceManager.GetString("stringZallaLornologies", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringSecondAddend() As String
            Get
                Return ResourceManager.GetString("stringSecondAddend", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringSecondFactor() As String
            Get
                Return ResourceManager.GetString("stringSecondFactor", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringSelectedPaperSizeNotSupported() As String
            Get
                Return ResourceManager.GetString("stringSelectedPaperSizeNotSupported", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringSelectedPrinterNotPrinterLayoutBasedOn() As String
            Get
                Return ResourceManager.GetString("stringSelectedPrinterNotPrinterLayoutBasedOn", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringStartPage() As String
            Get
                Return ResourceManager.GetString("stringStartPage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringSubtrahend() As String
            Get
                Return ResourceManager.GetString("stringSubtrahend", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringSynonyms() As String
            Get
                Return ResourceManager.GetString("stringSynonyms", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringText() As String
            Get
                Return ResourceManager.GetString("stringText", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringTraditionalBingo() As String
            Get
                Return ResourceManager.GetString("stringTraditionalBingo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringUnableToOpen() As String
            Get
                Return ResourceManager.GetString("stringUnableToOpen", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringUnexpectedException() As String
            Get
                Return ResourceManager.GetString("stringUnexpectedException", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringUpdateHeader() As String
            Get
                Return ResourceManager.GetString("stringUpdateHeader", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringVersion() As String
            Get
                Return ResourceManager.GetString("stringVersion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringVocabulary() As String
            Get
                Return ResourceManager.GetString("stringVocabulary", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property stringWebsite() As String
            Get
                Return ResourceManager.GetString("stringWebsite", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property toolStripButtonCancel() As String
            Get
                Return ResourceManager.GetString("toolStripButtonCancel", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property toolStripButtonClear() As String
            Get
                Return ResourceManager.GetString("toolStripButtonClear", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property toolStripButtonDone() As String
            Get
                Return ResourceManager.GetString("toolStripButtonDone", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property toolStripButtonHelp() As String
            Get
                Return ResourceManager.GetString("toolStripButtonHelp", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property toolStripButtonImport() As String
            Get
                Return ResourceManager.GetString("toolStripButtonImport", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
