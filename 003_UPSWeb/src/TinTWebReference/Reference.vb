Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

'The UPSSecurity header and the shared types named ShipWebReference.* are those of the ship
'reference: the same XML in the same namespaces.
Namespace TinTWebReference
    
    ''' <summary>
    ''' SOAP client for the time-in-transit service: the services and arrival dates between two addresses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TimeInTransitBinding", [Namespace]:="http://www.ups.com/WSDL/XOLTWS/TNT/v1.0")>  _
    Public Class TimeInTransitService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each proxy instance holds one header value. Process_TimeInTransit fills it from
        ''' get_Security just before the call, and the proxy sends it as the SOAP header named in
        ''' the attribute on ProcessTimeInTransit.
        ''' </summary>
        Private uPSSecurityValueField As ShipWebReference.UPSSecurity
        
        ''' <summary>
        ''' A new proxy takes its endpoint from the application settings. _UPSWeb then overwrites
        ''' Url straight away through get_Url, so only the part of this setting from its last "/" on
        ''' is used in the end.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The setting must contain a "/" followed by the service's own path segment. get_Url
            ' keeps only that tail and puts the test or production base address in front of it.
            Me.Url = My.MySettings.Default.UPSWeb_TinTWebReference_TimeInTransitService
        End Sub
        
        ''' <summary>
        ''' The SoapHeaderAttribute on ProcessTimeInTransit names this property by a string.
        ''' Renaming the property breaks the header binding at run time, not at compile time.
        ''' </summary>
        Public Property UPSSecurityValue() As ShipWebReference.UPSSecurity
            Get
                Return Me.uPSSecurityValueField
            End Get
            Set
                Me.uPSSecurityValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Literal use with Bare parameters makes the request object itself the SOAP body element,
        ''' in the TNT schema namespace, with no wrapping element. The answer's body element is read
        ''' back as TimeInTransitResponse in the same namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("UPSSecurityValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://onlinetools.ups.com/webservices/TNTBinding/v1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ProcessTimeInTransit(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0")> ByVal TimeInTransitRequest As TimeInTransitRequest) As <System.Xml.Serialization.XmlElementAttribute("TimeInTransitResponse", [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0")> TimeInTransitResponse
            ' Invoke looks up this method's metadata by the name it is passed, so the string must
            ' stay equal to the method's name. It serializes the request, posts it to Url with the
            ' header, and raises a SoapException when the service answers with a fault;
            ' Process_TimeInTransit catches that.
            Dim results() As Object = Me.Invoke("ProcessTimeInTransit", New Object() {TimeInTransitRequest})
            ' results holds the deserialized return values. With a single return element, index 0
            ' is the TimeInTransitResponse, so the cast cannot pick the wrong item.
            Return CType(results(0),TimeInTransitResponse)
        End Function
    End Class
    
    ''' <summary>
    ''' Root of the request body. AnonymousType means the element is named after the class and
    ''' carries no separate type name. Process_TimeInTransit fills all four members before the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0", IsNullable:=false)>  _
    Public Class TimeInTransitRequest
        
        ''' <summary>
        ''' Built by get_Address from the ship-from contact. Address lines whose text is empty or
        ''' Nothing have already been dropped, so AddressLine may hold zero, one or two entries.
        ''' </summary>
        Private shipFromField As ShipWebReference.AddressType
        
        ''' <summary>
        ''' Built the same way from the ship-to contact.
        ''' </summary>
        Private shipToField As ShipWebReference.AddressType
        
        ''' <summary>
        ''' Process_TimeInTransit sets only the pickup Date, as the ship date in yyyyMMdd form. Time
        ''' is left Nothing here.
        ''' </summary>
        Private pickupField As PickupType
        
        ''' <summary>
        ''' Carries the summed weight of all the shipment's packages as one figure, plus a single
        ''' unit code taken from the packages.
        ''' </summary>
        Private shipmentWeightField As ShipmentWeightType
        
        Public Property ShipFrom() As ShipWebReference.AddressType
            Get
                Return Me.shipFromField
            End Get
            Set
                Me.shipFromField = value
            End Set
        End Property
        
        Public Property ShipTo() As ShipWebReference.AddressType
            Get
                Return Me.shipToField
            End Get
            Set
                Me.shipToField = value
            End Set
        End Property
        
        Public Property Pickup() As PickupType
            Get
                Return Me.pickupField
            End Get
            Set
                Me.pickupField = value
            End Set
        End Property
        
        Public Property ShipmentWeight() As ShipmentWeightType
            Get
                Return Me.shipmentWeightField
            End Get
            Set
                Me.shipmentWeightField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Date as yyyyMMdd, Time as HHmmss.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0")>  _
    Public Class PickupType
        
        ''' <summary>
        ''' Eight characters in yyyyMMdd form. It is kept as a plain string, so nothing here checks
        ''' that form; a bad value only shows up at the service or when an arrival is parsed.
        ''' </summary>
        Private dateField As String
        
        ''' <summary>
        ''' Six characters in HHmmss form. For an arrival, Process_TimeInTransit appends it to Date
        ''' and parses the fourteen characters with "yyyyMMddHHmmss". An empty or short Time makes
        ''' that parse throw.
        ''' </summary>
        Private timeField As String
        
        Public Property [Date]() As String
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property Time() As String
            Get
                Return Me.timeField
            End Get
            Set
                Me.timeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Weight is text, not a number, so the caller must format it itself. to_Text uses the
    ''' invariant culture, which gives a point as the decimal separator in every locale.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0")>  _
    Public Class ShipmentWeightType
        
        ''' <summary>
        ''' Only Code is set, to the package weight unit code (for example the "KGS" that
        ''' get_Package also tests). Description stays Nothing.
        ''' </summary>
        Private unitOfMeasurementField As ShipWebReference.CodeDescriptionType
        
        ''' <summary>
        ''' Example: packages of 2.5 and 3 sum to 5.5 in Process_TimeInTransit, and to_Text turns
        ''' that into "5.5".
        ''' </summary>
        Private weightField As String
        
        Public Property UnitOfMeasurement() As ShipWebReference.CodeDescriptionType
            Get
                Return Me.unitOfMeasurementField
            End Get
            Set
                Me.unitOfMeasurementField = value
            End Set
        End Property
        
        Public Property Weight() As String
            Get
                Return Me.weightField
            End Get
            Set
                Me.weightField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of the answer body. Process_TimeInTransit reads Response for alerts first, then
    ''' TransitResponse for the dates of each service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0", IsNullable:=false)>  _
    Public Class TimeInTransitResponse
        
        ''' <summary>
        ''' Its Alert entries are copied into TimeInTransitAlerts by add_Alerts, description only. A
        ''' Nothing Alert list adds nothing.
        ''' </summary>
        Private responseField As ShipWebReference.ResponseType
        
        ''' <summary>
        ''' Process_TimeInTransit reads this and its ServiceSummary with no Nothing check. If either
        ''' is absent, the resulting exception goes to its Catch, which shows a message and returns
        ''' False after the alerts are already added.
        ''' </summary>
        Private transitResponseField As TransitResponseType
        
        Public Property Response() As ShipWebReference.ResponseType
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        Public Property TransitResponse() As TransitResponseType
            Get
                Return Me.transitResponseField
            End Get
            Set
                Me.transitResponseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0")>  _
    Public Class TransitResponseType
        
        ''' <summary>
        ''' One entry for each service the answer offers between the two addresses, in the order the
        ''' answer lists them.
        ''' </summary>
        Private serviceSummaryField() As ServiceSummaryType
        
        ''' <summary>
        ''' XmlElementAttribute writes the array as repeated ServiceSummary elements with no
        ''' wrapping element. An answer without any such element leaves the property Nothing rather
        ''' than an empty array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ServiceSummary")>  _
        Public Property ServiceSummary() As ServiceSummaryType()
            Get
                Return Me.serviceSummaryField
            End Get
            Set
                Me.serviceSummaryField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0")>  _
    Public Class ServiceSummaryType
        
        ''' <summary>
        ''' Service.Code is the carrier's two-character code. Process_TimeInTransit matches it
        ''' against get_ServiceCode of each of the program's services, so a summary whose code maps
        ''' to none of them is ignored.
        ''' </summary>
        Private serviceField As ShipWebReference.CodeDescriptionType
        
        ''' <summary>
        ''' Holds the days in transit and, when the service commits to a date, the arrival date and
        ''' time.
        ''' </summary>
        Private estimatedArrivalField As EstimatedArrivalType
        
        Public Property Service() As ShipWebReference.CodeDescriptionType
            Get
                Return Me.serviceField
            End Get
            Set
                Me.serviceField = value
            End Set
        End Property
        
        Public Property EstimatedArrival() As EstimatedArrivalType
            Get
                Return Me.estimatedArrivalField
            End Get
            Set
                Me.estimatedArrivalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Arrival is Nothing when the service commits to no date, only to the days in transit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/TNT/v1.0")>  _
    Public Class EstimatedArrivalType
        
        ''' <summary>
        ''' Reuses PickupType, so an arrival has the same Date (yyyyMMdd) and Time (HHmmss) strings
        ''' as a pickup.
        ''' </summary>
        Private arrivalField As PickupType
        
        ''' <summary>
        ''' Text taken as-is and placed before " business day(s)" in ArrivalTransitTime. For
        ''' example, "2" becomes "2 business day(s)", and Nothing becomes " business day(s)".
        ''' </summary>
        Private businessDaysInTransitField As String
        
        Public Property Arrival() As PickupType
            Get
                Return Me.arrivalField
            End Get
            Set
                Me.arrivalField = value
            End Set
        End Property
        
        Public Property BusinessDaysInTransit() As String
            Get
                Return Me.businessDaysInTransitField
            End Get
            Set
                Me.businessDaysInTransitField = value
            End Set
        End Property
    End Class
    
End Namespace
