' Runs a Windows Forms dialog that finds, edits and saves one shipping contact held in objContact.
' On load, objFormProperties decides the form layout and the autocomplete setup. When address
' matches are shown, autocomplete also fills the shared contacts table dtable. Typing, Enter or a
' search-icon click then filters dtable into the lvAddrMatches list, and picking a line copies
' that row into the controls and into objContact. read_ContactObject copies objContact into the
' controls, and create_ContactObject copies them back before save_Contact writes through
' RaldeViaDb. whatFilterInUse and the search icons' 3D borders decide whether a keystroke starts a
' search.
Imports CommonCode._Controls
Imports DbCode
Imports CommonMsgBox._MyMsgBox
Imports CommonShip
Imports System.Text

Imports CommonCode
Imports System.Data.Common
Imports FedExWeb
Imports EndiciaWeb

Public Class AddressEntry
    Inherits System.Windows.Forms.Form

#Region "Form Level Variables"
    ''' <summary>
    ''' Builds the autocomplete lists for the text boxes. On Enter, its GetItemID turns the typed
    ''' text back into a contact ID.
    ''' </summary>
    Private objAutoComplete As New _AutoComplete
    ''' <summary>
    ''' Taken from objFormProperties. read_ContactObject uses it when a contact has no country, and
    ''' the value "Canada" relabels the city/state/zip group.
    ''' </summary>
    Private defaultOfCountry As String
    ''' <summary>
    ''' A US zip lookup runs only when the zip is numeric and exactly this many characters long, so
    ''' "83702" triggers it and "8370" or "83702-1" do not.
    ''' </summary>
    Private Const defaultOfZipCodeLength As Integer = 5
    ''' <summary>
    ''' The shared contacts table, with columns ID, Name, FName, LName, Addr1, Addr2, City, State,
    ''' Zip, Phone, Fax, Residential, EMail, Country, AR, Class, CellPhone, CellProvider and
    ''' CellDomain. It is loaded by autofill_CompanyName or autofill_LastName only when address
    ''' matches are shown. Every filter_AddressMatches and read_AddressMatches call runs a Select
    ''' against it.
    ''' </summary>
    Private dtable As DataTable
    ''' <summary>
    ''' Holds the key of the field that last got focus: "Company", "LName", "City", "State", "Zip",
    ''' "Phone" or "Account". Clicking a match sets it to empty. TextChanged handlers search only
    ''' when it names their own field, so text the code writes into other boxes does not start a new
    ''' search.
    ''' </summary>
    Private whatFilterInUse As String
#End Region

#Region " Form Logic "
    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for clipboard,
    ''' drag-and-drop and common dialogs.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        Application.Run(New AddressEntry)
    End Sub

    ''' <summary>
    ''' Runs on every close path, including form_Close and the window's close box. It drops the
    ''' contacts table and disposes the SMS form.
    ''' </summary>
    Private Sub AddressEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        clear_dtable()
        SMS.Dispose()
    End Sub

    ''' <summary>
    ''' Order matters here. Form properties must load first, because they size the form and fill
    ''' dtable. The filters further down run Select on that table, and they run only after
    ''' objContact has been copied into the controls.
    ''' </summary>
    Private Sub AddressEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            clear_Form()
            lvAddrMatches.Items.Clear()

            load_FormProperties()
            load_Country()
            SMS.Load_CellProviders()

            ' Title choice: search mode when matches are shown, otherwise "Edit" for a positive
            ' ContactID and "Add" for 0 or a negative one.
            If objContact IsNot Nothing Then
                read_ContactObject(objContact, False)
                If objFormProperties.IsShow_AddressMatches Then
                    Me.Text = "Search Address"
                Else
                    If 0 < objContact.ContactID Then
                        Me.Text = "Edit Existing Address"
                    Else
                        Me.Text = "Add New Address"
                    End If
                End If

                ' A company name of three or more characters gets a prefix search; for example
                ' "Acme" becomes [Name] Like 'Acme%'. Single quotes are doubled for the DataTable
                ' expression syntax, so O'Neil becomes 'O''Neil%'. The caret is moved to the end
                ' of the name.
                If objContact.CompanyName IsNot Nothing AndAlso 0 < txtCompanyName.Text.Length Then
                    txtCompanyName.SelectionStart = objContact.CompanyName.Length
                    If 2 < txtCompanyName.Text.Length Then filter_AddressMatches(String.Format("[Name] Like '{0}%'", txtCompanyName.Text.Replace("'", "''")))
                ElseIf objContact.LName IsNot Nothing AndAlso objContact.FName IsNot Nothing Then
                    ' Without a company, both names are matched exactly in the "Last, First" form
                    ' that txtLastName_LostFocus writes into the company box.
                    filter_AddressMatches(String.Format("[Name] = '{0}, {1}'", objContact.LName.Replace("'", "''"), objContact.FName.Replace("'", "''")))
                    txtAddr1.Select()
                End If
            End If

            ' Runs after the fields are filled, because the button states depend on cmbCountry.Tag
            ' (the contact ID) and on the Addr1 text.
            set_ButtonsState()

            change_picSMS()
        Catch ex As Exception
            ' Any load failure is reported and the form stays open with whatever was filled so
            ' far.
            _MsgBox.ErrorMessage(ex, "Failed to load the Address Entry form...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Empties the table before closing. FormClosing then calls clear_dtable again, which does
    ''' nothing because the field is already Nothing.
    ''' </summary>
    Private Sub form_Close()
        clear_dtable()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Also empties the country list, so load_Country has to run afterwards to refill it.
    ''' </summary>
    Private Sub clear_Form()
        cmbCountry.Items.Clear()

        Form_Clear_TextBoxes(Me)

        list_Clear()
    End Sub
    ''' <summary>
    ''' Safe to call repeatedly: the Nothing check makes a second call do nothing.
    ''' </summary>
    Private Sub clear_dtable()
        If dtable IsNot Nothing Then
            dtable.Clear()
            dtable.Dispose()
            dtable = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Always returns True. The call order inside sets up the table: autofill_CompanyName may load
    ''' dtable, and autofill_City and autofill_LastName then build their lists from those rows
    ''' instead of querying again.
    ''' </summary>
    Private Function load_FormProperties() As Boolean
        load_FormProperties = True

        If objFormProperties IsNot Nothing Then
            If objFormProperties.IsShow_AddressMatches Then
                ' Wide layout (788 px) makes room for the matches group. The narrow layout (501
                ' px) hides that group.
                Me.Width = 788
                Me.Height = 582
                grbAddressMatches.Visible = True
            Else
                Me.Width = 501
                Me.Height = 582
                grbAddressMatches.Visible = False
            End If

            txtCompanyName.Visible = objFormProperties.IsShow_CompanyName

            defaultOfCountry = objFormProperties.DefaultCountry

            ' Only the exact text "Canada" changes the caption; any other country keeps the
            ' designer caption.
            If "Canada" = defaultOfCountry Then grbCityStateZip.Text = "City, Province, Postal Code:"

            picSearchCompany.Visible = objFormProperties.IsShow_AddressMatches
            picSearchLName.Visible = objFormProperties.IsShow_AddressMatches
            picSearchCityState.Visible = objFormProperties.IsShow_AddressMatches
            picSearchPhone.Visible = objFormProperties.IsShow_AddressMatches
            picSearchAccountNo.Visible = objFormProperties.IsShow_AddressMatches

            ' City autocomplete is set up only inside the company-autocomplete branch. With
            ' company autocomplete off, the city box gets no list.
            If objFormProperties.IsShow_CompanyName Then
                If objFormProperties.IsAutoComplete_CompanyName Then
                    autofill_CompanyName()

                    If objFormProperties.IsShow_AddressMatches Then
                        ' A Fixed3D border marks a search icon as switched on. The company search
                        ' therefore starts switched on whenever company autocomplete and the
                        ' matches list are both active.
                        picSearchCompany.BorderStyle = BorderStyle.Fixed3D
                    End If

                    autofill_City()

                    picSearchCompany.Enabled = True
                End If
            Else
                ' "&&" shows a single literal ampersand, because a lone "&" in a Windows Forms
                ' caption marks a mnemonic.
                grbBusinessOrFLName.Text = "First && Last Name:"
            End If

            If objFormProperties.IsAutoComplete_LastName Then
                autofill_LastName()

                picSearchLName.Enabled = True
            End If

            grbAddressType.Visible = objFormProperties.IsShow_AddresType

            ' The Tag holds the number of rows from the last filter. The Enter handlers and
            ' autofill_Phone act only when it is exactly 1, and it starts at 0.
            grbAddressMatches.Tag = 0
        End If
    End Function

    ''' <summary>
    ''' When ContactID is positive, the database fills obj first. The returned value is then
    ''' replaced by read_ContactObject's result, so the function reports whether obj.ContactID is
    ''' positive after that read.
    ''' </summary>
    Private Function load_Contact(ByVal obj As _baseContact) As Boolean
        clear_Form()

        If 0 < obj.ContactID Then
            load_Contact = DbCode.RaldeViaDb.Contacts_GetAddress(obj)
        End If

        load_Contact = read_ContactObject(obj, True)
    End Function
    ''' <summary>
    ''' Returns True only when the country reader is obtained and _ComboBox.AddValues reports
    ''' success. Otherwise the combo stays empty.
    ''' </summary>
    Private Function load_Country() As Boolean
        Dim dreader As DbDataReader

        load_Country = False

        dreader = Nothing
        If RaldeViaDb.CountryLookup_GetCountry(dreader) Then
            load_Country = _ComboBox.AddValues(cmbCountry, dreader, True)
        End If
    End Function

    ''' <summary>
    ''' cmbCountry.Tag is where the form keeps the contact ID. create_ContactObject,
    ''' set_ButtonsState and isChanged_ContactObject all read it back from there.
    ''' </summary>
    Private Function read_ContactObject(ByVal obj As _baseContact, ByVal isitVarified As Boolean) As Boolean
        cmbCountry.Tag = obj.ContactID
        cmbCountry.Text = obj.Country
        If 0 = cmbCountry.Text.Length Then cmbCountry.Text = defaultOfCountry

        txtCompanyName.Text = obj.CompanyName
        txtFirstName.Text = obj.FName
        txtLastName.Text = obj.LName
        txtAddr1.Text = obj.Addr1
        txtAddr2.Text = obj.Addr2
        txtCity.Text = obj.City
        txtState.Text = obj.State
        txtZip.Text = obj.Zip
        ' The mask is removed before the stored number is assigned, so a previous country's mask
        ' does not reshape the incoming text. txtFax_TextChanged then puts the fax mask back.
        txtPhone.Mask = ""
        txtPhone.Text = obj.Tel
        txtFax.Mask = ""
        txtFax.Text = obj.Fax

        ' Guesses the address type only for unsaved contacts (ContactID 0 or less) that have not
        ' been verified. "Acme, Inc" or "Acme Inc." becomes commercial. Any other name with a
        ' comma, such as "Smith, John", becomes residential. With no comma, the object's value is
        ' kept.
        If Not isitVarified Then
            If 0 >= obj.ContactID AndAlso (_Controls.Contains(obj.CompanyName, ", INC", False) Or _Controls.Contains(txtCompanyName.Text, " INC.", False)) Then
                obj.Residential = False
            ElseIf 0 >= obj.ContactID AndAlso _Controls.Contains(obj.CompanyName, ",", False) Then
                obj.Residential = True
            End If
        End If

        optResidential.Checked = obj.Residential
        optCommercial.Checked = Not optResidential.Checked

        txtEmail.Text = obj.Email

        txtAccountNo.Text = obj.AccountNumber

        ' The class-type byte travels in txtFirstName.Tag. create_ContactObject turns it back into
        ' a byte with CByte, so this Tag must be set before that call.
        txtFirstName.Tag = obj.CLASS_TYPE

        SMS.cmbCellCarrier.Text = obj.CellCarrier
        SMS.txtCellDomain.Text = obj.CellDomain
        SMS.txtCellPhone.Text = obj.CellPhone

        ' True means an existing contact (positive ID) was loaded.
        read_ContactObject = 0 < obj.ContactID
    End Function

    ''' <summary>
    ''' Reads at most the first row, and closes the reader whether or not a row was found. A null
    ''' country falls back to "United States", and the Class text is mapped through
    ''' translate_ClassType.
    ''' </summary>
    Private Function read_Contact(ByVal dreader As DbDataReader) As Boolean
        read_Contact = dreader.Read

        If read_Contact Then
            cmbCountry.Tag = _Convert.Null2DefaultValue(dreader.Item("ID"), "")
            cmbCountry.Text = _Convert.Null2DefaultValue(dreader.Item("Country"), "United States")
            txtCompanyName.Text = _Convert.Null2DefaultValue(dreader.Item("Name"), "")
            txtFirstName.Text = _Convert.Null2DefaultValue(dreader.Item("FName"), "")
            txtLastName.Text = _Convert.Null2DefaultValue(dreader.Item("LName"), "")
            txtAddr1.Text = _Convert.Null2DefaultValue(dreader.Item("Addr1"), "")
            txtAddr2.Text = _Convert.Null2DefaultValue(dreader.Item("Addr2"), "")
            txtCity.Text = _Convert.Null2DefaultValue(dreader.Item("City"), "")
            txtState.Text = _Convert.Null2DefaultValue(dreader.Item("State"), "")
            txtZip.Text = _Convert.Null2DefaultValue(dreader.Item("Zip"), "")
            txtPhone.Mask = ""
            txtPhone.Text = _Convert.Null2DefaultValue(dreader.Item("Phone"), "")
            txtFax.Mask = ""
            txtFax.Text = _Convert.Null2DefaultValue(dreader.Item("Fax"), "")
            optResidential.Checked = _Convert.Null2DefaultValue(dreader.Item("Residential"), "")
            optCommercial.Checked = Not optResidential.Checked
            txtEmail.Text = _Convert.Null2DefaultValue(dreader.Item("EMail"), "")
            txtAccountNo.Text = _Convert.Null2DefaultValue(dreader.Item("AR"), "")
            txtFirstName.Tag = translate_ClassType(_Convert.Null2DefaultValue(dreader.Item("Class"), 0))
            SMS.cmbCellCarrier.Text = _Convert.Null2DefaultValue(dreader.Item("CellProvider"), "")
            SMS.txtCellDomain.Text = _Convert.Null2DefaultValue(dreader.Item("CellDomain"), "")
            SMS.txtCellPhone.Text = _Convert.Null2DefaultValue(dreader.Item("CellPhone"), "")
        End If

        Call dreader.Close()
    End Function

    ''' <summary>
    ''' ID is numeric, so the Select expression needs no quotes. Only the first matching row is
    ''' copied, because of Exit For. create_ContactObject then copies the controls into objContact
    ''' even when no row matched. The result is True only when a row was found.
    ''' </summary>
    Private Function read_AddressMatches(ByVal contactID As Long) As Boolean
        Dim aRow As DataRow
        Dim founded = dtable.Select(String.Format("[ID]={0}", contactID))

        read_AddressMatches = 0 < founded.Length

        For Each aRow In founded
            cmbCountry.Tag = contactID
            cmbCountry.Text = _Convert.Null2DefaultValue(aRow("Country"), "United States")
            txtCompanyName.Text = _Convert.Null2DefaultValue(aRow("Name"), "")
            txtFirstName.Text = _Convert.Null2DefaultValue(aRow("FName"), "")
            txtLastName.Text = _Convert.Null2DefaultValue(aRow("LName"), "")
            txtAddr1.Text = _Convert.Null2DefaultValue(aRow("Addr1"), "")
            txtAddr2.Text = _Convert.Null2DefaultValue(aRow("Addr2"), "")
            txtCity.Text = _Convert.Null2DefaultValue(aRow("City"), "")
            txtState.Text = _Convert.Null2DefaultValue(aRow("State"), "")
            txtZip.Text = _Convert.Null2DefaultValue(aRow("Zip"), "")
            txtPhone.Mask = ""
            txtPhone.Text = _Convert.Null2DefaultValue(aRow("Phone"), "")
            txtFax.Mask = ""
            txtFax.Text = _Convert.Null2DefaultValue(aRow("Fax"), "")
            optResidential.Checked = _Convert.Null2DefaultValue(aRow("Residential"), "")
            optCommercial.Checked = Not optResidential.Checked
            txtEmail.Text = _Convert.Null2DefaultValue(aRow("EMail"), "")
            txtAccountNo.Text = _Convert.Null2DefaultValue(aRow("AR"), "")
            txtFirstName.Tag = translate_ClassType(_Convert.Null2DefaultValue(aRow("Class"), ""))
            SMS.cmbCellCarrier.Text = _Convert.Null2DefaultValue(aRow("CellProvider"), "")
            SMS.txtCellDomain.Text = _Convert.Null2DefaultValue(aRow("CellDomain"), "")
            SMS.txtCellPhone.Text = _Convert.Null2DefaultValue(aRow("CellPhone"), "")

            Exit For
        Next

        create_ContactObject(objContact)
    End Function

    ''' <summary>
    ''' Comparison ignores case through ToLower: "Shipper" gives 1, "CONSIGNEE" gives 2, and any
    ''' other text, including "", gives 0.
    ''' </summary>
    Private Function translate_ClassType(ByVal classtype As String) As Byte
        If "shipper" = classtype.ToLower Then
            translate_ClassType = 1
        ElseIf "consignee" = classtype.ToLower Then
            translate_ClassType = 2
        Else
            translate_ClassType = 0
        End If
    End Function

    ''' <summary>
    ''' Rules are checked in field order, and the first failure shows its message and returns False.
    ''' A name is either a company or both first and last names. State and zip are required only for
    ''' "United States", so a Canadian address with a blank postal code passes.
    ''' </summary>
    Private Function validate_ContactOnForm(ByVal isShowMsg As Boolean) As Boolean
        validate_ContactOnForm = False

        If 0 = cmbCountry.Text.Length Then
            If isShowMsg Then Exclamational("'Country' is a required field !", "Information Required !")
            Exit Function
        ElseIf 0 = txtCompanyName.Text.Length AndAlso (0 = txtFirstName.Text.Length Or 0 = txtLastName.Text.Length) Then
            If isShowMsg Then Exclamational("'Name' is a required field !", "Information Required !")
            Exit Function
        ElseIf 0 = txtAddr1.Text.Length Then
            If isShowMsg Then Exclamational("'Address 1' is a required field !", "Information Required !")
            Exit Function
        ElseIf 0 = txtCity.Text.Length Then
            If isShowMsg Then Exclamational("'City' is a required field !", "Information Required !")
            Exit Function
        ElseIf 0 = txtState.Text.Length AndAlso "United States" = cmbCountry.Text Then
            If isShowMsg Then Exclamational("'State' is a required field !", "Information Required !")
            Exit Function
        ElseIf 0 = txtZip.Text.Length AndAlso "United States" = cmbCountry.Text Then
            If isShowMsg Then Exclamational("'Zip Code' is a required field !", "Information Required !")
            Exit Function
        End If

        validate_ContactOnForm = True
    End Function

    ''' <summary>
    ''' Copies every control into obj and always returns True. ContactID comes from cmbCountry.Tag
    ''' only when that Tag is set. Phone, fax and cell numbers are stored without their mask
    ''' characters through MaskedTextBox_TextOnly.
    ''' </summary>
    Private Function create_ContactObject(ByRef obj As _baseContact) As Boolean
        If cmbCountry.Tag IsNot Nothing Then obj.ContactID = CLng(cmbCountry.Tag)
        obj.Country = cmbCountry.Text

        obj.CompanyName = txtCompanyName.Text
        obj.FName = txtFirstName.Text
        obj.LName = txtLastName.Text
        obj.Addr1 = txtAddr1.Text
        obj.Addr2 = txtAddr2.Text
        obj.City = txtCity.Text
        obj.State = txtState.Text
        obj.Zip = txtZip.Text
        obj.Tel = MaskedTextBox_TextOnly(txtPhone)
        obj.Fax = MaskedTextBox_TextOnly(txtFax)
        obj.Residential = optResidential.Checked
        obj.Email = txtEmail.Text
        obj.AccountNumber = txtAccountNo.Text

        obj.CLASS_TYPE = CByte(txtFirstName.Tag)

        obj.CellCarrier = SMS.cmbCellCarrier.Text
        obj.CellDomain = SMS.txtCellDomain.Text
        obj.CellPhone = MaskedTextBox_TextOnly(SMS.txtCellPhone)

        create_ContactObject = True
    End Function

    ''' <summary>
    ''' Starts at True, and each empty ElseIf stops at the first field that differs. Only when every
    ''' compared field matches does the result become False. Account number, class type and the cell
    ''' fields are not part of the comparison.
    ''' </summary>
    Private Function isChanged_ContactObject(ByRef obj As _baseContact) As Boolean
        isChanged_ContactObject = True

        If Not obj.ContactID = cmbCountry.Tag Then
        ElseIf obj.Country <> cmbCountry.Text Then
        ElseIf obj.CompanyName <> txtCompanyName.Text Then
        ElseIf obj.FName <> txtFirstName.Text Then
        ElseIf obj.LName <> txtLastName.Text Then
        ElseIf obj.Addr1 <> txtAddr1.Text Then
        ElseIf obj.Addr2 <> txtAddr2.Text Then
        ElseIf obj.City <> txtCity.Text Then
        ElseIf obj.State <> txtState.Text Then
        ElseIf obj.Zip <> txtZip.Text Then
        ElseIf Not MaskedTextBox_IsTheSameWith(txtPhone, obj.Tel, False) Then
        ElseIf Not MaskedTextBox_IsTheSameWith(txtFax, obj.Fax, False) Then
        ElseIf obj.Residential <> optResidential.Checked Then
        ElseIf obj.Email <> txtEmail.Text Then
        Else
            isChanged_ContactObject = False
        End If
    End Function

    ''' <summary>
    ''' Stamps CreatedOn and turns an unknown class into shipper. A ContactID of 0 takes the insert
    ''' path and any other value takes the update path. When IsSaveEnabled is off, nothing is
    ''' written, but the state is still set and True is returned, so callers close the form as if
    ''' the save had worked.
    ''' </summary>
    Private Function save_Contact(ByRef obj As _baseContact) As Boolean
        obj.CreatedOn = Date.Now
        save_Contact = False

        If obj.TYPE_UNKNOWN = obj.CLASS_TYPE Then obj.CLASS_TYPE = obj.TYPE_SHIPPER

        obj.CellCarrier = SMS.cmbCellCarrier.Text
        obj.CellDomain = SMS.txtCellDomain.Text
        obj.CellPhone = MaskedTextBox_TextOnly(SMS.txtCellPhone)

        If 0 = obj.ContactID Then
            ' Fifteen digits: month, day, two-digit year, hours, minutes, seconds and milliseconds
            ' of the current time.
            obj.UniqueID = String.Format("{0:MMddyyHHmmssfff}", Date.Now)
            If IsSaveEnabled Then
                If RaldeViaDb.Contacts_AddNew(obj) Then
                    ' -1 marks a contact that is inserted but whose real ID is not known yet. The
                    ' block at the end of this function replaces it.
                    obj.ContactID = -1
                    Informational("New contact was added successfully !", "Success !")

                    obj.CURRENT_STATE = obj.STATE_NEWCONTACT

                    save_Contact = True
                End If
            Else
                obj.ContactID = -1
                obj.CURRENT_STATE = obj.STATE_NEWCONTACT

                save_Contact = True
            End If
        Else
            If IsSaveEnabled Then
                If RaldeViaDb.Contacts_Update(obj, False) Then
                    Informational("Existing contact was updated successfully !", "Success !")

                    obj.CURRENT_STATE = obj.STATE_CHANGED

                    save_Contact = True
                End If
            Else
                obj.CURRENT_STATE = obj.STATE_CHANGED

                save_Contact = True
            End If
        End If

        ' Only after a real insert does it read the new ID back. The ID goes into cmbCountry.Tag
        ' so later saves from this form update that row. If the read fails, -1 stays and the user
        ' is told to reopen the form.
        If IsSaveEnabled Then
            If save_Contact Then
                If -1 = obj.ContactID Then
                    If RaldeViaDb.Contacts_GetContactID(obj) Then
                        cmbCountry.Tag = obj.ContactID
                    Else
                        Exclamational("Cancel from the Address form and open it again to select the Contact that you have just added...", "Failed to Read New Contact!")
                        obj.ContactID = -1
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds an AND of exact matches on Addr1, City, State and Zip, skipping empty boxes and the
    ''' field named by searchfield. Example: Addr1 "1 Main St", City "Boise", State "ID", empty Zip
    ''' and searchfield "City" gives "[Addr1]='1 Main St' And [State]='ID'". Returns True only when
    ''' some clause was built.
    ''' </summary>
    Private Function create_FilterByAllAddressFields(ByVal searchfield As String, ByRef expression As String) As Boolean
        Const AndCriteria = " And "
        Dim andCriteriaLength As Int16 = AndCriteria.Length

        expression = String.Empty
        create_FilterByAllAddressFields = False

        Dim sb = New StringBuilder

        If 0 <> txtAddr1.Text.Length AndAlso "Addr1" <> searchfield Then
            sb.Append(String.Format("[Addr1]='{0}'" & AndCriteria, txtAddr1.Text.Replace("'", "''")))
        End If

        If 0 <> txtCity.Text.Length AndAlso "City" <> searchfield Then
            sb.Append(String.Format("[City]='{0}'" & AndCriteria, txtCity.Text.Replace("'", "''")))
        End If

        If 0 <> txtState.Text.Length AndAlso "State" <> searchfield Then
            sb.Append(String.Format("[State]='{0}'" & AndCriteria, txtState.Text.Replace("'", "''")))
        End If

        If 0 <> txtZip.Text.Length AndAlso "Zip" <> searchfield Then
            sb.Append(String.Format("[Zip]='{0}'" & AndCriteria, txtZip.Text.Replace("'", "''")))
        End If

        ' Each clause ends with " And " (5 characters), so the last 5 characters are cut off. When
        ' no clause was added, the length is 0 and the expression stays empty.
        If sb.Length > andCriteriaLength Then
            expression = sb.Remove(sb.Length - andCriteriaLength, andCriteriaLength).ToString
        End If

        create_FilterByAllAddressFields = (0 <> expression.Length)

        sb = Nothing
    End Function

    ''' <summary>
    ''' Does nothing and returns False unless matches are shown. Otherwise it selects rows from
    ''' dtable and records their count in grbAddressMatches.Tag and the caption; two rows give
    ''' "Address Matches (2):". It then rebuilds the list. Returns True only for more than one row.
    ''' The ByRef contactID ends up holding the last row's ID, and stays unchanged when no row
    ''' matches.
    ''' </summary>
    Private Function filter_AddressMatches(ByVal expression As String, Optional ByRef contactID As Long = 0) As Boolean
        If objFormProperties.IsShow_AddressMatches Then
            Dim FoundedRows = dtable.Select(expression)

            filter_AddressMatches = (1 < FoundedRows.Length)

            grbAddressMatches.Tag = FoundedRows.Length
            grbAddressMatches.Text = String.Format("Address Matches ({0}):", FoundedRows.Length)

            lvAddrMatches.Items.Clear()

            Dim aRow As DataRow
            Dim lvItem As ListViewItem
            Dim lvSubItemAddress1 As ListViewItem
            Dim lvSubItemCityStateZip As ListViewItem
            Dim lvSubItemCompanyName As ListViewItem
            Dim lvSubItemContactName As ListViewItem
            Dim lvSubItemAddress2 As ListViewItem

            For Each aRow In FoundedRows
                contactID = CLng(aRow("ID"))

                ' Skips the company line when Name equals "LName, FName". For example, Name
                ' "Smith, John" with FName "John" and LName "Smith" shows only the "John Smith"
                ' contact line.
                If Not _Convert.Null2DefaultValue(aRow("Name"), "") = String.Format("{1}, {0}", _Convert.Null2DefaultValue(aRow("FName"), ""), _Convert.Null2DefaultValue(aRow("LName"), "")) Then
                    lvSubItemCompanyName = lvAddrMatches.Items.Add(_Convert.Null2DefaultValue(aRow("Name"), ""))
                    lvSubItemCompanyName.Tag = contactID
                End If

                If Not String.Empty = _Convert.Null2DefaultValue(aRow("FName"), "") Then
                    lvSubItemContactName = lvAddrMatches.Items.Add(String.Format("{0} {1}", _
                        _Convert.Null2DefaultValue(aRow("FName"), ""), _
                        _Convert.Null2DefaultValue(aRow("LName"), "")))
                    lvSubItemContactName.Tag = contactID
                End If

                ' Every line of a contact carries that contact's ID in its Tag, so clicking any of
                ' its lines selects the same contact.
                lvSubItemAddress1 = lvAddrMatches.Items.Add(_Convert.Null2DefaultValue(aRow("Addr1"), ""))
                lvSubItemAddress1.Tag = contactID

                If Not String.Empty = _Convert.Null2DefaultValue(aRow("Addr2"), "") Then
                    lvSubItemAddress2 = lvAddrMatches.Items.Add(_Convert.Null2DefaultValue(aRow("Addr2"), ""))
                    lvSubItemAddress2.Tag = contactID
                End If

                lvSubItemCityStateZip = lvAddrMatches.Items.Add(String.Format("{0}, {1} {2}", _
                     _Convert.Null2DefaultValue(aRow("City"), ""), _
                     _Convert.Null2DefaultValue(aRow("State"), ""), _
                     _Convert.Null2DefaultValue(aRow("Zip"), "")))
                lvSubItemCityStateZip.Tag = contactID

                ' Blank separator line between contacts. Its Tag of 0 makes the click handlers
                ' ignore it.
                lvItem = lvAddrMatches.Items.Add("")
                lvItem.Tag = 0
            Next
        Else
            Return False ' address matches are not shown on the form
        End If
    End Function

    ''' <summary>
    ''' Returns whether the city list is showing. The zip KeyUp handler moves focus to the list only
    ''' when the user has to choose.
    ''' </summary>
    Private Function load_CityStateList(ByVal zipcode As String) As Boolean
        Dim dreader As DbDataReader = Nothing
        Dim ListCount As Int32 = 0

        ' When a multi-row list is already loaded for this zip, it is shown again with no new
        ' lookup. Any other zip is looked up afresh.
        If 1 < lvCityZip.Items.Count AndAlso lvCityZip.Items(0).SubItems(2).Text = zipcode Then
            lvCityZip.Visible = True
        Else
            list_Clear()

            If ZipCodesDb.GetCityState(zipcode, dreader) Then
                Dim lvItem As ListViewItem = Nothing

                While dreader.Read
                    ' Reader columns 0, 1 and 2 are city, state and zip, the same order
                    ' list_SelectItem reads from the list items.
                    lvItem = lvCityZip.Items.Add(_Convert.Null2DefaultValue(dreader.Item(0), ""))
                    lvItem.SubItems.Add(_Convert.Null2DefaultValue(dreader.Item(1), ""))

                    lvItem.SubItems.Add(_Convert.Null2DefaultValue(dreader.Item(2), ""))

                    ListCount += 1
                End While
                dreader.Close()

                ' Three rows show the list with the first item selected. One row fills the city,
                ' state and zip boxes directly. No rows leaves the list hidden and the boxes
                ' unchanged.
                lvCityZip.Visible = ListCount > 1

                If lvCityZip.Visible Then
                    lvCityZip.BringToFront()

                    lvCityZip.Items(0).Selected = True
                Else
                    If lvItem IsNot Nothing Then list_SelectItem(lvItem)
                End If
            End If
        End If

        load_CityStateList = lvCityZip.Visible
    End Function

    ''' <summary>
    ''' Copies the item's city, state and zip into the boxes. Returns True when the city is not
    ''' empty, and only then moves focus past txtCity. Callers hide the list when it returns True.
    ''' </summary>
    Private Function list_SelectItem(ByVal lvItem As ListViewItem) As Boolean
        txtCity.Text = lvItem.Text
        txtState.Text = lvItem.SubItems(1).Text
        txtZip.Text = lvItem.SubItems(2).Text

        list_SelectItem = (0 <> txtCity.Text.Length)
        If list_SelectItem Then Call Form_SetFocus_NextControl(txtCity.TabIndex, Me)
    End Function

    Private Sub list_Clear()
        lvCityZip.Visible = False
        lvCityZip.Items.Clear()
    End Sub

    ''' <summary>
    ''' Save Changes and Apply are enabled only when cmbCountry.Tag, the contact ID, is not 0, so a
    ''' brand-new contact with ID 0 has both disabled. Verify needs Addr1 to be at least two
    ''' characters long.
    ''' </summary>
    Private Sub set_ButtonsState()
        cmdSaveChanges.Enabled = Not (0 = cmbCountry.Tag)
        cmdVerify.Enabled = 1 < txtAddr1.Text.Length
        cmdApply.Enabled = cmdSaveChanges.Enabled

        change_picSMS()
    End Sub

    ''' <summary>
    ''' A US number gets the mask from _AddressEntry.Get_PhoneMask_USA. Any other country clears the
    ''' mask and returns True, so digits are entered freely.
    ''' </summary>
    Private Function get_PhoneMask(ByRef phone As MaskedTextBox) As Boolean
        If "United States" = cmbCountry.Text Then
            get_PhoneMask = _AddressEntry.Get_PhoneMask_USA(phone)
        Else
            phone.Mask = ""
            Return True
        End If
    End Function
