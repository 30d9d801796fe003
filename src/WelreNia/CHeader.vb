' Holds a page header's text and rectangle. CPage gives it height 30 for non-blank text or 0
' otherwise, and that height pushes the first row down.
Namespace WelreNia
Public Class CHeader

#Region "Properties"
    Private _strModuleName As String = "CHeader"

    Public Property Text() As String
    Public Property Width() As Integer
    Public Property Height() As Integer
    Public Property Top() As Integer
    Public Property Left() As Integer

#End Region

#Region "Constructors"
    Sub New(ByVal intWidth As Integer, ByVal intHeight As Integer, ByVal intLeft As Integer, ByVal intTop As Integer, ByVal strText As String)
        Width = intWidth
        Height = intHeight
        Left = intLeft
        Top = intTop
        Text = strText
    End Sub

#End Region

End Class
End Namespace
