' Serializable description of a font: its name, colour and style are kept as strings and its size
' as a Single. No value is checked, so fields stay Nothing or zero until set.
Namespace WelreNia
<Serializable()> _
Public Class CFont

#Region " Private Declarations "
	Private _strName As String
	''' <summary>
	''' Colour is free text; nothing here parses it.
	''' </summary>
	Private _strColor As String
	Private _sngSize As Single
	Private _strStyle As String
#End Region

#Region " Public Methods and Properties "
	Public Property Name() As String
		Get
			Return _strName
		End Get
		Set(ByVal Value As String)
			_strName = Value
		End Set
	End Property

	Public Property Color() As String
		Get
			Return _strColor
		End Get
		Set(ByVal Value As String)
			_strColor = Value
		End Set
	End Property

	Public Property Size() As Single
		Get
			Return _sngSize
		End Get
		Set(ByVal Value As Single)
			_sngSize = Value
		End Set
	End Property

	Public Property Style() As String
		Get
			Return _strStyle
		End Get
		Set(ByVal Value As String)
			_strStyle = Value
		End Set
	End Property

#End Region

End Class
End Namespace