#End Region

#Region " Form Events "

    ''' <summary>
    ''' Leaving the country combo always sends focus to the company name box.
    ''' </summary>
    Private Sub cmbCountry_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCountry.LostFocus
        txtCompanyName.Select()
    End Sub

    Private Sub cmbCountry_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCountry.Click
        Try
            ' The list can be empty after clear_Form, so it is refilled when first clicked.
            If 0 = cmbCountry.Items.Count Then load_Country()

            set_ButtonsState()
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select Country from the list...", "")
        End Try
    End Sub

    Private Sub lvCityZip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvCityZip.Click
        Try
            ' SelectedItems(0) throws when nothing is selected. The Catch reports that instead of
            ' letting it escape. The list hides once a city has been applied.
            lvCityZip.Visible = Not list_SelectItem(lvCityZip.SelectedItems(0))
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select City and State from the list...", "")
        End Try
    End Sub

    Private Sub lvAddrMatches_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAddrMatches.Click
        Try
            ' Clearing the filter key first stops the TextChanged handlers from re-filtering the
            ' list while read_AddressMatches writes the picked row into the boxes.
            whatFilterInUse = String.Empty

            If lvAddrMatches.SelectedItems(0).Tag IsNot Nothing Then
                ' Only contact lines have a positive Tag. Separator lines have Tag 0.
                If 0 < lvAddrMatches.SelectedItems(0).Tag Then
                    read_AddressMatches(CLng(lvAddrMatches.SelectedItems(0).Tag))

                    set_ButtonsState()
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select the Address...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the picked contact the same way a click does, then closes at once if it passes
    ''' validation. Otherwise the form stays open with refreshed buttons.
    ''' </summary>
    Private Sub lvAddrMatches_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvAddrMatches.DoubleClick
        Try
            whatFilterInUse = String.Empty

            If lvAddrMatches.SelectedItems(0).Tag IsNot Nothing Then
                If 0 < lvAddrMatches.SelectedItems(0).Tag Then
                    read_AddressMatches(CLng(lvAddrMatches.SelectedItems(0).Tag))

                    If validate_ContactOnForm(True) Then
                        form_Close()
                    Else
                        set_ButtonsState()
                    End If
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select the Address...", "")
        End Try
    End Sub

    Private Sub txtCompanyName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.GotFocus
        whatFilterInUse = "Company"
    End Sub

    Private Sub txtLastName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.GotFocus
        whatFilterInUse = "LName"
    End Sub

    Private Sub txtCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.GotFocus
        whatFilterInUse = "City"
        ' With the city/state search switched off, the box shows a tooltip about the
        ' magnifying-glass icon.
        If picSearchCityState.BorderStyle = BorderStyle.None Then toolTip_MagnifyingGlass(txtCity)
    End Sub

    Private Sub txtState_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.GotFocus
        whatFilterInUse = "State"
        If picSearchCityState.BorderStyle = BorderStyle.None Then toolTip_MagnifyingGlass(txtState)
    End Sub

    Private Sub txtZip_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZip.GotFocus
        whatFilterInUse = "Zip"
        If picSearchCityState.BorderStyle = BorderStyle.None Then toolTip_MagnifyingGlass(txtZip)
    End Sub

    ''' <summary>
    ''' whatFilterInUse still names the field that had focus before the phone box, so the combined
    ''' address filter leaves that field out. Only after the search does the key change to "Phone".
    ''' Example: coming from Zip, the filter uses Addr1, City and State.
    ''' </summary>
    Private Sub txtPhone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhone.GotFocus
        If picSearchCityState.BorderStyle = BorderStyle.None Then
            Dim expression = String.Empty
            If create_FilterByAllAddressFields(whatFilterInUse, expression) Then filter_AddressMatches(expression)
        End If

        whatFilterInUse = "Phone"
    End Sub

    Private Sub txtAccountNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountNo.GotFocus
        whatFilterInUse = "Account"
    End Sub

    ''' <summary>
    ''' Tooltip failures are ignored, because the hint is only cosmetic.
    ''' </summary>
    Private Sub toolTip_MagnifyingGlass(ByVal sender As TextBox)
        Try
            ToolTip1.SetToolTip(sender, "Click 'Magnifying Glass' icon to search...")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any error while the user is typing is ignored, so a failed filter never interrupts typing.
    ''' </summary>
    Private Sub txtCompanyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.TextChanged
        Try
            ' Setting Text moves the caret to the start. Putting it back at position 1 lets the
            ' user keep typing after the upper-cased first letter.
            If 1 = txtCompanyName.Text.Length Then
                txtCompanyName.Text = txtCompanyName.Text.ToUpper
                txtCompanyName.SelectionStart = 1
            ElseIf 1 < txtCompanyName.Text.Length Then
                ' Proper casing and the exact-name filter apply only while the company box itself
                ' has focus, and the filter runs only with the company search switched on.
                If "Company" = whatFilterInUse Then
                    ToProperCase(txtCompanyName)

                    If picSearchCompany.BorderStyle = BorderStyle.Fixed3D Then filter_AddressMatches(String.Format("[Name]='{0}'", txtCompanyName.Text.Replace("'", "''")))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' First names are proper-cased on every change and never start a search.
    ''' </summary>
    Private Sub txtFirstName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged
        Try
            ToProperCase(txtFirstName)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtLastName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged
        Try
            If 1 = txtLastName.Text.Length Then
                txtLastName.Text = txtLastName.Text.ToUpper
                txtLastName.SelectionStart = 1
            ElseIf 1 < txtLastName.Text.Length Then
                ' Exact last-name match on each keystroke while the box has focus and its search
                ' is switched on.
                If "LName" = whatFilterInUse Then
                    If picSearchLName.BorderStyle = BorderStyle.Fixed3D Then filter_AddressMatches(String.Format("[LName]='{0}'", txtLastName.Text.Replace("'", "''")))
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtAddr1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr1.TextChanged
        Try
            ' Buttons are refreshed here because Verify depends on the length of Addr1.
            ToProperCase(txtAddr1)

            set_ButtonsState()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtAddr2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAddr2.TextChanged
        Try
            ToProperCase(txtAddr2)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtCity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged
        Try
            ToProperCase(txtCity)

            If 1 = txtCity.Text.Length Then
                txtCity.SelectionStart = 1
            ElseIf 1 < txtCity.Text.Length Then
                ' With the city/state search on, it filters on the city alone. With it off, it
                ' filters on the other address fields; for example, Addr1 "1 Main St" gives
                ' "[Addr1]='1 Main St'", with City left out because it is the field being typed.
                If "City" = whatFilterInUse Then
                    Dim expression = String.Empty
                    If picSearchCityState.BorderStyle = BorderStyle.Fixed3D Then
                        filter_AddressMatches(String.Format("[City]='{0}'", txtCity.Text.Replace("'", "''")))
                    ElseIf create_FilterByAllAddressFields(whatFilterInUse, expression) Then
                        filter_AddressMatches(expression)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same rules as the city box, without proper casing.
    ''' </summary>
    Private Sub txtState_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.TextChanged
        If 1 = txtState.Text.Length Then
            txtState.SelectionStart = 1
        ElseIf 1 < txtState.Text.Length Then
            If "State" = whatFilterInUse Then
                Dim expression = String.Empty
                If picSearchCityState.BorderStyle = BorderStyle.Fixed3D Then
                    filter_AddressMatches(String.Format("[State]='{0}'", txtState.Text.Replace("'", "''")))
                ElseIf create_FilterByAllAddressFields(whatFilterInUse, expression) Then
                    filter_AddressMatches(expression)
                End If
            End If
        End If
    End Sub

    Private Sub txtZip_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZip.TextChanged
        If 1 = txtZip.Text.Length Then
            txtZip.SelectionStart = 1
        ElseIf 3 < txtZip.Text.Length Then
            If "Zip" = whatFilterInUse Then
                Dim expression = String.Empty
                If picSearchCityState.BorderStyle = BorderStyle.Fixed3D Then
                    filter_AddressMatches(String.Format("[Zip] Like '{0}%'", txtZip.Text.Replace("'", "''")))
                ElseIf create_FilterByAllAddressFields(whatFilterInUse, expression) Then
                    filter_AddressMatches(expression)
                End If
            End If
        End If

        set_ButtonsState()
    End Sub

    Private Sub txtPhone_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhone.TextChanged
        Try
            Dim founded As Long = 0

            ' Runs only while the phone box has focus. The mask is applied first, and searching
            ' starts once more than four digits are typed and the phone search is switched on.
            If "Phone" = whatFilterInUse Then
                If get_PhoneMask(txtPhone) Then
                    If 4 < MaskedTextBox_TextOnly(txtPhone).Length Then
                        ' Tag is reset before each search, so a stale single-match ID is not
                        ' reused by autofill_Phone.
                        txtPhone.Tag = 0

                        Dim expression As String = String.Empty

                        If picSearchPhone.BorderStyle = BorderStyle.Fixed3D Then
                            expression = MaskedTextBox_TextOnly(txtPhone)

                            If 10 < expression.Length AndAlso "-" = txtPhone.Text.Substring(expression.Length - 1) Then expression = txtPhone.Text.Substring(0, expression.Length - 1)

                            ' filter_AddressMatches returns False for zero or one row. In that
                            ' case Tag gets the single row's ID, or 0 when none matched. Enter
                            ' then loads that ID through autofill_Phone.
                            If Not filter_AddressMatches(String.Format("[Phone] Like '{0}%'", expression), founded) Then txtPhone.Tag = founded
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtFax_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFax.TextChanged
        ' Reapplies the fax mask for the current country on every change, including changes made
        ' by code.
        Call get_PhoneMask(txtFax)
    End Sub

    Private Sub txtAccountNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountNo.TextChanged
        ' Prefix search on the account number [AR] from three characters on, only while this box
        ' has focus and its search is on.
        If 1 = txtAccountNo.Text.Length Then
            txtAccountNo.SelectionStart = 1
        ElseIf 2 < txtAccountNo.Text.Length Then
            If "Account" = whatFilterInUse Then
                If picSearchAccountNo.BorderStyle = BorderStyle.Fixed3D Then filter_AddressMatches(String.Format("[AR] Like '{0}%'", txtAccountNo.Text.Replace("'", "''")))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Errors are reported. In the no-comma case with both names empty, focus is not moved
    ''' anywhere.
    ''' </summary>
    Private Sub txtCompanyName_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtCompanyName.LostFocus
        Try
            Dim posOfComma As Integer = InStr(txtCompanyName.Text, ",")

            ' ", INC" or " INC." makes the address commercial and leaves the name boxes as they
            ' are.
            If _Controls.Contains(txtCompanyName.Text, ", INC", False) Or _Controls.Contains(txtCompanyName.Text, " INC.", False) Then
                optCommercial.Checked = True
            ElseIf 0 = txtLastName.Text.Length AndAlso 0 = txtFirstName.Text.Length Then
                ' With both name boxes empty, a comma splits the company text into names. InStr is
                ' 1-based, so posOfComma - 1 is the number of characters before the comma, and
                ' that part becomes the last name. The rest goes through _Controls.Mid into the
                ' first name.
                If 0 < posOfComma Then
                    txtLastName.Text = _Controls.Left(txtCompanyName.Text, posOfComma - 1).Trim()
                    txtFirstName.Text = _Controls.Mid(txtCompanyName.Text, posOfComma).Trim()

                    optResidential.Checked = True

                    txtAddr1.Select()

                    Exit Sub
                End If
            Else
                If 0 < posOfComma Then
                    optResidential.Checked = True

                    txtAddr1.Select()

                    Exit Sub
                Else
                    txtAddr1.Select()
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Fills an empty company box with "Last, First" and marks the address residential. This is the
    ''' same form the load filter and the match-line check expect.
    ''' </summary>
    Private Sub txtLastName_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtLastName.LostFocus

        Try
            If 0 = txtCompanyName.Text.Length Then
                If 0 <> txtFirstName.Text.Length AndAlso 0 <> txtLastName.Text.Length Then
                    txtCompanyName.Text = String.Format("{0}, {1}", txtLastName.Text, txtFirstName.Text)

                    optResidential.Checked = True
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select Residential Address type...", "")
        End Try

    End Sub

    ''' <summary>
    ''' KeyUp is used so the zip text already includes the key just typed. Tab, Backspace and Delete
    ''' are ignored, so leaving or editing the box does not reopen the city list. Enter tries to
    ''' apply the form.
    ''' </summary>
    Private Sub txtZip_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZip.KeyUp
        Try
            If Keys.Return = e.KeyCode Then
                Call Me.cmdApply_State()
            ElseIf Keys.Tab <> e.KeyCode And _
                    Keys.Back <> e.KeyCode And _
                    Keys.Delete <> e.KeyCode Then
                If cmbCountry.Text = "United States" AndAlso _
                    IsNumeric(txtZip.Text) AndAlso _
                    txtZip.Text.Length = defaultOfZipCodeLength AndAlso _
                    load_CityStateList(txtZip.Text) Then
                    SetFoucus(lvCityZip)
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to load ZipCode for City & State lookup...", "")
        End Try
    End Sub

#End Region

#Region " Key Pressed "
    ''' <summary>
    ''' Enter in the country combo validates and applies the form.
    ''' </summary>
    Private Sub cmbCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCountry.KeyDown
        If Keys.Return = e.KeyCode Then
            Call cmdApply_State()
        End If
    End Sub

    ''' <summary>
    ''' When both the company and last-name boxes are empty, Enter only toggles the search icon.
    ''' With exactly one match, the company search on, and a Tag set and not -1, GetItemID resolves
    ''' the typed name into objContact.ContactID. That contact's row is then loaded and focus moves
    ''' on.
    ''' </summary>
    Private Sub txtCompanyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompanyName.KeyDown
        Try
            If Keys.Return = e.KeyCode Then
                If 0 = txtCompanyName.Text.Length And 0 = txtLastName.Text.Length Then
                ElseIf txtCompanyName.Tag IsNot Nothing And 0 <> txtCompanyName.Text.Length Then
                    If 1 = grbAddressMatches.Tag AndAlso picSearchCompany.BorderStyle = BorderStyle.Fixed3D Then
                        If Not -1 = txtCompanyName.Tag Then
                            If objAutoComplete.GetItemID(CInt(txtCompanyName.Tag), txtCompanyName.Text, objContact.ContactID) Then
                                whatFilterInUse = "Company"

                                If read_AddressMatches(objContact.ContactID) Then
                                    set_ButtonsState()

                                    Form_SetFocus_NextControl(txtCompanyName.TabIndex, Me)
                                End If
                            End If
                        End If
                    End If
                End If

                ' Toggling happens only when the box is empty, so Enter on a filled box never
                ' switches the search.
                picSearch_OnOff_fromEnterKey(txtCompanyName, picSearchCompany)
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select related Address to the selected Business Name...", "")
        End Try
    End Sub

    Private Sub txtFirstName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFirstName.KeyDown
        If Keys.Return = e.KeyCode Then
            Call cmdApply_State()
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as the company box, keyed on the last name. Other cases with text, such as a Tag
    ''' of Nothing, go to cmdApply_State instead.
    ''' </summary>
    Private Sub txtLastName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLastName.KeyDown
        Try
            If Keys.Return = e.KeyCode Then
                If 0 = txtLastName.Text.Length And 0 = txtCompanyName.Text.Length Then
                ElseIf txtLastName.Tag IsNot Nothing And 0 <> txtLastName.Text.Length Then
                    If 1 = grbAddressMatches.Tag AndAlso picSearchLName.BorderStyle = BorderStyle.Fixed3D Then
                        If Not -1 = txtLastName.Tag Then
                            If objAutoComplete.GetItemID(CInt(txtLastName.Tag), txtLastName.Text, objContact.ContactID) Then
                                whatFilterInUse = "LName"

                                If read_AddressMatches(objContact.ContactID) Then
                                    set_ButtonsState()

                                    Form_SetFocus_NextControl(txtLastName.TabIndex, Me)
                                End If
                            End If
                        End If
                    End If
                Else
                    cmdApply_State()
                End If

                picSearch_OnOff_fromEnterKey(txtLastName, picSearchLName)
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select related Address for the selected Last Name...", "")
        End Try
    End Sub

    Private Sub lvCityZip_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvCityZip.KeyDown
        Try
            If Keys.Return = e.KeyCode Then
                ' Enter on the city list applies the selected item, the same way a click does.
                lvCityZip.Visible = Not list_SelectItem(lvCityZip.SelectedItems(0))

                If objFormProperties.IsShow_AddressMatches Then
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select City and State from the list...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Enter refreshes the buttons and, on an empty box, toggles the shared city/state search icon.
    ''' </summary>
    Private Sub txtCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCity.KeyDown
        If Keys.Return = e.KeyCode Then
            set_ButtonsState()

            picSearch_OnOff_fromEnterKey(txtCity, picSearchCityState)
        End If
    End Sub

    Private Sub txtState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtState.KeyDown
        If Keys.Return = e.KeyCode Then
            picSearch_OnOff_fromEnterKey(txtState, picSearchCityState)
        End If
    End Sub

    Private Sub txtZip_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZip.KeyDown
        If Keys.Return = e.KeyCode Then
            picSearch_OnOff_fromEnterKey(txtZip, picSearchCityState)
        End If
    End Sub

    Private Sub txtAddr1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddr1.KeyDown
        If Keys.Return = e.KeyCode Then
            Call cmdApply_State()
        End If
    End Sub

    Private Sub txtAddr2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAddr2.KeyDown
        If Keys.Return = e.KeyCode Then
            Call cmdApply_State()
        End If
    End Sub

    Private Sub txtPhone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPhone.KeyDown
        Try
            ' Enter loads the single contact remembered in txtPhone.Tag. On an empty box it
            ' toggles the phone search icon.
            If Keys.Return = e.KeyCode AndAlso autofill_Phone(txtPhone.Text) Then set_ButtonsState()
            If Keys.Return = e.KeyCode AndAlso (objFormProperties.IsShow_AddressMatches And 0 = txtPhone.Text.Length) Then
                If picSearchPhone.BorderStyle = BorderStyle.None Then
                    picSearchPhone.BorderStyle = BorderStyle.Fixed3D
                Else
                    picSearchPhone.BorderStyle = BorderStyle.None
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select related Address for the selected Phone Number...", "")
        End Try
    End Sub

    Private Sub txtFax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFax.KeyDown
        If Keys.Return = e.KeyCode Then
            Call cmdApply_State()
        End If
    End Sub

    Private Sub txtEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmail.KeyDown
        If Keys.Return = e.KeyCode Then
            Call cmdApply_State()
        End If
    End Sub

    ''' <summary>
    ''' Enter on an empty box toggles the account search. The account box has no apply-on-Enter.
    ''' </summary>
    Private Sub txtAccountNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAccountNo.KeyDown
        If Keys.Return = e.KeyCode Then
            picSearch_OnOff_fromEnterKey(txtAccountNo, picSearchAccountNo)
        End If
    End Sub
