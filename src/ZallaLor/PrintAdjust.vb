Imports System.Drawing.Printing

Namespace ZallaLor
''' <summary>
''' Corrects printer settings before the program reads them.
''' </summary>
Module PrintAdjust

    ''' <summary>
    ''' A printer name that no longer names an installed printer is set back to the default
    ''' printer, and a custom default paper size is replaced by the printer's first standard size,
    ''' since the page layout supports no custom paper.
    ''' </summary>
    Public Sub FixPrinterSettings(ByVal printerSettings As PrinterSettings)
        If Not printerSettings.IsValid Then printerSettings.PrinterName = New PrinterSettings().PrinterName
        If printerSettings.DefaultPageSettings.PaperSize.Kind <> PaperKind.Custom Then Exit Sub
        For Each objPaperSize As PaperSize In printerSettings.PaperSizes
            If objPaperSize.Kind <> PaperKind.Custom Then
                printerSettings.DefaultPageSettings.PaperSize = objPaperSize
                Exit Sub
            End If
        Next
    End Sub

End Module
End Namespace
