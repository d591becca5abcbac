' STAND-IN for the DHL drop-off upload web service (see _Server.vb).
Imports System.Text.RegularExpressions

Module _DHL
    Private ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly dhl As XNamespace = "urn:dhl:dropoff:v1"

    ''' <summary>
    ''' Answers a DropOffRequest. The account must be 9 digits and the waybill 10; any other is
    ''' refused with a SOAP fault (HTTP 500). The confirmation number is made from the drop-off date
    ''' and the waybill's last four digits.
    ''' </summary>
    Public Function Answer(ByVal path As String, ByVal body As String, ByRef status As Integer) As String
        Dim request As XElement = XElement.Parse(body).Descendants(dhl + "DropOffRequest").First()
        Dim account As String = If(CStr(request.Element(dhl + "AccountNumber")), "")
        Dim waybill As String = If(CStr(request.Element(dhl + "WaybillNumber")), "")
        Dim dropOffDate As Date = CType(request.Element(dhl + "DropOffDate"), Date)

        If Not Regex.IsMatch(account, "^\d{9}$") Then Return Fault(status, "Unknown DHL account number: " & account)
        If Not Regex.IsMatch(waybill, "^\d{10}$") Then Return Fault(status, "Malformed DHL waybill number: " & waybill)

        Return Envelope(New XElement(dhl + "DropOffResponse",
            New XElement(dhl + "WaybillNumber", waybill),
            New XElement(dhl + "ConfirmationNumber", String.Format("DO{0:yyyyMMdd}{1}", dropOffDate, waybill.Substring(6))),
            New XElement(dhl + "Message", String.Format("The drop-off of waybill {0} was recorded for account {1}.", waybill, account))))
    End Function

    Private Function Fault(ByRef status As Integer, ByVal message As String) As String
        status = Net.HttpStatusCode.InternalServerError
        Return Envelope(New XElement(soap + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", message)))
    End Function

    Private Function Envelope(ByVal content As XElement) As String
        Return New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", soap), New XAttribute(XNamespace.Xmlns + "dhl", dhl),
            New XElement(soap + "Body", content)).ToString()
    End Function

End Module
