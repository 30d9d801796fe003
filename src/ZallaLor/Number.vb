' Holds up to two Long values. NumberGenerator fills only Number1, and NumberPairGenerator fills
' both and compares them when looking for repeats.
Namespace ZallaLor
Public Class Number
    Private _lngNumber1 As Long
    Private _lngNumber2 As Long

    Public Property Number1() As Long
        Get
            Return _lngNumber1
        End Get
        Set(ByVal Value As Long)
            _lngNumber1 = Value
        End Set
    End Property

    Public Property Number2() As Long
        Get
            Return _lngNumber2
        End Get
        Set(ByVal Value As Long)
            _lngNumber2 = Value
        End Set
    End Property

End Class
End Namespace
