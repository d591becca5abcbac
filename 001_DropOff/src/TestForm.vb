' Test form with two buttons: one loads test credentials and then opens the drop-off manager on
' fixed local database paths, and the other sends a DHL SOAP request with fixed argument strings.
Imports FedExWeb

Public Class TestForm

    Private Sub cmdOpenDOM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpenDOM.Click
        Dim sDbPath_Package, sDbPath_Raldevia, sDBPath_Reports As String

        sDbPath_Raldevia = "C:\RaldeVia\RaldeVia.mdb"
        sDBPath_Reports = "c:\raldevia\Reports.mdb"
        sDbPath_Package = "c:\raldevia\RaldeVia_DropOffPackages.mdb"

        ' The test credentials are loaded before Open_DropOffManager is called, so the manager
        ' opens after them.
        FedEx_Data2XML.Test_Load_TestCredentials()

        Open_DropOffManager(sDbPath_Raldevia, sDbPath_Package, sDBPath_Reports, "TestUser", Nothing)

    End Sub

    Private Sub cmdDHL_Click(sender As System.Object, e As System.EventArgs) Handles cmdDHL.Click
        Send_DHL_SOAPRequest("123456789", "9876543210")
    End Sub
End Class
