Namespace ZallaLor
''' <summary>
''' The class named CDataColumn represents a DataColumn in the Vocab Creator application.
''' </summary>
<System.Serializable()> _
Public Class CDataColumn
#Region "Properties"
    Private _intIndex As Integer
    Private _strColumnHeader As String
    ''' <summary>Represents a DataColumn in the Vocab Creator application.</summary>
    ''' <value>Index is a whole number (Integer) with values always starting with zero (0).</value>
    ''' <returns>Index is the numerical equivalent of the Column Alphabetical Index.</returns>
    Public Property Index() As Integer
        Get
            Return Me._intIndex
        End Get
        Set(ByVal value As Integer)
            Me._intIndex = value
        End Set
    End Property

    ''' <summary>The header text of the column.</summary>
    ''' <value>Any valid String representing the Column Header.</value>
    Public Property ColumnHeader() As String
        Get
            Return Me._strColumnHeader
        End Get
        Set(ByVal value As String)
            Me._strColumnHeader = value
        End Set
    End Property

    ''' <summary>The Vocab Content is contained within a collection of vocab items within a column</summary>
    Private _objDataItems As New System.Collections.ObjectModel.Collection(Of CDataItem)
    ''' <summary>
    ''' Read-only, so the collection instance is never replaced. Callers add, remove or edit items
    ''' through it.
    ''' </summary>
    Public ReadOnly Property DataItems() As System.Collections.ObjectModel.Collection(Of CDataItem)
        Get
            Return Me._objDataItems
        End Get
    End Property

#End Region

#Region "Methods"
    ''' <summary>
    ''' A public parameterless constructor lets serializers such as XmlSerializer create the object.
    ''' This leaves DataItems empty and Index at 0.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' A new column always starts with 20 empty items, indexes 0 to 19, each Index equal to its
    ''' position.
    ''' </summary>
    Public Sub New(ByVal index As Integer)
        Me.Index = index
        For intIndex As Integer = 0 To 19
            Dim objDataItem As New CDataItem(intIndex)
            objDataItem.Answer = ""
            objDataItem.Question = ""
            DataItems.Add(objDataItem)
        Next
    End Sub

#End Region

End Class
End Namespace
