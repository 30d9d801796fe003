' Builds this activity's part of the inherited control panel: a dark-framed panel placed just
' under the content title, holding a centered Edit Content button that opens FDataGrid as a modal
' dialog. The constructor calls the base constructor first, so AddControls can use the inherited
' pnlControls, ControlPanelWidth and pnlContentTitleBorder; any failure while adding controls is
' reported through MExceptionHandler instead of escaping the constructor.
Option Strict On
Imports System.Drawing
Imports System.Windows.Forms

Namespace WelreNia
Public Class CCustomUI
    Inherits CActivityUI

    Private _strModuleName As String = "CCustomUI"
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
                ' The inner panel fills this one inside a 1-pixel padding, so only that edge shows
                ' in ControlDark and reads as a frame.
                .DockPadding.All = 1
                .BackColor = System.Drawing.SystemColors.ControlDark
                .Left = 0
                ' Starting one pixel above the title border's bottom makes the two frames share a
                ' single line.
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
                .Left = CInt(ControlPanelWidth / 2 - btnEditData.Width / 2)
                ' With a control height of 20 this gives 20 - 11.5 + 10 = 18.5, which CInt rounds
                ' to even, 18, placing the 23-pixel button within the 58-pixel inner area.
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
        Using fEditData As New FDataGrid

            fEditData.ShowDialog()
        End Using
    End Sub
End Class
End Namespace
