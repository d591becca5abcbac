' STAND-IN for the UPS Ship, Time in Transit, Void and Registration web services (see _Server.vb).
' Every answer is computed from its request; the shipments it issues are kept in memory, so that it
' voids only those. Requests are read by local names, answers written in the namespaces the
' program's proxies read.
Imports System.Drawing
Imports System.Globalization
Imports System.IO

''' <summary>
''' Answers UPS SOAP requests: Answer refuses an envelope whose header lacks a username or access
''' licence number, then routes on the local name of the Body's first element to the ship,
''' time-in-transit, void or registration answer, and faults on any other. Ship_Answer records each
''' shipment's tracking numbers in issued under its first one, and Void_Answer checks and removes
''' that entry, so a shipment can be voided once. Requests are read through Find, Value and Children
''' by local name, and every fault sets the status to 500.
''' </summary>
Module _UPS
    Private ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly common As XNamespace = "http://www.ups.com/XMLSchema/XOLTWS/Common/v1.0"
    Private ReadOnly ship As XNamespace = "http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0"
    Private ReadOnly tnt As XNamespace = "http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0"
    Private ReadOnly void As XNamespace = "http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0"
    Private ReadOnly reg As XNamespace = "http://www.ups.com/XMLSchema/XOLTWS/Registration/v1.0"

    ' Per service code: base charge, charge per billed pound, business days in transit (0: by
    ' distance) and the hour of the committed arrival (0: no arrival committed, only the days).
    Private ReadOnly services As New Dictionary(Of String, Double()) From {
        {"14", {62, 6.4, 1, 8}}, {"01", {35, 4.6, 1, 10.5}}, {"13", {31, 4.1, 1, 15}}, {"59", {24, 3.2, 2, 10.5}},
        {"02", {20, 2.6, 2, 23}}, {"12", {14, 1.6, 3, 23}}, {"03", {9, 0.9, 0, 0}},
        {"07", {82, 9.5, 2, 10.5}}, {"65", {76, 8.7, 3, 23}}, {"08", {64, 7.1, 5, 23}}, {"11", {26, 2.2, 6, 0}}}
    ' Shipment identification number -> its packages' tracking numbers, for each shipment not voided.
    Private ReadOnly issued As New Dictionary(Of String, List(Of String))
    Private serial As Integer

    Public Function Answer(ByVal path As String, ByVal body As String, ByRef status As Integer) As String
        Dim envelope As XElement = XElement.Parse(body)
        Dim request As XElement = Find(envelope, "Body").Elements().First()
        ' Any non-empty username and licence number pass in this stub, whereas the real UPS
        ' service checks the access licence number and credentials against the account.
        If 0 = Value(envelope, "Header/UPSSecurity/UsernameToken/Username").Length OrElse 0 = Value(envelope, "Header/UPSSecurity/ServiceAccessToken/AccessLicenseNumber").Length Then
            Return Fault(status, "250003", "Invalid Access License number")
        End If
        Select Case request.Name.LocalName
            Case "ShipmentRequest" : Return Ship_Answer(request, status)
            Case "TimeInTransitRequest" : Return TimeInTransit_Answer(request, status)
            Case "VoidShipmentRequest" : Return Void_Answer(request, status)
            Case "RegisterRequest" : Return Register_Answer(request, status)
        End Select
        Return Fault(status, "10001", "Unknown request " & request.Name.LocalName)
    End Function

    ''' <summary>
    ''' A tracking number and a label for each package; charges from each package's billed weight
    ''' (its dimensional weight when that is more, with an alert) and the service.
    ''' </summary>
    Private Function Ship_Answer(ByVal request As XElement, ByRef status As Integer) As String
        Dim shipment As XElement = Find(request, "Shipment")
        Dim service As String = Value(shipment, "Service/Code")
        Dim account As String = Value(shipment, "Shipper/ShipperNumber")
        Dim format As String = Value(request, "LabelSpecification/LabelImageFormat/Code")
        If Not Lane(shipment).Contains(service) Then Return Fault(status, "120217", String.Format("Service {0} is not offered from {1} to {2}", service, Value(shipment, "ShipFrom/Address/CountryCode"), Value(shipment, "ShipTo/Address/CountryCode")))
        If 0 = account.Length OrElse account <> Value(shipment, "PaymentInformation/ShipmentCharge/BillShipper/AccountNumber") Then Return Fault(status, "120100", "The account billed must be the shipper's number")
        If Value(shipment, "ShipFrom/Address/CountryCode") <> Value(shipment, "ShipTo/Address/CountryCode") AndAlso Not Children(Find(shipment, "ShipmentServiceOptions/InternationalForms"), "Product").Any() Then
            Return Fault(status, "120412", "An international shipment needs a commercial invoice with its products")
        End If
        If Not {"EPL", "ZPL", "GIF"}.Contains(format) Then Return Fault(status, "120500", "Invalid label image format " & format)

        Dim total As Double = 0
        Dim numbers As New List(Of String)
        Dim alerts As New List(Of XElement)
        Dim results As New List(Of XElement)
        Dim letters As String = New String((account.ToUpperInvariant() & "000000").Where(Function(c) Char.IsLetterOrDigit(c)).Take(6).ToArray())
        For Each package As XElement In Children(shipment, "Package")
            Dim units As String = Value(package, "PackageWeight/UnitOfMeasurement/Code")
            Dim weight As Double = Math.Ceiling(To_Number(Value(package, "PackageWeight/Weight")))
            Dim size As Double = To_Number(Value(package, "Dimensions/Length")) * To_Number(Value(package, "Dimensions/Width")) * To_Number(Value(package, "Dimensions/Height"))
            Dim dimWeight As Double = Math.Ceiling(size / If("KGS" = units, 5000, 139))
            If dimWeight > weight Then
                alerts.Add(CodeDescription(common + "Alert", "120900", String.Format("Package {0} is billed at its dimensional weight of {1} {2}.", numbers.Count + 1, dimWeight, units)))
            End If
            total += services(service)(0) + services(service)(1) * Math.Max(weight, dimWeight)
            serial += 1
            ' The number is 1Z, six letters or digits of the shipper number padded with zeros, the
            ' service code and an eight-digit running serial that starts again with the program;
            ' no check digit is computed, unlike real UPS tracking numbers, whose last character
            ' is one.
            Dim number As String = String.Format("1Z{0}{1}{2:D8}", letters, service, serial)
            numbers.Add(number)
            results.Add(New XElement(ship + "PackageResults",
                New XElement(ship + "TrackingNumber", number),
                New XElement(ship + "ShippingLabel",
                    New XElement(ship + "ImageFormat", New XElement(ship + "Code", format)),
                    New XElement(ship + "GraphicImage", Label(format, number, shipment, To_Number(Value(request, "LabelSpecification/LabelStockSize/Width")), To_Number(Value(request, "LabelSpecification/LabelStockSize/Height")))))))
        Next
        If 0 = numbers.Count Then Return Fault(status, "120600", "The shipment has no package")
        issued(numbers(0)) = numbers

        ' Unlike the real service, the results carry no ShipmentIdentificationNumber and only
        ' TotalCharges; the first package's tracking number, the key in issued, is what a void
        ' request must name.
        Return Reply(ship + "ShipmentResponse", Response(ship, alerts),
            New XElement(ship + "ShipmentResults",
                New XElement(ship + "ShipmentCharges",
                    New XElement(ship + "TotalCharges", New XElement(ship + "CurrencyCode", "USD"), New XElement(ship + "MonetaryValue", total.ToString("0.00", CultureInfo.InvariantCulture)))),
                results))
    End Function

    ''' <summary>
    ''' The services of the lane, each with its days in transit counted in business days from the
    ''' pickup date (from the next Monday, with an alert, for a weekend date), and the arrival where
    ''' the service commits to one.
    ''' </summary>
    Private Function TimeInTransit_Answer(ByVal request As XElement, ByRef status As Integer) As String
        Dim pickup As Date
        If Not Date.TryParseExact(Value(request, "Pickup/Date"), "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, pickup) Then Return Fault(status, "270001", "Invalid pickup date " & Value(request, "Pickup/Date"))
        Dim alerts As New List(Of XElement)
        If DayOfWeek.Saturday = pickup.DayOfWeek OrElse DayOfWeek.Sunday = pickup.DayOfWeek Then
            alerts.Add(CodeDescription(common + "Alert", "270100", String.Format("No pickup on {0:dddd}; transit times count from {1:d}.", pickup, Business_Days(pickup, 0))))
        End If
        Dim summaries As New List(Of XElement)
        For Each code As String In Lane(request)
            Dim days As Integer = CInt(services(code)(2))
            If 0 = days Then ' ground: one day, and one more for each step between the ZIP codes' first digits
                days = CInt(Math.Min(5, 1 + Math.Abs(Val(Left(Value(request, "ShipFrom/PostalCode"), 1)) - Val(Left(Value(request, "ShipTo/PostalCode"), 1)))))
            End If
            Dim arrival As New XElement(tnt + "EstimatedArrival")
            If 0 < services(code)(3) Then
                Dim at As Date = Business_Days(pickup, days).AddHours(services(code)(3))
                arrival.Add(New XElement(tnt + "Arrival", New XElement(tnt + "Date", at.ToString("yyyyMMdd")), New XElement(tnt + "Time", at.ToString("HHmmss"))))
            End If
            arrival.Add(New XElement(tnt + "BusinessDaysInTransit", days))
            summaries.Add(New XElement(tnt + "ServiceSummary", CodeDescription(tnt + "Service", code, ""), arrival))
        Next
        Return Reply(tnt + "TimeInTransitResponse", Response(tnt, alerts), New XElement(tnt + "TransitResponse", summaries))
    End Function

    ''' <summary>
    ''' Voids a shipment issued here and not voided yet, when each tracking number named is one of
    ''' its packages.
    ''' </summary>
    Private Function Void_Answer(ByVal request As XElement, ByRef status As Integer) As String
        Dim number As String = Value(request, "VoidShipment/ShipmentIdentificationNumber")
        ' Only shipments made since this program started can be voided, since issued lives in
        ' memory, whereas the real service voids the account's shipments it has on record.
        If Not issued.ContainsKey(number) Then Return Fault(status, "190117", "No shipment " & number & " to void: it was never issued, or is voided already")
        For Each package As XElement In Children(Find(request, "VoidShipment"), "TrackingNumber")
            If Not issued(number).Contains(package.Value) Then Return Fault(status, "190102", "Package " & package.Value & " is not in shipment " & number)
        Next
        issued.Remove(number)
        Return Reply(void + "VoidShipmentResponse", New XElement(void + "SummaryResult", CodeDescription(void + "Status", "1", "Voided")))
    End Function

    ''' <summary>
    ''' A sign-up: the key answered is the request's user, account and postal code, as they are. It is
    ''' no licence and would pass no real check.
    ''' </summary>
    Private Function Register_Answer(ByVal request As XElement, ByRef status As Integer) As String
        For Each field As String In {"Username", "Password", "EmailAddress", "ShipperAccount/AccountNumber", "ShipperAccount/PostalCode"}
            If 0 = Value(request, field).Length Then Return Fault(status, "9570100", "Missing " & field)
        Next
        Return Reply(reg + "RegisterResponse", New XElement(reg + "LicenseKey",
            String.Join("-", Value(request, "Username"), Value(request, "ShipperAccount/AccountNumber"), Value(request, "ShipperAccount/PostalCode"))))
    End Function

    ''' <summary>
    ''' The service codes offered between the request's ship-from and ship-to countries.
    ''' </summary>
    Private Function Lane(ByVal request As XElement) As String()
        Dim from As String = If(Find(request, "ShipFrom/Address"), Find(request, "ShipFrom")).Elements().FirstOrDefault(Function(x) "CountryCode" = x.Name.LocalName)?.Value
        Dim [to] As String = If(Find(request, "ShipTo/Address"), Find(request, "ShipTo")).Elements().FirstOrDefault(Function(x) "CountryCode" = x.Name.LocalName)?.Value
        If from = [to] Then Return {"14", "01", "13", "59", "02", "12", "03"}
        If "CA" = [to] OrElse "CA" = from Then Return {"07", "65", "08", "11"}
        Return {"07", "65", "08"}
    End Function

    ''' <summary>
    ''' The day that many business days after the given one (a weekend day counts from Monday).
    ''' </summary>
    Private Function Business_Days(ByVal day As Date, ByVal count As Integer) As Date
        ' Only weekends are skipped here; the real time-in-transit service also leaves out carrier
        ' holidays.
        Do While DayOfWeek.Saturday = day.DayOfWeek OrElse DayOfWeek.Sunday = day.DayOfWeek
            day = day.AddDays(1)
        Loop
        For i As Integer = 1 To count
            day = day.AddDays(If(DayOfWeek.Friday = day.DayOfWeek, 3, 1))
        Next
        Return day.Date
    End Function

    ''' <summary>
    ''' The package's label, base64, in the format asked on a stock of width by height inches: EPL
    ''' or ZPL printer commands at 203 dots an inch, or a GIF at 100.
    ''' </summary>
    Private Function Label(ByVal format As String, ByVal number As String, ByVal shipment As XElement, ByVal width As Double, ByVal height As Double) As String
        If 0 = width OrElse 0 = height Then width = 4 : height = 6
        Dim lines As New List(Of String) From {"FROM: " & Value(shipment, "ShipFrom/Name")}
        lines.AddRange(Children(Find(shipment, "ShipFrom/Address"), "AddressLine").Select(Function(x) x.Value))
        lines.Add(String.Join(" ", Value(shipment, "ShipFrom/Address/City"), Value(shipment, "ShipFrom/Address/StateProvinceCode"), Value(shipment, "ShipFrom/Address/PostalCode")))
        lines.Add("TO: " & Value(shipment, "ShipTo/Name"))
        lines.Add(Value(shipment, "ShipTo/AttentionName"))
        lines.AddRange(Children(Find(shipment, "ShipTo/Address"), "AddressLine").Select(Function(x) x.Value))
        lines.Add(String.Join(" ", Value(shipment, "ShipTo/Address/City"), Value(shipment, "ShipTo/Address/StateProvinceCode"), Value(shipment, "ShipTo/Address/PostalCode"), Value(shipment, "ShipTo/Address/CountryCode")))
        lines.Add("SERVICE " & Value(shipment, "Service/Code") & "   TRACKING # " & number)

        Dim commands As New System.Text.StringBuilder
        Select Case format
            Case "EPL"
                commands.AppendLine("N").AppendFormat("q{0}", CInt(width * 203)).AppendLine().AppendFormat("Q{0},24", CInt(height * 203)).AppendLine()
                For i As Integer = 0 To lines.Count - 1
                    commands.AppendFormat("A30,{0},0,3,1,1,N,""{1}""", 30 + 40 * i, lines(i).Replace("""", "'")).AppendLine()
                Next
                commands.AppendFormat("B30,{0},0,1,3,7,150,B,""{1}""", 60 + 40 * lines.Count, number).AppendLine().AppendLine("P1")
            Case "ZPL"
                commands.AppendFormat("^XA^PW{0}^LL{1}", CInt(width * 203), CInt(height * 203)).AppendLine()
                For i As Integer = 0 To lines.Count - 1
                    commands.AppendFormat("^FO30,{0}^A0N,28,28^FD{1}^FS", 30 + 40 * i, lines(i)).AppendLine()
                Next
                commands.AppendFormat("^FO30,{0}^BY3^BCN,150,Y,N,N^FD{1}^FS", 60 + 40 * lines.Count, number).AppendLine().AppendLine("^XZ")
            Case Else
                Using image As New Bitmap(CInt(width * 100), CInt(height * 100)), drawing As Graphics = Graphics.FromImage(image), font As New Font(FontFamily.GenericSansSerif, 10), stream As New MemoryStream
                    drawing.Clear(Color.White)
                    drawing.DrawString(String.Join(vbLf, lines), font, Brushes.Black, 10, 10)
                    image.Save(stream, Imaging.ImageFormat.Gif)
                    Return Convert.ToBase64String(stream.ToArray())
                End Using
        End Select
        Return Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(commands.ToString()))
    End Function

    Private Function Response(ByVal ns As XNamespace, ByVal alerts As List(Of XElement)) As XElement
        Return New XElement(ns + "Response", CodeDescription(common + "ResponseStatus", "1", "Success"), alerts)
    End Function

    Private Function CodeDescription(ByVal name As XName, ByVal code As String, ByVal description As String) As XElement
        Return New XElement(name, New XElement(common + "Code", code), New XElement(common + "Description", description))
    End Function

    Private Function Reply(ByVal name As XName, ByVal ParamArray content() As Object) As String
        Return New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soapenv", soap), New XElement(soap + "Body", New XElement(name, content))).ToString()
    End Function

    Private Function Fault(ByRef status As Integer, ByVal code As String, ByVal text As String) As String
        status = Net.HttpStatusCode.InternalServerError
        ' The real UPS fault has a generic faultstring and puts the error code and description
        ' under detail; here both go into faultstring and there is no detail element.
        Return New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soapenv", soap),
            New XElement(soap + "Body", New XElement(soap + "Fault",
                New XElement("faultcode", "soapenv:Client"),
                New XElement("faultstring", code & ": " & text)))).ToString()
    End Function

    ''' <summary>
    ''' The element at a path of local names below x ("Shipper/Address"), or Nothing.
    ''' </summary>
    Private Function Find(ByVal x As XElement, ByVal path As String) As XElement
        For Each name As String In path.Split("/"c)
            If x Is Nothing Then Exit For
            x = x.Elements().FirstOrDefault(Function(e) name = e.Name.LocalName)
        Next
        Return x
    End Function

    Private Function Value(ByVal x As XElement, ByVal path As String) As String
        Dim found As XElement = Find(x, path)
        Return If(found Is Nothing, String.Empty, found.Value.Trim())
    End Function

    Private Function Children(ByVal x As XElement, ByVal name As String) As IEnumerable(Of XElement)
        If x Is Nothing Then Return Enumerable.Empty(Of XElement)()
        Return x.Elements().Where(Function(e) name = e.Name.LocalName)
    End Function

    Private Function To_Number(ByVal text As String) As Double
        Dim result As Double
        Double.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, result)
        Return result
    End Function

End Module
