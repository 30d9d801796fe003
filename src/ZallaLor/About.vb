Imports My.Resources
Namespace ZallaLor
Public Class About

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub FAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The version comes from the running assembly's metadata, so the label follows the build
        ' number without manual edits.
        Dim Version As System.Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version
        ' In trial mode the evaluation text goes in front of the version text.
        If GlobalVariables.MyGlobalVariables.Trial = True Then
            lblVersion.Text = stringEvaluation & " " & stringVersion & " " & Version.Major & "." & Version.Minor & "." & Version.Build
        Else
            lblVersion.Text = stringVersion & " " & Version.Major & "." & Version.Minor & "." & Version.Build
        End If
        Version = Nothing
    End Sub

End Class
End Namespace
