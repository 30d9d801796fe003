' Holds a single module-wide, Friend-visible instance of a structure of path and flag fields that
' the whole assembly shares.
Namespace ZallaLor
Module GlobalVariables
    Friend Structure VariablesStructure
        Dim CurrentFolderPath As String
        Dim OpenWithFilePath As String
        Dim Trial As Boolean
        Dim PrintWithBanner As Boolean
        Dim BlockAppSettingsSave As Boolean
    End Structure
    Friend MyGlobalVariables As VariablesStructure
End Module
End Namespace
