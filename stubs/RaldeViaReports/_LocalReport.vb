' STAND-IN for the report engine that runs the .rpt reports, which can't be had here. Instead of
' printing or previewing a report it writes what would be printed or previewed (the report, the
' printer, preview or print, each parameter and the selection formula) to reports.log in the
' working folder, for a person to read.
Imports System.IO

''' <summary>
''' One report to run: ReportParameters fill the report's parameters in order, and ReportFormula
''' picks its rows.
''' </summary>
Public Class _ReportObject
    Public PrinterName As String = String.Empty
    Public IsPreviewReport As Boolean
    Public ReportParameters As New Collection
    Public ReportFormula As String = String.Empty
    Public ReportName As String = String.Empty
End Class

Public Module _LocalReport

    Public Sub Execute_ODBC(ByVal r As _ReportObject)
        Using log As New StreamWriter("reports.log", True)
            log.WriteLine("{0:G}  {1} {2} on printer ""{3}""", Date.Now, If(r.IsPreviewReport, "PREVIEW", "PRINT"), r.ReportName, r.PrinterName)
            For i As Integer = 1 To r.ReportParameters.Count
                log.WriteLine("    parameter {0}: {1}", i, r.ReportParameters(i))
            Next
            log.WriteLine("    formula: {0}", r.ReportFormula)
        End Using
    End Sub

End Module
