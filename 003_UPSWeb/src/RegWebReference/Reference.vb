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
Namespace RegWebReference
    
    ''' <summary>
    ''' SOAP client for the registration service: signs a user up for a shipper account.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="RegisterMgrAcctBinding", [Namespace]:="http://www.ups.com/WSDL/XOLTWS/Registration/v1.0")>  _
    Public Class RegisterMgrAcctService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backing field of the UPSSecurity SOAP header. The SoapHeader attribute on
        ''' ProcessRegister names the UPSSecurityValue property, so whatever is stored here goes
        ''' into the header of each call.
        ''' </summary>
        Private uPSSecurityValueField As ShipWebReference.UPSSecurity
        
        Public Sub New()
            MyBase.New
            ' The endpoint comes from My.MySettings, which MySettingsProvider reads from the
            ' application domain's configuration file, falling back to the setting's built-in
            ' default when the file lacks it. A caller can still change Url after construction.
            Me.Url = My.MySettings.Default.UPSWeb_RegWebReference_RegisterMgrAcctService
        End Sub
        
        ''' <summary>
        ''' Set this before ProcessRegister. Invoke reads the header from it at call time, so one
        ''' client instance can send different credentials on successive calls.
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
        ''' Bare parameter style puts the RegisterRequest element itself in the SOAP body, with no
        ''' wrapper element for the operation. Literal use serializes it by the schema, without SOAP
        ''' encoding types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("UPSSecurityValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://onlinetools.ups.com/webservices/RegistrationBinding/v1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ProcessRegister(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Registration/v1.0")> ByVal RegisterRequest As RegisterRequest) As <System.Xml.Serialization.XmlElementAttribute("RegisterResponse", [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Registration/v1.0")> RegisterResponse
            ' Invoke serializes the request, posts it synchronously and returns the deserialized
            ' body parts, of which the single one is the RegisterResponse. A SOAP fault from the
            ' service surfaces as a SoapException instead of a result.
            Dim results() As Object = Me.Invoke("ProcessRegister", New Object() {RegisterRequest})
            Return CType(results(0),RegisterResponse)
        End Function
    End Class
    
    ''' <summary>
    ''' Root element RegisterRequest in the Registration schema namespace. XmlSerializer writes the
    ''' properties below as child elements in declaration order, and omits any property left
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Registration/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Registration/v1.0", IsNullable:=false)>  _
    Public Class RegisterRequest
        
        Private usernameField As String
        
        Private passwordField As String
        
        Private companyNameField As String
        
        Private customerNameField As String
        
        ''' <summary>
        ''' Typed with the ship reference's AddressType, so an address object built for that client
        ''' can be assigned here directly.
        ''' </summary>
        Private addressField As ShipWebReference.AddressType
        
        Private phoneNumberField As String
        
        Private emailAddressField As String
        
        Private shipperAccountField As ShipperAccountType
        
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
        
        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property
        
        Public Property CustomerName() As String
            Get
                Return Me.customerNameField
            End Get
            Set
                Me.customerNameField = value
            End Set
        End Property
        
        Public Property Address() As ShipWebReference.AddressType
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        Public Property PhoneNumber() As String
            Get
                Return Me.phoneNumberField
            End Get
            Set
                Me.phoneNumberField = value
            End Set
        End Property
        
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
        
        Public Property ShipperAccount() As ShipperAccountType
            Get
                Return Me.shipperAccountField
            End Get
            Set
                Me.shipperAccountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A named schema type, unlike the anonymous request and response types. It is serialized as
    ''' the content of the ShipperAccount element in the Registration schema namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Registration/v1.0")>  _
    Public Class ShipperAccountType
        
        ''' <summary>
        ''' Sent in declaration order: AccountNumber, then PostalCode, then CountryCode.
        ''' </summary>
        Private accountNumberField As String
        
        Private postalCodeField As String
        
        Private countryCodeField As String
        
        Public Property AccountNumber() As String
            Get
                Return Me.accountNumberField
            End Get
            Set
                Me.accountNumberField = value
            End Set
        End Property
        
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        Public Property CountryCode() As String
            Get
                Return Me.countryCodeField
            End Get
            Set
                Me.countryCodeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Deserialized from the RegisterResponse element. XmlSerializer skips reply elements it has no
    ''' property for, so LicenseKey is the only value the caller gets back, and it is Nothing when
    ''' the reply lacks that element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Registration/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Registration/v1.0", IsNullable:=false)>  _
    Public Class RegisterResponse
        
        Private licenseKeyField As String
        
        Public Property LicenseKey() As String
            Get
                Return Me.licenseKeyField
            End Get
            Set
                Me.licenseKeyField = value
            End Set
        End Property
    End Class
    
End Namespace
