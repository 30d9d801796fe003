' Serializable holder for the low and high bound text of the Roman numerals activity, defaulting
' to "100" and "1000". SaveSpecificSettings copies the two text boxes into it, and
' ApplySpecificSettings copies them back.
Namespace ZallaLor
<System.Serializable()> Public Class RomanNumeralsSettings
    Inherits ActivitySettings


#Region "Class Properties"
    Private _textLow As String = "100"
    Public Property TextLow() As String
        Get
            Return _textLow
        End Get
        Set(ByVal value As String)
            _textLow = value
        End Set
    End Property

    Private _textHigh As String = "1000"
    Public Property TextHigh() As String
        Get
            Return _textHigh
        End Get
        Set(ByVal value As String)
            _textHigh = value
        End Set
    End Property
#End Region

    Public Sub SaveSpecificSettings(ByVal activityUI As RomanNumeralsActivityUI)
        With activityUI
            ' Values are copied as raw text without checks, so whatever the boxes hold is what
            ' gets serialized.
            TextLow = .TextBoxLow.Text
            TextHigh = .TextBoxHigh.Text
        End With
    End Sub

    Public Sub ApplySpecificSettings(ByVal activityUI As RomanNumeralsActivityUI)
        With activityUI
            .TextBoxLow.Text = TextLow
            .TextBoxHigh.Text = TextHigh
        End With
    End Sub

End Class
End Namespace
