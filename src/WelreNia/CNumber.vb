' Holds a pair of Long values, Number1 and Number2. CNumberGenerator fills only Number1 for single
' values; CNumberPairGenerator fills both for operand pairs.
Namespace WelreNia
Public Class CNumber
    Private _lngNumber1 As Long
    Public Property Number1() As Long
        Get
            Number1 = _lngNumber1
        End Get
        Set(ByVal Value As Long)
            _lngNumber1 = Value
        End Set
    End Property

    Private _lngNumber2 As Long
    Public Property Number2() As Long
        Get
            Number2 = _lngNumber2
        End Get
        Set(ByVal Value As Long)
            _lngNumber2 = Value
        End Set
    End Property
End Class
End Namespace
