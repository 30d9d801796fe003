Option Explicit On 

Imports System
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Namespace WelreNia
''' <summary>
''' Helpers for timing, printers, fonts and the FPU. Most report failures through HandleException
''' and then return the type's default value.
''' </summary>
Module MUtilities

    Private m_strModuleName As String = "MUtilities"

    ' Delay timer control variables
    ' ------------------------------------------------------------------------------------------------------------
    Private objTimer As System.Timers.Timer
    ''' <summary>
    ''' Shared by Pause and PauseForEvents. Each call resets it and replaces objTimer, so when calls
    ''' overlap, for example a Pause started from an event handled during PauseForEvents, the first
    ''' timer to fire ends every wait in progress.
    ''' </summary>
    Private blnTimeElapsed As Boolean = False

    ' Fpu control word function
    ' ------------------------------------------------------------------------------------------------------------
    <System.Runtime.InteropServices.DllImport("msvcr71.dll", EntryPoint:="_controlfp", CallingConvention:=System.Runtime.InteropServices.CallingConvention.Cdecl)> _
    Private Function _controlfp(ByVal n As Integer, ByVal mask As Integer) As Integer
    End Function


    ' ------------------------------------------------------------------------------------------------------------
    ' Purposes:  Pause for approximately the passed delay
    '
    ' Inputs:    intInterval as Integer - number of milliseconds to pause
    '
    ' Returns:   Void
    ' ------------------------------------------------------------------------------------------------------------
    Friend Sub Pause(ByVal intInterval As Integer)

        Try
            blnTimeElapsed = False
            objTimer = New System.Timers.Timer
            ' Elapsed is raised once, not repeatedly.
            objTimer.AutoReset = False
            ' No SynchronizingObject is set, so OnTimedEvent runs on a thread-pool thread while
            ' the loop below polls the flag on the calling thread.
            AddHandler objTimer.Elapsed, AddressOf OnTimedEvent
            ' Interval must be greater than zero. Zero or a negative value throws
            ' ArgumentException here, which goes to HandleException without waiting.
            objTimer.Interval = intInterval
            objTimer.Enabled = True

            ' The calling thread spins here without processing window messages, so forms do not
            ' repaint or respond until the time has passed. PauseForEvents keeps messages flowing.
            While blnTimeElapsed <> True
                ' Do nothing until event termination; the barrier makes each pass re-read the flag.
                System.Threading.Thread.MemoryBarrier()
            End While

        Catch ex As Exception
            MExceptionHandler.HandleException(m_strModuleName, ex)
        End Try

    End Sub


    ' ------------------------------------------------------------------------------------------------------------
    ' Purposes:  Pause for approximately the passed delay, responding to messages from Windows
    '
    ' Inputs:    intInterval as Integer - number of milliseconds to pause
    '
    ' Returns:   Void
    ' ------------------------------------------------------------------------------------------------------------
    Friend Sub PauseForEvents(ByVal intInterval As Integer)

        Try
            blnTimeElapsed = False
            objTimer = New System.Timers.Timer
            objTimer.AutoReset = False
            AddHandler objTimer.Elapsed, AddressOf OnTimedEvent
            objTimer.Interval = intInterval
            objTimer.Enabled = True

            While blnTimeElapsed <> True
                ' Queued UI events, including clicks, run inside this loop, so their handlers can
                ' re-enter the code that called PauseForEvents.
                System.Windows.Forms.Application.DoEvents()
            End While

        Catch ex As Exception
            MExceptionHandler.HandleException(m_strModuleName, ex)
        End Try

    End Sub


    ' ------------------------------------------------------------------------------------------------------------
    ' Purpose:  Terminate timer upon expiration
    '
    ' Inputs:    none
    ' Returns:   none
    ' ------------------------------------------------------------------------------------------------------------
    Private Sub OnTimedEvent(ByVal source As Object, ByVal e As System.Timers.ElapsedEventArgs)

        ' Raised on a timer thread. It only sets the flag that the waiting loop polls.
        blnTimeElapsed = True

    End Sub


    ' ------------------------------------------------------------------------------------------------------------
    ' Purpose:     Identify whether the printer is installed
    '
    ' Inputs        none
    ' Returns       boolean
    ' ------------------------------------------------------------------------------------------------------------
    Public Function PrinterInstalled() As Boolean
        Try

            ' If no printer is found, throws exception
            Try
                ' Any exception from the printer query is treated as no printer, so the outer
                ' Catch is never reached from here.
                If PrinterSettings.InstalledPrinters.Count > 0 Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try

        Catch ex As Exception
            MExceptionHandler.HandleException(m_strModuleName, ex)
        End Try

    End Function


    ' ------------------------------------------------------------------------------------------------------------
    ' Purpose:     Indicates whether the passed font name is installed
    '
    ' Inputs:      string
    ' Returns:     boolean
    ' ------------------------------------------------------------------------------------------------------------
    Public Function FontNameExists(ByVal strFontName As String) As Boolean

        Try
            Dim objFontFamily As System.Drawing.FontFamily
            For Each objFontFamily In System.Drawing.FontFamily.Families
                ' An exact match against each installed family name. If no family matches, the
                ' function returns its default, False, as it also does after an exception.
                If objFontFamily.Name = strFontName Then
                    FontNameExists = True
                    Exit Function
                End If
            Next

        Catch ex As Exception
            MExceptionHandler.HandleException(m_strModuleName, ex)
        End Try

    End Function


    ' ------------------------------------------------------------------------------------------------------------
    ' Purpose:     Indicates whether a sans serif font is installed on this computer
    '
    ' Inputs       none
    ' Returns      string = name of sans serif font (in 'full style' - all bold, italic, etc.)
    ' ------------------------------------------------------------------------------------------------------------
    Public Function GetFullStyleSansSerifFont() As String

        Try
            Dim objFontFamily As System.Drawing.FontFamily
            Dim strFontName As String = String.Empty

            ' Check for full-style sans serif fonts in order of preference
            strFontName = "Arial"
            ' The first font in this list that is installed and has all four styles wins.
            ' Reordering these blocks changes which font callers get.
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then
                    Return strFontName
                End If
            End If

            strFontName = "Verdana"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then
                    Return strFontName
                End If
            End If

            strFontName = "Tahoma"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then
                    Return strFontName
                End If
            End If

            strFontName = "Lucida Sans"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then
                    Return strFontName
                End If
            End If

            strFontName = "Futura"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then
                    Return strFontName
                End If
            End If

            strFontName = "Trebuchet MS"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then
                    Return strFontName
                End If
            End If

            strFontName = "Microsoft Sans Serif"
            If FontNameExists(strFontName) Then
                If IsFontFullStyle(strFontName) Then
                    Return strFontName
                End If
            End If

            ' No known font has yet been found. Display message and return software default
            MessageBox.Show("No common sans serif font " & _
                                "(Verdana, Arial, Tahoma, Lucida Sans, Futura, Trebuchet MS, Micrsoft Sans Serif) " & _
                                "could be found on your system. The first available font in your font collection " & _
                                "will be used instead.", _
                                MStart.Workspace.ApplicationName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ' Try to find a full-style font as default ( many fonts do not support bold/italic which
            ' can create bad SQL strings and bad selects from tables )
            For Each objFontFamily In System.Drawing.FontFamily.Families
                ' Fallback scan: the first family, in FontFamily.Families order, that has regular,
                ' bold, italic and bold-italic.
                If IsFontFullStyle(objFontFamily.Name) Then
                    ' Return the first full-style font found
                    Return objFontFamily.Name
                End If
            Next

            ' No full-style font found, give up
            Return Nothing

        Catch ex As Exception
            MExceptionHandler.HandleException(m_strModuleName, ex)
            ' Nothing is returned both on failure and when no font qualifies, so callers must
            ' handle Nothing.
            Return Nothing
        End Try
    End Function


    ' ------------------------------------------------------------------------------------------------------------
    ' Purpose:     Indicates whether the passed font name has bold, italic, and bold-italic styles available
    '
    ' Inputs       string = font name
    ' Returns      boolean
    ' ------------------------------------------------------------------------------------------------------------
    Public Function IsFontFullStyle(ByVal strFontName As String) As Boolean

        Try
            Dim blnRegularFound As Boolean
            Dim blnBoldFound As Boolean
            Dim blnItalicFound As Boolean
            Dim blnBoldItalicFound As Boolean
            Dim objFontFamily As System.Drawing.FontFamily
            For Each objFontFamily In System.Drawing.FontFamily.Families
                If objFontFamily.Name = strFontName Then
                    ' Only the first family with this name is checked. A name that is not
                    ' installed leaves all four flags False.
                    If objFontFamily.IsStyleAvailable(System.Drawing.FontStyle.Regular) Then blnRegularFound = True
                    If objFontFamily.IsStyleAvailable(System.Drawing.FontStyle.Bold) Then blnBoldFound = True
                    If objFontFamily.IsStyleAvailable(System.Drawing.FontStyle.Italic) Then blnItalicFound = True
                    If objFontFamily.IsStyleAvailable(System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic) Then blnBoldItalicFound = True
                    Exit For
                End If
            Next

            ' A single missing style gives False, as does an exception, after it has been
            ' reported.
            If blnRegularFound And blnBoldFound And blnItalicFound And blnBoldItalicFound Then
                Return True
            End If

        Catch ex As Exception
            MExceptionHandler.HandleException(m_strModuleName, ex)
        End Try

    End Function


    ' ------------------------------------------------------------------------------------------------------------
    ' Purpose:     Force user control to call F03Fh instead of C28F. This appears to be a bug in the Windows or 
    '              .NET framework that is not resolved in .NET. It will generate an unhandled exception and cause
    '              an instantaneous application crash shortly after the form containing the user control is closed.
    '
    ' Discussion:  What is the F03FH Control Word?  
    '              The control word contains various information about the FPU. In particular, the bottom 6 bits enable 
    '              or disable the individual FPU exceptions. (An exception is an error condition typically caused by a
    '              floating-point instruction. For example, a division by zero would generate an exception.)
    '                  the IM bit is for INVALID OPERATION, 
    '                  the DM bit is for DENORMALIZED OPERAND, 
    '                  the ZM bit is for ZERO DIVIDE, 
    '                  the OM bit is for OVERFLOW, the UM bit is UNDERFLOW, and 
    '                  the PM bit is PRECISION.
    '              A 1 in a bit disables the exception, while a 0 enables it.
    '              The default value for the control word is 037F which sets all exceptions to disabled, and selects the
    '              rounding model (see below). There are several reasons to set the control word to a different value. 
    '              One is to enable a certain exception, perhaps if you are debugging your program. Another reason is for 
    '              special effects. Simply disabling the exceptions will cause your program to return actual infinities or 
    '              not-a-numbers (NaN) instead of zeros (or ones) in the event of a division by zero.
    ' 
    '              One possible cause of this exception is that the hardware exception mask is being cleared. Another
    '              source could be that a FPU (floating point unit) control word is being altered. This value (F03FH) 
    '              is usually enabled instead of the C28F w/in a value like FFC28F78A. Applications often alter the FPU
    '              control word to provide precision.
    '
    '              The solution is to enable the C28F value, or disable the custom precision in the application.
    ' Inputs       n-a
    ' Returns      n-a
    ' ------------------------------------------------------------------------------------------------------------
    Public Sub FixFPU()

        ' _controlfp changes only the control-word bits set in the mask to the matching bits of
        ' the first argument and returns the resulting word, which is discarded here. It affects
        ' only the calling thread. If msvcr71.dll cannot be loaded, this throws
        ' DllNotFoundException, which this Sub does not catch.
        _controlfp(-1, &H80001F)

    End Sub

End Module
End Namespace
