' Declares the state of the workspace form: its DotNetBar toolbar and status items,
' per-activity-type counters, loading and event-blocking flags, folder paths, and the controls the
' Windows Form Designer creates. The constructor builds those controls through InitializeComponent
' and then sets the Xceed grid license, and Dispose releases the designer's component container
' before the base form cleans up.
Imports DevComponents.DotNetBar
Imports System.ComponentModel
Imports Crownwood.DotNetMagic.Controls
Imports Xceed.Grid
Imports Macros
Namespace WelreNia
Partial Friend Class FWorkspace
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private bars, unlike the Public combo and button items below, which code outside the form
    ''' can read or change directly.
    ''' </summary>
    Private tbMenu As New DevComponents.DotNetBar.Bar()
    Private tbStandard As New DevComponents.DotNetBar.Bar()
    Public cboFonts As New DevComponents.DotNetBar.ComboBoxItem()
    Public cboFontSize As New DevComponents.DotNetBar.ComboBoxItem()
    Public cboZoom As New DevComponents.DotNetBar.ComboBoxItem()
    Public btnBold As New DevComponents.DotNetBar.ButtonItem()
    Public btnItalic As New DevComponents.DotNetBar.ButtonItem()
    Public btnClose As New DevComponents.DotNetBar.ButtonItem()
    Private lblStatusPage As New DevComponents.DotNetBar.LabelItem()
    ''' <summary>
    ''' Only this label is declared WithEvents, so it is the only toolbar item here whose events a
    ''' Handles clause can bind to.
    ''' </summary>
    Private WithEvents lblStatusDate As New DevComponents.DotNetBar.LabelItem()

#Region "Module Level variables"
    Private _objAppSettings As CAppSettings
    ''' <summary>
    ''' Typed as Object, so any kind of activity can be stored here, and members reached through it
    ''' are resolved late.
    ''' </summary>
    Private _objActiveActivity As Object 'Name of currently active activity
    ''' <summary>
    ''' Two separate collections are kept: this typed CActivityCollection and the plain Collection
    ''' on the next line.
    ''' </summary>
    Private _objActivities As New CActivityCollection 'Collection of all Activities in Workspace
    Private _objActivityCollection As New Collection
    ''' <summary>
    ''' Stays Nothing until something assigns it.
    ''' </summary>
    Private _objMyGraphics As System.Drawing.Graphics 'Used for string measurement
    ''' <summary>
    ''' These are instance fields, so each new workspace form starts every activity-type counter
    ''' again at 1.
    ''' </summary>
    Private _intBasicFactsCount As Integer = 1
    Private _intRomanNumeralsCount As Integer = 1
    Private _intNumberRecognitionCount As Integer = 1
    Private _intSynonymCount As Integer = 1
    Private _intAntonymCount As Integer = 1
    Private _intLiteraryTermsCount As Integer = 1
    Private _intTraditionalBingoCount As Integer = 1
    Private _intFrenchEnglishCount As Integer = 1
    Private _intCountriesCapitalsCount As Integer = 1
    Private _intVocabularyCount As Integer = 1
    Private _intCustomCount As Integer = 1
    Private _intEditCount As Integer = 1
    ''' <summary>
    ''' These flags start False, and each form instance keeps its own copies.
    ''' </summary>
    Private _blnAllowTabProcessing As Boolean = False
    Private _blnBlockToolbarEvents As Boolean = False
    ''' <summary>
    ''' Both folder paths stay Nothing until they are assigned.
    ''' </summary>
    Private _strApplicationDataFolder As String
    Private _strMyDocumentsFolder As String
    Private _blnLoadingActivity As Boolean = False
    Private _blnLoadingSavedActivity As Boolean = False
    Private _strApplicationName As String = "WelreNia"
    ''' <summary>
    ''' The name starts with a backslash, so plain concatenation onto a folder path that has no
    ''' trailing separator gives a valid path.
    ''' </summary>
    Private _strHelpFile As String = "\WelreNia.chm"

#End Region

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' InitializeComponent has to run first, because every Friend WithEvents control below is
    ''' Nothing until it is created there.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Xceed grid license
        Xceed.Grid.Licenser.LicenseKey = "YOUR-XCEED-GRID-LICENSE-KEY"

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True on an explicit Dispose call and False on the finalizer path, so the
        ' component container is released only in the explicit case, while the base form's Dispose
        ' always runs.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from the whole assembly, and WithEvents lets handlers
    ''' in this class attach through Handles clauses.
    ''' </summary>
    Friend WithEvents imglstOperands As System.Windows.Forms.ImageList
    Friend WithEvents pnlControlBase As System.Windows.Forms.Panel
    Friend WithEvents pnlTabBase As System.Windows.Forms.Panel
    Friend WithEvents tabWorkspace As Crownwood.DotNetMagic.Controls.TabControl
    Friend WithEvents pnlActivities As System.Windows.Forms.Panel
    Friend WithEvents pnlActivitiesTreeView As System.Windows.Forms.Panel
    Friend WithEvents pnlActivitiesTitle As System.Windows.Forms.Panel
    Friend WithEvents trviewActivities As System.Windows.Forms.TreeView
    Friend WithEvents splActivities As System.Windows.Forms.Splitter
    Friend WithEvents pnlHideRight As System.Windows.Forms.Panel
    Friend WithEvents imglstHidePanel As System.Windows.Forms.ImageList
    Friend WithEvents pnlHideRightTitleBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlHideRightTitle As System.Windows.Forms.Panel
    Friend WithEvents lblActivitiesTitle As System.Windows.Forms.Label
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents lblHeaderText As System.Windows.Forms.Label
    Friend WithEvents picHideActivities As System.Windows.Forms.PictureBox
    Friend WithEvents picShowActivities As System.Windows.Forms.PictureBox
    Friend WithEvents pnlHeaderClosed As System.Windows.Forms.Panel
    Friend WithEvents pnlHeaderClosedTitle As System.Windows.Forms.Panel
    Friend WithEvents lblHeaderCosed As System.Windows.Forms.Label
    Friend WithEvents picHeaderClosed As System.Windows.Forms.PictureBox
    Friend WithEvents pnlHeaderOpen As System.Windows.Forms.Panel
    Friend WithEvents pnlHeaderOpenTitle As System.Windows.Forms.Panel
    Friend WithEvents lblHeaderOpen As System.Windows.Forms.Label
    Friend WithEvents picHeaderOpen As System.Windows.Forms.PictureBox
    Friend WithEvents pnlGrid As System.Windows.Forms.Panel
    Friend WithEvents pnlActivitiesTitleSpacer As System.Windows.Forms.Panel
    Friend WithEvents imglstButtons As System.Windows.Forms.ImageList
    Friend WithEvents picStartPageImage As System.Windows.Forms.PictureBox
    Friend WithEvents picUpdateHeader As System.Windows.Forms.PictureBox
    Friend WithEvents txtHeader As System.Windows.Forms.TextBox
    Friend WithEvents imglstTreeView As System.Windows.Forms.ImageList
    ''' <summary>
    ''' The manager and the four dock sites on the following lines are where the DotNetBar bars dock
    ''' along the form's edges.
    ''' </summary>
    Friend WithEvents DotNetBarManager As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents barLeftDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barRightDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barTopDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barBottomDockSite As DevComponents.DotNetBar.DockSite
    ''' <summary>
    ''' Another image list, placed with the other designer-created controls.
    ''' </summary>
    Friend WithEvents imglstToolBar As System.Windows.Forms.ImageList
#End Region

End Class
End Namespace
