' A serializable holder for the low and high range, with defaults "100" and "1000".
' SaveSpecificSettings copies the UI boxes into the properties, and ApplySpecificSettings copies
' them back, so the values round-trip between the form and storage.
Namespace ZallaLor
<Serializable()> _
Public Class NumberRecognitionSettings
    Inherits ActivitySettings

    ''' <summary>
    ''' The range is kept as text, so whatever the boxes held is stored and restored unparsed.
    ''' </summary>
    Private _textLow As String = "100"
    Private _textHigh As String = "1000"

    Public Property TextLow() As String
        Get
            Return _textLow
        End Get
        Set(ByVal value As String)
            _textLow = value
        End Set
    End Property

    Public Property TextHigh() As String
        Get
            Return _textHigh
        End Get
        Set(ByVal value As String)
            _textHigh = value
        End Set
    End Property

    Public Sub SaveSpecificSettings(ByVal activityUI As NumberRecognitionActivityUI)
        With activityUI
            TextLow = .TextBoxLow.Text
            TextHigh = .TextBoxHigh.Text
        End With
    End Sub

    Public Sub ApplySpecificSettings(ByVal activityUI As NumberRecognitionActivityUI)
        With activityUI
            .TextBoxLow.Text = TextLow
            .TextBoxHigh.Text = TextHigh
        End With
    End Sub
End Class
End Namespace
