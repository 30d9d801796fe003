' Builds the edit-mode activity's panel with the same layout and button as CCustomUI: a framed
' panel under the content title inside the inherited pnlControls, with a centered Edit Content
' button that shows FDataGrid modally and disposes it once the dialog closes. AddControls runs
' after the base constructor, since it uses inherited members such as ControlPanelWidth, and any
' failure is reported through MExceptionHandler rather than thrown to the caller.
Imports WelreNia
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Printing

Imports DotNetMagic.Core
Imports DotNetMagic.Common
Imports DotNetMagic.Controls


Namespace WelreNia
Public Class CEditModeUI
    Inherits CActivityUI

    Private _strModuleName As String = "CEditModeUI"
    Private _blnBlockClickChanges As Boolean = False
    Public WithEvents pnlOpsBaseBorder As New Panel
    Public WithEvents pnlOpsBase As New Panel
    Public WithEvents btnEditData As New Button


    Public Sub New(ByVal objParent As Object)
        MyBase.New(objParent)

        Try
            AddControls()
        Catch excError As Exception
            MExceptionHandler.HandleException(_strModuleName, excError)
        End Try
    End Sub


    Private Sub AddControls()
        Dim intCtlPtr As Integer = 0
        Dim intControlHeight As Integer
        Dim intControlWidth As Integer
        Dim intOptionWidth As Integer
        Dim intGap As Integer
        Dim intHalfPanel As Integer

        intGap = 5
        intOptionWidth = 0
        intControlWidth = 124
        intControlHeight = 20
        intHalfPanel = intControlHeight + 28

        Try

            'Add activity controls to base control panel
            pnlControls.Controls.Add(pnlOpsBaseBorder)
            With pnlOpsBaseBorder
                .Name = "pnlOpsBaseBorder"
                .Size = New Size(ControlPanelWidth, 60)
                ' The 1-pixel padding leaves a ControlDark edge around the filled inner panel,
                ' which acts as its border.
                .DockPadding.All = 1
                .BackColor = System.Drawing.SystemColors.ControlDark
                .Left = 0
                ' Overlapping the title border by one pixel lets the two frames share an edge.
                .Top = pnlContentTitleBorder.Top + pnlContentTitleBorder.Height - 1
            End With

            pnlOpsBaseBorder.Controls.Add(pnlOpsBase)
            With pnlOpsBase
                .Name = "pnlOpsBase"
                .Dock = DockStyle.Fill
                .DockPadding.All = 0
                .BackColor = System.Drawing.SystemColors.Control
            End With


            'Add edit button (at bottom)
            pnlOpsBase.Controls.Add(btnEditData)
            With btnEditData
                .Name = "btnEditData"
                .Text = "Edit Content"
                .TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                .FlatStyle = FlatStyle.System
                .Size = New Size(90, 23)
                ' Centers the 90-pixel button: with a panel width of 200, 100 - 45 gives a left of
                ' 55.
                .Left = CInt(ControlPanelWidth / 2 - btnEditData.Width / 2)
                .Top = CInt(intControlHeight - .Height / 2 + 10)
                intCtlPtr += 1
                .TabIndex = intCtlPtr
            End With

            pnlControls.Visible = True
            pnlControls.Refresh()

        Catch excError As Exception
            MExceptionHandler.HandleException(_strModuleName, excError)
        End Try
    End Sub


    Private Sub btnEditData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditData.Click
        ' Using disposes the grid form as soon as ShowDialog returns.
        Using fEditData As New FDataGrid

            fEditData.ShowDialog()
        End Using
    End Sub
End Class
End Namespace
