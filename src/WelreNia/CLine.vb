' Serializable line style holding a colour string and a Single width, both unvalidated and
' starting as Nothing and zero.
Namespace WelreNia
<Serializable()> _
Public Class CLine

#Region " Private Declarations "
	Private _strColor As String
	Private _sngWidth As Single
#End Region

#Region " Public Methods and Properties "
	Property Color() As String
		Get
			Return _strColor
		End Get
		Set(ByVal Value As String)
			_strColor = Value
		End Set
	End Property

	Property Width() As Single
		Get
			Return _sngWidth
		End Get
		Set(ByVal Value As Single)
			_sngWidth = Value
		End Set
	End Property

#End Region

End Class
End Namespace