#End Region

#Region " AutoComplete Properties "
    ''' <summary>
    ''' Builds the list from dtable when it already has rows. Otherwise it queries the database:
    ''' with matches shown it fetches every column and keeps them in dtable for filtering. With
    ''' matches hidden it fetches only ID and Name, and dtable stays unloaded.
    ''' </summary>
    Private Function autofill_CompanyName() As Boolean
        If dtable IsNot Nothing AndAlso 0 < dtable.Rows.Count Then
            autofill_CompanyName = objAutoComplete.Create_AutoCompleteCollection(txtCompanyName, "ID", "Name", dtable, -1)
        Else
            Dim sql2exe As String = String.Empty

            If objFormProperties.IsShow_AddressMatches Then
                sql2exe = "Select [ID], [Name], [FName], [LName], [Addr1], [Addr2], [City], [State], [Zip], [Phone], [Fax], [Residential], [EMail], [Country], [AR], [Class], [CellPhone], [CellProvider], [CellDomain] From Contacts Where [Name] is Not NULL And [Name] <> '' Order by [Name]"

                autofill_CompanyName = autofill_TextBox(txtCompanyName, sql2exe, dtable)
            Else
                sql2exe = "Select [ID], [Name] From Contacts Where [Name] is Not NULL And [Name] <> '' Order by [Name]"

                autofill_CompanyName = autofill_TextBox(txtCompanyName, sql2exe)
            End If
        End If
    End Function
    Private Function autofill_LastName() As Boolean
        ' Reuses the rows already loaded by company autocomplete, keyed on the LName column.
        If dtable IsNot Nothing AndAlso 0 < dtable.Rows.Count Then
            autofill_LastName = objAutoComplete.Create_AutoCompleteCollection(txtLastName, "ID", "LName", dtable, -1)
        Else
            Dim sql2exe As String = String.Empty

            ' The last-name query loads dtable only when company autocomplete has not already done
            ' so, as it does only with the company box shown. Its WHERE clause still filters on Name.
            If objFormProperties.IsShow_AddressMatches And Not (objFormProperties.IsShow_CompanyName And objFormProperties.IsAutoComplete_CompanyName) Then
                sql2exe = "Select [ID], [LName], [FName], [Name], [Addr1], [Addr2], [City], [State], [Zip], [Phone], [Fax], [Residential], [EMail], [Country], [AR], [Class], [CellPhone], [CellProvider], [CellDomain] From Contacts Where [Name] is Not NULL And [Name] <> '' Order by [Name]"

                autofill_LastName = autofill_TextBox(txtLastName, sql2exe, dtable)
            Else
                sql2exe = "Select [ID], [LName] From Contacts Where [LName] is Not NULL And [LName] <> '' Order by [LName]"

                autofill_LastName = autofill_TextBox(txtLastName, sql2exe)
            End If
        End If
    End Function
    ''' <summary>
    ''' Uses dtable's City column when rows are loaded, otherwise a query that lists only the
    ''' non-empty cities.
    ''' </summary>
    Private Function autofill_City() As Boolean
        If dtable IsNot Nothing AndAlso 0 < dtable.Rows.Count Then
            autofill_City = objAutoComplete.Create_AutoCompleteCollection(txtCity, "ID", "City", dtable, -1)
        Else
            Dim sql2exe As String = "Select [ID], [City] From Contacts Where [City] is Not NULL And [City] <> '' Order by [City]"

            autofill_City = autofill_TextBox(txtCity, sql2exe)
        End If
    End Function

    Private Function autofill_Phone(ByVal phone As String) As Boolean
        autofill_Phone = False

        ' Acts only when the last filter found exactly one row and the phone search is on. It then
        ' loads the contact whose ID txtPhone_TextChanged stored in txtPhone.Tag.
        If 1 = grbAddressMatches.Tag AndAlso picSearchPhone.BorderStyle = BorderStyle.Fixed3D Then
            Dim temppPhone As New MaskedTextBox

            temppPhone.Mask = "###-###-####"
            temppPhone.Text = phone

            whatFilterInUse = "Phone"
            If txtPhone.Tag IsNot Nothing Then If 0 < txtPhone.Tag Then autofill_Phone = read_AddressMatches(CLng(txtPhone.Tag))

            temppPhone.Dispose()
        End If
    End Function

    ''' <summary>
    ''' The ByRef table parameter shadows the field. Callers pass the field itself, so the table the
    ''' component fills becomes the form's dtable.
    ''' </summary>
    Private Function autofill_TextBox(ByVal txt As TextBox, ByVal sql2exe As String, ByRef dtable As DataTable) As Boolean
        Dim ErrString As String = String.Empty

        autofill_TextBox = objAutoComplete.Create_AutoCompleteCollection( _
            txt, _
            1, _
            DbCode.RaldeViaDb.path2db, _
            sql2exe, _
            dtable, _
            ErrString, _
            -1)

        If Not autofill_TextBox Then
            ' The message uses the box name without "txt", so txtCompanyName gives "Failed to
            ' auto-fill CompanyName...".
            _MsgBox.ErrorMessage(ErrString, String.Concat("Failed to auto-fill ", txt.Name.Replace("txt", ""), "..."), "")
        End If
    End Function
    ''' <summary>
    ''' Overload that builds only the autocomplete list and keeps no table.
    ''' </summary>
    Private Function autofill_TextBox(ByVal txt As TextBox, ByVal sql2exe As String) As Boolean
        Dim ErrString As String = String.Empty

        autofill_TextBox = objAutoComplete.Create_AutoCompleteCollection( _
            txt, _
            1, _
            DbCode.RaldeViaDb.path2db, _
            sql2exe, _
            ErrString, _
            -1)

        If Not autofill_TextBox Then
            _MsgBox.ErrorMessage(ErrString, String.Concat("Failed to auto-fill ", txt.Name.Replace("txt", ""), "..."), "")
        End If
    End Function
