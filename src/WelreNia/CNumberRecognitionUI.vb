Option Strict On
Option Explicit On 

Imports DotNetMagic.Common
Imports DotNetMagic.Core

Namespace WelreNia
''' <summary>
''' Class that contains the display of the content of the activity.
''' </summary>
Public Class CNumberRecognitionUI
    Inherits CActivityUI

#Region " - - - SET UP - - - "

    ' set the name of the class for use in the error handlers
    Private _strModuleName As String = "CNumberRecognitionUI"

    'set this to true when you want click events to pass through
    Private _blnBlockClickChanges As Boolean = False

#End Region

#Region " - - - CONSTANTS - - - "

#End Region

#Region " - - - ENUMS - - - "

#End Region

#Region " - - - VARIABLES & OBJECTS - - - "
    Public WithEvents pnlOpsBaseBorder As New Panel
    Public WithEvents pnlOpsBase As New Panel
    Public WithEvents lblLow As New Label
    Public WithEvents lblHigh As New Label
    Public WithEvents txtLow As New TextBox
    Public WithEvents txtHigh As New TextBox
    Public WithEvents btnUpdateContent As New Button

#End Region

#Region " - - - PROPERTIES - - - "

#End Region

#Region " - - - METHODS - - - "

#Region " - - - NEW - - - "
    Public Sub New(ByVal objParent As Object)
        MyBase.New(objParent)

        Try
            AddControls()
        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try
    End Sub


#End Region

#Region " - - - DATA HANDLERS - - -"

#End Region

#Region " - - - INITIALIZE & LOAD CONTROLS - - - "

    ''' <summary>
    ''' Create the visual environment.
    ''' </summary>
    Private Sub AddControls()
        Dim intTabIndex As Integer = 0
        Dim intLabelLeft As Integer = 5
        Dim intLeft As Integer = 0
        Dim intTextBoxWidth As Integer = 124
        Dim intLowRangeTop As Integer = 20
        Dim intHighRangeTop As Integer = intLowRangeTop + 26
        Dim intTotalQuestionsTop As Integer = intHighRangeTop + 33

        Try

            'The base panel for the entire control
            pnlControls.Controls.Add(pnlOpsBaseBorder)
            With pnlOpsBaseBorder
                .Name = "pnlOpsBaseBorder"
                .Size = New Size(ControlPanelWidth, 70)
                .DockPadding.All = 1
                .BackColor = SystemColors.ControlDark
                .Left = 0
                .Top = pnlContentTitleBorder.Top + pnlContentTitleBorder.Height - 1 'Puts the top right below the control panel title bar
            End With

            pnlOpsBaseBorder.Controls.Add(pnlOpsBase)
            With pnlOpsBase
                .Name = "pnlOpsBase"
                .Dock = DockStyle.Fill
                .DockPadding.All = 0
                .BackColor = SystemColors.Control
            End With

            'Low range prompt
            pnlOpsBase.Controls.Add(lblLow)
            With lblLow
                .Name = "lblLow"
                .AutoSize = True
                .Text = "Low Range:"
                .Left = intLabelLeft
                .Top = CInt(intLowRangeTop - .Height / 2) 'Find the middle of the numeric textbox relative to the text of the label
            End With

            'Low range user input
            pnlOpsBase.Controls.Add(txtLow)
            With txtLow
                .Name = "txtLow"
                .Size = New Size(60, 20)
                .Text = "1"
                .MaxLength = 4
                .Left = RightAlign - .Width 'Right align the range textboxes
                .Top = CInt(intLowRangeTop - .Height / 2) 'Center the textbox on the range line
                intTabIndex += 1
                .TabIndex = intTabIndex
            End With

            'High range prompt
            pnlOpsBase.Controls.Add(lblHigh)
            With lblHigh
                .Name = "lblHigh"
                .AutoSize = True
                .Text = "High Range:"
                .Left = intLabelLeft
                .Top = CInt(intHighRangeTop - .Height / 2) 'Find the middle of the numeric textbox relative to the text of the label
            End With

            'High range user input
            pnlOpsBase.Controls.Add(txtHigh)
            With txtHigh
                .Name = "txtHigh"
                .Size = New Size(60, 20)
                .Text = "100"
                .MaxLength = 4
                .Left = RightAlign - .Width 'Right align the range textboxes
                .Top = CInt(intHighRangeTop - .Height / 2) 'Center the textbox on the range line
                intTabIndex += 1
                .TabIndex = intTabIndex
            End With

            pnlControls.Visible = True
            pnlControls.Refresh()

        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try
    End Sub
#End Region

#Region " - - - EVENTS - - -"

    ''' <summary>
    ''' Filters out all keys that are not numeric and do not have a backspace function.
    ''' </summary>
    Private Sub txtLow_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLow.KeyPress
        e.Handled = HandleKeyPress(e)
        If e.Handled Then
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Filters out all keys that are not numeric and does not have a backspace function.
    ''' </summary>
    Private Sub txtHigh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtHigh.KeyPress
        e.Handled = HandleKeyPress(e)
        If e.Handled Then
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' If the user leaves this textbox without putting a number in, make it zero.
    ''' </summary>
    Private Sub txtLow_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLow.Leave
        If Trim(txtLow.Text) = "" Then
            txtLow.Text = CStr(0)
        End If
    End Sub

    ''' <summary>
    ''' If the user leaves this textbox without putting a number in, make it zero.
    ''' </summary>
    Private Sub txtHigh_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHigh.Leave
        If Trim(txtHigh.Text) = "" Then
            txtHigh.Text = CStr(0)
        End If
    End Sub

#End Region

#End Region

End Class
End Namespace
