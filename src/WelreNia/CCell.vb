Namespace WelreNia
''' <summary>
''' One rectangle in a grid, placed in absolute coordinates, with its zero-based grid row and
''' column. The constructor never sets Text, so it stays Nothing until assigned.
''' </summary>
Public Class CCell

#Region "Properties"
    Public Property Index() As Integer
    Public Property Text() As String
    Public Property Width() As Integer
    Public Property Height() As Integer
    Public Property Top() As Integer
    Public Property Left() As Integer
    Public Property RowNumber() As Integer
    Public Property ColNumber() As Integer
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Argument order is index, width, height, left, top, then column before row, which differs
    ''' from the property order.
    ''' </summary>
    Sub New(ByVal intIndex As Integer, ByVal intWidth As Integer, ByVal intHeight As Integer, ByVal intLeft As Integer, ByVal intTop As Integer, ByVal intColNumber As Integer, ByVal intRowNumber As Integer)
        Index = intIndex
        Width = intWidth
        Height = intHeight
        Left = intLeft
        Top = intTop
        ColNumber = intColNumber
        RowNumber = intRowNumber
    End Sub
#End Region

End Class

Public Class CCellCollection
    Inherits CollectionBase

    ' Name of module for error handling
    Private _strModuleName As String = "CCellCollection"

#Region "Add/Remove"
    ' Add a new entry to the Cells collection
    Sub Add(ByVal Cell As CCell)
        Try
            List.Add(Cell)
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

    ' Used to return a value of an item in the Cells collection
    Default Public ReadOnly Property Item(ByVal index As Integer) As CCell
        Get
            ' A bad index is reported through HandleException and the caller gets Nothing, so
            ' callers must check for it.
            Try
                Return DirectCast(List(index), CCell)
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
