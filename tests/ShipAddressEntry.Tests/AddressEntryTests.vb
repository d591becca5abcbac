Imports System.Data.Common
Imports CommonShip
Imports ShipAddressEntry
Imports Xunit

Public Class AddressEntryTests

    Private Function Open_AddressEntry(ByVal obj As _baseContact, ByRef result As Boolean, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        Dim folder As String = Make_Databases()
        Dim props As New _FormProperties(Nothing) With {.IsShow_AddressMatches = True, .IsShow_CompanyName = True, .IsShow_AddresType = True, .IsAutoComplete_CompanyName = True, .IsAutoComplete_LastName = True}
        Dim ok As Boolean
        Dim seen = Run_Modal(Sub() ok = _AddressEntry.AddressEntry_ShowForm(props, IO.Path.Combine(folder, "RaldeVia.mdb"), IO.Path.Combine(folder, "ZipCodes.mdb"), obj, True), steps)
        result = ok
        Return seen
    End Function

    <Fact>
    Public Sub SaveAsNew_InsertsTheContact_AndSelectReturnsIt()
        Dim obj As New _baseContact
        Dim result As Boolean
        Dim seen = Open_AddressEntry(obj, result,
            Sub(f)
                Dim form = CType(f, AddressEntry)
                form.txtCompanyName.Text = "Smith, John"
                form.txtAddr1.Text = "7 Example Pl"
                form.txtCity.Text = "Utica" : form.txtState.Text = "NY" : form.txtZip.Text = "13502"
                form.cmdSaveAsNew.PerformClick()
            End Sub,
            Answer(DialogResult.OK))
        Assert.Equal({"Search Address", "Success !: New contact was added successfully !"}, seen.ToArray)
        Assert.True(result)
        Assert.True(0 < obj.ContactID)
        Assert.Equal("7 Example Pl", obj.Addr1)
    End Sub

End Class
