' Collects a date range plus a customer or carrier choice and turns them into report parameters
' and record selection formulas for four drop-off package reports. On load, the picker check
' states and any remembered dates are restored from My.Settings, and the carrier and customer
' combo boxes are filled. On closing, those settings are written back. Each report link follows
' the same path: get the report printer name, show the preview dialog and stop on cancel, then
' build the header parameters and date formula through set_ReportHeader or set_ReportManifestDate.
' It may then add a customer or carrier condition before handing the report object to
' Execute_ODBC.
Imports CommonMsgBox._ReportPreviewDialog
Imports CommonCode._Controls
Imports DbCode.RaldeVia_DropOffPackagesDb
Imports DbCode.ReportsDb
Imports RaldeViaReports._LocalReport

Imports System.Data.Common

''' <summary>
''' Every link handler uses the same dialog contract. A DialogResult of 3 means cancel and exits
''' before any report work, 1 means preview, and any other value prints. The printer picked in the
''' dialog replaces the stored report printer name, and the Finally block restores the cursor even
''' after the early Exit Sub.
''' </summary>
Public Class DropOffReports

#Region "Form Event(s)..."

    '
    '---------------------------------------------------------------------------------------------------
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        '
        Me.Close()
        '
    End Sub
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub DropOffReports_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '
        My.Settings.PackageReportFromDate_Checked = dtpFrom.Checked
        ' The check states are saved every time, even when remembering dates is off, so the
        ' pickers reopen with the same enabled or disabled ranges.
        My.Settings.PackageReportToDate_Checked = dtpTo.Checked
        My.Settings.PackageReport_RemeberDates = chkRemeberDates.Checked
        '
        If chkRemeberDates.Checked Then
            ' Dates are stored only when the remember box is ticked. Otherwise the previously
            ' saved dates stay in settings untouched, and Load ignores them because it also tests
            ' the remember flag.
            My.Settings.PackageReportFromDate = dtpFrom.Value
            My.Settings.PackageReportToDate = dtpTo.Value
        End If
        '
        My.Settings.Save()
        '
    End Sub
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub DropOffReports_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        Try
            '
            dtpFrom.Checked = My.Settings.PackageReportFromDate_Checked
            ' Check states are restored before the values so that the two tests below see the
            ' restored flags.
            dtpTo.Checked = My.Settings.PackageReportToDate_Checked
            chkRemeberDates.Checked = My.Settings.PackageReport_RemeberDates
            '
            If chkRemeberDates.Checked And dtpFrom.Checked Then
                ' A saved date is applied only when remembering is on and that picker is enabled;
                ' otherwise the picker keeps the value it had when the form loaded.
                dtpFrom.Value = My.Settings.PackageReportFromDate
            End If
            '
            If chkRemeberDates.Checked And dtpTo.Checked Then
                dtpTo.Value = My.Settings.PackageReportToDate
            End If
            '
            add_Carriers()
            ' Both combo fills run inside the Try, so a failure while reading customer names goes
            ' to the error message box, while the carrier list already filled stays in place.
            add_CustomerNames()
            '
        Catch ex As Exception
            '
            CommonCode._MsgBox.ErrorMessage(ex, String.Concat("Failed to load ", Me.Name, " form..."), "")
            '
        End Try
        '
    End Sub
#End Region

