' Constructs Calendar by calling InitializeComponent and adds no other behavior.
Namespace ZallaLor
Public Class Calendar

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
End Namespace
