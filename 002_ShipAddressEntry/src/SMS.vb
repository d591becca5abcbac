' A dialog for entering a cell number and the email domain of its carrier. On load it reuses the
' AddressEntry phone number when its own box is empty, then sets the icon and focuses the carrier
' list. Choosing a carrier copies that carrier's domain into the domain box. Edits to the phone or
' domain boxes refresh the SMS icon. Cancel always clears and closes; Save keeps only a complete
' entry. The carrier list is filled only by the public Load_CellProviders, and each call appends
' another full set.
Imports CommonCode._Controls
Imports CommonCode._MsgBox
Public Class SMS
    Private listCellCarrierDomain As New List(Of _CellCarrierNumberDomain)

#Region "UI Events"

    ''' <summary>
    ''' Clearing the phone and domain boxes raises their TextChanged handlers, so the icon drops
    ''' back to the inactive image as well.
    ''' </summary>
    Private Sub clear_Form()
        cmbCellCarrier.Text = String.Empty
        txtCellPhone.Text = String.Empty
        txtCellDomain.Text = String.Empty
    End Sub

    Private Sub SMS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The copy happens only when the box is empty, so a number kept from an earlier Save
            ' survives reopening the form.
            If 0 = txtCellPhone.Text.Length Then
                txtCellPhone.Text = AddressEntry.txtPhone.Text
            End If
            change_SMSicon()
            cmbCellCarrier.Select()
        Catch ex As Exception
            ErrorMessage(ex, "Failed to open SMS form...")
        End Try
    End Sub


    Public Sub Load_CellProviders()
        ' Each domain keeps its leading "@", so a full address is the number followed directly by
        ' the domain.
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("AT&T", "@txt.att.net"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Verizon", "@vtext.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("T - Mobile", "@tmomail.net"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Sprint", "@messaging.sprintpcs.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Alltel", "@message.alltel.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("BellSouth Mobility", "@blsdcs.net"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Blue Sky Frog", "@blueskyfrog.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Boost Mobile", "@myboostmobile.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Cellular South", "@csouth1.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Cellular One West", "@mycellone.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Cellular One", "@mobile.celloneusa.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Cincinnati Bell", "@gocbw.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Centennial Wireless", "@cwemail.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Cincinnati Bell", "@gocbw.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Cricket Wireless", "@sms.mycricket.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Edge Wireless", "@sms.edgewireless.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Einstein PCS", "@einsteinsms.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Metro PCS", "@mymetropcs.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Nextel", "@messaging.nextel.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Orange", "@orange.net"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Pagenet", "@pagenet.pagenet.ca"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("PCS Rogers", "@pcs.rogers.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Powertel", "@voicestream.net"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Rogers", "@pcs.rogers.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Suncom", "@tms.suncom.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Telus", "@msg.telus.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Qwest", "@qwestmp.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Virgin Mobile Canada", "@vmobile.ca"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("U.S. Cellular", "@email.uscc.net"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Virgin Mobile UK", "@vxtras.com"))
        cmbCellCarrier.Items.Add(creat_CarrierDomainObject("Virgin Mobile USA", "@vmobl.com"))
    End Sub

    ''' <summary>
    ''' CellNumber is left at its empty default; only the carrier name and domain are set here.
    ''' </summary>
    Private Function creat_CarrierDomainObject(ByVal carrier As String, ByVal domain As String) As _CellCarrierNumberDomain
        Dim obj As New _CellCarrierNumberDomain
        With obj
            .CellCarrier = carrier
            .CellDomain = domain
        End With
        Return obj
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        clear_Form()
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' The dashes are removed and the rest is measured, so "555-123-4567" becomes
            ' "5551234567", which has length 10 and counts as a full number.
            If 10 = Replace(MaskedTextBox_TextOnly(txtCellPhone), "-", "").Length Then
                ' With 10 digits but no carrier or no domain, the whole entry is cleared. A
                ' complete entry is kept, and the form always closes.
                If 0 = cmbCellCarrier.Text.Length Then
                    clear_Form()
                ElseIf 0 = txtCellDomain.Text.Length Then
                    clear_Form()
                End If
            Else
                ' A number of any other length is no cell number: the whole entry is cleared.
                clear_Form()
            End If


            ' The form closes whether or not the entry was cleared.
            Me.Close()
        Catch ex As Exception
            ' An exception skips Close, so the form stays open with its current values.
            ErrorMessage(ex, "Failed to save SMS data...")
        End Try
    End Sub

    Private Sub cmbCellCarrier_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCellCarrier.SelectedIndexChanged
        Try
            ' An empty carrier text empties the domain and stops, so no stale domain stays paired
            ' with no carrier.
            If 0 = cmbCellCarrier.Text.Length Then
                txtCellDomain.Text = String.Empty
                Exit Sub
            End If

            ' SelectedItem is Nothing when the text matches no list item, and then the domain box
            ' keeps its last value. The cast holds because Load_CellProviders adds only
            ' _CellCarrierNumberDomain items.
            If cmbCellCarrier.SelectedItem IsNot Nothing Then
                txtCellDomain.Text = CType(cmbCellCarrier.SelectedItem, _CellCarrierNumberDomain).CellDomain
            End If
        Catch ex As Exception
            ErrorMessage(ex, "Failed to populate Domain...")
        End Try
    End Sub

    Private Sub txtCellPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCellPhone.TextChanged
        ' The mask helper runs on every edit, before the icon is refreshed.
        _AddressEntry.Get_PhoneMask_USA(txtCellPhone)

        change_SMSicon()
    End Sub

    Private Sub change_SMSicon()
        ' Only the two boxes are tested, so the active icon can show for a number that Save will
        ' still clear for not having 10 digits or for lacking a carrier.
        If 0 <> txtCellDomain.Text.Length AndAlso 0 <> txtCellPhone.TextLength Then
            picSMS.Image = My.Resources.Apps_Sms_B_icon
        Else
            picSMS.Image = My.Resources.SMS_icon1
        End If
    End Sub

    ''' <summary>
    ''' The domain box also changes when a carrier is picked or the form is cleared, so the icon
    ''' follows those changes too.
    ''' </summary>
    Private Sub txtCellDomain_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCellDomain.TextChanged
        change_SMSicon()
    End Sub

#End Region


End Class

#Region "Cell Number & Carrier Domain as object"

''' <summary>
''' Holds one carrier and its domain as one combo box item.
''' </summary>
Public Class _CellCarrierNumberDomain
    Public CellCarrier As String = String.Empty
    Public CellNumber As String = String.Empty
    Public CellDomain As String = String.Empty

    ''' <summary>
    ''' The combo box shows this value for each item, and it becomes cmbCellCarrier.Text, which Save
    ''' and the selection handler test for emptiness.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return CellCarrier
    End Function

End Class

#End Region
