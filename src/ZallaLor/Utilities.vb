' Provides shared helpers for message-box layout, filtering keypresses to digits, detecting
' printers, choosing a font and locating a per-user data folder. Font choice walks a fixed list of
' sans-serif names and calls FontNameExists and IsFontFullStyle on each. Both of those scan every
' installed family. If no listed font qualifies, it falls back to any installed family that has
' all four styles. The message boxes shown here take their layout flags from GetMessageBoxOptions.
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms


Namespace ZallaLor
Module Utilities
    Public Sub NoBrowserAccess()
        MessageBox.Show(My.Resources.stringBroswerCouldNotBeOpened, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, GetMessageBoxOptions())
    End Sub

    ''' <summary>
    ''' Returns False when no printers are listed, and also when listing them throws.
    ''' </summary>
    Public Function PrinterInstalled() As Boolean
        Try
            If PrinterSettings.InstalledPrinters.Count <= 0 Then
                Return False
            Else
                Return True
            End If
        Catch exc As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Options stay at the default of no flags unless the setting is RightToLeft.Yes, which adds
    ''' right alignment and right-to-left reading.
    ''' </summary>
    Public Function GetMessageBoxOptions() As MessageBoxOptions
        Dim options As MessageBoxOptions
        Dim rightToLeftSetting As RightToLeft = RightToLeft.Inherit
        Select Case rightToLeftSetting
            Case RightToLeft.Yes
                options = (MessageBoxOptions.RightAlign Or MessageBoxOptions.RtlReading)
        End Select
        Return options
    End Function

    ''' <summary>
    ''' Returns True for a character to reject and False for one to accept. For example, 'a' gives
    ''' True, while '5' and Backspace, which is a control character, give False. A null argument
    ''' gives True.
    ''' </summary>
    Public Function HandleKeyPress(ByVal e As KeyPressEventArgs) As Boolean
        If e Is Nothing Then
            Return True
        End If
        If Not (Char.IsDigit(e.KeyChar)) AndAlso Not (Char.IsControl(e.KeyChar)) AndAlso Not (Char.IsNumber(e.KeyChar)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function FontNameExists(ByVal strFontName As String) As Boolean
        Dim curFontFamily As FontFamily
        ' Names are compared exactly and case-sensitively. If the loop finds no match, the
        ' function falls through and returns the Boolean default, False.
        For Each curFontFamily In FontFamily.Families
            If curFontFamily.Name = strFontName Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Tries each candidate in order and returns the first one that is installed and has all four
    ''' styles.
    ''' </summary>
    Public Function GetFullStyleSansSerifFont() As String
        Try
            Dim strFontName As String = String.Empty
            Dim curFontFamily As FontFamily
            strFontName = "Arial"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then Return strFontName
            End If
            strFontName = "Verdana"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then Return strFontName
            End If
            strFontName = "Tahoma"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then Return strFontName
            End If
            strFontName = "Lucida Sans"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then Return strFontName
            End If
            strFontName = "Futura"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then Return strFontName
            End If
            strFontName = "Trebuchet MS"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then Return strFontName
            End If
            strFontName = "Microsoft Sans Serif"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then Return strFontName
            End If

            ' The warning appears only after every listed name has failed, and just before the
            ' wider search.
            MessageBox.Show(My.Resources.stringNoCommonSansSerifFont, My.Forms.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, GetMessageBoxOptions())

            ' Falls back to the first installed family, in enumeration order, that offers all four
            ' styles. The result is Nothing if none does, or if an exception is passed to the
            ' handler.
            For Each curFontFamily In FontFamily.Families
                If IsFontFullStyle(curFontFamily.Name) Then
                    Return curFontFamily.Name
                End If
            Next
            Return Nothing
        Catch exc As Exception
            ExceptionHandler.HandleException(exc)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Checks only the first family whose name matches, because both branches of the bold-italic
    ''' test exit the loop.
    ''' </summary>
    Public Function IsFontFullStyle(ByVal strFontName As String) As Boolean
        Dim B_StylesFound As Boolean
        Dim I_StylesFound As Boolean
        Dim BI_StylesFound As Boolean
        Dim R_StylesFound As Boolean

        Dim curFontFamily As FontFamily
        For Each curFontFamily In FontFamily.Families
            If curFontFamily.Name = strFontName Then
                If curFontFamily.IsStyleAvailable(FontStyle.Regular) Then R_StylesFound = True
                If curFontFamily.IsStyleAvailable(FontStyle.Bold) Then B_StylesFound = True
                If curFontFamily.IsStyleAvailable(FontStyle.Italic) Then I_StylesFound = True
                If curFontFamily.IsStyleAvailable(FontStyle.Bold Or FontStyle.Italic) Then
                    BI_StylesFound = True
                    Exit For
                Else
                    Exit For
                End If
            End If
        Next

        ' Returns True only when all four styles are available. Otherwise it falls through to the
        ' default, False, which is also the result when no family has that name.
        If R_StylesFound And B_StylesFound And I_StylesFound And BI_StylesFound Then Return True
    End Function

    ''' <summary>
    ''' Builds a fixed subfolder path under the roaming application-data folder and creates it if it
    ''' is missing.
    ''' </summary>
    Public Function GetApplicationDataFolder() As String
        Dim strAppDataFolder As String = String.Empty
        Try
            Dim applicationDataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            strAppDataFolder = applicationDataFolder & "\Brightpath Software\WelreNia"
            If Not System.IO.Directory.Exists(strAppDataFolder) Then
                System.IO.Directory.CreateDirectory(strAppDataFolder)
            End If
            Return strAppDataFolder
        Catch exc As Exception
            ' On failure the method still returns the composed path, which may not exist. It
            ' returns an empty string if the failure happened before the path was built.
            Return strAppDataFolder
        End Try
    End Function

End Module
End Namespace
