Imports System.Globalization
Imports System.IO

''' <summary>
''' The four UPS web services the program uses, each through its web-reference proxy: the request is
''' built from the CommonShip objects and the answer read back into them. A fault the service sends
''' back is shown to the user, and the function returns False.
''' </summary>
Public Module _UPSWeb

    ''' <summary>
    ''' Asks which services reach the ship-to from the ship-from on the ship date, for the weight of
    ''' all the packages, and fills each of webResp.AvailableServices that the answer names (by
    ''' ServiceCode) and webResp.TimeInTransitAlerts.
    ''' </summary>
    Public Function Process_TimeInTransit(ByVal upsSetup As UPSSetupData, ByVal objS As CommonShip._baseShipment, ByRef webResp As CommonShip.baseWebResponse_TinT_Services) As Boolean
        ' Stays False unless every step inside the Try finishes. An exception jumps past the
        ' assignment to True.
        Dim bol As Boolean = False
        Try
            ' Weights of all packages are summed, and units ends as the last package's unit. For
            ' example, 2.5 and 3 in LBS give 5.5 LBS. With no packages, the request carries weight
            ' 0 and an empty unit code.
            Dim weight As Double = 0
            Dim units As String = String.Empty
            For Each objP As CommonShip._baseShipmentPackage In objS.Packages
                weight += objP.Weight
                units = objP.Weight_Units
            Next
            Dim request As New TinTWebReference.TimeInTransitRequest
            With request
                .ShipFrom = get_Address(objS.ShipFromContact)
                .ShipTo = get_Address(objS.ShipToContact)
                ' Only the date goes, formatted from the ship date as yyyyMMdd. Pickup Time stays
                ' Nothing.
                .Pickup = New TinTWebReference.PickupType With {.Date = objS.CarrierService.ShipDate.ToString("yyyyMMdd")}
                .ShipmentWeight = New TinTWebReference.ShipmentWeightType With {.Weight = to_Text(weight)}
                .ShipmentWeight.UnitOfMeasurement = New ShipWebReference.CodeDescriptionType With {.Code = units}
            End With
            Dim service As New TinTWebReference.TimeInTransitService
            ' Keeps the service's last path segment and prefixes it with the test or production
            ' base address.
            service.Url = get_Url(service.Url)
            ' Fresh header credentials are built from the setup for each call.
            service.UPSSecurityValue = get_Security(upsSetup)
            Dim response As TinTWebReference.TimeInTransitResponse = service.ProcessTimeInTransit(request)

            ' Alerts are added before the services are matched. They stay in the collection even
            ' when a later step throws and the function returns False.
            add_Alerts(response.Response, webResp.TimeInTransitAlerts)
            ' Each of the program's services is checked against every summary. Services the answer
            ' does not name keep their earlier values. If two summaries map to the same code, the
            ' later one's values are the ones kept.
            For Each objService As CommonShip.baseWebResponse_TinT_Service In webResp.AvailableServices
                For Each summary As TinTWebReference.ServiceSummaryType In response.TransitResponse.ServiceSummary
                    ' get_ServiceCode turns, for example, "2DAY" into "02" so it compares with the
                    ' carrier's code. A code it does not know passes through unchanged and matches
                    ' only if it already is a carrier code.
                    If summary.Service.Code = get_ServiceCode(objService.ServiceCode) Then
                        With summary.EstimatedArrival
                            objService.ArrivalTransitTime = .BusinessDaysInTransit & " business day(s)"
                            ' True when the answer gives only days in transit. ArrivalDate is then
                            ' left untouched, not cleared.
                            objService.IsOnlyArrivalTransitTime = .Arrival Is Nothing
                            If .Arrival IsNot Nothing Then
                                ' Date and Time joined give fourteen characters parsed with the
                                ' invariant culture. A missing or short Time makes ParseExact
                                ' throw FormatException, which the Catch reports.
                                objService.ArrivalDate = Date.ParseExact(.Arrival.Date & .Arrival.Time, "yyyyMMddHHmmss", CultureInfo.InvariantCulture)
                            End If
                        End With
                    End If
                Next
            Next
            bol = True
        Catch ex As Exception
            ' Any exception, a SOAP fault from the service included, is shown to the user. The
            ' function then returns False.
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to get the time in transit!", "")
        End Try
        Return bol
    End Function

    ''' <summary>
    ''' Ships objS: the shipper's own account pays (RaldeVia_PaymentType), and a commercial invoice
    ''' goes as the international forms. Fills the tracking number of each of webResp.Packages (by
    ''' PackageID, added when missing), the alerts and the total, and writes each package's label
    ''' to LabelFilePath as [tracking number].[format], e.g. 1Z....epl.
    ''' </summary>
    Public Function Process_ShipAPackage(ByVal upsSetup As UPSSetupData, ByVal objS As CommonShip._baseShipment, ByRef webResp As CommonShip.baseWebResponse_Shipment) As Boolean
        Dim bol As Boolean = False
        Try
            Dim request As New ShipWebReference.ShipmentRequest
            request.Shipment = New ShipWebReference.ShipmentType
            With request.Shipment
                .Description = objS.Comments
                ' The shipper number comes from the shipper contact, while the paying account
                ' below comes from the setup's RaldeVia_ShipperNumber. Nothing here requires the
                ' two to be equal.
                .Shipper = New ShipWebReference.ShipperType With {.ShipperNumber = objS.ShipperContact.AccountNumber}
                ' set_CompanyInfo fills an object it is handed, so each of Shipper, ShipFrom and
                ' ShipTo is created before it is passed in.
                set_CompanyInfo(.Shipper, objS.ShipperContact)
                .ShipFrom = New ShipWebReference.CompanyInfoType
                set_CompanyInfo(.ShipFrom, objS.ShipFromContact)
                .ShipTo = New ShipWebReference.CompanyInfoType
                set_CompanyInfo(.ShipTo, objS.ShipToContact)
                ' A single charge entry, its type taken from RaldeVia_PaymentType, billed to the
                ' setup's shipper account.
                Dim charge As New ShipWebReference.ShipmentChargeType With {.Type = upsSetup.RaldeVia_PaymentType}
                charge.BillShipper = New ShipWebReference.BillShipperType With {.AccountNumber = upsSetup.RaldeVia_ShipperNumber}
                .PaymentInformation = New ShipWebReference.PaymentInfoType With {.ShipmentCharge = {charge}}
                .Service = New ShipWebReference.ServiceType With {.Code = get_ServiceCode(objS.CarrierService.ServiceCode)}
                ' Packages go into the request in the order of objS.Packages. The result loop
                ' below relies on that same order.
                Dim packages As New List(Of ShipWebReference.PackageType)
                For Each objP As CommonShip._baseShipmentPackage In objS.Packages
                    packages.Add(get_Package(objP))
                Next
                .Package = packages.ToArray()
                ' International forms are sent only when the shipment has a commercial invoice.
                ' Otherwise ShipmentServiceOptions stays Nothing.
                If objS.CommInvoice IsNot Nothing Then
                    .ShipmentServiceOptions = New ShipWebReference.ShipmentServiceOptionsType With {.InternationalForms = get_InternationalForms(objS)}
                End If
            End With
            request.LabelSpecification = New ShipWebReference.LabelSpecificationType
            ' get_LabelImageCode gives EPL or ZPL for the two thermal types and GIF for any other
            ' setting.
            request.LabelSpecification.LabelImageFormat = New ShipWebReference.ImageFormatType With {.Code = get_LabelImageCode(upsSetup.LabelImageType)}
            request.LabelSpecification.LabelStockSize = New ShipWebReference.LabelStockSizeType With {.Height = upsSetup.LabelStockSize_Height, .Width = upsSetup.LabelStockSize_Width}
            Dim service As New ShipWebReference.ShipService
            service.Url = get_Url(service.Url)
            service.UPSSecurityValue = get_Security(upsSetup)
            Dim response As ShipWebReference.ShipmentResponse = service.ProcessShipment(request)

            add_Alerts(response.Response, webResp.ShipmentAlerts)
            ' Val reads the leading number from MonetaryValue with a point as decimal separator,
            ' whatever the culture. Text with no leading number gives 0.
            webResp.TotalCharges = Val(response.ShipmentResults.ShipmentCharges.TotalCharges.MonetaryValue)
            ' Does nothing when the folder exists, and creates any missing parent folders.
            Directory.CreateDirectory(upsSetup.LabelFilePath)
            ' The package results come in the order of the request's packages.
            For i As Integer = 1 To objS.Packages.Count
                ' objS.Packages is indexed here from 1 while the PackageResults array starts at 0,
                ' hence i - 1. If there are fewer results than packages, this throws after the
                ' earlier labels have already been written.
                Dim result As ShipWebReference.PackageResultsType = response.ShipmentResults.PackageResults(i - 1)
                ' get_ResponsePackage returns the response entry with that PackageID, adding a new
                ' one when there is none.
                get_ResponsePackage(webResp, objS.Packages(i).PackageID).TrackingNo = result.TrackingNumber
                With result.ShippingLabel
                    ' GraphicImage is Base64 text, decoded to the label bytes. The file extension
                    ' is the format code the answer returns, lowercased, so "EPL" gives ".epl". An
                    ' existing file with the same name is overwritten.
                    File.WriteAllBytes(Path.Combine(upsSetup.LabelFilePath, result.TrackingNumber & "." & .ImageFormat.Code.ToLowerInvariant()), Convert.FromBase64String(.GraphicImage))
                End With
            Next
            bol = True
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to ship the package!", "")
        End Try
        Return bol
    End Function

    ''' <summary>
    ''' Voids the shipment shipmentNumber (the number a ship answer gave; for a one-package shipment,
    ''' its tracking number) with its package trackingNumber.
    ''' </summary>
    Public Function Process_VoidAPackage(ByVal upsSetup As UPSSetupData, ByVal shipmentNumber As String, ByVal trackingNumber As String) As Boolean
        Dim bol As Boolean = False
        Try
            Dim request As New VoidWebReference.VoidShipmentRequest
            ' The void request carries one shipment number and a one-entry tracking-number array.
            request.VoidShipment = New VoidWebReference.VoidShipmentType With {.ShipmentIdentificationNumber = shipmentNumber, .TrackingNumber = {trackingNumber}}
            Dim service As New VoidWebReference.VoidService
            service.Url = get_Url(service.Url)
            service.UPSSecurityValue = get_Security(upsSetup)
            With service.ProcessVoid(request).SummaryResult.Status
                ' Any Code other than "1", Nothing included, counts as failure. The service's
                ' Description is then shown and the function returns False.
                If "1" = .Code Then
                    bol = True
                Else
                    CommonCode._MsgBox.ErrorMessage(.Description, "Failed to void the package!", "")
                End If
            End With
        Catch ex As Exception
            ' Exceptions, a SOAP fault from the service included, are reported the same way as a
            ' failed status.
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to void the package!", "")
        End Try
        Return bol
    End Function

    ''' <summary>
    ''' Signs the setup's user up for the contact's shipper account (its AccountNumber) and returns
    ''' the key the registration service answers in ups_LicenseKey.
    ''' </summary>
    Public Function Process_Registration(ByVal upsSetup As UPSSetupData, ByVal objContact As CommonShip._baseContact, ByRef ups_LicenseKey As String) As Boolean
        Dim bol As Boolean = False
        Try
            Dim request As New RegWebReference.RegisterRequest
            With request
                .Username = upsSetup.RaldeVia_Username
                .Password = upsSetup.RaldeVia_Password
                .CompanyName = objContact.CompanyName
                ' Trim drops the joining space when the first or last name is empty, so an empty
                ' first name gives just the last name.
                .CustomerName = Trim(objContact.FName & " " & objContact.LName)
                .Address = get_Address(objContact)
                .PhoneNumber = objContact.Tel
                .EmailAddress = objContact.Email
                ' The account is identified by its number together with the contact's postal and
                ' country codes.
                .ShipperAccount = New RegWebReference.ShipperAccountType With {.AccountNumber = objContact.AccountNumber, .PostalCode = objContact.Zip, .CountryCode = objContact.CountryCode}
            End With
            Dim service As New RegWebReference.RegisterMgrAcctService
            service.Url = get_Url(service.Url)
            service.UPSSecurityValue = get_Security(upsSetup)
            ' ups_LicenseKey is assigned only when the call returns. On an exception it keeps
            ' whatever value the caller passed in.
            ups_LicenseKey = service.ProcessRegister(request).LicenseKey
            bol = True
        Catch ex As Exception
            CommonCode._MsgBox.ErrorMessage(ex, "Failed to register the account!", "")
        End Try
        Return bol
    End Function

    ''' <summary>
    ''' The address of a service: test_url in test mode, else production_url, followed by the
    ''' service's name, the last part of its URL setting ("/Ship").
    ''' </summary>
    Private Function get_Url(ByVal url As String) As String
        ' Example: a Url ending in "/Ship" makes LastIndexOf find that final slash, and Substring
        ' keeps "/Ship" with the slash. A Url with no "/" makes LastIndexOf return -1 and
        ' Substring throw.
        Return If(CommonShip.VB62DotNet.IsItTEST, My.MySettings.Default.test_url, My.MySettings.Default.production_url) & url.Substring(url.LastIndexOf("/"c))
    End Function

    Private Function get_Security(ByVal upsSetup As UPSSetupData) As ShipWebReference.UPSSecurity
        Dim security As New ShipWebReference.UPSSecurity
        ' The same user name and password go into this header and, for registration, into the
        ' request body too.
        security.UsernameToken = New ShipWebReference.UPSSecurityUsernameToken With {.Username = upsSetup.RaldeVia_Username, .Password = upsSetup.RaldeVia_Password}
        security.ServiceAccessToken = New ShipWebReference.UPSSecurityServiceAccessToken With {.AccessLicenseNumber = upsSetup.RaldeVia_AccessLicenseNumber}
        Return security
    End Function

    ''' <summary>
    ''' The carrier's code of one of the program's service codes (the same code for the Canadian
    ''' and the worldwide kind of a service).
    ''' </summary>
    Private Function get_ServiceCode(ByVal serviceCode As String) As String
        ' Matches are exact and case-sensitive. The Canadian and worldwide variants of a service
        ' share one code.
        Select Case serviceCode
            Case "1DAY" : Return "01"
            Case "2DAY" : Return "02"
            Case "COM-GND" : Return "03"
            Case "WWXPRES", "CAN-XPRES" : Return "07"
            Case "WWXPED", "CAN-XPED" : Return "08"
            Case "CAN-STD" : Return "11"
            Case "3DAYSEL" : Return "12"
            Case "1DAYSVR" : Return "13"
            Case "1DAYEAM" : Return "14"
            Case "2DAYAM" : Return "59"
            Case "WWXSVR", "CAN-XSVR" : Return "65"
        End Select
        ' Any code not listed, Nothing included, is returned unchanged.
        Return serviceCode
    End Function

    Private Function get_LabelImageCode(ByVal labelImageType As String) As String
        Select Case labelImageType
            Case "Eltron Thermal" : Return "EPL"
            Case "Zebra Thermal" : Return "ZPL"
        End Select
        ' Any other label type, empty or Nothing included, gives GIF.
        Return "GIF"
    End Function

    Private Function get_Address(ByVal obj As CommonShip._baseContact) As ShipWebReference.AddressType
        Dim address As New ShipWebReference.AddressType
        With address
            ' Drops lines that are empty or Nothing. An empty Addr2 leaves one line, and both
            ' empty leave an empty array.
            .AddressLine = New String() {obj.Addr1, obj.Addr2}.Where(Function(x) Not String.IsNullOrEmpty(x)).ToArray()
            .City = obj.City
            .StateProvinceCode = obj.State
            .PostalCode = obj.Zip
            .CountryCode = obj.CountryCode
        End With
        Return address
    End Function

    ''' <summary>
    ''' Name is the company, or the person where there is none; AttentionName is the person.
    ''' </summary>
    Private Sub set_CompanyInfo(ByVal info As ShipWebReference.CompanyInfoType, ByVal obj As CommonShip._baseContact)
        With info
            .AttentionName = Trim(obj.FName & " " & obj.LName)
            ' Falls back to AttentionName when CompanyName is empty or Nothing, so Name always has
            ' the person when there is no company.
            .Name = If(String.IsNullOrEmpty(obj.CompanyName), .AttentionName, obj.CompanyName)
            .Phone = New ShipWebReference.PhoneType With {.Number = obj.Tel}
            .Address = get_Address(obj)
        End With
    End Sub

    Private Function get_Package(ByVal objP As CommonShip._baseShipmentPackage) As ShipWebReference.PackageType
        Dim package As New ShipWebReference.PackageType
        ' The program's packages are the shipper's own boxes, code 02; its name goes as the description.
        package.Packaging = New ShipWebReference.PackagingType With {.Code = "02", .Description = objP.Packaging}
        package.Dimensions = New ShipWebReference.DimensionsType With {.Length = to_Text(objP.Length), .Width = to_Text(objP.Width), .Height = to_Text(objP.Height)}
        ' The dimension unit follows the weight unit: "KGS" gives "CM", and any other code, "LBS"
        ' included, gives "IN".
        package.Dimensions.UnitOfMeasurement = New ShipWebReference.UnitOfMeasurementType With {.Code = If("KGS" = objP.Weight_Units, "CM", "IN")}
        ' Dimensions and weight go through to_Text, so the decimal separator is a point in every
        ' locale.
        package.PackageWeight = New ShipWebReference.PackageWeightType With {.Weight = to_Text(objP.Weight)}
        package.PackageWeight.UnitOfMeasurement = New ShipWebReference.UnitOfMeasurementType With {.Code = objP.Weight_Units}
        Return package
    End Function

    ''' <summary>
    ''' The shipment's commercial invoice (form type 01), one product per commodity.
    ''' </summary>
    Private Function get_InternationalForms(ByVal objS As CommonShip._baseShipment) As ShipWebReference.InternationalFormType
        Dim forms As New ShipWebReference.InternationalFormType
        Dim products As New List(Of ShipWebReference.ProductType)
        With objS.CommInvoice
            ' A single form type, "01", the commercial invoice.
            forms.FormType = New String() {"01"}
            forms.InvoiceNumber = .InvoiceNo
            ' The invoice date is the ship date in yyyyMMdd form, the same form as the pickup date
            ' in the transit request.
            forms.InvoiceDate = objS.CarrierService.ShipDate.ToString("yyyyMMdd")
            forms.ReasonForExport = .TypeOfContents
            forms.Comments = .Comments
            forms.CurrencyCode = .CurrencyType
            For Each objC As CommonShip._baseCommodities In .CommoditiesList
                Dim product As New ShipWebReference.ProductType
                product.Description = New String() {objC.Item_Description}
                product.CommodityCode = objC.Item_Code
                product.OriginCountryCode = objC.Item_CountryOfOrigin
                ' Number is the quantity as text and Value is the unit price. The price uses
                ' to_Text, so it has an invariant decimal point.
                product.Unit = New ShipWebReference.UnitType With {.Number = CStr(objC.Item_Quantity), .Value = to_Text(objC.Item_UnitPrice)}
                product.Unit.UnitOfMeasurement = New ShipWebReference.UnitOfMeasurementType With {.Code = objC.Item_UnitsOfMeasure}
                product.ProductWeight = New ShipWebReference.ProductWeightType With {.Weight = to_Text(objC.Item_Weight)}
                product.ProductWeight.UnitOfMeasurement = New ShipWebReference.UnitOfMeasurementType With {.Code = objC.Item_WeightUnits}
                products.Add(product)
            Next
        End With
        ' An invoice with no commodities gives an empty Product array, not Nothing.
        forms.Product = products.ToArray()
        Return forms
    End Function

    ''' <summary>
    ''' The response package with that PackageID; a new one, added, when there is none.
    ''' </summary>
    Private Function get_ResponsePackage(ByVal webResp As CommonShip.baseWebResponse_Shipment, ByVal packageID As String) As CommonShip.baseWebResponse_Package
        For Each objPack As CommonShip.baseWebResponse_Package In webResp.Packages
            ' The first match is returned, so a later entry with the same PackageID is never
            ' updated.
            If objPack.PackageID = packageID Then Return objPack
        Next
        Dim objNew As New CommonShip.baseWebResponse_Package With {.PackageID = packageID}
        ' A new entry is appended to webResp.Packages, so the caller sees it after the call
        ' returns.
        webResp.Packages.Add(objNew)
        Return objNew
    End Function

    Private Sub add_Alerts(ByVal response As ShipWebReference.ResponseType, ByVal alerts As Collection)
        ' Only each alert's Description is kept; its code is dropped. A Nothing response makes
        ' this throw, which the calling function's Catch reports.
        If response.Alert IsNot Nothing Then
            For Each alert As ShipWebReference.CodeDescriptionType In response.Alert
                alerts.Add(alert.Description)
            Next
        End If
    End Sub

    Private Function to_Text(ByVal value As Double) As String
        ' The invariant culture gives "5.5" for 5.5 even where the local decimal separator is a
        ' comma. This keeps every number sent to the services in one form.
        Return value.ToString(CultureInfo.InvariantCulture)
    End Function

End Module
