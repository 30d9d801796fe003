' Declares the control type that TraditionalBingoActivity hosts, docks and disposes.
Namespace ZallaLor
Public Class TraditionalBingoActivityUI

End Class
End Namespace
