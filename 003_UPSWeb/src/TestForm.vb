''' <summary>
''' Click handlers that drive the _UPSWeb calls with fixed test data. Each handler gets a new
''' UPSSetupData from Init_UPSSetupData, fills CommonShip objects through the create_ helpers, and
''' passes them with a response object to a Process_ method, reporting results in message boxes. The
''' shipment handlers build a source _baseShipment, convert it into a second one with
''' Convert_baseShipmentClass, and send only the converted copy. The time-in-transit and both ship
''' handlers first set the shared CommonShip.VB62DotNet.IsItTEST flag to True; the void and register
''' handlers leave it as it is.
''' </summary>
Public Class TestForm

    ''' <summary>
    ''' Returns a new UPSSetupData on every call, so a handler never sees settings changed by
    ''' another. Account credentials, payment type, label type, label stock size (height 6, width 4)
    ''' and the label output folder are all fixed strings here, so changing the test account or
    ''' label output means editing only this method and the matching shipper account in
    ''' create_ShipperObject.
    ''' </summary>
    Public Function Init_UPSSetupData() As UPSSetupData
        Dim objS As New UPSSetupData
        objS.RaldeVia_AccessLicenseNumber = "<UPS_ACCESS_LICENSE_NUMBER>"
        objS.RaldeVia_AccessLicensingOnlyNumber = "<UPS_ACCESS_LICENSING_ONLY_NUMBER>"
        objS.RaldeVia_DeveloperLicenseNumber = "<UPS_DEVELOPER_LICENSE_NUMBER>"
        objS.RaldeVia_Username = "<UPS_USERNAME>"
        objS.RaldeVia_Password = "<UPS_PASSWORD>"
        objS.RaldeVia_ShipperNumber = "<UPS_SHIPPER_NUMBER>"
        objS.RaldeVia_PaymentType = "01"
        objS.LabelImageType = "Eltron Thermal"
        objS.LabelStockSize_Height = "6"
        objS.LabelStockSize_Width = "4"
        objS.LabelFilePath = "C:\RaldeVia\UPS\Test"
        Return objS
    End Function
    ''' <summary>
    ''' Time-in-transit query. The requested service codes go into webResp before the shipment is
    ''' built, then the converted shipment and the response are passed to Process_TimeInTransit. If
    ''' any step returns False, nothing is shown.
    ''' </summary>
    Private Sub cmdTinT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTinT.Click
        CommonShip.VB62DotNet.IsItTEST = True ' setting up test mode
        Dim objS0 As New CommonShip._baseShipment
        Dim objS As New CommonShip._baseShipment
        Dim upsSetup As UPSSetupData = Me.Init_UPSSetupData()
        Dim webResp As New CommonShip.baseWebResponse_TinT_Services
        ' create_AvailableServicesCollection returns True in every case, so this test never stops
        ' the handler.
        If Me.create_AvailableServicesCollection(webResp) Then
            If create_ShipmentObject(upsSetup, objS0) Then
                CommonShip.VB62DotNet.Convert_baseShipmentClass(objS0, objS)
                If _UPSWeb.Process_TimeInTransit(upsSetup, objS, webResp) Then
                    ' Only the first alert is shown. The collections in this class are read from
                    ' index 1, so Item(1) is the first entry.
                    If webResp.TimeInTransitAlerts.Count > 0 Then
                        MsgBox(webResp.TimeInTransitAlerts.Item(1).ToString, MsgBoxStyle.Exclamation)
                    End If
                    ' Only the first service is read. Before the call, that entry was the 1DAYEAM
                    ' one added first. IsOnlyArrivalTransitTime chooses between showing a transit
                    ' duration and showing an arrival date.
                    If webResp.AvailableServices.Item(1).IsOnlyArrivalTransitTime Then
                        MsgBox("Delivery in: " & webResp.AvailableServices.Item(1).ArrivalTransitTime, MsgBoxStyle.Information)
                    Else
                        MsgBox("Delivery Date/Time: " & webResp.AvailableServices.Item(1).ArrivalDate, MsgBoxStyle.Information)
                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Seeds the response with fourteen service codes, each as its own service object. The result
    ''' of each add is ignored and bol is never changed, so the function always returns True.
    ''' </summary>
    Private Function create_AvailableServicesCollection(ByRef obj As CommonShip.baseWebResponse_TinT_Services) As Boolean
        Dim bol As Boolean = True
        create_AvailableServiceObject("1DAYEAM", obj)
        create_AvailableServiceObject("1DAY", obj)
        create_AvailableServiceObject("1DAYSVR", obj)
        create_AvailableServiceObject("2DAYAM", obj)
        create_AvailableServiceObject("2DAY", obj)
        create_AvailableServiceObject("3DAYSEL", obj)
        create_AvailableServiceObject("COM-GND", obj)
        create_AvailableServiceObject("CAN-XPRES", obj)
        create_AvailableServiceObject("WWXPRES", obj)
        create_AvailableServiceObject("CAN-XSVR", obj)
        create_AvailableServiceObject("WWXSVR", obj)
        create_AvailableServiceObject("CAN-XPED", obj)
        create_AvailableServiceObject("WWXPED", obj)
        create_AvailableServiceObject("CAN-STD", obj)
        Return bol
    End Function
    ''' <summary>
    ''' Appends one service object, holding only the given code, to the end of
    ''' obj.AvailableServices. The order of calls is therefore the order of entries, which is why
    ''' 1DAYEAM ends up at index 1. It returns True every time.
    ''' </summary>
    Private Function create_AvailableServiceObject(ByVal serviceCode As String, ByRef obj As CommonShip.baseWebResponse_TinT_Services) As Boolean
        Dim bol As Boolean
        Dim objS As New CommonShip.baseWebResponse_TinT_Service
        With objS
            .ServiceCode = serviceCode
        End With
        obj.AvailableServices.Add(objS)
        bol = True
        Return bol
    End Function
    ''' <summary>
    ''' International shipment. It builds a shipment with the non-domestic recipient and a
    ''' commercial invoice, converts it, registers one expected package in the response, then calls
    ''' Process_ShipAPackage. Results are reported only when that call returns True.
    ''' </summary>
    Private Sub cmdShipIntl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShipIntl.Click
        CommonShip.VB62DotNet.IsItTEST = True ' setting up test mode
        Dim objS0 As New CommonShip._baseShipment
        Dim objS As New CommonShip._baseShipment
        Dim upsSetup As UPSSetupData = Me.Init_UPSSetupData()
        Dim webResp As New CommonShip.baseWebResponse_Shipment
        If create_ShipmentIntlObject(upsSetup, objS0) Then
            CommonShip.VB62DotNet.Convert_baseShipmentClass(objS0, objS)

            ' IntlPACKID1 is the same ID that create_ShipmentIntlObject gives the shipment
            ' package, so change the two together.
            Dim objPack As New CommonShip.baseWebResponse_Package
            objPack.PackageID = "IntlPACKID1"
            webResp.Packages.Add(objPack)

            If _UPSWeb.Process_ShipAPackage(upsSetup, objS, webResp) Then

                Dim i, x As Integer
                Dim objPackage As CommonShip.baseWebResponse_Package
                ' Every shipment alert is printed to debug output and shown first. Each response
                ' package's TrackingNo follows, then the total charges go to debug output only.
                For i = 1 To webResp.ShipmentAlerts.Count
                    CommonCode._Debug.Print_(CStr(webResp.ShipmentAlerts.Item(i)))
                    MsgBox(webResp.ShipmentAlerts.Item(i), MsgBoxStyle.Exclamation)
                Next
                For x = 1 To webResp.Packages.Count
                    objPackage = webResp.Packages.Item(x)
                    CommonCode._Debug.Print_(objPackage.TrackingNo)
                    MsgBox("Shipped Successfully: " & objPackage.TrackingNo, MsgBoxStyle.Information)
                Next
                CommonCode._Debug.Print_("Total = $" & webResp.TotalCharges)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Domestic shipment, using the same flow as the international handler but with the shipment
    ''' from create_ShipmentObject and response package PACKID1.
    ''' </summary>
    Private Sub cmdShip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShip.Click

        CommonShip.VB62DotNet.IsItTEST = True ' setting up test mode
        Dim objS0 As New CommonShip._baseShipment
        Dim objS As New CommonShip._baseShipment
        Dim upsSetup As UPSSetupData = Me.Init_UPSSetupData()
        Dim webResp As New CommonShip.baseWebResponse_Shipment
        If create_ShipmentObject(upsSetup, objS0) Then
            ' The builders set the ship-to ID to 2 and the ship-from ID to 1. Both are replaced
            ' with -1 after the build and before conversion, so the converted objS is produced
            ' from these values. ShipperContact keeps ID 1.
            objS0.ShipToContact.ContactID = -1
            objS0.ShipFromContact.ContactID = -1
            CommonShip.VB62DotNet.Convert_baseShipmentClass(objS0, objS)

            ' PACKID1 matches the PackageID that create_ShipmentObject gives the shipment package,
            ' so keep the two in step.
            Dim objPack As New CommonShip.baseWebResponse_Package
            objPack.PackageID = "PACKID1"
            webResp.Packages.Add(objPack)

            If _UPSWeb.Process_ShipAPackage(upsSetup, objS, webResp) Then

                Dim i, x As Integer
                Dim objPackage As CommonShip.baseWebResponse_Package
                For i = 1 To webResp.ShipmentAlerts.Count
                    CommonCode._Debug.Print_(CStr(webResp.ShipmentAlerts.Item(i)))
                    MsgBox(webResp.ShipmentAlerts.Item(i), MsgBoxStyle.Exclamation)
                Next
                For x = 1 To webResp.Packages.Count
                    objPackage = webResp.Packages.Item(x)
                    CommonCode._Debug.Print_(objPackage.TrackingNo)
                    MsgBox("Shipped Successfully: " & objPackage.TrackingNo, MsgBoxStyle.Information)
                Next
                CommonCode._Debug.Print_("Total = $" & webResp.TotalCharges)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills a contact with fixed sender details and always returns True. It is used for
    ''' ShipperContact, for ShipFromContact and for the registration contact, so an edit here
    ''' changes shipping and registration alike.
    ''' </summary>
    Private Function create_ShipperObject(ByRef obj As CommonShip._baseContact) As Boolean
        Dim bol As Boolean = True
        With obj
            .ContactID = 1
            .CompanyName = "Example Software"
            .FName = "John"
            .LName = "Tester"
            .Addr1 = "100 Main St"
            .Addr2 = ""
            .City = "Utica"
            .State = "NY"
            .Zip = "13502"
            .Province = "Oneida"
            .Country = "United States"
            .CountryCode = "US"
            .Tel = "555-010-0100"
            .Fax = "555-010-0101"
            .Email = "test@shipper.example"
            ' Same value as RaldeVia_ShipperNumber in Init_UPSSetupData, so change both together.
            .AccountNumber = "<UPS_SHIPPER_NUMBER>"
        End With
        Return bol
    End Function
    ''' <summary>
    ''' Fills the recipient. ContactID, Zip and CountryCode are preset, then overwritten by
    ''' whichever branch runs. The ElseIf tests read the CountryCode set just above, which is US. So
    ''' with isDomestic True you get the CA 94501 address with ID 2, and with isDomestic False the
    ''' final branch runs and yields the RU address with ID 3.
    ''' </summary>
    Private Function create_ShipToObject(ByRef obj As CommonShip._baseContact, Optional ByVal isDomestic As Boolean = True) As Boolean
        Dim bol As Boolean = True
        obj.ContactID = 7
        obj.Zip = "94501"
        obj.CountryCode = "US"
        If isDomestic = True Then
            With obj
                .ContactID = 2
                .CompanyName = ""
                .FName = "Jane"
                .LName = "Doe"
                .Addr1 = "200 Oak St."
                .Addr2 = ""
                .City = "Alameda"
                .State = "CA"
                .Zip = "94501"
                .Province = ""
                .Country = "United States"
                .CountryCode = "US"
                .Tel = "555-010-0102"
                .Fax = ""
                .Email = "test@shipper.example"
            End With
        ElseIf obj.CountryCode = "MX" Then
            With obj
                .ContactID = 6
                .CompanyName = "Mexico US Embassy"
                .FName = ""
                .LName = ""
                .Addr1 = "Paseo De La Reforma 305"
                .Addr2 = ""
                .City = "Mexico"
                .State = ""
                .Zip = "06500"
                .Province = ""
                .Country = "Mexico"
                .CountryCode = "MX"
                .Tel = "555-010-0103"
                .Fax = ""
                .Email = "test@shipper.example"
            End With
        ElseIf obj.CountryCode = "VI" Then
            With obj
                .ContactID = 6
                .CompanyName = "Sample Mail Center"
                .FName = "Alex"
                .LName = "Sample"
                .Addr1 = "1 Sample Mall Ste 1"
                .Addr2 = ""
                .City = "St Thomas"
                .State = "VI"
                .Zip = "00802"
                .Province = ""
                .Country = "US Virgin Islands"
                .CountryCode = "VI"
                .Tel = "555-010-0103"
                .Fax = ""
                .Email = "test@shipper.example"
            End With
        ElseIf obj.CountryCode = "CA" Then
            With obj
                .ContactID = 4
                .CompanyName = "Canada FedEx"
                .FName = ""
                .LName = ""
                .Addr1 = "80 FEDEX PRKWY"
                .Addr2 = ""
                .City = "WESTMOUNT"
                .State = "QC"
                .Zip = "H3Z2Y7"
                .Province = ""
                .Country = "Canada"
                .CountryCode = "CA"
                .Tel = "901-263-3035"
                .Fax = ""
                .Email = "test@shipper.example"
            End With
        ElseIf obj.CountryCode = "PR" Then
            With obj
                .ContactID = 4
                .CompanyName = "Puerto Rico FedEx"
                .FName = ""
                .LName = ""
                .Addr1 = "80 FEDEX PRKWY"
                .Addr2 = ""
                .City = "BAYAMON"
                .State = "PR"
                .Zip = "00961"
                .Province = ""
                .Country = "PUERTO RICO"
                .CountryCode = "PR"
                .Tel = "901-263-3035"
                .Fax = ""
                .Email = "test@shipper.example"
            End With
        Else
            With obj
                .ContactID = 3
                .CompanyName = "Russian Red-Cross"
                .FName = "Russian"
                .LName = "Test Officer"
                .Addr1 = "Cheryomushkinsky Proezd 5 Rf"
                .Addr2 = "4th Floor - Office# 1234"
                .City = "Moscow"
                .State = ""
                .Zip = "117036"
                .Province = ""
                .Country = "Russia"
                .CountryCode = "RU"
                .Tel = "111-555-0104"
                .Fax = ""
                .Email = "test@shipper.example"
            End With
        End If
        Return bol
    End Function
    Private Function create_CODObject(ByRef obj As CommonShip._baseServiceSurchargeCOD) As Boolean
        Dim bol As Boolean
        With obj
            .Amount = 200
            .CurrencyType = "USD"
            .PaymentType = CommonShip._e_Payment_Type.Types.Certified_Check___Cashiers_Check___Money_Order
            .AddCOD2Total = True
        End With
        bol = True
        Return bol
    End Function
    ''' <summary>
    ''' Builds the domestic shipment. Shipper and ship-from both get the sender, ship-to gets the US
    ''' recipient, then come comments, tracking number, service 1DAY marked domestic, and one
    ''' package. Each builder runs only if the previous one returned True. bol is set to True after
    ''' the With block, so the function reports True even if a builder returns False.
    ''' </summary>
    Private Function create_ShipmentObject(ByVal upsSetup As Object, ByRef obj As CommonShip._baseShipment) As Boolean
        Dim bol As Boolean = False
        With obj
            If create_ShipperObject(.ShipperContact) Then
                If create_ShipperObject(.ShipFromContact) Then
                    If create_ShipToObject(.ShipToContact) Then
                        .Comments = "Test Request"
                        .TrackingNo = "ShipmentID123"
                        ' The service date comes from the clock at build time, so each run sends
                        ' the current date.
                        .CarrierService = New CommonShip._baseCarrierService(Date.Now, "UPS", "1DAY")
                        .CarrierService.IsDomestic = True
                        ' The meaning of the positional constructor arguments belongs to
                        ' _baseShipmentPackage. After construction the package gets LBS weight
                        ' units, the ID PACKID1 and an empty delivery confirmation.
                        Dim objShipmentPackage As New CommonShip._baseShipmentPackage(2, 12, 12, 12, "Other", 0)
                        With objShipmentPackage
                            .Weight_Units = "LBS"
                            .PackageID = "PACKID1"
                            .DeliveryConfirmation = ""
                        End With
                        .Packages.Add(objShipmentPackage)
                    End If
                End If
            End If
        End With
        bol = True
        Return bol
    End Function
    ''' <summary>
    ''' Follows the same steps as create_ShipmentObject, with these differences. The recipient is
    ''' built with isDomestic False, the service is WWXSVR marked non-domestic, and the package ID
    ''' is IntlPACKID1. A commercial invoice is attached last. The function returns True in every
    ''' case.
    ''' </summary>
    Private Function create_ShipmentIntlObject(ByVal upsSetup As Object, ByRef obj As CommonShip._baseShipment) As Boolean
        Dim bol As Boolean = False
        With obj
            If create_ShipperObject(.ShipperContact) Then
                If create_ShipperObject(.ShipFromContact) Then
                    If create_ShipToObject(.ShipToContact, False) Then
                        .Comments = "Test Request"
                        .TrackingNo = "IntlShipmentID123"
                        .CarrierService = New CommonShip._baseCarrierService(Date.Now, "UPS", "WWXSVR")
                        .CarrierService.IsDomestic = False
                        Dim objShipmentPackage As New CommonShip._baseShipmentPackage(2, 12, 12, 12, "Other", 0)
                        With objShipmentPackage
                            .Weight_Units = "LBS"
                            .PackageID = "IntlPACKID1"
                            .DeliveryConfirmation = ""
                        End With
                        .Packages.Add(objShipmentPackage)
                        ' The invoice is attached only after the package has been added. The empty
                        ' If body means the invoice builder's result has no effect on the outcome.
                        If create_CommInvoiceObject(obj) Then
                        End If
                    End If
                End If
            End If
        End With
        bol = True
        Return bol
    End Function
    ''' <summary>
    ''' Creates a new invoice with fixed comments, USD currency, invoice number and contents type,
    ''' and adds two commodity lines numbered 1 and 2. It then assigns the invoice to
    ''' obj.CommInvoice, replacing any invoice already there, and always returns True.
    ''' </summary>
    Private Function create_CommInvoiceObject(ByRef obj As CommonShip._baseShipment) As Boolean
        Dim bol As Boolean = True
        Dim objComm As New CommonShip._baseCommInvoice
        With objComm
            .Comments = "Invoice Comments goes here..."
            .CurrencyType = "USD"
            .InvoiceNo = "INV#000"
            .TypeOfContents = "GIFT"
            Dim x As Integer
            For x = 1 To 2
                .CommoditiesList.Add(create_CommodityObject(x))
            Next
        End With
        obj.CommInvoice = objComm
        Return bol
    End Function
    ''' <summary>
    ''' Builds one commodity line from its number. For example, numberOfcomm 2 gives the description
    ''' "Line Item #2", quantity 1, customs value and unit price 10, and weight 1 LBS. The two lines
    ''' together declare two units worth 10 each.
    ''' </summary>
    Private Function create_CommodityObject(ByVal numberOfcomm As Integer) As CommonShip._baseCommodities
        Dim obj As New CommonShip._baseCommodities
        With obj
            .Item_Code = String.Empty
            .Item_CountryOfOrigin = "US"
            .Item_CustomsValue = 10
            .Item_Description = "Line Item #" & numberOfcomm.ToString()
            .Item_Quantity = 1
            ' The unit price copies the customs value, so this assignment must stay after the
            ' customs value is set. Otherwise it would copy the property's earlier value.
            .Item_UnitPrice = .Item_CustomsValue
            .Item_UnitsOfMeasure = "EA"
            .Item_Weight = 1
            .Item_WeightUnits = "LBS"
        End With
        Return obj
    End Function
    ''' <summary>
    ''' Voids a package by passing fixed shipment and tracking numbers to Process_VoidAPackage, and
    ''' shows a message only when it returns True. IsItTEST keeps whatever value an earlier handler
    ''' left in it.
    ''' </summary>
    Private Sub cmdVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVoid.Click

        Dim upsSetup As UPSSetupData = Me.Init_UPSSetupData()
        Dim ShipmentNumber As String = "<UPS_TRACKING_NUMBER>"
        Dim TrackingNumber As String = "<UPS_TRACKING_NUMBER>"
        If _UPSWeb.Process_VoidAPackage(upsSetup, ShipmentNumber, TrackingNumber) Then
            MsgBox("Voided!", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Registers using the sender contact from create_ShipperObject. On success it shows whatever
    ''' ups_LicenseKey holds after Process_Registration returns; the key starts as an empty string
    ''' before the call.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Dim upsSetup As UPSSetupData = Me.Init_UPSSetupData()
        Dim objContact As New CommonShip._baseContact
        Dim ups_AgreedTerms As String = String.Empty
        Dim ups_LicenseKey As String = String.Empty

        If Me.create_ShipperObject(objContact) Then
            If _UPSWeb.Process_Registration(upsSetup, objContact, ups_LicenseKey) Then
                CommonCode._MsgBox.AddedSuccessfully("License Key: " & ups_LicenseKey)
            End If
        End If
    End Sub

End Class
