Namespace WelreNia
''' <summary>
''' One grid column, holding its zero-based index, its width and its absolute left edge.
''' </summary>
Public Class CCol

#Region "Properties"
    Public Property Index() As Integer
    Public Property Width() As Integer
    Public Property Left() As Integer
#End Region

#Region "Constructors"
    Sub New(ByVal intIndex As Integer, ByVal intWidth As Integer, ByVal intLeft As Integer)
        Index = intIndex
        Width = intWidth
        Left = intLeft
    End Sub
#End Region

End Class

Public Class CColCollection
    Inherits CollectionBase

    ' Name of module for error handling
    Private _strModuleName As String = "CColCollection"

#Region "Add/Remove"
    ' Add a new entry to the Cols collection
    Sub Add(ByVal Col As CCol)
        Try
            List.Add(Col)
        Catch ex As Exception

            ' Notify user of any error that occurs
            HandleException(_strModuleName, ex)

        End Try
    End Sub

    ' Used to remove an item from the collection
    Sub Remove(ByVal index As Integer)
        Try
            ' Make sure we are in the collection first
            If index > Count - 1 Or index < 0 Then
                MessageBox.Show("Index not valid!")
            Else
                List.RemoveAt(index)
                Return
            End If

        Catch ex As Exception

            ' Notify user of any error that occurs
            HandleException(_strModuleName, ex)

        End Try
    End Sub
#End Region

#Region "Subscripts"

    ' Used to return a value of an item in the Cols collection
    Default Public ReadOnly Property Item(ByVal index As Integer) As CCol
        Get
            ' A bad index is reported through HandleException and the caller gets Nothing, so
            ' callers must check for it.
            Try
                Return DirectCast(List(index), CCol)
            Catch ex As Exception

                ' Notify user of any error that occurs
                HandleException(_strModuleName, ex)

                ' Return null reference if not added
                Return Nothing
            End Try
        End Get
    End Property

#End Region

End Class
End Namespace
