Imports CommonCode
Imports CommonMsgBox._MyMsgBox
Imports DbCode.RaldeVia_DropOffPackagesDb
Imports DbCode.ReportsDb
Imports RaldeViaReports._LocalReport

''' <summary>
''' Records the packages customers drop off and runs each carrier's manifest. A package is stored
''' under its option's text, except that FedEx Air and FedEx Ground are both stored as FedEx and
''' told apart by IsGround, as the reports read them.
''' </summary>
Public Class DropOffManager

    ''' <summary>
    ''' Set by SelectCarrier's Run; its Cancel leaves it empty.
    ''' </summary>
    Public ManifestSelectedCarrier As String = String.Empty

    Private Sub DropOffManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If "Canada" = StoreOwner.Country Then optUSPS.Text = "Canada Post"

            optOther.Text = My.Settings.CarrierOther

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load Drop Off Manager form...", "")
        End Try
    End Sub

    Private Sub cmdDropOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDropOff.Click
        Try
            Dim opt As RadioButton = grbCarrier.Controls.OfType(Of RadioButton).First(Function(x) x.Checked)
            Dim carrierName As String = If(optFedExAir.Checked Or optFedExGround.Checked, "FedEx", opt.Text)
            ' DHL takes air packages only (its ground compensation is always 0), FedEx has an
            ' option for each, UPS and Other go by air when chkAir is checked, USPS and Canada Post
            ' by ground.
            Dim isGround As Boolean = Not (optDHL.Checked Or optFedExAir.Checked Or (chkAir.Checked And (optUPS.Checked Or optOther.Checked)))
            ' A package left without a name is stored with a NULL CustomerName.
            Dim customerName As String = If(0 = txtCustomerName.Text.Trim.Length, Nothing, txtCustomerName.Text.Trim)
            Dim compensation As Double = 0

            ' The renamed Other carrier keeps its compensation row "Other".
            If Not Get_Compensation(If(optOther.Checked, "Other", carrierName), isGround, compensation) Then Exit Sub

            If Add_Package(customerName, carrierName, isGround, compensation, Date.Now) Then
                _MsgBox.AddedSuccessfully(String.Format("{0} package of {1} was dropped off, compensation {2:C}.", opt.Text, If(customerName, "no name"), compensation))
                txtCustomerName.Clear()
            End If

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to drop off the package...", "")
        End Try
    End Sub

    Private Sub cmdManifest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdManifest.Click
        Try
            ManifestSelectedCarrier = String.Empty
            Using frm As New SelectCarrier
                frm.ShowDialog(Me)
            End Using
            If String.Empty = ManifestSelectedCarrier Then Exit Sub

            Dim carrierName As String = ManifestSelectedCarrier
            Dim isGround As Boolean? = Nothing
            Select Case ManifestSelectedCarrier
                Case optFedExAir.Text : carrierName = "FedEx" : isGround = False
                Case optFedExGround.Text : carrierName = "FedEx" : isGround = True
            End Select

            ' Whole seconds, so that the report's formula names the stamp exactly.
            Dim n As Date = Date.Now
            Dim manifestDate As New Date(n.Year, n.Month, n.Day, n.Hour, n.Minute, n.Second)
            Dim count As Integer = 0

            If Not Set_ManifestDate(carrierName, isGround, manifestDate, count) Then Exit Sub

            If 0 = count Then
                Informational(String.Format("There are no {0} packages to manifest.", ManifestSelectedCarrier), "Manifest")
            Else
                Informational(String.Format("{0} {1} package(s) were manifested; the manifest goes to {2}.", count, ManifestSelectedCarrier, print_Manifest(manifestDate)), "Manifest")
            End If

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to run the manifest...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Prints the manifest of the packages stamped with manifestDate on the report printer, with the
    ''' parameters of DropOffReports' manifest report. Returns the printer's name.
    ''' </summary>
    Private Function print_Manifest(ByVal manifestDate As Date) As String
        Dim r As New RaldeViaReports._ReportObject

        Get_ReportPrinterName("ReportPrinter", r.PrinterName)
        r.IsPreviewReport = False

        r.ReportParameters.Add(StoreOwner.CompanyName)
        r.ReportParameters.Add(StoreOwner.Addr1)
        r.ReportParameters.Add(StoreOwner.CityStateZip)
        r.ReportParameters.Add(String.Format("on {0:G}", manifestDate))

        r.ReportFormula = String.Format("{{DropOff_Packages.ManifestDate}} = DateTime ({0}, {1}, {2}, {3}, {4}, {5})", _
                                        manifestDate.Year, manifestDate.Month, manifestDate.Day, _
                                        manifestDate.Hour, manifestDate.Minute, manifestDate.Second)
        r.ReportName = "DropOff_Manifest.rpt"
        Execute_ODBC(r)

        Return r.PrinterName
    End Function

    Private Sub cmdReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReports.Click
        Try
            Using frm As New DropOffReports
                frm.ShowDialog(Me)
            End Using
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to open Drop Off Reports...", "")
        End Try
    End Sub

    Private Sub cmdSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetup.Click
        Try
            Using frm As New DropOffCompensation_Setup
                frm.ShowDialog(Me)
            End Using
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to open Compensation Setup...", "")
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

End Class
