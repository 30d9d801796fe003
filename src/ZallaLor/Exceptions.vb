' Dialog form that shows an exception report in txtException and lets the user close it, copy the
' text to the clipboard, or save it as a text file.
Imports System.IO

Namespace ZallaLor
Public Class Exceptions

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' With the copy flag, the text stays on the clipboard after the application
        ' exits.
        Clipboard.SetDataObject(txtException.Text, True)
    End Sub
    ''' <summary>
    ''' The dialog opens in the user's Personal folder with a suggested file name, and
    ''' RestoreDirectory puts the process's current directory back after the dialog closes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim dlgSaveFile As SaveFileDialog = New SaveFileDialog
        Dim strPersonalDirectory As String = Environment.GetFolderPath(System.Environment.SpecialFolder.Personal)

        dlgSaveFile.Filter = "txt files (*.txt)|*.txt"
        dlgSaveFile.InitialDirectory = strPersonalDirectory
        dlgSaveFile.RestoreDirectory = True
        dlgSaveFile.FileName = "WelreNia Exception.txt"

        If dlgSaveFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' File.CreateText replaces an existing file of that name, and the Finally block closes
            ' the writer even when Write throws.
            Dim sw As StreamWriter = File.CreateText(dlgSaveFile.FileName)
            If Not sw Is Nothing Then
                Try
                    sw.Write(txtException.Text)
                Finally
                    sw.Close()
                End Try
            End If
        End If
    End Sub
End Class
End Namespace
