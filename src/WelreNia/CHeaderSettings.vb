' Serializable header settings: a text string that starts empty rather than Nothing, and a flag
' for whether the header panel is shown, false until set.
Namespace WelreNia
<Serializable()> _
Public Class CHeaderSettings

#Region " Private Declarations "
	Private _strText As String = ""
	Private _blnPanelVisible As Boolean
#End Region

#Region " Public Methods and Properties "
	Property Text() As String
		Get
			Return _strText
		End Get
		Set(ByVal Value As String)
			_strText = Value
		End Set
	End Property

	Property PanelVisible() As Boolean
		Get
			Return _blnPanelVisible
		End Get
		Set(ByVal Value As Boolean)
			_blnPanelVisible = Value
		End Set
	End Property

#End Region

End Class
End Namespace
