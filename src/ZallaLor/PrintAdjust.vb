Imports System.Drawing.Printing

Namespace ZallaLor
''' <summary>
''' Corrects printer settings before the program reads them.
''' </summary>
Module PrintAdjust

    ''' <summary>
    ''' Some printer drivers report standard papers such as A4 as custom sizes, which the page
    ''' layout refuses. Each paper whose name is that of a standard paper kind gets that kind, and
    ''' so does the paper of the page settings given, which may be a copy outside the list.
    ''' </summary>
    Public Sub FixPrinterSettings(ByVal printerSettings As PrinterSettings, Optional ByVal pageSettings As PageSettings = Nothing)
        Dim papers As New ArrayList(printerSettings.PaperSizes)
        If pageSettings IsNot Nothing Then papers.Add(pageSettings.PaperSize)
        For Each objPaperSize As PaperSize In papers
            Dim strKind As String = objPaperSize.PaperName.Replace(" ", "")
            If objPaperSize.Kind = PaperKind.Custom AndAlso [Enum].IsDefined(GetType(PaperKind), strKind) Then
                objPaperSize.RawKind = CInt([Enum].Parse(GetType(PaperKind), strKind))
            End If
        Next
    End Sub

End Module
End Namespace