#End Region

#Region " Buttons Actions "
    ''' <summary>
    ''' Validates objContact through _FedExWeb when a FedEx meter number is set, otherwise through
    ''' _EndiciaWeb.Submit_DialAZip. On success the corrected object is copied back with
    ''' isitVarified True, so the comma/INC address-type guess is skipped.
    ''' </summary>
    Private Function verify_Address() As Boolean
        If "" <> FedEx_Data2XML.Client_MeterNumber Then
            verify_Address = _FedExWeb.Submit_AddressValidation(objContact)
        Else
            verify_Address = _EndiciaWeb.Submit_DialAZip(String.Empty, objContact)
        End If

        If verify_Address Then
            read_ContactObject(objContact, True)
        End If
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' objContact.ContactID is left at 0 when the form closes through Cancel.
        objContact.ContactID = 0

        Call form_Close()
    End Sub

    ''' <summary>
    ''' Closes after validation without copying the form into objContact or saving. Saving happens
    ''' through cmdApply_State, Save Changes or Save As New.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        Try
            If validate_ContactOnForm(True) Then
                Call form_Close()
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to select the Address...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Enter-key path: after validation, cmdApply_Execute saves only if something changed.
    ''' </summary>
    Private Sub cmdApply_State()
        Try
            If validate_ContactOnForm(True) Then cmdApply_Execute()
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to save the Address...", "")
        End Try
    End Sub

    ''' <summary>
    ''' An unchanged contact closes without a save. A changed one is copied and saved, and the form
    ''' closes only when the save succeeds.
    ''' </summary>
    Private Sub cmdApply_Execute()
        If isChanged_ContactObject(objContact) Then
            If create_ContactObject(objContact) AndAlso save_Contact(objContact) Then Call form_Close()
        Else
            Call form_Close()
        End If
    End Sub

    ''' <summary>
    ''' The form is copied into objContact first, because verify_Address works on objContact. After
    ''' a successful verification Apply is disabled. Finally always restores the cursor and
    ''' re-enables Verify.
    ''' </summary>
    Private Sub cmdVerify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVerify.Click
        Try
            Cursor = Cursors.WaitCursor
            cmdVerify.Enabled = False

            Call create_ContactObject(objContact)

            If verify_Address() Then
                cmdApply.Enabled = False
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to save verified Address...", "")
        Finally
            Cursor = Cursors.Default
            cmdVerify.Enabled = True
        End Try
    End Sub

    Private Sub cmdSaveAsNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveAsNew.Click
        Try
            Dim isUnchanged As Boolean = False
            If validate_ContactOnForm(True) Then
                ' The check runs before create_ContactObject, because after the copy the object
                ' would always equal the form.
                isUnchanged = Not isChanged_ContactObject(objContact)
                If create_ContactObject(objContact) Then
                    ' ID 0 sends save_Contact down the insert path, so the data is stored as a new
                    ' contact.
                    objContact.ContactID = 0
                    ' And evaluates both sides, so save_Contact runs even when Apply is disabled.
                    ' If the data was unchanged and the save succeeded with Apply enabled, the
                    ' form stays open with Apply on. In every other case it closes.
                    If cmdApply.Enabled And save_Contact(objContact) Then
                        If isUnchanged Then
                            cmdApply.Enabled = True
                        Else
                            Call form_Close()
                        End If
                    Else
                        Call form_Close()
                    End If
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to save the new Address...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the current ContactID, so a positive ID is updated in place and 0 is inserted. The
    ''' form closes only after a successful save.
    ''' </summary>
    Private Sub cmdSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveChanges.Click
        Try
            If validate_ContactOnForm(True) Then
                If create_ContactObject(objContact) Then
                    If save_Contact(objContact) Then
                        Call form_Close()
                    End If
                End If
            End If
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to save the existing Address...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Joins the non-empty Addr1, City, State and Zip, with spaces turned into "+" and each part
    ''' followed by ",+". For example, "1 Main St" and "Boise" give "1+Main+St,+Boise,+".
    ''' Process.Start then opens the maps address in the default handler.
    ''' </summary>
    Private Sub cmdGoogleMaps_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdGoogleMaps.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim url2googleMaps = New System.Text.StringBuilder

            If String.Empty <> txtAddr1.Text Then url2googleMaps.Append(String.Format("{0},+", txtAddr1.Text.Replace(" ", "+")))
            If String.Empty <> txtCity.Text Then url2googleMaps.Append(String.Format("{0},+", txtCity.Text.Replace(" ", "+")))
            If String.Empty <> txtState.Text Then url2googleMaps.Append(String.Format("{0},+", txtState.Text.Replace(" ", "+")))
            If String.Empty <> txtZip.Text Then url2googleMaps.Append(String.Format("{0},+", txtZip.Text.Replace(" ", "+")))

            Process.Start(String.Format("https://www.google.com/maps/place/{0}", url2googleMaps.ToString))

            url2googleMaps = Nothing
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to Google Map Address...", "")
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

#Region " PictureBox Actions "
    ''' <summary>
    ''' Shared by all five search icons, and it does nothing unless matches are shown. A click flips
    ''' the border. Switching on runs a prefix search for that icon's field. Switching off only
    ''' changes the border, and the current list stays.
    ''' </summary>
    Private Sub picSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSearchCompany.Click, picSearchLName.Click, picSearchPhone.Click, picSearchCityState.Click, picSearchAccountNo.Click
        If objFormProperties.IsShow_AddressMatches Then
            Dim current As PictureBox = CType(sender, PictureBox)

            If current.BorderStyle = BorderStyle.None Then
                current.BorderStyle = BorderStyle.Fixed3D

                Select Case current.Name
                    Case picSearchCompany.Name
                        If Not 0 = txtCompanyName.Text.Length Then filter_AddressMatches(String.Format("[Name] Like '{0}%'", txtCompanyName.Text.Replace("'", "''")))
                    Case picSearchLName.Name
                        If Not 0 = txtLastName.Text.Length Then filter_AddressMatches(String.Format("[LName] Like '{0}%'", txtLastName.Text.Replace("'", "''")))
                    ' City takes priority, then state, then zip; only the first non-empty box is
                    ' searched.
                    Case picSearchCityState.Name
                        If Not 0 = txtCity.Text.Length Then
                            filter_AddressMatches(String.Format("[City] Like '{0}%'", txtCity.Text.Replace("'", "''")))
                        ElseIf Not 0 = txtState.Text.Length Then
                            filter_AddressMatches(String.Format("[State] Like '{0}%'", txtState.Text.Replace("'", "''")))
                        ElseIf Not 0 = txtZip.Text.Length Then
                            filter_AddressMatches(String.Format("[Zip] Like '{0}%'", txtZip.Text.Replace("'", "''")))
                        End If
                    Case picSearchPhone.Name
                        If Not 0 = txtPhone.Text.Length Then filter_AddressMatches(String.Format("[Phone] Like '{0}%'", MaskedTextBox_TextOnly(txtPhone).Replace("'", "''")))
                    Case picSearchAccountNo.Name
                        ' An empty account box lists every contact that has an account number.
                        If 0 = txtAccountNo.Text.Length Then
                            filter_AddressMatches("[AR]<>'' And [AR] Is Not Null")
                        Else
                            filter_AddressMatches(String.Format("[AR] Like '{0}%'", txtAccountNo.Text.Replace("'", "''")))
                        End If
                End Select
            Else
                current.BorderStyle = BorderStyle.None
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter toggles a search icon only on an empty box, and only when matches are shown.
    ''' </summary>
    Private Sub picSearch_OnOff_fromEnterKey(ByVal txt As TextBox, ByRef pic As PictureBox)
        If objFormProperties.IsShow_AddressMatches And 0 = txt.Text.Length Then
            If pic.BorderStyle = BorderStyle.None Then
                pic.BorderStyle = BorderStyle.Fixed3D
            Else
                pic.BorderStyle = BorderStyle.None
            End If
        End If
    End Sub
#End Region

#Region " Popup SMS form "
    Private Sub picSMS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picSMS.Click
        Try
            ' Opened modally with this form as owner. The icon is refreshed afterwards because the
            ' cell fields may have changed.
            SMS.ShowDialog(Me)
            change_picSMS()
        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to open SMS form...", "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows the set icon only when both the cell domain and the cell phone are filled in; either
    ''' one empty shows the other icon.
    ''' </summary>
    Private Sub change_picSMS()
        If 0 <> SMS.txtCellDomain.Text.Length AndAlso 0 <> SMS.txtCellPhone.Text.Length Then
            picSMS.Image = My.Resources.Apps_Sms_B_icon
        Else
            picSMS.Image = My.Resources.SMS_icon1
        End If
    End Sub
#End Region
End Class