#Region "Procedure(s)..."
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub add_Carriers()
        '
        cmbCarrier.Items.Clear()
        '
        cmbCarrier.Items.Add("FedEx Air")
        cmbCarrier.Items.Add("FedEx Ground")
        cmbCarrier.Items.Add("UPS")
        '
        If "Canada" = StoreOwner.Country Then
            ' The fourth carrier depends on the store owner's country. With the fixed entries and
            ' the settings-driven CarrierOther entry added last, the list holds six items.
            cmbCarrier.Items.Add("Canada Post")
        Else
            cmbCarrier.Items.Add("USPS")
        End If
        '
        cmbCarrier.Items.Add("DHL")
        '
        cmbCarrier.Items.Add(My.Settings.CarrierOther)
        '
    End Sub
    '
    '---------------------------------------------------------------------------------------------------
    Private Function set_ReportHeader(ByRef params As Collection, ByRef formula As String) As Boolean
        '
        params.Add(StoreOwner.CompanyName)
        ' The collection receives the company name, the address line, city-state-zip and then the
        ' date description, in that order. Collection keeps insertion order, so anything reading
        ' these values by position depends on this sequence.
        params.Add(StoreOwner.Addr1)
        params.Add(StoreOwner.CityStateZip)
        '
        Dim dates As String = String.Empty
        '
        If dtpFrom.Checked And dtpTo.Checked Then
            ' Each date branch writes a formula spanning from midnight of the start day to
            ' 23:59:59 of the end day, so records from the whole last day are included. The
            ' doubled braces make String.Format emit literal braces around the field name.
            dates = String.Format("from {0} to {1}", dtpFrom.Value.Date.ToString("d"), dtpTo.Value.Date.ToString("d"))
            '
            formula = String.Format("{{DropOff_Packages.DropOffDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)", _
                                    dtpFrom.Value.Year, _
                                    dtpFrom.Value.Month, _
                                    dtpFrom.Value.Day, _
                                    dtpTo.Value.Year, _
                                    dtpTo.Value.Month, _
                                    dtpTo.Value.Day)
            '
        ElseIf dtpFrom.Checked Then
            ' With only the start date enabled, today closes the range, both in the printed
            ' description and in the formula.
            dates = String.Format("from {0} to {1}", dtpFrom.Value.Date.ToString("d"), Date.Today.Date.ToString("d"))
            '
            formula = String.Format("{{DropOff_Packages.DropOffDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)", _
                                    dtpFrom.Value.Year, _
                                    dtpFrom.Value.Month, _
                                    dtpFrom.Value.Day, _
                                    Date.Today.Year, _
                                    Date.Today.Month, _
                                    Date.Today.Day)
            '
        ElseIf dtpTo.Checked Then
            ' With only the end date enabled, the lower bound is the fixed constant written into
            ' the formula rather than any value the user picked.
            dates = String.Format("from the beginning to {0}", dtpTo.Value.Date.ToString("d"))
            '
            formula = String.Format("{{DropOff_Packages.DropOffDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)", _
                        dtpTo.Value.Year, _
                        dtpTo.Value.Month, _
                        dtpTo.Value.Day)
            '
        Else
            ' With neither picker enabled the formula is empty, and the customer report tests for
            ' that when deciding whether to join its customer condition with 'and'. The function
            ' returns True on every path, so callers always go on to run the report.
            dates = "with no date restrictions"
            '
            formula = String.Empty
            '
        End If
        '
        params.Add(dates)
        '
        Return True
        '
    End Function
    '
    '---------------------------------------------------------------------------------------------------
    Private Function set_ReportManifestDate(ByRef params As Collection, ByRef formula As String) As Boolean
        '
        params.Add(StoreOwner.CompanyName)
        ' Same header parameters and branching as set_ReportHeader, but the ranges test
        ' ManifestDate instead of DropOffDate.
        params.Add(StoreOwner.Addr1)
        params.Add(StoreOwner.CityStateZip)
        '
        Dim dates As String = String.Empty
        '
        If dtpFrom.Checked And dtpTo.Checked Then
            dates = String.Format("from {0} to {1}", dtpFrom.Value.Date.ToString("d"), dtpTo.Value.Date.ToString("d"))
            '
            formula = String.Format("{{DropOff_Packages.ManifestDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)", _
                                    dtpFrom.Value.Year, _
                                    dtpFrom.Value.Month, _
                                    dtpFrom.Value.Day, _
                                    dtpTo.Value.Year, _
                                    dtpTo.Value.Month, _
                                    dtpTo.Value.Day)
            '
        ElseIf dtpFrom.Checked Then
            dates = String.Format("from {0} to {1}", dtpFrom.Value.Date.ToString("d"), Date.Today.Date.ToString("d"))
            '
            formula = String.Format("{{DropOff_Packages.ManifestDate}} in DateTime ({0}, {1}, {2}, 0, 0, 0) to DateTime ({3}, {4}, {5}, 23, 59, 59)", _
                                    dtpFrom.Value.Year, _
                                    dtpFrom.Value.Month, _
                                    dtpFrom.Value.Day, _
                                    Date.Today.Year, _
                                    Date.Today.Month, _
                                    Date.Today.Day)
            '
        ElseIf dtpTo.Checked Then
            ' As in the header version, the end-date-only case uses the fixed lower bound.
            dates = String.Format("from the beginning to {0}", dtpTo.Value.Date.ToString("d"))
            '
            formula = String.Format("{{DropOff_Packages.ManifestDate}} in DateTime (2014, 11, 01, 0, 0, 0) to DateTime ({0}, {1}, {2}, 23, 59, 59)", _
                        dtpTo.Value.Year, _
                        dtpTo.Value.Month, _
                        dtpTo.Value.Day)
            '
        Else
            ' Unlike set_ReportHeader, the no-date case still restricts records to those that have
            ' a manifest date, so the formula returned here is never empty.
            dates = "with no date restrictions"
            '
            formula = "not isnull({DropOff_Packages.ManifestDate})"
            '
        End If
        '
        params.Add(dates)
        '
        Return True
        '
    End Function
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub add_CustomerNames()
        '
        Dim dr_addCustomer As DbDataReader = Nothing
        '
        cmbCustomerName.Items.Clear()
        '
        If Read_CustomerNames(dr_addCustomer) Then
            ' Read_CustomerNames fills the reader through its ByRef argument, and the reader is
            ' read and closed only when that call returns True. Each row's name is added as-is, so
            ' the combo shows names in the order the reader yields them, including any repeats.
            While dr_addCustomer.Read
                ' Database nulls become an empty string, so a null name shows as a blank entry.
                cmbCustomerName.Items.Add(CommonCode._Convert.Null2DefaultValue(dr_addCustomer("CustomerName"), ""))
            End While
            dr_addCustomer.Close()
            '
        End If

    End Sub
