' Keeps CNumber objects in the list inherited from CollectionBase. Add, Remove and the indexer
' each catch exceptions and pass them to HandleException with the module name.
Namespace WelreNia
Public Class CNumberCollection
    Inherits CollectionBase

    Private _strModuleName As String = "CNumberCollection"

    Public Sub Add(ByVal Number As CNumber)
        Try
            List.Add(Number)
        Catch ex As Exception
            HandleException(_strModuleName, ex)
        End Try
    End Sub

    Public Sub Remove(ByVal index As Integer)
        Try
            ' Check to see if there is a number at the supplied index.
            If index > Count - 1 Or index < 0 Then
                ' An out-of-range index only shows a message; nothing is removed and no exception
                ' is thrown to the caller.
                MessageBox.Show("Index not valid!")
            Else
                List.RemoveAt(index)
            End If
        Catch ex As Exception
            HandleException(_strModuleName, ex)
        End Try
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As CNumber
        Get
            Try
                ' A bad index makes the list throw, so the getter returns Nothing and callers must
                ' be ready for a Nothing item.
                Item = CType(List(index), CNumber)
            Catch ex As Exception
                HandleException(_strModuleName, ex)
                Return Nothing
            End Try
        End Get
    End Property
End Class
End Namespace
