' Declares the VocabularyActivityUI class, which VocabularyActivity creates, docks, queries and
' disposes.
Namespace ZallaLor
Public Class VocabularyActivityUI

End Class
End Namespace
