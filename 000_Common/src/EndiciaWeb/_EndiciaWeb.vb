Imports System.Configuration
Imports System.Net
Imports CommonShip

Namespace EndiciaWeb

    Public Module _EndiciaWeb

        ''' <summary>
        ''' Asks the Endicia Dial-A-ZIP service, at the URL of the Endicia_DialAZip_URL setting, for
        ''' the standardized address and writes it back into the contact. Return code 31 is a single
        ''' match; any other code is shown to the user and gives False.
        ''' </summary>
        Public Function Submit_DialAZip(ByVal userID As String, ByVal obj As _baseContact) As Boolean
            Try
                Dim request As New XElement("VERIFYADDRESS",
                    New XElement("COMMAND", "ZIP1"),
                    New XElement("SERIALNO", userID),
                    New XElement("ADDRESS0", obj.CompanyName),
                    New XElement("ADDRESS1", obj.Addr2),
                    New XElement("ADDRESS2", obj.Addr1),
                    New XElement("ADDRESS3", String.Format("{0}, {1} {2}", obj.City, obj.State, obj.Zip)))

                Dim reply As XElement
                Using web As New WebClient
                    web.Headers(HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                    reply = XElement.Parse(web.UploadString(ConfigurationManager.AppSettings("Endicia_DialAZip_URL"), "input=" & Uri.EscapeDataString(request.ToString(SaveOptions.DisableFormatting))))
                End Using

                If "31" <> reply.Element("ReturnCode").Value Then
                    CommonMsgBox._MyMsgBox.Exclamational(String.Format("The address was not found ({0}): {1}", reply.Element("ReturnCode").Value, CStr(reply.Element("ReturnMessage"))), "Dial-A-ZIP")
                    Return False
                End If

                obj.Addr1 = reply.Element("AddrLine1").Value
                obj.Addr2 = CStr(reply.Element("AddrLine2"))
                obj.City = reply.Element("City").Value
                obj.State = reply.Element("State").Value
                obj.Zip = reply.Element("ZIP5").Value
                Return True
            Catch ex As Exception
                CommonCode._MsgBox.ErrorMessage(ex, "Failed to verify the address with Dial-A-ZIP...", "")
                Return False
            End Try
        End Function
    End Module

End Namespace
