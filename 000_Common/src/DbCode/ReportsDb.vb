Imports System.Data.Common

Namespace DbCode

    ''' <summary>
    ''' The printer each kind of report goes to.
    ''' </summary>
    Public Module ReportsDb
        Public path2db As String

        ''' <summary>
        ''' False, with printerName left as it was, when no printer is set for printerType.
        ''' </summary>
        Public Function Get_ReportPrinterName(ByVal printerType As String, ByRef printerName As String) As Boolean
            Dim dreader As DbDataReader = Nothing
            If Read(path2db, "Select [PrinterName] From ReportPrinters Where [PrinterType] = @PrinterType", dreader, "@PrinterType", printerType) Then
                If dreader.Read Then
                    printerName = CStr(CommonCode._Convert.Null2DefaultValue(dreader.Item(0), ""))
                    Get_ReportPrinterName = True
                End If
                dreader.Close()
            End If
        End Function
    End Module

End Namespace
