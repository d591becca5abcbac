' STAND-IN for the FedEx Address Validation web service (see _Server.vb).

Module _FedEx
    Private ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly v2 As XNamespace = "http://fedex.com/ws/addressvalidation/v2"

    ''' <summary>
    ''' Answers an AddressValidationRequest. The ZIP must be a US one in the table; the address is
    ''' residential when it names an apartment or unit, or no company.
    ''' </summary>
    Public Function Answer(ByVal path As String, ByVal body As String, ByRef status As Integer) As String
        Dim request As XElement = XElement.Parse(body).Descendants(v2 + "AddressValidationRequest").First()
        Dim address As XElement = request.Descendants(v2 + "Address").First()
        Dim lines = address.Elements(v2 + "StreetLines").Select(Function(x) Standardize(x.Value)).Where(Function(x) 0 < x.Length).ToList()
        Dim state As String = String.Empty

        ' Any non-empty key and meter number pass in this stub, whereas the real FedEx service
        ' checks them against the account's credentials.
        If 0 = request.Descendants(v2 + "Key").First().Value.Length OrElse 0 = request.Descendants(v2 + "MeterNumber").First().Value.Length Then Return Reply("ERROR", "Authentication Failed")
        If "US" <> CStr(address.Element(v2 + "CountryCode")) Then Return Reply("ERROR", "Country not supported: " & CStr(address.Element(v2 + "CountryCode")))
        Dim cities As List(Of String) = Find_Zip(CStr(address.Element(v2 + "PostalCode")), state)
        If 0 = cities.Count Then Return Reply("ERROR", "Postal code not found: " & CStr(address.Element(v2 + "PostalCode")))
        If 0 = lines.Count Then Return Reply("ERROR", "Street address missing")

        Dim isResidential As Boolean = 0 = CStr(request.Descendants(v2 + "CompanyName").FirstOrDefault()).Length OrElse
            lines.Any(Function(x) x.Split(" "c).Any(Function(w) "APT" = w OrElse "UNIT" = w OrElse w.StartsWith("#")))

        Return Envelope(New XElement(v2 + "HighestSeverity", "SUCCESS"),
            New XElement(v2 + "Notifications", New XElement(v2 + "Severity", "SUCCESS"), New XElement(v2 + "Message", "Success")),
            New XElement(v2 + "AddressResults",
                New XElement(v2 + "ProposedAddressDetails",
                    New XElement(v2 + "ResidentialStatus", If(isResidential, "RESIDENTIAL", "BUSINESS")),
                    New XElement(v2 + "Address",
                        lines.Select(Function(x) New XElement(v2 + "StreetLines", x)),
                        New XElement(v2 + "City", Pick_City(cities, CStr(address.Element(v2 + "City")))),
                        New XElement(v2 + "StateOrProvinceCode", state),
                        New XElement(v2 + "PostalCode", CStr(address.Element(v2 + "PostalCode")).Substring(0, 5)),
                        New XElement(v2 + "CountryCode", "US")))))
    End Function

    Private Function Reply(ByVal severity As String, ByVal message As String) As String
        Return Envelope(New XElement(v2 + "HighestSeverity", severity),
            New XElement(v2 + "Notifications", New XElement(v2 + "Severity", severity), New XElement(v2 + "Message", message)))
    End Function

    Private Function Envelope(ByVal ParamArray content() As Object) As String
        Return New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soapenv", soap),
            New XElement(soap + "Body", New XElement(v2 + "AddressValidationReply", New XAttribute(XNamespace.Xmlns + "v2", v2), content))).ToString()
    End Function

End Module
