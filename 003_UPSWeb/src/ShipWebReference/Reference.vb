' A SOAP client for a shipping web service, together with the XML-serializable data classes its
' messages carry. ShipService exposes three operations: ProcessShipment, ProcessShipConfirm and
' ProcessShipAccept. Each can be called synchronously through Invoke, which returns the typed
' response, or asynchronously through InvokeAsync, which later raises a matching Completed event.
' Every operation sends the object held in UPSSecurityValue as a SOAP header, so callers set that
' property before calling. The same instance also holds the endpoint URL and the credential
' settings. The data classes nest: package results hold labels and receipts derived from
' ImageType, and charge groups reuse ShipChargeType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ShipWebReference
    
    ''' <summary>
    ''' The XmlInclude attributes register CompanyInfoType and ShipmentServiceOptionsType with the
    ''' serializer, so instances of those types can appear where a base type is declared and are
    ''' written with their own xsi:type. Without them, serializing such an object fails at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1085.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CompanyInfoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ShipmentServiceOptionsType)),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ShipBinding", [Namespace]:="http://www.ups.com/WSDL/XOLTWS/Ship/v1.0")>  _
    Public Class ShipService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Backs UPSSecurityValue, the header sent with each operation. The SoapHeader attributes
        ''' refer to the property by its name, so renaming it breaks header binding.
        ''' </summary>
        Private uPSSecurityValueField As UPSSecurity
        
        ''' <summary>
        ''' Each of these three delegates is created on the first asynchronous call of its operation
        ''' and then reused for every later call on this instance.
        ''' </summary>
        Private ProcessShipmentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProcessShipConfirmOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ProcessShipAcceptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the credential choice is settled. While it stays False, the Url setter
        ''' may switch default credentials off when the endpoint moves away from a local test host.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The endpoint comes from application settings, and the assignment goes through the
        ''' shadowed Url setter below. A malformed settings value makes the Uri check throw out of
        ''' this constructor.
        ''' </summary>
        Public Sub New()
            MyBase.New
            Me.Url = My.MySettings.Default.UPSWeb_ShipWebReference_ShipService
            ' Local test endpoints, meaning localhost on port 1024 or higher, get the process's
            ' default credentials. Any other endpoint leaves credentials to the caller.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed setter marks the flag True. The next line resets it
                ' to False, so a later change to a remote URL can still undo this automatic
                ' choice. Swapping these two lines would lock default credentials on.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local endpoint the flag is set True at once, so later Url changes
                ' never alter credentials on their own.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Property UPSSecurityValue() As UPSSecurity
            Get
                Return Me.uPSSecurityValueField
            End Get
            Set
                Me.uPSSecurityValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base Url so that credential handling can follow endpoint changes.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' The test reads the old URL before it is replaced. Credentials are cleared only
                ' on a move from local to non-local while the caller has not chosen them. Example:
                ' built with localhost:8080, so credentials are on and the flag is False; Url is
                ' then set to a remote host; all three conditions hold and default credentials are
                ' switched off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly, so the explicit flag stays False and the
                    ' automatic state is kept.
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Any assignment through this property counts as the caller's explicit choice and stops
        ''' the Url setter from overriding it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' These events fire only for the asynchronous overloads. Handlers receive the result, any
        ''' error and the cancel state in place of a thrown exception.
        ''' </summary>
        Public Event ProcessShipmentCompleted As ProcessShipmentCompletedEventHandler
        
        Public Event ProcessShipConfirmCompleted As ProcessShipConfirmCompletedEventHandler
        
        Public Event ProcessShipAcceptCompleted As ProcessShipAcceptCompletedEventHandler
        
        ''' <summary>
        ''' Bare parameter style makes the request object itself the SOAP body element, with no
        ''' wrapper. Literal use serializes it exactly as its XML attributes describe. The header
        ''' attribute attaches UPSSecurityValue to the outgoing message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("UPSSecurityValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://onlinetools.ups.com/webservices/ShipBinding/v1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ProcessShipment(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")> ByVal ShipmentRequest As ShipmentRequest) As <System.Xml.Serialization.XmlElementAttribute("ShipmentResponse", [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")> ShipmentResponse
            ' Invoke serializes the request, posts it and deserializes the reply. A SOAP fault or
            ' a transport failure surfaces as an exception here, not as a returned value.
            Dim results() As Object = Me.Invoke("ProcessShipment", New Object() {ShipmentRequest})
            ' With the bare style, the response element is the single result, so it always sits at
            ' index 0.
            Return CType(results(0),ShipmentResponse)
        End Function
        
        Public Overloads Sub ProcessShipmentAsync(ByVal ShipmentRequest As ShipmentRequest)
            ' Passes Nothing as userState. Only one such call can be outstanding at a time,
            ' because the base class rejects a second pending call with the same state.
            Me.ProcessShipmentAsync(ShipmentRequest, Nothing)
        End Sub
        
        Public Overloads Sub ProcessShipmentAsync(ByVal ShipmentRequest As ShipmentRequest, ByVal userState As Object)
            ' Lazy creation of the callback keeps a single delegate per instance, whatever the
            ' number of calls.
            If (Me.ProcessShipmentOperationCompleted Is Nothing) Then
                Me.ProcessShipmentOperationCompleted = AddressOf Me.OnProcessShipmentOperationCompleted
            End If
            ' Returns at once. When the call finishes, the callback is posted through the
            ' SendOrPostCallback with an InvokeCompletedEventArgs, and userState later identifies
            ' this call to CancelAsync and to event handlers.
            Me.InvokeAsync("ProcessShipment", New Object() {ShipmentRequest}, Me.ProcessShipmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessShipmentOperationCompleted(ByVal arg As Object)
            ' ProcessShipmentCompletedEvent is the hidden delegate field Visual Basic creates for
            ' the event. Checking it skips building the event arguments when nobody has
            ' subscribed.
            If (Not (Me.ProcessShipmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array, the Error and the Cancelled flag pass through unchanged.
                ' Handlers must check Error and Cancelled before reading the result.
                RaiseEvent ProcessShipmentCompleted(Me, New ProcessShipmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("UPSSecurityValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://onlinetools.ups.com/webservices/ShipBinding/v1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ProcessShipConfirm(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")> ByVal ShipConfirmRequest As ShipConfirmRequest) As <System.Xml.Serialization.XmlElementAttribute("ShipConfirmResponse", [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")> ShipConfirmResponse
            ' Same request path as ProcessShipment, but it sends a ShipConfirmRequest and expects
            ' a ShipConfirmResponse element back. Faults raise exceptions from Invoke.
            Dim results() As Object = Me.Invoke("ProcessShipConfirm", New Object() {ShipConfirmRequest})
            Return CType(results(0),ShipConfirmResponse)
        End Function
        
        Public Overloads Sub ProcessShipConfirmAsync(ByVal ShipConfirmRequest As ShipConfirmRequest)
            ' Calls the two-argument overload with a Nothing user state, so callers needing
            ' overlapping confirm calls must supply their own distinct state objects.
            Me.ProcessShipConfirmAsync(ShipConfirmRequest, Nothing)
        End Sub
        
        Public Overloads Sub ProcessShipConfirmAsync(ByVal ShipConfirmRequest As ShipConfirmRequest, ByVal userState As Object)
            ' The confirm callback is created once and reused, in the same way as the shipment
            ' callback.
            If (Me.ProcessShipConfirmOperationCompleted Is Nothing) Then
                Me.ProcessShipConfirmOperationCompleted = AddressOf Me.OnProcessShipConfirmOperationCompleted
            End If
            ' The operation name passed here must match the method carrying the SOAP attributes.
            ' InvokeAsync looks that method up by name to serialize the request.
            Me.InvokeAsync("ProcessShipConfirm", New Object() {ShipConfirmRequest}, Me.ProcessShipConfirmOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessShipConfirmOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is attached to ProcessShipConfirmCompleted.
            If (Not (Me.ProcessShipConfirmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base completion data in the confirm-specific event arguments and
                ' raises the event with this client as sender.
                RaiseEvent ProcessShipConfirmCompleted(Me, New ProcessShipConfirmCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapHeaderAttribute("UPSSecurityValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://onlinetools.ups.com/webservices/ShipBinding/v1.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function ProcessShipAccept(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")> ByVal ShipAcceptRequest As ShipAcceptRequest) As <System.Xml.Serialization.XmlElementAttribute("ShipAcceptResponse", [Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")> ShipAcceptResponse
            ' Same path for the accept step: the request is serialized as the body and the first
            ' result is cast to ShipAcceptResponse. A reply of any other type makes the cast throw
            ' InvalidCastException.
            Dim results() As Object = Me.Invoke("ProcessShipAccept", New Object() {ShipAcceptRequest})
            Return CType(results(0),ShipAcceptResponse)
        End Function
        
        Public Overloads Sub ProcessShipAcceptAsync(ByVal ShipAcceptRequest As ShipAcceptRequest)
            ' Default user state of Nothing, with the same single-pending-call limit as the other
            ' parameterless overloads.
            Me.ProcessShipAcceptAsync(ShipAcceptRequest, Nothing)
        End Sub
        
        Public Overloads Sub ProcessShipAcceptAsync(ByVal ShipAcceptRequest As ShipAcceptRequest, ByVal userState As Object)
            ' Creates the accept callback on first use only.
            If (Me.ProcessShipAcceptOperationCompleted Is Nothing) Then
                Me.ProcessShipAcceptOperationCompleted = AddressOf Me.OnProcessShipAcceptOperationCompleted
            End If
            ' The accept call is queued with its own callback, so its completion raises only
            ' ProcessShipAcceptCompleted, even when other operations are pending on the same
            ' instance.
            Me.InvokeAsync("ProcessShipAccept", New Object() {ShipAcceptRequest}, Me.ProcessShipAcceptOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessShipAcceptOperationCompleted(ByVal arg As Object)
            ' The backing delegate is tested first; if no handlers are attached, the completed
            ' call is silently dropped.
            If (Not (Me.ProcessShipAcceptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the accept event carrying whatever the base class reported, including any
                ' error or cancellation.
                RaiseEvent ProcessShipAcceptCompleted(Me, New ProcessShipAcceptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending asynchronous call registered with this userState. Its Completed
        ''' event then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL is a local test endpoint: the host must equal "localhost" ignoring
        ''' case, and the port must be 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local. This lets the Url setter compare against an unset
            ' base URL without throwing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which propagates to the constructor or to the Url setter.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Wraps a single image. Like the other data classes, an unset reference property is left out
    ''' of the XML when serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class HighValueReportType
        
        Private imageField As ImageType
        
        Public Property Image() As ImageType
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base image shape, a format plus the image content. The XmlInclude attributes let LabelType
    ''' and ReceiptType values sit in ImageType slots and be serialized with their own xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LabelType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReceiptType))>  _
    Public Class ImageType
        
        Private imageFormatField As ImageFormatType
        
        ''' <summary>
        ''' The image is held as text, exactly as it appears in the XML. No decoding happens in this
        ''' class.
        ''' </summary>
        Private graphicImageField As String
        
        Public Property ImageFormat() As ImageFormatType
            Get
                Return Me.imageFormatField
            End Get
            Set
                Me.imageFormatField = value
            End Set
        End Property
        
        Public Property GraphicImage() As String
            Get
                Return Me.graphicImageField
            End Get
            Set
                Me.graphicImageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A code and description pair naming an image's format. Both are plain strings, and nothing
    ''' here checks them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ImageFormatType
        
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
    ''' Adds no members. It exists so that receipts form their own XML type and can be told apart
    ''' from labels through the ImageType hierarchy.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ReceiptType
        Inherits ImageType
    End Class
    
    ''' <summary>
    ''' Extends ImageType with three optional extra renderings of a label, each held as text. Unset
    ''' ones are omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class LabelType
        Inherits ImageType
        
        Private internationalSignatureGraphicImageField As String
        
        Private hTMLImageField As String
        
        Private pDF417Field As String
        
        Public Property InternationalSignatureGraphicImage() As String
            Get
                Return Me.internationalSignatureGraphicImageField
            End Get
            Set
                Me.internationalSignatureGraphicImageField = value
            End Set
        End Property
        
        Public Property HTMLImage() As String
            Get
                Return Me.hTMLImageField
            End Get
            Set
                Me.hTMLImageField = value
            End Set
        End Property
        
        Public Property PDF417() As String
            Get
                Return Me.pDF417Field
            End Get
            Set
                Me.pDF417Field = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Another single-image wrapper with the same shape as HighValueReportType. The two are
    ''' separate types, so neither can be assigned to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class SCReportType
        
        Private imageField As ImageType
        
        Public Property Image() As ImageType
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same members as ImageType but does not inherit from it, so a FormImageType cannot be
    ''' used where an ImageType is expected, or the reverse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class FormImageType
        
        Private imageFormatField As ImageFormatType
        
        Private graphicImageField As String
        
        Public Property ImageFormat() As ImageFormatType
            Get
                Return Me.imageFormatField
            End Get
            Set
                Me.imageFormatField = value
            End Set
        End Property
        
        Public Property GraphicImage() As String
            Get
                Return Me.graphicImageField
            End Get
            Set
                Me.graphicImageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Describes one form: a code, a description, its image, and group identifier and name strings.
    ''' All members are optional.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class FormType
        
        Private codeField As String
        
        Private descriptionField As String
        
        Private imageField As FormImageType
        
        Private formGroupIdField As String
        
        Private formGroupIdNameField As String
        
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
        
        Public Property Image() As FormImageType
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property
        
        Public Property FormGroupId() As String
            Get
                Return Me.formGroupIdField
            End Get
            Set
                Me.formGroupIdField = value
            End Set
        End Property
        
        Public Property FormGroupIdName() As String
            Get
                Return Me.formGroupIdNameField
            End Get
            Set
                Me.formGroupIdNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Results for one package: its tracking number, option charges, label and receipt. The label
    ''' and receipt are typed to the derived classes, so they serialize without xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class PackageResultsType
        
        Private trackingNumberField As String
        
        Private serviceOptionsChargesField As ShipChargeType
        
        Private shippingLabelField As LabelType
        
        Private shippingReceiptField As ReceiptType
        
        Private uSPSPICNumberField As String
        
        Public Property TrackingNumber() As String
            Get
                Return Me.trackingNumberField
            End Get
            Set
                Me.trackingNumberField = value
            End Set
        End Property
        
        Public Property ServiceOptionsCharges() As ShipChargeType
            Get
                Return Me.serviceOptionsChargesField
            End Get
            Set
                Me.serviceOptionsChargesField = value
            End Set
        End Property
        
        Public Property ShippingLabel() As LabelType
            Get
                Return Me.shippingLabelField
            End Get
            Set
                Me.shippingLabelField = value
            End Set
        End Property
        
        Public Property ShippingReceipt() As ReceiptType
            Get
                Return Me.shippingReceiptField
            End Get
            Set
                Me.shippingReceiptField = value
            End Set
        End Property
        
        Public Property USPSPICNumber() As String
            Get
                Return Me.uSPSPICNumberField
            End Get
            Set
                Me.uSPSPICNumberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Money is stored as a currency code and a text value, so "12.50" stays exactly as sent or
    ''' received. Any arithmetic needs parsing by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ShipChargeType
        
        Private currencyCodeField As String
        
        Private monetaryValueField As String
        
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property
        
        Public Property MonetaryValue() As String
            Get
                Return Me.monetaryValueField
            End Get
            Set
                Me.monetaryValueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The weight stays a string beside its unit type, and no conversion between units happens
    ''' here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class BillingWeightType
        
        Private unitOfMeasurementField As BillingUnitOfMeasurementType
        
        Private weightField As String
        
        Public Property UnitOfMeasurement() As BillingUnitOfMeasurementType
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
    ''' Gross, discount amount, discount percentage and net are independent fields, and nothing here
    ''' checks that they agree. For example, a gross of "100.00" with a "10" percent discount does
    ''' not fill in NetCharge.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class TransportationChargeType
        
        Private grossChargeField As ShipChargeType
        
        Private discountAmountField As ShipChargeType
        
        Private discountPercentageField As String
        
        Private netChargeField As ShipChargeType
        
        Public Property GrossCharge() As ShipChargeType
            Get
                Return Me.grossChargeField
            End Get
            Set
                Me.grossChargeField = value
            End Set
        End Property
        
        Public Property DiscountAmount() As ShipChargeType
            Get
                Return Me.discountAmountField
            End Get
            Set
                Me.discountAmountField = value
            End Set
        End Property
        
        Public Property DiscountPercentage() As String
            Get
                Return Me.discountPercentageField
            End Get
            Set
                Me.discountPercentageField = value
            End Set
        End Property
        
        Public Property NetCharge() As ShipChargeType
            Get
                Return Me.netChargeField
            End Get
            Set
                Me.netChargeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds only transportation charges, reusing the breakdown type above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class FRSShipmentDataType
        
        Private transportationChargesField As TransportationChargeType
        
        Public Property TransportationCharges() As TransportationChargeType
            Get
                Return Me.transportationChargesField
            End Get
            Set
                Me.transportationChargesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A single total charge, in the same string-valued money form as the other charge types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class NegotiatedRateChargesType
        
        Private totalChargeField As ShipChargeType
        
        Public Property TotalCharge() As ShipChargeType
            Get
                Return Me.totalChargeField
            End Get
            Set
                Me.totalChargeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups the transportation, service option and total charges of a shipment with a rate chart
    ''' string. The total is stored as received, not computed from the other two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ShipmentChargesType
        
        Private rateChartField As String
        
        Private transportationChargesField As ShipChargeType
        
        Private serviceOptionsChargesField As ShipChargeType
        
        Private totalChargesField As ShipChargeType
        
        Public Property RateChart() As String
            Get
                Return Me.rateChartField
            End Get
            Set
                Me.rateChartField = value
            End Set
        End Property
        
        Public Property TransportationCharges() As ShipChargeType
            Get
                Return Me.transportationChargesField
            End Get
            Set
                Me.transportationChargesField = value
            End Set
        End Property
        
        Public Property ServiceOptionsCharges() As ShipChargeType
            Get
                Return Me.serviceOptionsChargesField
            End Get
            Set
                Me.serviceOptionsChargesField = value
            End Set
        End Property
        
        Public Property TotalCharges() As ShipChargeType
            Get
                Return Me.totalChargesField
            End Get
            Set
                Me.totalChargesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Lives in the Common schema namespace, not the Ship namespace, so its elements serialize
    ''' under that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Common/v1.0")>  _
    Public Class ResponseType
        
        Private responseStatusField As CodeDescriptionType
        
        Private alertField() As CodeDescriptionType
        
        Private transactionReferenceField As TransactionReferenceType
        
        Public Property ResponseStatus() As CodeDescriptionType
            Get
                Return Me.responseStatusField
            End Get
            Set
                Me.responseStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlElement with an explicit name writes each alert as a repeated Alert element with no
        ''' wrapping container element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Alert")>  _
        Public Property Alert() As CodeDescriptionType()
            Get
                Return Me.alertField
            End Get
            Set
                Me.alertField = value
            End Set
        End Property
        
        Public Property TransactionReference() As TransactionReferenceType
            Get
                Return Me.transactionReferenceField
            End Get
            Set
                Me.transactionReferenceField = value
            End Set
        End Property
    End Class
End Namespace
