' Declares the state of the Workspace form: the menu, toolbar and status strip items, an
' activities area built from panels, a tree view, a splitter and show/hide buttons, a tab control,
' image lists, a tooltip, and private fields for settings, the current activity, two folder paths
' and several flags. Each control field is declared WithEvents, so any method of this partial
' class with a Handles clause on one of them receives that control's events. The private fields
' hold the form-wide state that all members of the class share.
Option Explicit On 

Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Collections.ObjectModel

Imports Crownwood.DotNetMagic.Controls

Imports ZallaLor.Controls
Imports ZallaLor.Resources

Imports Xceed.Grid
Imports Xceed.Grid.DataCard
Imports Xceed.Grid.Editors

Namespace ZallaLor
Friend Partial Class Workspace
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents binding follows the field, not the object: assigning a new control to any of
    ''' these fields detaches Handles-based handlers from the old control and attaches them to the
    ''' new one.
    ''' </summary>
    Friend WithEvents ToolStripWorkspace As System.Windows.Forms.ToolStrip
    Friend WithEvents MenuStripWorkspace As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCustomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Separators have no useful events, yet they are still declared WithEvents like the rest.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CardSheetsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CallSheetsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZoomInToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FontToolStripComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FontSizeToolStripComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents FontBoldToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FontItalicToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FontColorToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LineColorToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LineWidthToolStripDropDownButton As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents WorkspaceStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelPage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelSpacer2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelSpacer1 As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Four line-width entries share one type, so each needs its own field for a handler to tell
    ''' which was chosen.
    ''' </summary>
    Friend WithEvents LineWidthPoints1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LineWidthPoints2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LineWidthPoints3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LineWidthPoints4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LargeToolbarButtonsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowStartPageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Two image lists are kept separate: one named for operands and one for the tree view.
    ''' </summary>
    Friend WithEvents imglstOperands As System.Windows.Forms.ImageList
    Friend WithEvents SplitterActivities As System.Windows.Forms.Splitter
    Friend WithEvents PanelHideRightTitle As System.Windows.Forms.Panel
    Friend WithEvents ButtonShowActivities As System.Windows.Forms.Button
    Friend WithEvents PanelActivitiesTitleBorder As System.Windows.Forms.Panel
    Friend WithEvents ButtonHideActivities As System.Windows.Forms.Button
    Friend WithEvents LabelActivitiesTitle As System.Windows.Forms.Label
    Friend WithEvents TabControl As Crownwood.DotNetMagic.Controls.TabControl
    Friend WithEvents PanelSpacer As System.Windows.Forms.Panel
    Friend WithEvents imglstTreeView As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Unlike the control fields, this container is Private and not WithEvents, so only code inside
    ''' this class can reach it, and it raises no handled events.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#End Region

#Region " Private Variables "
    ''' <summary>
    ''' These control fields sit with the private state but are Friend and WithEvents like the ones
    ''' above, so any type in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents PanelTabBase As System.Windows.Forms.Panel
    Friend WithEvents PanelActivities As System.Windows.Forms.Panel
    Friend WithEvents PanelActivitiesTreeView As System.Windows.Forms.Panel
    Friend WithEvents TreeViewActivities As System.Windows.Forms.TreeView
    Friend WithEvents PanelActivitiesHidden As System.Windows.Forms.Panel
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents pnlGrid As System.Windows.Forms.Panel
    Friend WithEvents pnlActivitiesTitleSpacer As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxStartPageImage As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Object fields start as Nothing, so settings and the active activity must be assigned before
    ''' any member reads them.
    ''' </summary>
    Private _objAppSettings As AppSettings
    Private _activeActivity As Activity
    ''' <summary>
    ''' Boolean fields start as False, so tab processing stays off from construction until the class
    ''' sets this flag.
    ''' </summary>
    Private _blnAllowTabProcessing As Boolean
    ''' <summary>
    ''' String fields start as Nothing rather than an empty string, so a path read before assignment
    ''' is Nothing.
    ''' </summary>
    Private _strApplicationDataFolder As String
    Private _strMyDocumentsFolder As String

    ''' <summary>
    ''' These flags also start False, which means no activity is marked as loading and toolbar
    ''' events are not blocked when the form is created.
    ''' </summary>
    Private _blnLoadingActivity As Boolean
    Private _blnLoadingSavedActivity As Boolean
    Private _blnBlockToolbarEvents As Boolean

#End Region

End Class
End Namespace
