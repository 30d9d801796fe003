Namespace WelreNia
Module MGlobalVariables
    ''' <summary>
    ''' Single module-wide instance. GlobalVariables is a structure, so copying Global into another
    ''' variable copies its fields. Changes must be made through Global itself to be seen elsewhere.
    ''' </summary>
    Public [Global] As GlobalVariables

    Private _strModuleName As String = "MGlobalVariables"

    ' ------------------------------------------------------------------------------------------------------------
    ' Purpose:  Structure of global variables for WelreNia
    '
    ' Inputs:        none
    ' Returns:       none
    '
    ' Modifications:
    '    14.Jul.09:  changed OpenWithFilePath from ReadOnly to normal write-able
    ' ------------------------------------------------------------------------------------------------------------
    Public Structure GlobalVariables
        Public CurrentFolderPath As String
        Public OpenWithFilePath As String
        Public Trial As Boolean
    End Structure

End Module
End Namespace
