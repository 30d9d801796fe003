Imports System.Drawing.Printing

Namespace ZallaLor
''' <summary>
''' Corrects printer settings before the program reads them.
''' </summary>
Module PrintAdjust

    ''' <summary>
    ''' Some printer drivers report standard papers such as A4 as custom sizes, which the page
    ''' layout refuses. Each paper whose name is that of a standard paper kind gets that kind.
    ''' </summary>
    Public Sub FixPrinterSettings(ByVal printerSettings As PrinterSettings)
        For Each objPaperSize As PaperSize In printerSettings.PaperSizes
            Dim strKind As String = objPaperSize.PaperName.Replace(" ", "")
            If objPaperSize.Kind = PaperKind.Custom AndAlso [Enum].IsDefined(GetType(PaperKind), strKind) Then
                objPaperSize.RawKind = CInt([Enum].Parse(GetType(PaperKind), strKind))
            End If
        Next
    End Sub

End Module
End Namespace
