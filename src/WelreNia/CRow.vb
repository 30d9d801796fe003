Namespace WelreNia
''' <summary>
''' One grid row, holding its zero-based index, its height and its absolute top edge.
''' </summary>
Public Class CRow

#Region "Properties"
    Public Property Index() As Integer
    Public Property Height() As Integer
    Public Property Top() As Integer

#End Region

#Region "Constructors"
    Sub New(ByVal intIndex As Integer, ByVal intHeight As Integer, ByVal intTop As Integer)
        Index = intIndex
        Height = intHeight
        Top = intTop
    End Sub
#End Region

End Class

Public Class CRowCollection
    Inherits CollectionBase

    ' Name of module for error handling
    Private _strModuleName As String = "CRowCollection"

#Region "Add/Remove"
    ' Add a new entry to the Rows collection
    Sub Add(ByVal Row As CRow)
        Try
            List.Add(Row)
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

    ' Used to return a value of an item in the Rows collection
    Default Public ReadOnly Property Item(ByVal index As Integer) As CRow
        Get
            ' A bad index is reported through HandleException and the caller gets Nothing, so
            ' callers must check for it.
            Try
                Return DirectCast(List(index), CRow)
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
