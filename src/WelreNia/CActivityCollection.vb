Option Strict Off
Option Explicit On

Namespace WelreNia
Public Class CActivityCollection
    Inherits System.Collections.CollectionBase
    Private _strModuleName As String = "CActivityCollection"

    Public Sub Add(ByVal Activity As CActivity)
        ' Add a Activity object to our list.
        Try
            ' CollectionBase rejects Nothing, so adding Nothing goes to the handler.
            List.Add(Activity)
        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try
    End Sub
    Public Sub Remove(ByVal index As Integer)
        ' Check to see if there is an activity at the supplied index.
        Try
            ' Valid positions run from 0 to Count - 1. A bad index only shows a notice and never
            ' reaches the shared handler.
            If (index > Count - 1) Or (index < 0) Then
                ' If no value at index, show a message.
                System.Windows.Forms.MessageBox.Show("Index not valid!")
            Else
                ' Remove activity at specified index.
                List.RemoveAt(index)
            End If
        Catch ex As Exception
            MExceptionHandler.HandleException(_strModuleName, ex)
        End Try
    End Sub
    Default Public ReadOnly Property Item(ByVal index As Integer) As CActivity
        Get
            ' The Item property is the default property, so you
            ' can use the form activities(i) to get a particular
            ' activity from the collection object.
            Try
                Item = CType(List.Item(index), CActivity)
            Catch ex As Exception
                MExceptionHandler.HandleException(_strModuleName, ex)
                ' An out-of-range index reaches the shared handler and the caller gets Nothing, so
                ' callers must check the result.
                Item = Nothing
            End Try
        End Get
    End Property
End Class
End Namespace
