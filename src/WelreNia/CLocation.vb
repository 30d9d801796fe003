' Serializable position with left and top coordinates.
Namespace WelreNia
<Serializable()> _
Public Class CLocation

#Region " Private Declarations "
	Private _intLeft As Integer = 0
	Private _intTop As Integer = 0
#End Region

#Region " Public Methods and Properties "
	Public Property Left() As Integer
		Get
			' Negative values are stored as given but read back as 0, so after setting -15 Left
			' returns 0 while the field keeps -15.
			If _intLeft < 0 Then
				Return 0
			Else
				Return _intLeft
			End If
		End Get
		Set(ByVal Value As Integer)
			_intLeft = Value
		End Set
	End Property

	Public Property Top() As Integer
		Get
			If _intTop < 0 Then
				Return 0
			Else
				Return _intTop
			End If
		End Get
		Set(ByVal Value As Integer)
			_intTop = Value
		End Set
	End Property
#End Region

End Class
End Namespace
