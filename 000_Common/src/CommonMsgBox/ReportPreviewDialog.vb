Namespace CommonMsgBox

    ''' <summary>
    ''' This is the form behind Open_ReportPreviewDialog. It reads its starting printer from the
    ''' module's PrinterName and hands the button pressed and the printer chosen back through the
    ''' module's DialogResult and PrinterName.
    ''' </summary>
    Public Class ReportPreviewDialog

        Private Sub ReportPreviewDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Try
                ' The report's own printer comes first, then the printers installed here.
                cmbPrinter.Items.Add(_ReportPreviewDialog.PrinterName)
                For Each printer As String In Drawing.Printing.PrinterSettings.InstalledPrinters
                    ' The report's own printer was added first, so it is skipped here to keep it
                    ' from being listed twice.
                    If printer <> _ReportPreviewDialog.PrinterName Then cmbPrinter.Items.Add(printer)
                Next
                cmbPrinter.Text = _ReportPreviewDialog.PrinterName

            Catch ex As Exception
                CommonCode._MsgBox.ErrorMessage(ex, "Failed to list the printers...", "")
            End Try
        End Sub

        Private Sub cmdPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPreview.Click
            choose(1)
        End Sub

        Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
            choose(2)
        End Sub

        Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
            choose(3)
        End Sub

        ''' <summary>
        ''' Results 1, 2 and 3 are Preview, Print and Cancel, as the module reads them. The printer
        ''' text is saved even on Cancel. Closing by the window's close box skips this method, so
        ''' DialogResult keeps the 3 the module set before showing the form.
        ''' </summary>
        Private Sub choose(ByVal result As Integer)
            _ReportPreviewDialog.DialogResult = result
            _ReportPreviewDialog.PrinterName = cmbPrinter.Text
            Me.Close()
        End Sub
    End Class

End Namespace
