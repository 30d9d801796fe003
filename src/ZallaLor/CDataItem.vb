Namespace ZallaLor
''' <summary>
''' The CDataItem class represents the data within a DataColumn in the Vocab Creator application.
''' </summary>
<System.Serializable()> _
Public Class CDataItem

#Region "Properties"
    Private _intIndex As Integer
    ''' <summary>
    ''' Question and Answer start as empty strings, not Nothing. They return Nothing only if Nothing
    ''' is assigned.
    ''' </summary>
    Private _strQuestion As String = ""
    Private _strAnswer As String = ""

    ''' <summary>The position of the item within its column.</summary>
    ''' <value>Index is a whole number (Integer) with values always starting with zero (0).</value>
    ''' <returns>Index is the numerical equivalent of the DataItem Collection Index.</returns>
    Public Property Index() As Integer
        Get
            Return Me._intIndex
        End Get
        Set(ByVal value As Integer)
            Me._intIndex = value
        End Set
    End Property

    ''' <summary>The question text of the item.</summary>
    Public Property Question() As String
        Get
            Return Me._strQuestion
        End Get
        Set(ByVal value As String)
            Me._strQuestion = value
        End Set
    End Property

    ''' <summary>The answer text of the item.</summary>
    Public Property Answer() As String
        Get
            Return Me._strAnswer
        End Get
        Set(ByVal value As String)
            Me._strAnswer = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' A public parameterless constructor lets serializers create the item. Index stays 0.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Index is stored as given. Nothing keeps it in step with the item's position in its
    ''' collection.
    ''' </summary>
    Public Sub New(ByVal index As Integer)
        Me.Index = index
    End Sub

#End Region

End Class
End Namespace