#End Region

#Region "Link(s)..."
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub lklDropOff_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklDropOff.LinkClicked
        '
        Try
            '
            Me.Cursor = Cursors.WaitCursor
            '
            'instantiate report object
            Dim r As New RaldeViaReports._ReportObject
            'get report printer name, assign for possible change
            Get_ReportPrinterName("ReportPrinter", r.PrinterName)
            'open report preview dialog so user can change report printer
            '  and print or preview report.  will return 1 for 'Preview' and
            '  2 for 'Print' and 3 for 'Cancel'
            Open_ReportPreviewDialog(r.PrinterName)
            '
            If 3 = CommonMsgBox._ReportPreviewDialog.DialogResult Then Exit Sub
            'assign _preview.printername to r.printername
            r.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            'assignr r.ispreviewreport as True for 'Preview' and False for 'Print'
            r.IsPreviewReport = (1 = CommonMsgBox._ReportPreviewDialog.DialogResult)
            '
            If set_ReportHeader(r.ReportParameters, r.ReportFormula) Then
                'assign report name
                r.ReportName = "DropOff.rpt"
                'execute report
                Execute_ODBC(r)
            End If
            '
            r = Nothing
            '
        Catch ex As Exception
            '
            CommonCode._MsgBox.ErrorMessage(ex, String.Concat("Failed to report [", lklDropOff.Text, "]..."), "")
            '
        Finally
            '
            Me.Cursor = Cursors.Default
            '
        End Try
        '
    End Sub
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub lklCustomerProdReport_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklCustomerProdReport.LinkClicked
        '
        Try
            '
            Me.Cursor = Cursors.WaitCursor
            '
            'instantiate report object
            Dim r As New RaldeViaReports._ReportObject
            'get report printer name, assign for possible change
            Get_ReportPrinterName("ReportPrinter", r.PrinterName)
            'open report preview dialog so user can change report printer
            '  and print or preview report.  will return 1 for 'Preview' and
            '  2 for 'Print' and 3 for 'Cancel'
            Open_ReportPreviewDialog(r.PrinterName)
            '
            If 3 = CommonMsgBox._ReportPreviewDialog.DialogResult Then Exit Sub
            'assign _preview.printername to r.printername
            r.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            'assignr r.ispreviewreport as True for 'Preview' and False for 'Print'
            r.IsPreviewReport = (1 = CommonMsgBox._ReportPreviewDialog.DialogResult)
            '
            If set_ReportHeader(r.ReportParameters, r.ReportFormula) Then
                'assign report name
                r.ReportName = "DropOff_byCustomer.rpt"
                '
                If 0 = r.ReportFormula.Length Then
                    ' The customer combo has three cases. A real name adds an equality test, and
                    ' an empty box selects packages whose customer name is null. The prompt text
                    ' 'Select Customer Name' adds nothing. Here the date formula is empty, so the
                    ' customer test becomes the whole formula.
                    If (0 <> cmbCustomerName.Text.Length) And ("Select Customer Name" <> cmbCustomerName.Text) Then
                        ' Apostrophes are doubled, so a name such as Corner's Cafe becomes
                        ' 'Corner''s Cafe' and does not end the quoted literal early.
                        r.ReportFormula = String.Concat("{DropOff_Packages.CustomerName} = '", cmbCustomerName.Text.Replace("'", "''"), "'")
                    ElseIf 0 = cmbCustomerName.Text.Length Then
                        r.ReportFormula = "isnull({DropOff_Packages.CustomerName})"
                    End If
                Else
                    If (0 <> cmbCustomerName.Text.Length) And ("Select Customer Name" <> cmbCustomerName.Text) Then
                        ' When a date formula exists, the customer test is placed in front and
                        ' joined with 'and'. For example, Corner Cafe gives
                        ' {DropOff_Packages.CustomerName} = 'Corner Cafe' and
                        ' {DropOff_Packages.DropOffDate} in DateTime (...) to DateTime (...).
                        r.ReportFormula = String.Format("{{DropOff_Packages.CustomerName}} = '{0}' and {1}", cmbCustomerName.Text.Replace("'", "''"), r.ReportFormula)
                    ElseIf 0 = cmbCustomerName.Text.Length Then
                        ' An empty combo in the dated case keeps only the null-customer packages
                        ' inside the date range.
                        r.ReportFormula = String.Format("isnull({{DropOff_Packages.CustomerName}}) and {0}", r.ReportFormula)
                    End If
                End If
                'execute report
                Execute_ODBC(r)
            End If
            '
            r = Nothing
            '
        Catch ex As Exception
            '
            CommonCode._MsgBox.ErrorMessage(ex, String.Concat("Failed to report [", lklCustomerProdReport.Text, "]..."), "")
            '
        Finally
            '
            Me.Cursor = Cursors.Default
            '
        End Try
        '
    End Sub
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub lklManifest_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklManifest.LinkClicked
        '
        Try
            '
            Me.Cursor = Cursors.WaitCursor
            '
            'instantiate report object
            Dim r As New RaldeViaReports._ReportObject
            'get report printer name, assign for possible change
            Get_ReportPrinterName("ReportPrinter", r.PrinterName)
            'open report preview dialog so user can change report printer
            '  and print or preview report.  will return 1 for 'Preview' and
            '  2 for 'Print' and 3 for 'Cancel'
            Open_ReportPreviewDialog(r.PrinterName)
            '
            If 3 = CommonMsgBox._ReportPreviewDialog.DialogResult Then Exit Sub
            'assign _preview.printername to r.printername
            r.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            'assignr r.ispreviewreport as True for 'Preview' and False for 'Print'
            r.IsPreviewReport = (1 = CommonMsgBox._ReportPreviewDialog.DialogResult)
            '
            If set_ReportManifestDate(r.ReportParameters, r.ReportFormula) Then
                'assign report name
                r.ReportName = "DropOff_Manifest.rpt"
                '
                If r.ReportFormula.Length = 0 Then
                    ' The carrier combo differs from the customer combo: both the prompt text
                    ' 'Select Carrier' and an empty box add no carrier condition at all, instead
                    ' of a null test.
                    If (cmbCarrier.Text.Length <> 0) And ("Select Carrier" <> cmbCarrier.Text) Then
                        ' Entries are tested for 'Ground' before 'Air', and either one splits into
                        ' a carrier name plus the IsGround flag. For 'FedEx Ground' the suffix '
                        ' Ground' is handed to Replace with an empty replacement and IsGround must
                        ' be true. For 'FedEx Air' the suffix ' Air' is handled the same way and
                        ' IsGround must be false. Any other entry, such as 'UPS', must match
                        ' CarrierName exactly.
                        If CommonCode._Controls.Contains(cmbCarrier.Text, "Ground", False) Then
                            r.ReportFormula = String.Concat("{DropOff_Packages.CarrierName} = '", CommonCode._Controls.Replace(cmbCarrier.Text, " Ground", "").Replace("'", "''"), "' And {DropOff_Packages.IsGround}")
                        ElseIf CommonCode._Controls.Contains(cmbCarrier.Text, "Air", False) Then
                            r.ReportFormula = String.Concat("{DropOff_Packages.CarrierName} = '", CommonCode._Controls.Replace(cmbCarrier.Text, " Air", "").Replace("'", "''"), "' And Not {DropOff_Packages.IsGround}")
                        Else
                            r.ReportFormula = String.Concat("{DropOff_Packages.CarrierName} = '", cmbCarrier.Text.Replace("'", "''"), "'")
                        End If
                    End If
                Else
                    If (cmbCarrier.Text.Length <> 0) And ("Select Carrier" <> cmbCarrier.Text) Then
                        If CommonCode._Controls.Contains(cmbCarrier.Text, "Ground", False) Then
                            ' With the manifest date formula present, the carrier test and any
                            ' IsGround test come first, and the date or not-null condition is
                            ' appended after a final 'and'.
                            r.ReportFormula = String.Format("{{DropOff_Packages.CarrierName}} = '{0}' and {{DropOff_Packages.IsGround}} and {1}", CommonCode._Controls.Replace(cmbCarrier.Text, " Ground", "").Replace("'", "''"), r.ReportFormula)
                        ElseIf CommonCode._Controls.Contains(cmbCarrier.Text, "Air", False) Then
                            r.ReportFormula = String.Format("{{DropOff_Packages.CarrierName}} = '{0}' and Not {{DropOff_Packages.IsGround}} and {1}", CommonCode._Controls.Replace(cmbCarrier.Text, " Air", "").Replace("'", "''"), r.ReportFormula)
                        Else
                            ' Entries such as 'DHL' or the settings-driven other carrier compare
                            ' CarrierName alone, with apostrophes doubled as for customer names.
                            r.ReportFormula = String.Format("{{DropOff_Packages.CarrierName}} = '{0}' and {1}", cmbCarrier.Text.Replace("'", "''"), r.ReportFormula)
                        End If
                    End If
                End If
                'execute report
                Execute_ODBC(r)
            End If
            '
            r = Nothing
            '
        Catch ex As Exception
            '
            CommonCode._MsgBox.ErrorMessage(ex, String.Concat("Failed to report [", lklManifest.Text, "]..."), "")
            '
        Finally
            '
            Me.Cursor = Cursors.Default
            '
        End Try
        '
    End Sub
    '
    '---------------------------------------------------------------------------------------------------
    Private Sub lklDropOffCompensations_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lklDropOffCompensations.LinkClicked
        '
        Try
            '
            Me.Cursor = Cursors.WaitCursor
            '
            'instantiate report object
            Dim r As New RaldeViaReports._ReportObject
            'get report printer name, assign for possible change
            Get_ReportPrinterName("ReportPrinter", r.PrinterName)
            'open report preview dialog so user can change report printer
            '  and print or preview report.  will return 1 for 'Preview' and
            '  2 for 'Print' and 3 for 'Cancel'
            Open_ReportPreviewDialog(r.PrinterName)
            '
            If 3 = CommonMsgBox._ReportPreviewDialog.DialogResult Then Exit Sub
            'assign _preview.printername to r.printername
            r.PrinterName = CommonMsgBox._ReportPreviewDialog.PrinterName
            'assignr r.ispreviewreport as True for 'Preview' and False for 'Print'
            r.IsPreviewReport = (1 = CommonMsgBox._ReportPreviewDialog.DialogResult)
            '
            If set_ReportHeader(r.ReportParameters, r.ReportFormula) Then
                'assign report name
                r.ReportName = "DropOff_Compensation.rpt"
                'execute report
                Execute_ODBC(r)
            End If
            '
            r = Nothing
            '
        Catch ex As Exception
            '
            CommonCode._MsgBox.ErrorMessage(ex, String.Concat("Failed to report [", lklDropOffCompensations.Text, "]..."), "")
            '
        Finally
            '
            Me.Cursor = Cursors.Default
            '
        End Try
        '
    End Sub
#End Region

End Class
