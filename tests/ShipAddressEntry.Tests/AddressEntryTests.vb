Imports System.IO
Imports CommonShip
Imports DbCode
Imports FedExWeb
Imports ShipAddressEntry
Imports Xunit

''' <summary>
''' Address Entry opened as TestForm opens it, through AddressEntry_ShowForm, on fresh databases.
''' </summary>
Public Class AddressEntryTests
    ''' <summary>
    ''' Each test gets its own database folder, because xUnit creates a new instance of this class
    ''' for every test.
    ''' </summary>
    Private ReadOnly folder As String = Make_Databases()
    ''' <summary>
    ''' The return value of AddressEntry_ShowForm, set inside the action once the dialog closes;
    ''' tests read it after Show returns.
    ''' </summary>
    Private result As Boolean
    ''' <summary>
    ''' Read by Show when it builds the form properties; the AutoComplete test clears it to open the
    ''' form with the company box hidden.
    ''' </summary>
    Private isShowCompanyName As Boolean = True

    ''' <summary>
    ''' The form is the first modal dialog, so the first step always gets the AddressEntry form and
    ''' seen(0) is its title, "Search Address".
    ''' </summary>
    Private Function Show(ByVal obj As _baseContact, ByVal ParamArray steps() As Action(Of Form)) As String()
        Dim props As New _FormProperties(Nothing) With {.IsShow_AddressMatches = True, .IsShow_CompanyName = isShowCompanyName, .IsShow_AddresType = True, .IsAutoComplete_CompanyName = True, .IsAutoComplete_LastName = True}
        Return Run_Modal(Sub() result = _AddressEntry.AddressEntry_ShowForm(props, Path.Combine(folder, "RaldeVia.mdb"), Path.Combine(folder, "ZipCodes.mdb"), obj, True), steps).ToArray()
    End Function

    ''' <summary>
    ''' The last name is the name's first word, the account number is "AR-" plus the zip, and a new
    ''' GUID makes each contact unique; Contacts_GetContactID fills in ContactID after the insert.
    ''' </summary>
    Private Function Seed(ByVal name As String, ByVal addr1 As String, ByVal city As String, ByVal zip As String, ByVal phone As String) As _baseContact
        Dim obj As New _baseContact With {.CompanyName = name, .FName = "Ann", .LName = name.Split(" "c)(0), .Addr1 = addr1, .City = city, .State = "NY", .Zip = zip,
                                         .Tel = phone, .Country = "United States", .AccountNumber = "AR-" & zip, .UniqueID = Guid.NewGuid().ToString()}
        ' path2db is shared state in RaldeViaDb, so it is pointed at this test's database before
        ' every call.
        RaldeViaDb.path2db = Path.Combine(folder, "RaldeVia.mdb")
        Assert.True(RaldeViaDb.Contacts_AddNew(obj) AndAlso RaldeViaDb.Contacts_GetContactID(obj))
        Return obj
    End Function

    ''' <summary>
    ''' Loads the stored row into a new object by ContactID, so asserts check what was written
    ''' rather than the object the form changed.
    ''' </summary>
    Private Function Saved(ByVal id As Long) As _baseContact
        Dim obj As New _baseContact With {.ContactID = id}
        RaldeViaDb.path2db = Path.Combine(folder, "RaldeVia.mdb")
        Assert.True(RaldeViaDb.Contacts_GetAddress(obj))
        Return obj
    End Function

    Private Shared Sub Type(ByVal box As MaskedTextBox, ByVal digits As String)
        ' Each key reaches the box as the window message a keyboard sends, so the box's own
        ' editing places it (Chr(8) is Backspace).
        For Each c As Char In digits
            ' Reading box.Handle creates the window if it does not exist yet; each character goes
            ' in as its own message.
            Dim m As Message = Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)
            ' WndProc is protected, so it is called through reflection.
            box.GetType().GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, New Object() {m})
        Next
    End Sub

    Private Shared Sub Fill(ByVal f As AddressEntry, ByVal name As String, ByVal addr1 As String, ByVal city As String, ByVal state As String, ByVal zip As String)
        f.txtCompanyName.Text = name : f.txtAddr1.Text = addr1 : f.txtCity.Text = city : f.txtState.Text = state : f.txtZip.Text = zip
    End Sub

    <Fact>
    Public Sub AddNew_SplitsTheName_LooksUpTheZip_MasksThePhone_AndInsertsTheContact()
        Dim obj As New _baseContact
        Dim seen = Show(obj,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                form.txtCompanyName.Text = "Smith, John"
                ' On LostFocus, "Smith, John" is split at the comma into last and first name, and
                ' a name in that form selects Residential.
                Raise(form.txtCompanyName, "LostFocus", EventArgs.Empty)
                Assert.Equal({"Smith", "John"}, {form.txtLastName.Text, form.txtFirstName.Text})
                Assert.True(form.optResidential.Checked)
                form.txtAddr1.Text = "7 Example Pl"
                form.txtZip.Text = "13502"
                ' KeyUp on the zip box starts the lookup that fills city and state.
                Raise(form.txtZip, "KeyUp", New KeyEventArgs(Keys.D2))
                Assert.Equal({"Utica", "NY"}, {form.txtCity.Text, form.txtState.Text})
                ' GotFocus sets the phone mask; the typed digits then come out as 315-555-0100.
                Raise(form.txtPhone, "GotFocus", EventArgs.Empty)
                Type(form.txtPhone, "3155550100")
                Assert.Equal("###-###-####", form.txtPhone.Mask)
                Type(form.txtFax, "3155550199")
                form.txtEmail.Text = "john@example.com" : form.txtAccountNo.Text = "AR7"
                ' Only the success box needs an answer; the second step gives it OK.
                form.cmdSaveAsNew.PerformClick()
            End Sub,
            Answer(DialogResult.OK))

        Assert.Equal({"Search Address", "Success !: New contact was added successfully !"}, seen)
        Assert.True(result)
        Dim row = Saved(obj.ContactID)
        Assert.Equal({"Smith, John", "Smith", "John", "7 Example Pl", "Utica", "13502", "315-555-0100", "315-555-0199", "john@example.com", "AR7"},
                     {row.CompanyName, row.LName, row.FName, row.Addr1, row.City, row.Zip, row.Tel, row.Fax, row.Email, row.AccountNumber})
        Assert.True(row.Residential)
        ' A contact added here is stored as a shipper.
        Assert.Equal(row.TYPE_SHIPPER, row.CLASS_TYPE)
    End Sub

    <Fact>
    Public Sub AddNew_StopsAtTheFirstMissingField_StateAndZipOnlyForTheUnitedStates()
        Dim obj As New _baseContact
        Dim seen = Show(obj,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                ' Only one step is given, so the timer closes each "required field" box with
                ' Cancel and the step goes on.
                form.cmbCountry.Text = "" : form.cmdSaveAsNew.PerformClick()
                form.cmbCountry.Text = "United States" : form.cmdSaveAsNew.PerformClick()
                ' First and last name alone are enough for 'Name': the next refusal is for
                ' 'Address 1'.
                form.txtFirstName.Text = "Ann" : form.txtLastName.Text = "Lee" : form.cmdSaveAsNew.PerformClick()
                ' Setting the company name still leaves 'Address 1' missing, so that message
                ' appears twice in a row.
                form.txtCompanyName.Text = "Acme, Inc" : form.cmdSaveAsNew.PerformClick()
                Raise(form.txtCompanyName, "LostFocus", EventArgs.Empty)
                Assert.True(form.optCommercial.Checked)
                form.txtAddr1.Text = "1 Main St" : form.cmdSaveAsNew.PerformClick()
                form.txtCity.Text = "Utica" : form.cmdSaveAsNew.PerformClick()
                form.txtState.Text = "NY" : form.cmdSaveAsNew.PerformClick()
                ' Outside the United States neither State nor Zip is required, so the empty state
                ' no longer blocks the save.
                form.txtState.Text = "" : form.cmbCountry.Text = "Canada" : form.cmdSaveAsNew.PerformClick()
            End Sub)

        Assert.Equal({"Search Address", "Information Required !: 'Country' is a required field !", "Information Required !: 'Name' is a required field !",
                      "Information Required !: 'Address 1' is a required field !", "Information Required !: 'Address 1' is a required field !",
                      "Information Required !: 'City' is a required field !",
                      "Information Required !: 'State' is a required field !", "Information Required !: 'Zip Code' is a required field !",
                      "Success !: New contact was added successfully !"}, seen)
        Assert.Equal("Canada", Saved(obj.ContactID).Country)
    End Sub

    <Fact>
    Public Sub ZipWithSeveralCities_ShowsTheList_AClickFillsTheBoxes_AndAnotherZipIsLookedUp()
        Show(New _baseContact,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                form.txtZip.Text = "94501"
                ' A zip with two cities shows the list instead of filling the boxes.
                Raise(form.txtZip, "KeyUp", New KeyEventArgs(Keys.D1))
                Assert.True(form.lvCityZip.Visible)
                Assert.Equal(2, form.lvCityZip.Items.Count)
                form.lvCityZip.Items(1).Selected = True
                Raise(form.lvCityZip, "Click", EventArgs.Empty)
                Assert.Equal({"Coast Guard Island", "CA"}, {form.txtCity.Text, form.txtState.Text})
                ' Picking a city hides the list again, and the next zip that has a single city
                ' fills the boxes directly.
                Assert.False(form.lvCityZip.Visible)
                form.txtZip.Text = "13502"
                Raise(form.txtZip, "KeyUp", New KeyEventArgs(Keys.D2))
                Assert.Equal({"Utica", "NY"}, {form.txtCity.Text, form.txtState.Text})
                form.cmdCancel.PerformClick()
            End Sub)
        ' Cancel makes AddressEntry_ShowForm return False.
        Assert.False(result)
    End Sub

    <Fact>
    Public Sub SaveChanges_UpdatesTheRow()
        ' Loading the seeded row back with Saved gives the form a complete existing contact, which
        ' enables Save Changes.
        Dim obj = Saved(Seed("Acme Corp", "1 Main St", "Utica", "13502", "315-555-0100").ContactID)
        Dim seen = Show(obj,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                Assert.True(form.cmdSaveChanges.Enabled)
                form.txtAddr1.Text = "2 Main St"
                form.cmdSaveChanges.PerformClick()
            End Sub,
            Answer(DialogResult.OK))
        ' seen(0) is the form's title, so the success box is at index 1.
        Assert.Equal("Success !: Existing contact was updated successfully !", seen(1))
        Assert.Equal("2 Main St", Saved(obj.ContactID).Addr1)
    End Sub

    <Fact>
    Public Sub Search_FiltersTheMatches_ClickFills_EnterOnASingleMatchLoads_DoubleClickSelects()
        Seed("Acme Corp", "1 Main St", "Utica", "13502", "315-555-0100")
        Dim zenith = Seed("Zenith Co", "9 Elm St", "Alameda", "94501", "510-555-0100")
        Dim obj As New _baseContact
        Show(obj,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                ' The account-number search lists both seeded contacts; switching to the
                ' city/state search and typing a city cuts the list to 1.
                Raise(form.picSearchAccountNo, "Click", EventArgs.Empty)
                Assert.Equal("Address Matches (2):", form.grbAddressMatches.Text)
                Raise(form.picSearchCityState, "Click", EventArgs.Empty)
                Raise(form.txtCity, "GotFocus", EventArgs.Empty)
                form.txtCity.Text = "Utica"
                Assert.Equal("Address Matches (1):", form.grbAddressMatches.Text)
                form.lvAddrMatches.Items(1).Selected = True
                Raise(form.lvAddrMatches, "Click", EventArgs.Empty)
                Assert.Equal({"Acme Corp", "1 Main St"}, {form.txtCompanyName.Text, form.txtAddr1.Text})

                Raise(form.txtCompanyName, "GotFocus", EventArgs.Empty)
                form.txtCompanyName.Text = "Zenith Co"
                ' Enter in the company box, with exactly one contact matching, loads that
                ' contact's address into the form.
                Raise(form.txtCompanyName, "KeyDown", New KeyEventArgs(Keys.Return))
                Assert.Equal({"9 Elm St", "Alameda"}, {form.txtAddr1.Text, form.txtCity.Text})

                form.lvAddrMatches.Items(0).Selected = True
                ' A double-click selects the contact and closes the form, so result is True and
                ' obj takes that contact's ID.
                Raise(form.lvAddrMatches, "DoubleClick", EventArgs.Empty)
            End Sub)
        Assert.True(result)
        Assert.Equal(zenith.ContactID, obj.ContactID)
    End Sub

    <Fact>
    Public Sub Select_ReturnsTheContact_CancelReturnsFalse()
        Dim obj = Saved(Seed("Acme Corp", "1 Main St", "Utica", "13502", "315-555-0100").ContactID)
        Show(obj, Sub(f) CType(f, AddressEntry).cmdApply.PerformClick())
        Assert.True(result)
        ' Cancel returns False and also clears the object's ContactID to 0, even after an earlier
        ' select.
        Show(obj, Sub(f) CType(f, AddressEntry).cmdCancel.PerformClick())
        Assert.False(result)
        Assert.Equal(0, obj.ContactID)
    End Sub

    <Fact>
    Public Sub AutoComplete_OffersCompanyLastNameAndCityFromContacts()
        Seed("Acme Corp", "1 Main St", "Utica", "13502", "315-555-0100")
        Show(New _baseContact,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                ' Each autocomplete list comes from the stored contacts: company name, last name
                ' and city.
                Assert.Contains("Acme Corp", form.txtCompanyName.AutoCompleteCustomSource.Cast(Of String))
                Assert.Contains("Acme", form.txtLastName.AutoCompleteCustomSource.Cast(Of String))
                Assert.Contains("Utica", form.txtCity.AutoCompleteCustomSource.Cast(Of String))
                form.cmdCancel.PerformClick()
            End Sub)

        ' With the company box hidden, the last-name autocomplete loads the matches itself.
        isShowCompanyName = False
        Show(New _baseContact,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                form.txtLastName.Text = "Acme"
                ' With the company box hidden, a last-name search still fills the matches list.
                Raise(form.picSearchLName, "Click", EventArgs.Empty)
                Assert.Equal("Address Matches (1):", form.grbAddressMatches.Text)
                form.cmdCancel.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub Verify_UsesFedExWithAMeterNumber_ElseEndicia_AndRefillsTheForm()
        Dim obj As New _baseContact
        Dim seen = Show(obj,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                ' An empty FedEx meter number makes Verify use Endicia; its result is uppercased
                ' and abbreviated, and Apply stays disabled afterwards.
                FedEx_Data2XML.Client_MeterNumber = ""
                Fill(form, "Acme Corp", "7 example place", "utica", "NY", "13502")
                form.cmdVerify.PerformClick()
                Assert.Equal({"7 EXAMPLE PL", "UTICA"}, {form.txtAddr1.Text, form.txtCity.Text})
                Assert.False(form.cmdApply.Enabled)

                ' With test credentials loaded, Verify uses FedEx instead and also marks the
                ' address Residential.
                FedEx_Data2XML.Test_Load_TestCredentials()
                Fill(form, "", "9 elm street apt 2", "alameda", "CA", "94501")
                form.cmdVerify.PerformClick()
                Assert.Equal({"9 ELM ST APT 2", "ALAMEDA"}, {form.txtAddr1.Text, form.txtCity.Text})
                Assert.True(form.optResidential.Checked)
                form.cmdCancel.PerformClick()
            End Sub)
        ' Client_MeterNumber is shared state, so it is cleared again before other tests run.
        FedEx_Data2XML.Client_MeterNumber = ""
        ' Neither verification showed a message box: seen holds only the form's title.
        Assert.Single(seen)
    End Sub

    <Fact>
    Public Sub Verify_OfAnUnknownZip_IsRefused_AndLeavesTheForm()
        Dim seen = Show(New _baseContact,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                Fill(form, "Acme Corp", "7 Example Pl", "Utica", "NY", "99999")
                form.cmdVerify.PerformClick()
                Assert.Equal("7 Example Pl", form.txtAddr1.Text)
                form.cmdCancel.PerformClick()
            End Sub)
        ' An unknown zip brings up the refusal box, and the address boxes keep what was typed.
        Assert.Equal("Dial-A-ZIP: The address was not found (21): ZIP code not found: Utica, NY 99999", seen(1))
    End Sub

    <Fact>
    Public Sub GoogleMaps_HandsThePlaceUrlToTheBrowser()
        ' The browser log is in the folder named by the STUB_RUN environment variable.
        Dim log As String = Path.Combine(Environment.GetEnvironmentVariable("STUB_RUN"), "browser.log")
        ' A random house number makes the URL unique, so a line left in browser.log by an earlier
        ' run cannot pass this test.
        Dim street As String = New Random().Next(100000, 999999) & " Example Pl"
        ' Spaces become "+", and each part is followed by ",+", including after the zip.
        Dim url As String = "https://www.google.com/maps/place/" & street.Replace(" ", "+") & ",+Utica,+NY,+13502,+"
        Show(New _baseContact,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                Fill(form, "Acme Corp", street, "Utica", "NY", "13502")
                form.cmdGoogleMaps.PerformClick()
                form.cmdCancel.PerformClick()
            End Sub)
        ' The browser is started outside the test thread, so the log is polled for up to 5 seconds
        ' (50 × 100 ms) before the final assert.
        For i As Integer = 1 To 50
            If File.Exists(log) AndAlso File.ReadAllLines(log).Contains(url) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Contains(url, File.ReadAllLines(log))
    End Sub

    <Fact>
    Public Sub Sms_FillsTheCarrierDomain_MasksTheNumber_AndIsSavedWithTheContact()
        Dim obj As New _baseContact
        Show(obj,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                Fill(form, "Acme Corp", "1 Main St", "Utica", "NY", "13502")
                ' The click opens the SMS dialog while this step is still running, and the second
                ' step answers it; saving the contact comes only after it closes.
                Raise(form.picSMS, "Click", EventArgs.Empty)
                form.cmdSaveAsNew.PerformClick()
            End Sub,
            Sub(f)
                Dim sms = CType(f, SMS)
                sms.cmbCellCarrier.SelectedIndex = sms.cmbCellCarrier.FindStringExact("Verizon")
                ' Choosing a cell carrier fills in its mail domain by itself.
                Assert.Equal("@vtext.com", sms.txtCellDomain.Text)
                Type(sms.txtCellPhone, "3155550123")
                Assert.Equal("###-###-####", sms.txtCellPhone.Mask)
                sms.cmdSave.PerformClick()
            End Sub,
            Answer(DialogResult.OK))
        Dim row = Saved(obj.ContactID)
        ' The cell carrier, domain and number are saved with the contact's row.
        Assert.Equal({"Verizon", "@vtext.com", "315-555-0123"}, {row.CellCarrier, row.CellDomain, row.CellPhone})
    End Sub

    <Fact>
    Public Sub EnterKey_AppliesTheValidatedForm_AndLoadsASinglePhoneMatch_FoundFromItsFirstDigits()
        Dim acme = Seed("Acme Corp", "1 Main St", "Utica", "13502", "315-555-0100")
        Dim obj As New _baseContact
        Dim seen = Show(obj,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                Raise(form.picSearchPhone, "Click", EventArgs.Empty)
                Raise(form.txtPhone, "GotFocus", EventArgs.Empty)
                ' A number typed, erased and typed again keeps the full mask; its first six digits
                ' already find the contact.
                Type(form.txtPhone, "3155550100" & New String(ChrW(8), 12) & "315555")
                Assert.Equal("Address Matches (1):", form.grbAddressMatches.Text)
                Type(form.txtPhone, "0100")
                ' Enter in the phone box with a single match loads that contact, so the following
                ' save updates it instead of adding a new one.
                Raise(form.txtPhone, "KeyDown", New KeyEventArgs(Keys.Return))
                Assert.Equal({"Acme Corp", "1 Main St"}, {form.txtCompanyName.Text, form.txtAddr1.Text})

                Fill(form, "New Co", "5 Oak St", "", "NY", "13502")
                ' The fax is typed and then erased, so it is saved as "".
                Type(form.txtFax, "3155550199" & New String(ChrW(8), 12))
                ' Enter in the address box validates the form first: with City empty, it shows the
                ' required-field box and does not save.
                Raise(form.txtAddr1, "KeyDown", New KeyEventArgs(Keys.Return))
                form.txtCity.Text = "Utica"
                ' With the city filled in, Enter saves the loaded contact, and the form closes
                ' with True.
                Raise(form.txtAddr1, "KeyDown", New KeyEventArgs(Keys.Return))
            End Sub,
            Answer(DialogResult.OK),
            Answer(DialogResult.OK))
        Assert.Equal({"Search Address", "Information Required !: 'City' is a required field !", "Success !: Existing contact was updated successfully !"}, seen)
        Assert.True(result)
        ' The loaded contact is the one rewritten, with the new company and street and the erased
        ' fax.
        Assert.Equal({"New Co", "5 Oak St", ""}, {Saved(acme.ContactID).CompanyName, Saved(acme.ContactID).Addr1, Saved(acme.ContactID).Fax})
    End Sub

End Class
