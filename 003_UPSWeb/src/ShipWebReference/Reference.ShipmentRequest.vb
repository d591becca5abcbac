Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

'The rest of the ShipService proxy (Reference.vb and Reference.ShipmentServiceOptions.vb): the
'request, response and header types it names, with only the members the program sends and reads.
Namespace ShipWebReference
    
    ''' <summary>
    ''' The SOAP header sent with every call: the account's user name and password and the access
    ''' license number. The other web references send this same header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/UPSS/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/UPSS/v1.0", IsNullable:=false)>  _
    Public Class UPSSecurity
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' The class inherits SoapHeader, so the web services runtime writes it into the SOAP
        ''' Header rather than the Body. This field holds the user name and password part and
        ''' becomes the UsernameToken child element. When it is Nothing, that element is left out of
        ''' the header.
        ''' </summary>
        Private usernameTokenField As UPSSecurityUsernameToken
        
        ''' <summary>
        ''' Holds the access license part. It is written after UsernameToken because the serializer
        ''' emits properties in the order they are declared, so swapping the two property
        ''' declarations swaps the two elements in the header.
        ''' </summary>
        Private serviceAccessTokenField As UPSSecurityServiceAccessToken
        
        ''' <summary>
        ''' A plain pass-through with no validation. The setter stores the reference it is given, so
        ''' a token object shared by two headers changes in both when either caller edits it.
        ''' </summary>
        Public Property UsernameToken() As UPSSecurityUsernameToken
            Get
                Return Me.usernameTokenField
            End Get
            Set
                Me.usernameTokenField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pass-through as UsernameToken. Assigning Nothing removes the ServiceAccessToken
        ''' element from the next serialized header rather than sending an empty one.
        ''' </summary>
        Public Property ServiceAccessToken() As UPSSecurityServiceAccessToken
            Get
                Return Me.serviceAccessTokenField
            End Get
            Set
                Me.serviceAccessTokenField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' This attribute set repeats on every data type here. Serializable allows runtime
    ''' serialization, DebuggerStepThrough makes the debugger step over these accessors, and
    ''' DesignerCategory code keeps the designer from treating the class as a component. XmlType
    ''' puts the type's child elements in the given namespace, so Username and Password are written
    ''' in the security namespace under UsernameToken.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/UPSS/v1.0")>  _
    Public Class UPSSecurityUsernameToken
        
        ''' <summary>
        ''' Sent exactly as set. Nothing here trims it or checks its length, so surrounding spaces
        ''' or an empty string reach the service unchanged.
        ''' </summary>
        Private usernameField As String
        
        ''' <summary>
        ''' Written as the text of a Password element that follows Username, because of declaration
        ''' order.
        ''' </summary>
        Private passwordField As String
        
        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property
        
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps a single string, so the license number sits one level down, as AccessLicenseNumber
    ''' inside ServiceAccessToken.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/UPSS/v1.0")>  _
    Public Class UPSSecurityServiceAccessToken
        
        ''' <summary>
        ''' Sent verbatim; no format check happens here.
        ''' </summary>
        Private accessLicenseNumberField As String
        
        Public Property AccessLicenseNumber() As String
            Get
                Return Me.accessLicenseNumberField
            End Get
            Set
                Me.accessLicenseNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outermost object of the shipment request. AnonymousType together with XmlRoot makes the
    ''' serializer write it as an element named after the class in the Ship namespace. IsNullable
    ''' false means a Nothing root produces no element instead of an xsi:nil one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0", IsNullable:=false)>  _
    Public Class ShipmentRequest
        
        ''' <summary>
        ''' The whole shipment description. It is written before LabelSpecification because of
        ''' declaration order.
        ''' </summary>
        Private shipmentField As ShipmentType
        
        ''' <summary>
        ''' Controls how the label is produced; omitted from the XML when Nothing.
        ''' </summary>
        Private labelSpecificationField As LabelSpecificationType
        
        ''' <summary>
        ''' Stores the reference without copying it, so edits made to the ShipmentType after
        ''' assignment still appear when the request is serialized.
        ''' </summary>
        Public Property Shipment() As ShipmentType
            Get
                Return Me.shipmentField
            End Get
            Set
                Me.shipmentField = value
            End Set
        End Property
        
        Public Property LabelSpecification() As LabelSpecificationType
            Get
                Return Me.labelSpecificationField
            End Get
            Set
                Me.labelSpecificationField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Read side of the shipment call. The serializer fills Response and ShipmentResults from
    ''' matching child elements and skips any reply element that has no property here. Extra data
    ''' from the service is therefore dropped silently instead of failing the call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0", IsNullable:=false)>  _
    Public Class ShipmentResponse
        
        ''' <summary>
        ''' Filled from the Response element. It stays Nothing if the reply has no such element, so
        ''' readers should test it before dereferencing.
        ''' </summary>
        Private responseField As ResponseType
        
        ''' <summary>
        ''' Holds the charges and the per-package results. It is Nothing when the reply carries no
        ''' ShipmentResults element.
        ''' </summary>
        Private shipmentResultsField As ShipmentResultsType
        
        Public Property Response() As ResponseType
            Get
                Return Me.responseField
            End Get
            Set
                Me.responseField = value
            End Set
        End Property
        
        Public Property ShipmentResults() As ShipmentResultsType
            Get
                Return Me.shipmentResultsField
            End Get
            Set
                Me.shipmentResultsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has no members, so an instance serializes to a bare ShipConfirmRequest element with no
    ''' children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0", IsNullable:=false)>  _
    Public Class ShipConfirmRequest
    End Class
    
    ''' <summary>
    ''' Has no members, so deserializing a reply into this class keeps none of the reply's content;
    ''' every child element is skipped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0", IsNullable:=false)>  _
    Public Class ShipConfirmResponse
    End Class
    
    ''' <summary>
    ''' Like ShipConfirmRequest, this serializes to an element with no children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0", IsNullable:=false)>  _
    Public Class ShipAcceptRequest
    End Class
    
    ''' <summary>
    ''' Like ShipConfirmResponse, reading into it retains no data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0", IsNullable:=false)>  _
    Public Class ShipAcceptResponse
    End Class
    
    ''' <summary>
    ''' Body of the request. The serializer writes Description, Shipper, ShipTo, ShipFrom,
    ''' PaymentInformation, Service, each Package and ShipmentServiceOptions in that order, skipping
    ''' any that are Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ShipmentType
        
        ''' <summary>
        ''' Free text sent as given; no length limit is applied here.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Typed as ShipperType, so on top of the CompanyInfoType fields it also carries
        ''' ShipperNumber.
        ''' </summary>
        Private shipperField As ShipperType
        
        ''' <summary>
        ''' ShipTo and ShipFrom share CompanyInfoType, so one filled-in instance can be assigned to
        ''' both. The same object is then serialized twice, once under each element.
        ''' </summary>
        Private shipToField As CompanyInfoType
        
        Private shipFromField As CompanyInfoType
        
        Private paymentInformationField As PaymentInfoType
        
        Private serviceField As ServiceType
        
        ''' <summary>
        ''' Backing array for Package, with one entry per package in the shipment.
        ''' </summary>
        Private packageField() As PackageType
        
        Private shipmentServiceOptionsField As ShipmentServiceOptionsType
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property Shipper() As ShipperType
            Get
                Return Me.shipperField
            End Get
            Set
                Me.shipperField = value
            End Set
        End Property
        
        Public Property ShipTo() As CompanyInfoType
            Get
                Return Me.shipToField
            End Get
            Set
                Me.shipToField = value
            End Set
        End Property
        
        Public Property ShipFrom() As CompanyInfoType
            Get
                Return Me.shipFromField
            End Get
            Set
                Me.shipFromField = value
            End Set
        End Property
        
        Public Property PaymentInformation() As PaymentInfoType
            Get
                Return Me.paymentInformationField
            End Get
            Set
                Me.paymentInformationField = value
            End Set
        End Property
        
        Public Property Service() As ServiceType
            Get
                Return Me.serviceField
            End Get
            Set
                Me.serviceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XmlElement attribute flattens the array: each entry becomes its own Package element
        ''' directly under Shipment, with no wrapping element. For example, an array of two
        ''' PackageType objects produces two sibling Package elements in array order, while Nothing
        ''' or an empty array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Package")>  _
        Public Property Package() As PackageType()
            Get
                Return Me.packageField
            End Get
            Set
                Me.packageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written after every Package element because it is declared after Package.
        ''' </summary>
        Public Property ShipmentServiceOptions() As ShipmentServiceOptionsType
            Get
                Return Me.shipmentServiceOptionsField
            End Get
            Set
                Me.shipmentServiceOptionsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Name, attention name, phone and address of the ship-to and ship-from; ShipperType adds the
    ''' shipper number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class CompanyInfoType
        
        ''' <summary>
        ''' Written as Name, the first child element of ShipTo, ShipFrom or Shipper.
        ''' </summary>
        Private nameField As String
        
        Private attentionNameField As String
        
        ''' <summary>
        ''' Nested phone block; omitted when Nothing, like the other reference-typed members.
        ''' </summary>
        Private phoneField As PhoneType
        
        Private addressField As AddressType
        
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        Public Property AttentionName() As String
            Get
                Return Me.attentionNameField
            End Get
            Set
                Me.attentionNameField = value
            End Set
        End Property
        
        Public Property Phone() As PhoneType
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property
        
        Public Property Address() As AddressType
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inherits CompanyInfoType, and the serializer writes base-class members before derived ones.
    ''' A Shipper with all five values set therefore comes out as Name, AttentionName, Phone,
    ''' Address, ShipperNumber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ShipperType
        Inherits CompanyInfoType
        
        ''' <summary>
        ''' Kept as a String, so its characters go out exactly as given, leading zeros included.
        ''' </summary>
        Private shipperNumberField As String
        
        Public Property ShipperNumber() As String
            Get
                Return Me.shipperNumberField
            End Get
            Set
                Me.shipperNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds only the list of ShipmentCharge entries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class PaymentInfoType
        
        Private shipmentChargeField() As ShipmentChargeType
        
        ''' <summary>
        ''' Flattened like Package: each array entry becomes a ShipmentCharge element directly under
        ''' PaymentInformation. A two-entry array yields two sibling elements in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ShipmentCharge")>  _
        Public Property ShipmentCharge() As ShipmentChargeType()
            Get
                Return Me.shipmentChargeField
            End Get
            Set
                Me.shipmentChargeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One charge line: a Type code followed by the BillShipper block, in that element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ShipmentChargeType
        
        ''' <summary>
        ''' The code string is sent verbatim; this class does not check it against any list of
        ''' allowed values.
        ''' </summary>
        Private typeField As String
        
        Private billShipperField As BillShipperType
        
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        Public Property BillShipper() As BillShipperType
            Get
                Return Me.billShipperField
            End Get
            Set
                Me.billShipperField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps AccountNumber, so it appears nested as BillShipper then AccountNumber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class BillShipperType
        
        ''' <summary>
        ''' A String sent exactly as set, with no format check.
        ''' </summary>
        Private accountNumberField As String
        
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One package, written as Packaging, Dimensions and PackageWeight in that order. Any of the
    ''' three left as Nothing is omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class PackageType
        
        Private packagingField As PackagingType
        
        Private dimensionsField As DimensionsType
        
        Private packageWeightField As PackageWeightType
        
        Public Property Packaging() As PackagingType
            Get
                Return Me.packagingField
            End Get
            Set
                Me.packagingField = value
            End Set
        End Property
        
        Public Property Dimensions() As DimensionsType
            Get
                Return Me.dimensionsField
            End Get
            Set
                Me.dimensionsField = value
            End Set
        End Property
        
        Public Property PackageWeight() As PackageWeightType
            Get
                Return Me.packageWeightField
            End Get
            Set
                Me.packageWeightField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as CodeDescriptionType but declared in the Ship namespace, so its Code and
    ''' Description elements are written there, while CodeDescriptionType writes them in the Common
    ''' namespace. The two types are not interchangeable in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class PackagingType
        
        Private codeField As String
        
        Private descriptionField As String
        
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Box size: a UnitOfMeasurement block followed by Length, Width and Height, in that order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class DimensionsType
        
        Private unitOfMeasurementField As UnitOfMeasurementType
        
        ''' <summary>
        ''' Sizes are Strings, so each value goes out exactly as typed. Setting Length to 10.5
        ''' writes a Length element whose text is 10.5, with no numeric parsing, rounding or culture
        ''' formatting in between.
        ''' </summary>
        Private lengthField As String
        
        Private widthField As String
        
        Private heightField As String
        
        Public Property UnitOfMeasurement() As UnitOfMeasurementType
            Get
                Return Me.unitOfMeasurementField
            End Get
            Set
                Me.unitOfMeasurementField = value
            End Set
        End Property
        
        Public Property Length() As String
            Get
                Return Me.lengthField
            End Get
            Set
                Me.lengthField = value
            End Set
        End Property
        
        Public Property Width() As String
            Get
                Return Me.widthField
            End Get
            Set
                Me.widthField = value
            End Set
        End Property
        
        Public Property Height() As String
            Get
                Return Me.heightField
            End Get
            Set
                Me.heightField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Weight block: a UnitOfMeasurement element, then Weight.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class PackageWeightType
        
        Private unitOfMeasurementField As UnitOfMeasurementType
        
        ''' <summary>
        ''' Also text rather than a number. Whatever string is set, an empty one included, is sent
        ''' unchanged; nothing here checks that it is positive.
        ''' </summary>
        Private weightField As String
        
        Public Property UnitOfMeasurement() As UnitOfMeasurementType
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
    ''' Label options, written with the image format first and then the stock size.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class LabelSpecificationType
        
        Private labelImageFormatField As ImageFormatType
        
        Private labelStockSizeField As LabelStockSizeType
        
        Public Property LabelImageFormat() As ImageFormatType
            Get
                Return Me.labelImageFormatField
            End Get
            Set
                Me.labelImageFormatField = value
            End Set
        End Property
        
        Public Property LabelStockSize() As LabelStockSizeType
            Get
                Return Me.labelStockSizeField
            End Get
            Set
                Me.labelStockSizeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Label stock dimensions, written as Height then Width.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class LabelStockSizeType
        
        ''' <summary>
        ''' Strings like the package sizes, sent verbatim with no numeric check.
        ''' </summary>
        Private heightField As String
        
        Private widthField As String
        
        Public Property Height() As String
            Get
                Return Me.heightField
            End Get
            Set
                Me.heightField = value
            End Set
        End Property
        
        Public Property Width() As String
            Get
                Return Me.widthField
            End Get
            Set
                Me.widthField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' PackageResults come in the order of the request's packages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ShipmentResultsType
        
        ''' <summary>
        ''' Charges for the whole shipment, filled from the ShipmentCharges element; Nothing when
        ''' that element is absent.
        ''' </summary>
        Private shipmentChargesField As ShipmentChargesType
        
        Private packageResultsField() As PackageResultsType
        
        Public Property ShipmentCharges() As ShipmentChargesType
            Get
                Return Me.shipmentChargesField
            End Get
            Set
                Me.shipmentChargesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flattened like Package: each PackageResults element directly under ShipmentResults
        ''' becomes one array entry, in document order. If the reply has no such elements, no
        ''' entries are read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PackageResults")>  _
        Public Property PackageResults() As PackageResultsType()
            Get
                Return Me.packageResultsField
            End Get
            Set
                Me.packageResultsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shared code and description pair whose child elements are read and written in the Common
    ''' namespace, Code first and then Description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Common/v1.0")>  _
    Public Class CodeDescriptionType
        
        ''' <summary>
        ''' Plain string with no check; the serializer writes it only when it is not Nothing.
        ''' </summary>
        Private codeField As String
        
        Private descriptionField As String
        
        Public Property Code() As String
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has no members, so an instance serializes to an empty element and reading one keeps none of
    ''' its content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Common/v1.0")>  _
    Public Class TransactionReferenceType
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class BillingUnitOfMeasurementType
    End Class
    
    ''' <summary>
    ''' Declared in the IF namespace, unlike the Ship-namespace types around it. It has no members,
    ''' so it carries no data in either direction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class BlanketPeriodType
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class CurrencyMonetaryType
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class DeliveryConfirmationType
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class EmailDetailsType
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class LabelMethodType
    End Class
    
    ''' <summary>
    ''' Also in the IF namespace and also without members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class LicenseType
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class PreAlertNotificationType
    End Class
    
    ''' <summary>
    ''' The signature a handler needs to receive completion of the asynchronous shipment call: the
    ''' sender plus the completion arguments below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0")>  _
    Public Delegate Sub ProcessShipmentCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessShipmentCompletedEventArgs)
    
    ''' <summary>
    ''' Completion data for the asynchronous shipment call. The base AsyncCompletedEventArgs
    ''' supplies Error, Cancelled and UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProcessShipmentCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results of the call as an object array, held as passed in.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create one; handlers receive it rather than
        ''' build it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' In Visual Basic, MyBase.New must be the first statement. It hands the exception, the
            ' cancellation flag and the caller's state to the base class, which exposes them as
            ' Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference itself, not a copy, so later changes to that array are
            ' visible through this object.
            Me.results = results
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape as ProcessShipmentCompletedEventHandler, for the confirm call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0")>  _
    Public Delegate Sub ProcessShipConfirmCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessShipConfirmCompletedEventArgs)
    
    ''' <summary>
    ''' Same pattern as ProcessShipmentCompletedEventArgs: the base class carries the error,
    ''' cancellation and user state, and the results array is kept by reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProcessShipConfirmCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so handlers receive an instance rather than create one.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class
    
    ''' <summary>
    ''' Same shape again, for the accept call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0")>  _
    Public Delegate Sub ProcessShipAcceptCompletedEventHandler(ByVal sender As Object, ByVal e As ProcessShipAcceptCompletedEventArgs)
    
    ''' <summary>
    ''' Same pattern as the two completion classes above, for the accept call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProcessShipAcceptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Base construction comes first, as the language requires; then the results array
        ''' reference is stored without copying.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
    End Class
    
End Namespace
