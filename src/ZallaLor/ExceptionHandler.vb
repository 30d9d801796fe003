Imports System.Globalization
Imports System.Text

Namespace ZallaLor
''' <summary>
''' Shows unexpected errors in the Exceptions dialog together with version, culture and system
''' details.
''' </summary>
Module ExceptionHandler

    '===================================================================================
    '   Purpose:  Displays Exception Dialog to user.
    '   Parameters:  ex As Exception
    '   Returns:  Nothing
    '===================================================================================
    Public Sub HandleException(ByVal ex As Exception)
        Dim intIndex As Integer
        Dim intIndexColon, intIndexBackSlash As Integer
        Dim dlg As Exceptions
        Dim strProductName, strRegion, strTodaysDate, strDecimalSeparator, strException, strOpSys As String
        Dim builder As StringBuilder
        Dim strStackTrace As String

        Dim versionString As String = String.Format( _
            CultureInfo.CurrentCulture, _
            "Version {0}.{1}.{2}.{3}", _
            My.Application.Info.Version.Major, _
            My.Application.Info.Version.Minor, _
            My.Application.Info.Version.Build, _
            My.Application.Info.Version.Revision)

        'Get formatting information
        strProductName = My.Application.Info.ProductName
        ' The date, OS name, region and decimal separator go into the report so the user's locale
        ' and system can be seen alongside the error.
        strTodaysDate = Date.Today.ToLongDateString()
        strOpSys = My.Computer.Info.OSFullName()
        strRegion = CultureInfo.CurrentCulture.EnglishName
        strDecimalSeparator = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        builder = New StringBuilder()

        'Gives the nested exceptions
        strStackTrace = ex.StackTrace
        ' Builds the stack text with file paths removed but line numbers kept. If any step throws,
        ' for example when StackTrace is Nothing or a backslash sits before index 2, the Catch
        ' below shows the raw trace instead.
        Try
            Do
                intIndexBackSlash = strStackTrace.IndexOf("\")
                If Not intIndexBackSlash = -1 Then
                    builder.Append(strStackTrace.Substring(0, intIndexBackSlash - 2))
                    strStackTrace = strStackTrace.Substring(intIndexBackSlash, strStackTrace.Length - intIndexBackSlash)
                End If

                intIndexColon = strStackTrace.IndexOf(":")
                If Not intIndexColon = -1 Then
                    strStackTrace = strStackTrace.Substring(intIndexColon, strStackTrace.Length - intIndexColon)
                End If

                If strStackTrace.IndexOfAny("\") = -1 Then
                    builder.Append(strStackTrace)
                End If

                intIndex += 1
                ' Caps the work at 100 passes. Any text not yet appended is left out.
                If intIndex = 100 Then Exit Do
            Loop Until strStackTrace.IndexOfAny("\") <= 0
        Catch exc As Exception
            ' Throws away any partly trimmed text so the raw trace is not mixed with it.
            builder = New StringBuilder()
            builder.Append(ex.StackTrace)
        End Try

        ' Puts one labelled line per item in the report, with the stack text last.
        strException = _
                  "EXCEPTION: " & ex.GetType.ToString() & ": " & _
                  ControlChars.NewLine & _
                  "DESCRIPTION: " & ex.Message & _
                  ControlChars.NewLine & _
                  "APPLICATION:  " & strProductName & " " & versionString & _
                  ControlChars.NewLine & _
                  "DATE:  " & strTodaysDate & _
                  ControlChars.NewLine & _
                  "OPERATING SYSTEM:  " & strOpSys & _
                  ControlChars.NewLine & _
                  "REGION:  " & strRegion & _
                  ControlChars.NewLine & _
                  "DECIMAL SEPARATOR:  " & strDecimalSeparator & _
                  ControlChars.NewLine & _
                  "SOURCE:  " & ex.Source & _
                  ControlChars.NewLine & _
                  "STACK: " & builder.ToString()

        ' The report is added after any text already in the box rather than replacing it.
        dlg = New Exceptions()
        ' just in case I ever decide to get localisation into Exceptions
        dlg.txtException.Text = dlg.txtException.Text + strException
        ' Modal, so it returns only after the user closes the dialog.
        dlg.ShowDialog()
        ' Runs after ShowDialog returns, releasing the form's resources.
        dlg.Dispose()
    End Sub 'HandleException

End Module
End Namespace
