Namespace CommonMsgBox

    ''' <summary>
    ''' Asks whether a report is previewed or printed, and on which printer. After
    ''' Open_ReportPreviewDialog, DialogResult is 1 for Preview, 2 for Print and 3 for Cancel (so is
    ''' closing the dialog), and PrinterName holds the printer chosen.
    ''' </summary>
    Public Module _ReportPreviewDialog
        Public DialogResult As Integer = 3
        Public PrinterName As String = String.Empty

        Public Function Open_ReportPreviewDialog(ByVal printerName As String) As Boolean
            _ReportPreviewDialog.DialogResult = 3
            _ReportPreviewDialog.PrinterName = printerName

            Using frm As New ReportPreviewDialog
                frm.ShowDialog()
            End Using

            Return 3 <> _ReportPreviewDialog.DialogResult
        End Function
    End Module

End Namespace
