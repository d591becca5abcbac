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
Namespace VoidWebReference
    
    ''' <summary>
    ''' SOAP client for the void service: cancels a shipment the ship service issued.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="VoidBinding", [Namespace]:="http://www.ups.com/WSDL/XOLTWS/Void/v1.0")>  _
    Public Class VoidService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Same shared header type as the other proxies. Process_VoidAPackage fills it through
        ''' get_Security with the setup's user name, password and access licence number before
        ''' ProcessVoid.
        ''' </summary>
        Private uPSSecurityValueField As ShipWebReference.UPSSecurity
        
        ''' <summary>
        ''' The endpoint comes from the settings. Process_VoidAPackage then swaps the base address
        ''' through get_Url and keeps only the last path segment.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The setting must contain a "/", or the Substring in get_Url throws when this proxy
            ' is used.
            Me.Url = My.MySettings.Default.UPSWeb_VoidWebReference_VoidService
        End Sub
        
        ''' <summary>
        ''' SoapHeaderAttribute on ProcessVoid names this property by a string. Renaming it breaks
        ''' the header binding at run time, not at compile time.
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
        ''' With literal use and Bare parameters, the VoidShipmentRequest object is itself the body
        ''' element in the Void schema namespace. The answer's body element is read back as
        ''' VoidShipmentResponse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("UPSSecurityValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://onlinetools.ups.com/webservices/VoidBinding/v1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ProcessVoid(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0")> ByVal VoidShipmentRequest As VoidShipmentRequest) As <System.Xml.Serialization.XmlElementAttribute("VoidShipmentResponse", [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0")> VoidShipmentResponse
            ' Invoke finds this method's metadata by name, so the string must match the method
            ' name. A fault answer is raised as a SoapException, which Process_VoidAPackage
            ' catches and reports.
            Dim results() As Object = Me.Invoke("ProcessVoid", New Object() {VoidShipmentRequest})
            ' The single return element sits at index 0.
            Return CType(results(0),VoidShipmentResponse)
        End Function
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0", IsNullable:=false)>  _
    Public Class VoidShipmentRequest
        
        ''' <summary>
        ''' Process_VoidAPackage always fills this with exactly one shipment number.
        ''' </summary>
        Private voidShipmentField As VoidShipmentType
        
        Public Property VoidShipment() As VoidShipmentType
            Get
                Return Me.voidShipmentField
            End Get
            Set
                Me.voidShipmentField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0")>  _
    Public Class VoidShipmentType
        
        ''' <summary>
        ''' The number a ship answer gave for the whole shipment. For a one-package shipment, the
        ''' summary of Process_VoidAPackage notes it equals the tracking number.
        ''' </summary>
        Private shipmentIdentificationNumberField As String
        
        Private trackingNumberField() As String
        
        Public Property ShipmentIdentificationNumber() As String
            Get
                Return Me.shipmentIdentificationNumberField
            End Get
            Set
                Me.shipmentIdentificationNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each array entry is written as its own TrackingNumber element with no wrapper.
        ''' Process_VoidAPackage sends a single-entry array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("TrackingNumber")>  _
        Public Property TrackingNumber() As String()
            Get
                Return Me.trackingNumberField
            End Get
            Set
                Me.trackingNumberField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0", IsNullable:=false)>  _
    Public Class VoidShipmentResponse
        
        ''' <summary>
        ''' Process_VoidAPackage reads SummaryResult.Status directly. A Nothing here raises an
        ''' exception that its Catch reports as a failed void.
        ''' </summary>
        Private summaryResultField As SummaryResultType
        
        Public Property SummaryResult() As SummaryResultType
            Get
                Return Me.summaryResultField
            End Get
            Set
                Me.summaryResultField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Status Code 1: voided.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Void/v1.0")>  _
    Public Class SummaryResultType
        
        ''' <summary>
        ''' Only a Status Code of exactly "1" counts as success in Process_VoidAPackage. For any
        ''' other code, its Description is shown to the user instead.
        ''' </summary>
        Private statusField As ShipWebReference.CodeDescriptionType
        
        Public Property Status() As ShipWebReference.CodeDescriptionType
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
End Namespace
