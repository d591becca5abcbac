Imports System.Configuration
Imports System.Net
Imports CommonShip

Namespace FedExWeb

    ''' <summary>
    ''' Builds the FedEx address validation SOAP call by hand with LINQ to XML, then posts it and
    ''' parses the reply in the one function below. The credentials come from the shared fields of
    ''' FedEx_Data2XML, so those fields must be filled before the call.
    ''' </summary>
    Public Module _FedExWeb
        Private ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        ''' <summary>
        ''' Both the request elements and every lookup in the reply use this namespace. A reply in
        ''' any other namespace has no HighestSeverity, so severity is Nothing and the call returns
        ''' False.
        ''' </summary>
        Private ReadOnly v2 As XNamespace = "http://fedex.com/ws/addressvalidation/v2"

        ''' <summary>
        ''' Sends the contact's address to the FedEx Address Validation service, at the URL of the
        ''' FedEx_AddressValidation_URL setting, and writes the proposed address and its
        ''' residential status back into the contact. False, with a message, when FedEx refuses it.
        ''' </summary>
        Public Function Submit_AddressValidation(ByVal obj As _baseContact) As Boolean
            Try
                ' Both StreetLines are sent, the second one empty when Addr2 is. The code is "US"
                ' only when Country is exactly "United States"; any other country, "Canada"
                ' included, sends obj.CountryCode as it stands.
                Dim request As New XDocument(
                    New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soapenv", soap), New XAttribute(XNamespace.Xmlns + "v2", v2),
                        New XElement(soap + "Body",
                            New XElement(v2 + "AddressValidationRequest",
                                New XElement(v2 + "WebAuthenticationDetail",
                                    New XElement(v2 + "UserCredential",
                                        New XElement(v2 + "Key", FedEx_Data2XML.Client_Key),
                                        New XElement(v2 + "Password", FedEx_Data2XML.Client_Password))),
                                New XElement(v2 + "ClientDetail",
                                    New XElement(v2 + "AccountNumber", FedEx_Data2XML.Client_AccountNumber),
                                    New XElement(v2 + "MeterNumber", FedEx_Data2XML.Client_MeterNumber)),
                                New XElement(v2 + "AddressesToValidate",
                                    New XElement(v2 + "CompanyName", obj.CompanyName),
                                    New XElement(v2 + "Address",
                                        New XElement(v2 + "StreetLines", obj.Addr1),
                                        New XElement(v2 + "StreetLines", obj.Addr2),
                                        New XElement(v2 + "City", obj.City),
                                        New XElement(v2 + "StateOrProvinceCode", obj.State),
                                        New XElement(v2 + "PostalCode", obj.Zip),
                                        New XElement(v2 + "CountryCode", If("United States" = obj.Country, "US", obj.CountryCode))))))))

                Dim reply As XDocument
                Using web As New WebClient
                    web.Headers(HttpRequestHeader.ContentType) = "text/xml; charset=utf-8"
                    web.Headers("SOAPAction") = """http://fedex.com/ws/addressvalidation/v2/addressValidation"""
                    ' A non-success HTTP status makes UploadString throw a WebException, and an
                    ' unset FedEx_AddressValidation_URL makes the upload fail too. Either way the
                    ' Catch below shows the error and returns False.
                    reply = XDocument.Parse(web.UploadString(ConfigurationManager.AppSettings("FedEx_AddressValidation_URL"), request.ToString))
                End Using

                Dim severity As String = reply.Descendants(v2 + "HighestSeverity").Select(Function(x) x.Value).FirstOrDefault
                ' Only SUCCESS and NOTE pass. Any other severity, or a reply with none, shows
                ' every Message of the reply joined by line breaks and leaves the contact
                ' unchanged.
                If "SUCCESS" <> severity AndAlso "NOTE" <> severity Then
                    CommonMsgBox._MyMsgBox.Exclamational(String.Join(vbCrLf, reply.Descendants(v2 + "Message").Select(Function(x) x.Value)), "FedEx Address Validation")
                    Return False
                End If

                Dim address As XElement = reply.Descendants(v2 + "ProposedAddressDetails").First
                ' Addr2 is overwritten only when FedEx proposes a second street line, so a
                ' one-line answer keeps the old Addr2. With no lines at all, Addr1 becomes
                ' Nothing.
                Dim lines = address.Descendants(v2 + "StreetLines").Select(Function(x) x.Value).ToList
                obj.Addr1 = lines.FirstOrDefault
                If 1 < lines.Count Then obj.Addr2 = lines(1)
                obj.City = address.Descendants(v2 + "City").First.Value
                obj.State = address.Descendants(v2 + "StateOrProvinceCode").First.Value
                obj.Zip = address.Descendants(v2 + "PostalCode").First.Value
                ' Element looks only at direct children of ProposedAddressDetails. If
                ' ResidentialStatus is absent, .Value throws and the Catch returns False after
                ' Addr1 through Zip were already written. Only the exact text RESIDENTIAL sets
                ' Residential to True.
                obj.Residential = ("RESIDENTIAL" = address.Element(v2 + "ResidentialStatus").Value)
                Return True
            Catch ex As Exception
                CommonCode._MsgBox.ErrorMessage(ex, "Failed to validate the address with FedEx...", "")
                Return False
            End Try
        End Function
    End Module

End Namespace
