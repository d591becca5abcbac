Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports CommonCode
Imports Xunit

''' <summary>
''' The Drop Off Manager and the forms it opens, on fresh databases in a folder that is also the
''' working folder, where the report stand-in writes reports.log.
''' </summary>
Public Class DropOffTests
    Implements IDisposable

    ''' <summary>
    ''' The temporary folder from Make_Databases that Open_Manager sets; Rows and Reports_Log both
    ''' read their files from it, so neither works before Open_Manager has run.
    ''' </summary>
    Private folder As String

    ''' <summary>
    ''' xUnit creates a new instance for each test, so the culture and settings below are set again
    ''' before every test.
    ''' </summary>
    Public Sub New()
        ' The forms show amounts as dollars, as on the store's machine.
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("en-US")
        ' DefaultThreadCurrentCulture only affects threads started later, so the test thread,
        ' which already exists, is given the same culture here; without it "$1.50" and the other
        ' currency strings could show in another format.
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.DefaultThreadCurrentCulture
        ' Settings such as CarrierOther are shared by every test; resetting them here and again in
        ' Dispose keeps a carrier rename in one test from changing the labels another test
        ' expects.
        Global.DropOff.My.MySettings.Default.Reset()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a copy first, because closing a form removes it from Application.OpenForms
        ' while the loop is still running; closing the managers lets the next test's Open_Manager
        ' find exactly one.
        For Each f As Form In Application.OpenForms.OfType(Of DropOffManager).ToList()
            f.Close()
        Next
        Global.DropOff.My.MySettings.Default.Reset()
    End Sub

    ''' <summary>
    ''' The country is written into StoreOwner before the manager opens, so the manager reads it
    ''' while starting up; "Canada" makes the USPS option show as Canada Post.
    ''' </summary>
    Private Function Open_Manager(Optional ByVal country As String = "United States") As DropOffManager
        folder = Make_Databases()
        ' The report engine writes reports.log relative to the working folder, so pointing the
        ' working folder here puts each test's log beside its own databases.
        Environment.CurrentDirectory = folder
        DbCode._SQLite.Execute(Path.Combine(folder, "RaldeVia.mdb"), "Update StoreOwner Set [Country] = @Country", "@Country", country)
        Assert.True(Open_DropOffManager(Path.Combine(folder, "RaldeVia.mdb"), Path.Combine(folder, "RaldeVia_DropOffPackages.mdb"), Path.Combine(folder, "Reports.mdb"), "TestUser", Nothing))
        ' Single fails if any earlier manager is still open, which is why Dispose closes them.
        Return Application.OpenForms.OfType(Of DropOffManager).Single()
    End Function

    ''' <summary>
    ''' The Air box is not touched here, so a package's type depends on what earlier steps left
    ''' checked.
    ''' </summary>
    Private Sub Drop_Off(ByVal manager As DropOffManager, ByVal customerName As String, ByVal opt As RadioButton)
        manager.txtCustomerName.Text = customerName
        opt.Checked = True
        ' The one step answers the "Added Successfully !" box with OK; any further dialog would be
        ' closed with Cancel.
        Run_Modal(Sub() manager.cmdDropOff.PerformClick(), Answer(DialogResult.OK))
    End Sub

    ''' <summary>
    ''' Each row as its values joined with "|", dates as yyyy-MM-dd and NULL as nothing.
    ''' </summary>
    Private Function Rows(ByVal db As String, ByVal sql As String) As String()
        Dim dr As DbDataReader = Nothing
        Dim list As New List(Of String)
        ' Read hands back the open reader through its last argument; the assert stops the test
        ' before a Nothing reader is used.
        Assert.True(DbCode._SQLite.Read(Path.Combine(folder, db), sql, dr))
        While dr.Read
            ' Dates use a fixed pattern and other values use the invariant culture, so decimals
            ' read "1.25" under any culture; Convert.ToString turns a DBNull into "", which leaves
            ' an empty slot after the last "|" for an unset ManifestDate.
            list.Add(String.Join("|", Enumerable.Range(0, dr.FieldCount).Select(Function(i) If(TypeOf dr.Item(i) Is Date, CDate(dr.Item(i)).ToString("yyyy-MM-dd"), Convert.ToString(dr.Item(i), CultureInfo.InvariantCulture)))))
        End While
        dr.Close()
        Return list.ToArray
    End Function

    Private Function Packages() As String()
        ' Ordering by ID keeps the rows in drop-off order, so tests can compare them to a fixed
        ' array or Skip the earlier ones.
        Return Rows("RaldeVia_DropOffPackages.mdb", "Select [CustomerName], [CarrierName], [IsGround], [Compensation], [DropOffDate], [ManifestDate] From DropOff_Packages Order by [ID]")
    End Function

    Private Function Reports_Log() As String
        Dim log As String = Path.Combine(folder, "reports.log")
        ' An empty string means no report was run, because only running a report creates the file.
        Return If(File.Exists(log), File.ReadAllText(log), String.Empty)
    End Function

    Private Function Today() As String
        ' This matches the yyyy-MM-dd format Rows gives dates, so the expected rows can include
        ' the drop-off date.
        Return Date.Today.ToString("yyyy-MM-dd")
    End Function

    <Fact>
    Public Sub DropOff_RecordsThePackage_WithTheCompensationForItsCarrierAndType()
        Dim manager = Open_Manager()
        manager.txtCustomerName.Text = "Joe's Shop"
        manager.optFedExGround.Checked = True

        Dim seen = Run_Modal(Sub() manager.cmdDropOff.PerformClick(), Answer(DialogResult.OK))

        ' The first dialog box reports the FedEx Ground compensation as $1.00, and the package row
        ' stores 1 with IsGround True.
        Assert.Equal({"Added Successfully !: FedEx Ground package of Joe's Shop was dropped off, compensation $1.00."}, seen.ToArray)
        Assert.Equal({"Joe's Shop|FedEx|True|1|" & Today() & "|"}, Packages())
        ' After a successful drop-off the customer box is emptied, ready for the next package.
        Assert.Equal("", manager.txtCustomerName.Text)

        manager.chkAir.Checked = True
        Drop_Off(manager, "Ann", manager.optUPS)
        Drop_Off(manager, "Bob", manager.optUSPS)
        ' With Air checked, the UPS package gets 1.25 with IsGround False, while the USPS package
        ' that follows is stored with IsGround True and 0.
        Assert.Equal({"Ann|UPS|False|1.25|" & Today() & "|", "Bob|USPS|True|0|" & Today() & "|"}, Packages().Skip(1))
    End Sub

    <Fact>
    Public Sub DHLUpload_ShowsTheConfirmationTheServiceMadeFromTheRequest()
        Dim ok As Boolean
        ' The first argument is the account and the second is the waybill; the confirmation's last
        ' four digits, 3210, are the last four digits of the waybill.
        Dim seen = Run_Modal(Sub() ok = Send_DHL_SOAPRequest("123456789", "9876543210"), Answer(DialogResult.OK))

        Assert.True(ok)
        Assert.Equal({String.Format("DHL Upload: The drop-off of waybill 9876543210 was recorded for account 123456789.{0}Confirmation: DO{1:yyyyMMdd}3210", vbCrLf, Date.Today)}, seen.ToArray)
    End Sub

    <Fact>
    Public Sub DHLUpload_OfAMalformedWaybill_ShowsTheRefusal()
        Dim ok As Boolean = True
        ' The hyphen makes the waybill malformed: the call returns False and shows the refusal
        ' instead of a confirmation.
        Dim seen = Run_Modal(Sub() ok = Send_DHL_SOAPRequest("123456789", "98765-4321"), Answer(DialogResult.OK))

        Assert.False(ok)
        Assert.Equal({"DHL Upload: Malformed DHL waybill number: 98765-4321"}, seen.ToArray)
    End Sub

    <Fact>
    Public Sub sqlUpdate_KeepsTheFirstFieldsTableAndWhere_UntilTheLastField()
        Dim sqlUD As New sqlUpdate

        ' A call with first set and last not set returns "" and keeps its field, table and WHERE;
        ' "1,250.00" of type NUM_ becomes 1250.
        Assert.Equal("", sqlUD.Qry_UPDATE("AirCompensation", "1,250.00", sqlUD.NUM_, True, False, "DropOff_Compensation", "CarrierName = 'UPS'", 1))
        ' The closing call's own table "UNITS" and its WHERE are ignored: the statement uses the
        ' table and WHERE of the first call and joins both fields, with "0.50" written as 0.5.
        Assert.Equal("UPDATE DropOff_Compensation SET AirCompensation = 1250, GroundCompensation = 0.5 WHERE CarrierName = 'UPS'",
                     sqlUD.Qry_UPDATE("GroundCompensation", "0.50", sqlUD.NUM_, False, True, "UNITS", "VLUID <> 0", 1))
    End Sub

    <Fact>
    Public Sub CompensationSetup_Save_StoresEachCarrier_AndRewritesEarlierPackagesOnceConfirmed()
        Dim manager = Open_Manager()
        Drop_Off(manager, "Ann", manager.optUPS)
        manager.chkAir.Checked = True
        Drop_Off(manager, "Bob", manager.optUPS)
        Dim shown As New List(Of String)

        ' The four steps go to the dialogs in the order they open: the setup form, the "Saved!"
        ' box (OK), the "Update?" prompt (Yes), and the "Updated!" box (OK); saving leads straight
        ' on to the update prompt.
        Dim seen = Run_Modal(Sub() manager.cmdSetup.PerformClick(),
            Sub(f)
                Dim setup = CType(f, DropOffCompensation_Setup)
                ' The setup form must open fully inside the primary screen.
                Assert.True(Screen.PrimaryScreen.Bounds.Contains(setup.Bounds))
                shown.Add(setup.txtFedExAirComp.Text)
                ' Leaving a box re-formats it: "abc" is no amount.
                setup.txtUPSAirComp.Text = "abc"
                ' Select moves the focus, and leaving a box re-formats it; selecting FedEx Air
                ' last makes the UPS Ground box lose focus too.
                setup.txtUPSAirComp.Select()
                setup.txtUPSGroundComp.Text = "2.5"
                setup.txtUPSGroundComp.Select()
                setup.txtFedExAirComp.Select()
                shown.Add(setup.txtUPSAirComp.Text)
                shown.Add(setup.txtUPSGroundComp.Text)
                setup.cmdSave.PerformClick()
                setup.Close()
            End Sub,
            Answer(DialogResult.OK), Answer(DialogResult.Yes), Answer(DialogResult.OK))

        Assert.Equal({"Drop Off Compensation Setup", "Saved!: Successful !!!", "Update?: All Compensations for the Previous Packages will be Updated. Continue?", "Updated!: Previous Package Compensations were updated Successfully !!!"}, seen.ToArray)
        ' The seeded FedEx Air amount shows as $1.50; "abc" becomes $0.00, and "2.5" becomes
        ' $2.50.
        Assert.Equal({"$1.50", "$0.00", "$2.50"}, shown.ToArray)
        ' Each row reads carrier|air|ground; only the UPS row changed, to 0 and 2.5, while the
        ' Other row keeps 0.5 for both.
        Assert.Equal({"DHL|2|0", "FedEx|1.5|1", "Other|0.5|0.5", "UPS|0|2.5"}, Rows("RaldeVia_DropOffPackages.mdb", "Select * From DropOff_Compensation Order by [CarrierName]"))
        ' The confirmed update re-prices both earlier UPS packages by their type: the ground one
        ' goes from 0.75 to 2.5 and the air one from 1.25 to 0.
        Assert.Equal({"Ann|UPS|True|2.5|" & Today() & "|", "Bob|UPS|False|0|" & Today() & "|"}, Packages())
    End Sub

    <Fact>
    Public Sub CompensationSetup_UpdatePrevious_AnsweredNo_LeavesThePackages()
        Dim manager = Open_Manager()
        Drop_Off(manager, "Ann", manager.optUPS)

        Dim seen = Run_Modal(Sub() manager.cmdSetup.PerformClick(),
            Sub(f)
                Dim setup = CType(f, DropOffCompensation_Setup)
                ' The "$9.00" is typed, but answering No to the update prompt leaves the earlier
                ' package at its old 0.75.
                setup.txtUPSGroundComp.Text = "$9.00"
                setup.cmdUpdate.PerformClick()
                setup.Close()
            End Sub,
            Answer(DialogResult.No))

        Assert.Equal({"Drop Off Compensation Setup", "Update?: All Compensations for the Previous Packages will be Updated. Continue?"}, seen.ToArray)
        Assert.Equal({"Ann|UPS|True|0.75|" & Today() & "|"}, Packages())
    End Sub

    <Fact>
    Public Sub CompensationSetup_ChangeCarrier_RenamesOther_WhosePackagesKeepTheOtherCompensation()
        Dim manager = Open_Manager()
        Dim label As String = Nothing

        ' The InputBox opens while the first step is still inside PerformClick; because steps run
        ' from the message queue, the timer reaches it and hands it to the second step.
        Dim seen = Run_Modal(Sub() manager.cmdSetup.PerformClick(),
            Sub(f)
                Dim setup = CType(f, DropOffCompensation_Setup)
                setup.cmdChangeCarrier.PerformClick()
                label = setup.lblOther.Text
                setup.Close()
            End Sub,
            Sub(f)
                ' The InputBox: its text box and its OK button.
                f.Controls.OfType(Of TextBox).Single().Text = "OnTrac"
                CType(f.AcceptButton, Button).PerformClick()
            End Sub)
        ' Once the setup form closes, the manager's Other option carries the new name, and a
        ' package dropped with it records that name with Other's ground compensation of 0.5.
        Drop_Off(manager, "Ann", manager.optOther)

        Assert.Equal({"Drop Off Compensation Setup", "Change Carrier"}, seen.ToArray)
        Assert.Equal("OnTrac", label)
        Assert.Equal("OnTrac", manager.optOther.Text)
        Assert.Equal("OnTrac", Global.DropOff.My.MySettings.Default.CarrierOther)
        Assert.Equal({"Ann|OnTrac|True|0.5|" & Today() & "|"}, Packages())
    End Sub

    <Fact>
    Public Sub SelectCarrier_ForACanadianStore_RunsCanadaPost()
        ' The SelectCarrier form's title is "", which is the first entry in seen.
        Dim manager = Open_Manager("Canada")
        Dim caption As String = Nothing

        Dim seen = Run_Modal(Sub() manager.cmdManifest.PerformClick(),
            Sub(f)
                Dim sc = CType(f, SelectCarrier)
                ' For a Canadian store the USPS option stands for Canada Post, both in this form's
                ' run button and in the manager's ManifestSelectedCarrier.
                sc.optUSPS.Checked = True
                caption = sc.cmdRunManifest.Text
                sc.cmdRunManifest.PerformClick()
            End Sub,
            Answer(DialogResult.OK))

        Assert.Equal("Canada Post", manager.optUSPS.Text)
        Assert.Equal("Run Canada Post", caption)
        Assert.Equal("Canada Post", manager.ManifestSelectedCarrier)
        ' With no packages, running the manifest only shows the "nothing to manifest" box and no
        ' report runs.
        Assert.Equal({"", "Manifest: There are no Canada Post packages to manifest."}, seen.ToArray)
    End Sub

    <Fact>
    Public Sub SelectCarrier_Cancel_ManifestsNothing()
        Dim manager = Open_Manager()
        Drop_Off(manager, "Ann", manager.optUPS)

        ' Cancel leaves ManifestSelectedCarrier empty, the package without a ManifestDate, and
        ' reports.log missing.
        Dim seen = Run_Modal(Sub() manager.cmdManifest.PerformClick(), Sub(f) CType(f, SelectCarrier).cmdCancel.PerformClick())

        Assert.Equal({""}, seen.ToArray)
        Assert.Equal("", manager.ManifestSelectedCarrier)
        Assert.Equal({"Ann|UPS|True|0.75|" & Today() & "|"}, Packages())
        Assert.Equal("", Reports_Log())
    End Sub

    <Fact>
    Public Sub Manifest_StampsTheCarriersPackages_AndPrintsTheManifestOfThatDate()
        Dim manager = Open_Manager()
        Drop_Off(manager, "Ann", manager.optUPS)
        Drop_Off(manager, "Bob", manager.optDHL)

        ' The run button is pressed with no carrier chosen, and the message shows that UPS is
        ' used.
        Dim seen = Run_Modal(Sub() manager.cmdManifest.PerformClick(), Sub(f) CType(f, SelectCarrier).cmdRunManifest.PerformClick(), Answer(DialogResult.OK))

        Assert.Equal({"", "Manifest: 1 UPS package(s) were manifested; the manifest goes to Office Laser."}, seen.ToArray)
        ' Only the UPS package gets today's ManifestDate; the DHL package stays unstamped.
        Assert.Equal({"Ann|UPS|True|0.75|" & Today() & "|" & Today(), "Bob|DHL|False|2|" & Today() & "|"}, Packages())
        ' The stamp is read back from the table so that the report formula can be checked against
        ' the date that was actually stored.
        Dim stamp As Date = CDate(Rows("RaldeVia_DropOffPackages.mdb", "Select [ManifestDate] From DropOff_Packages Where [ManifestDate] Is Not Null").Single())
        Dim log As String = Reports_Log()
        Assert.Contains("PRINT DropOff_Manifest.rpt on printer ""Office Laser""", log)
        Assert.Contains("parameter 3: Utica, NY 13502", log)
        ' The formula starts with the stamp's year, month and day; the time that follows it is
        ' left unchecked.
        Assert.Contains(String.Format("formula: {{DropOff_Packages.ManifestDate}} = DateTime ({0}, {1}, {2}, ", stamp.Year, stamp.Month, stamp.Day), log)
    End Sub

    <Fact>
    Public Sub Reports_CustomerLink_HandsTheReportItsParametersAndFormula()
        Dim manager = Open_Manager()
        Drop_Off(manager, "Joe's Shop", manager.optUPS)
        ' The two customers are dropped off in the reverse of the alphabetical order the combo box
        ' is expected to show.
        Drop_Off(manager, "Ann", manager.optFedExAir)
        Dim customers As String() = Nothing

        Dim seen = Run_Modal(Sub() manager.cmdReports.PerformClick(),
            Sub(f)
                Dim reports = CType(f, DropOffReports)
                customers = reports.cmbCustomerName.Items.Cast(Of String).ToArray
                reports.cmbCustomerName.Text = "Joe's Shop"
                ' LinkClicked is raised through the protected OnLinkClicked with the label's first
                ' link, just as a click would raise it.
                Raise(reports.lklCustomerProdReport, "LinkClicked", New LinkLabelLinkClickedEventArgs(reports.lklCustomerProdReport.Links(0)))
                reports.Close()
            End Sub,
            Sub(f) CType(f.Controls.Find("cmdPreview", False).Single(), Button).PerformClick())

        Assert.Equal({"Drop Off Reports", "Preview or Print Report"}, seen.ToArray)
        Assert.Equal({"Ann", "Joe's Shop"}, customers)
        Dim log As String = Reports_Log()
        Assert.Contains("PREVIEW DropOff_byCustomer.rpt on printer ""Office Laser""", log)
        ' StreamWriter.WriteLine ends lines with the platform newline, so CRLF is turned into LF
        ' before comparing; the apostrophe is doubled inside the quoted formula, and parameter 4
        ' says no dates were set.
        Assert.Contains(String.Join(vbLf, {"    parameter 1: Main Street Pack & Ship", "    parameter 2: 120 Genesee St", "    parameter 3: Utica, NY 13502", "    parameter 4: with no date restrictions",
                                            "    formula: {DropOff_Packages.CustomerName} = 'Joe''s Shop'"}), log.Replace(vbCrLf, vbLf))
    End Sub

    <Fact>
    Public Sub Reports_RememberDates_RestoresTheCheckedDateOnTheNextOpening()
        Dim manager = Open_Manager()
        Dim restored As Date = Nothing

        Run_Modal(Sub() manager.cmdReports.PerformClick(),
            Sub(f)
                Dim reports = CType(f, DropOffReports)
                ' chkRemeberDates has to be checked so that the From date is kept after the form
                ' closes.
                reports.chkRemeberDates.Checked = True
                reports.dtpFrom.Checked = True
                reports.dtpFrom.Value = New Date(2026, 3, 5)
                reports.Close()
            End Sub)
        Run_Modal(Sub() manager.cmdReports.PerformClick(),
            Sub(f)
                Dim reports = CType(f, DropOffReports)
                ' restored stays Nothing unless the reopened form comes back with dtpFrom checked,
                ' so a lost checkbox also fails the assert.
                If reports.dtpFrom.Checked Then restored = reports.dtpFrom.Value.Date
                reports.Close()
            End Sub)

        Assert.Equal(New Date(2026, 3, 5), restored)
    End Sub

    <Fact>
    Public Sub Reports_PreviewDialogCancel_RunsNoReport()
        Dim manager = Open_Manager()

        Dim seen = Run_Modal(Sub() manager.cmdReports.PerformClick(),
            Sub(f)
                Dim reports = CType(f, DropOffReports)
                Raise(reports.lklDropOff, "LinkClicked", New LinkLabelLinkClickedEventArgs(reports.lklDropOff.Links(0)))
                reports.Close()
            End Sub,
            Sub(f) CType(f.Controls.Find("cmdCancel", False).Single(), Button).PerformClick())

        Assert.Equal({"Drop Off Reports", "Preview or Print Report"}, seen.ToArray)
        Assert.Equal("", Reports_Log())
    End Sub

End Class
