Imports System.Configuration
Imports System.Data.Common
Imports System.Net
Imports CommonCode
Imports CommonMsgBox._MyMsgBox
Imports CommonShip

Public Module _DropOff
    Private ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly dhl As XNamespace = "urn:dhl:dropoff:v1"

    ''' <summary>
    ''' The store itself, from the StoreOwner table of RaldeVia.mdb: its name and address head the
    ''' reports, and its country picks USPS or Canada Post.
    ''' </summary>
    Public StoreOwner As New _baseContact

    ''' <summary>
    ''' Opens the Drop Off Manager on the address book (path2db), the packages and the report
    ''' printers. owner may be Nothing.
    ''' </summary>
    Public Function Open_DropOffManager(ByVal path2db As String, ByVal path2packages As String, ByVal path2reports As String, ByVal user As String, ByVal owner As Form) As Boolean
        Try
            DbCode.RaldeVia_DropOffPackagesDb.path2db = path2packages
            DbCode.ReportsDb.path2db = path2reports

            If Not load_StoreOwner(path2db) Then Return False

            DropOffManager.Text = String.Concat("Drop Off Manager - ", user)
            DropOffManager.Show(owner)
            Return True

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to open Drop Off Manager...", "")
            Return False
        End Try
    End Function

    Private Function load_StoreOwner(ByVal path2db As String) As Boolean
        Dim dr As DbDataReader = Nothing

        If DbCode._SQLite.Read(path2db, "Select [Name], [Addr1], [City], [State], [Zip], [Country] From StoreOwner", dr) Then
            StoreOwner = New _baseContact
            If dr.Read Then
                StoreOwner.CompanyName = CStr(_Convert.Null2DefaultValue(dr.Item("Name"), ""))
                StoreOwner.Addr1 = CStr(_Convert.Null2DefaultValue(dr.Item("Addr1"), ""))
                StoreOwner.City = CStr(_Convert.Null2DefaultValue(dr.Item("City"), ""))
                StoreOwner.State = CStr(_Convert.Null2DefaultValue(dr.Item("State"), ""))
                StoreOwner.Zip = CStr(_Convert.Null2DefaultValue(dr.Item("Zip"), ""))
                StoreOwner.Country = CStr(_Convert.Null2DefaultValue(dr.Item("Country"), ""))
            End If
            dr.Close()
            Return True
        End If

        Return False
    End Function

    ''' <summary>
    ''' Uploads the drop-off of a DHL waybill for the account to the DHL service at the URL of the
    ''' DHL_DropOff_URL setting, and shows its answer: the confirmation number, or why it was refused
    ''' (a SOAP fault, sent with HTTP status 500), which gives False.
    ''' </summary>
    Public Function Send_DHL_SOAPRequest(ByVal accountNumber As String, ByVal waybillNumber As String) As Boolean
        Try
            Dim request As New XDocument(
                New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", soap), New XAttribute(XNamespace.Xmlns + "dhl", dhl),
                    New XElement(soap + "Body",
                        New XElement(dhl + "DropOffRequest",
                            New XElement(dhl + "AccountNumber", accountNumber),
                            New XElement(dhl + "WaybillNumber", waybillNumber),
                            New XElement(dhl + "DropOffDate", Date.Today.ToString("yyyy-MM-dd"))))))

            Dim reply As XDocument
            Using web As New WebClient
                web.Headers(HttpRequestHeader.ContentType) = "text/xml; charset=utf-8"
                web.Headers("SOAPAction") = """urn:dhl:dropoff:v1/DropOff"""
                Try
                    reply = XDocument.Parse(web.UploadString(ConfigurationManager.AppSettings("DHL_DropOff_URL"), request.ToString))
                Catch ex As WebException When ex.Response IsNot Nothing AndAlso HttpStatusCode.InternalServerError = CType(ex.Response, HttpWebResponse).StatusCode
                    Using sr As New IO.StreamReader(ex.Response.GetResponseStream)
                        reply = XDocument.Parse(sr.ReadToEnd)
                    End Using
                End Try
            End Using

            Dim fault As XElement = reply.Descendants(soap + "Fault").FirstOrDefault
            If fault IsNot Nothing Then
                Exclamational(CStr(fault.Element("faultstring")), "DHL Upload")
                Return False
            End If

            Dim answer As XElement = reply.Descendants(dhl + "DropOffResponse").First
            Informational(String.Concat(answer.Element(dhl + "Message").Value, vbCrLf, "Confirmation: ", answer.Element(dhl + "ConfirmationNumber").Value), "DHL Upload")
            Return True

        Catch ex As Exception
            _MsgBox.ErrorMessage(ex, "Failed to upload the DHL drop-off...", "")
            Return False
        End Try
    End Function

End Module
