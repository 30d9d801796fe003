' Options dialog that lets the user choose the symbols used for division and multiplication in the
' shared application settings. On load it shows the current symbols with two pairs of option
' buttons. OK writes the chosen symbols back to MStart.Workspace.AppSettings.Operators and closes
' the form. Cancel closes without writing, and Help opens this form's topic in the help file next
' to the executable.
Option Explicit On
Option Strict On

Namespace WelreNia
Public Class FOptions
    Inherits Form

#Region " Public Properties "

    Private _objActiveActivity As Object
    Private _blnBlockClickEvents As Boolean

    Public Property ActiveActivity() As Object
        Get
            Return _objActiveActivity
        End Get
        Set(ByVal Value As Object)
            _objActiveActivity = Value
        End Set
    End Property

#End Region

    Private Sub FOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _blnBlockClickEvents = True
        ' Any stored value other than "÷" selects the second button, so an unrecognised symbol is
        ' shown as ":" and would be saved as ":" on OK.
        If MStart.Workspace.AppSettings.Operators.Division = "÷" Then
            optDivision1.Checked = True
        Else
            optDivision2.Checked = True
        End If
        ' In the same way, anything but "×" is shown as "·".
        If MStart.Workspace.AppSettings.Operators.Multiplication = "×" Then
            optMultiplication1.Checked = True
        Else
            optMultiplication2.Checked = True
        End If
        _blnBlockClickEvents = False
    End Sub

    ''' <summary>
    ''' Settings change only here, so Cancel or closing the window keeps the previous symbols.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If optDivision1.Checked = True Then
            MStart.Workspace.AppSettings.Operators.Division = "÷"
        Else
            MStart.Workspace.AppSettings.Operators.Division = ":"
        End If
        If optMultiplication1.Checked = True Then
            MStart.Workspace.AppSettings.Operators.Multiplication = "×"
        Else
            MStart.Workspace.AppSettings.Operators.Multiplication = "·"
        End If
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Try
            Help.ShowHelp(Me, Application.StartupPath & "\WelreNia.chm", HelpNavigator.Topic, "/html/Tools - Options.htm")
        Catch excError As Exception
            MExceptionHandler.HandleException(Me.Name, excError)
        End Try
    End Sub

End Class
End Namespace
