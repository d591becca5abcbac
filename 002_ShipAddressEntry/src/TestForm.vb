Imports FedExWeb

Public Class TestForm
    Private objContact As New CommonShip._baseContact

    ''' <summary>
    ''' Opens Address Entry on the databases in the working folder, with every panel shown and
    ''' saving on, and shows the contact that comes back.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        Dim formProperties As New _FormProperties(Nothing)
        formProperties.IsShow_AddressMatches = True
        formProperties.IsShow_CompanyName = True
        formProperties.IsShow_AddresType = True
        formProperties.IsAutoComplete_CompanyName = True
        formProperties.IsAutoComplete_LastName = True

        ' A checked box verifies through FedEx, an empty meter number through Endicia.
        If chkFedEx.Checked Then
            FedEx_Data2XML.Test_Load_TestCredentials()
        Else
            FedEx_Data2XML.Client_MeterNumber = String.Empty
        End If

        If _AddressEntry.AddressEntry_ShowForm(formProperties, "RaldeVia.mdb", "ZipCodes.mdb", objContact, True) Then
            With objContact
                txtResult.Text = String.Format("ID {0}: {1}{2}{3} {4}{2}{5}{2}{6}, {7} {8}{2}{9}{2}{10}", .ContactID, .CompanyName, vbCrLf, .FName, .LName, .Addr1, .City, .State, .Zip, .Country, .Tel)
            End With
        Else
            txtResult.Text = "No address selected."
        End If
    End Sub
End Class
