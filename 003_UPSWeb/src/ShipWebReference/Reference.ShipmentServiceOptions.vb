' Holds the shipment-option and international-form data that a shipping web service request
' carries, as plain classes whose public properties XmlSerializer turns into XML elements and
' reads back. The graph runs top-down: ShipmentServiceOptionsType points to COD, notification,
' label-delivery and InternationalFormType objects. InternationalFormType in turn points to a
' ContactType of parties, an array of ProductType lines and charge objects, and those parties and
' products reuse AddressType, PhoneType and UnitOfMeasurementType. No member validates, converts
' or copies anything, so callers may fill the graph in any order before it is serialized. The
' XmlTypeAttribute on each class places it in one of two XML namespaces, one for the form types
' and one for the shipment types.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ShipWebReference
    
    ''' <summary>
    ''' The XmlTypeAttribute puts this class's content in the international-forms namespace, which
    ''' is shared by every class from here through InternationalFormType. Serializable allows the
    ''' runtime formatters to copy instances, DebuggerStepThrough makes the debugger skip the
    ''' accessors, and DesignerCategory("code") makes designers open the class as code rather than
    ''' as a component.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class OtherChargesType
        
        ''' <summary>
        ''' The amount is kept as text and never parsed: setting "125.00" writes
        ''' &lt;MonetaryValue&gt;125.00&lt;/MonetaryValue&gt; exactly as given. Nothing here formats
        ''' or rounds it, so a culture-specific value such as "125,00" would go out unchanged.
        ''' </summary>
        Private monetaryValueField As String
        
        ''' <summary>
        ''' Free text that travels beside the amount. When it is Nothing, XmlSerializer leaves the
        ''' Description element out and writes only MonetaryValue.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' XmlSerializer names the element after the property, so renaming the property renames the
        ''' element on the wire. This convention holds for every property in the file that has no
        ''' XmlElementAttribute.
        ''' </summary>
        Public Property MonetaryValue() As String
            Get
                Return Me.monetaryValueField
            End Get
            Set
                ' The setter stores whatever it receives, including Nothing, and performs no
                ' check. Assigning Nothing is how a caller drops the element from the output.
                Me.monetaryValueField = value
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
    ''' A charge that carries only an amount. InternationalFormType uses it for Discount,
    ''' FreightCharges and InsuranceCharges. If one instance is assigned to two of those properties,
    ''' both elements carry the same value, and a later change to that instance shows in both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class IFChargesType
        
        ''' <summary>
        ''' Stored verbatim like OtherChargesType.MonetaryValue: "40" and "40.00" produce different
        ''' element text, and no numeric check runs.
        ''' </summary>
        Private monetaryValueField As String
        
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
    ''' Groups a number, a quantity and a unit of measurement. ProductType reaches this type through
    ''' its ScheduleB property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class ScheduleBType
        
        ''' <summary>
        ''' Kept as a string, so leading zeros and punctuation in the number survive unchanged into
        ''' the XML.
        ''' </summary>
        Private numberField As String
        
        ''' <summary>
        ''' The quantity is text. "3" serializes as &lt;Quantity&gt;3&lt;/Quantity&gt;, and a
        ''' non-numeric value such as "three" is accepted locally without complaint.
        ''' </summary>
        Private quantityField As String
        
        ''' <summary>
        ''' Points to a shared code/description pair; when it is Nothing, the UnitOfMeasurement
        ''' element is omitted entirely rather than written empty.
        ''' </summary>
        Private unitOfMeasurementField As UnitOfMeasurementType
        
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        Public Property Quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        Public Property UnitOfMeasurement() As UnitOfMeasurementType
            Get
                Return Me.unitOfMeasurementField
            End Get
            Set
                Me.unitOfMeasurementField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A code and description pair reused by ScheduleBType, ProductWeightType and UnitType. One
    ''' instance may hang under several parents, and XmlSerializer then writes a separate copy of
    ''' its elements under each parent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class UnitOfMeasurementType
        
        ''' <summary>
        ''' The code is written exactly as set; no list of allowed codes is checked here.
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
    ''' A weight paired with its unit. The unit property is declared before Weight, and
    ''' XmlSerializer follows member order, so reordering the two declarations changes the element
    ''' order in the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class ProductWeightType
        
        Private unitOfMeasurementField As UnitOfMeasurementType
        
        ''' <summary>
        ''' The weight is text. "2.5" goes out as &lt;Weight&gt;2.5&lt;/Weight&gt;, and no unit
        ''' conversion or range check is applied.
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
    ''' A date range held as two strings. Nothing checks their format or that BeginDate comes before
    ''' EndDate, so a reversed range is serialized just as it is given.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class NetCostDateType
        
        ''' <summary>
        ''' The text is sent as given, so the caller decides the date format.
        ''' </summary>
        Private beginDateField As String
        
        Private endDateField As String
        
        Public Property BeginDate() As String
            Get
                Return Me.beginDateField
            End Get
            Set
                Me.beginDateField = value
            End Set
        End Property
        
        Public Property EndDate() As String
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A numbered quantity with a unit and a value, attached to a product through ProductType.Unit.
    ''' Number and Value are independent strings, and neither is computed from the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class UnitType
        
        ''' <summary>
        ''' Text only: "10" serializes as &lt;Number&gt;10&lt;/Number&gt;, and nothing multiplies it
        ''' against Value.
        ''' </summary>
        Private numberField As String
        
        Private unitOfMeasurementField As UnitOfMeasurementType
        
        ''' <summary>
        ''' Kept as a string, so the decimal places the caller writes, for example "2.50", are kept
        ''' exactly.
        ''' </summary>
        Private valueField As String
        
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        Public Property UnitOfMeasurement() As UnitOfMeasurementType
            Get
                Return Me.unitOfMeasurementField
            End Get
            Set
                Me.unitOfMeasurementField = value
            End Set
        End Property
        
        Public Property Value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One product line of an international form. InternationalFormType.Product holds an array of
    ''' these. Most members are plain strings, and the nested UnitType, NetCostDateType,
    ''' ProductWeightType and ScheduleBType objects supply structured parts that are written only
    ''' when they are set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class ProductType
        
        ''' <summary>
        ''' Backs the Description property. Because it is an array, the property hands out this same
        ''' instance rather than a copy.
        ''' </summary>
        Private descriptionField() As String
        
        Private unitField As UnitType
        
        Private commodityCodeField As String
        
        Private partNumberField As String
        
        Private originCountryCodeField As String
        
        Private jointProductionIndicatorField As String
        
        Private netCostCodeField As String
        
        Private netCostDateRangeField As NetCostDateType
        
        Private preferenceCriteriaField As String
        
        Private producerInfoField As String
        
        Private marksAndNumbersField As String
        
        Private numberOfPackagesPerCommodityField As String
        
        Private productWeightField As ProductWeightType
        
        Private vehicleIDField As String
        
        Private scheduleBField As ScheduleBType
        
        Private exportTypeField As String
        
        Private sEDTotalValueField As String
        
        Private excludeFromFormField() As String
        
        ''' <summary>
        ''' XmlElementAttribute with an array writes the items as repeated sibling elements with no
        ''' wrapper. For example, {"Cotton shirts", "Size M"} becomes two consecutive Description
        ''' elements in array order. When the array is Nothing or empty, no Description element is
        ''' written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Description")>  _
        Public Property Description() As String()
            Get
                ' Returns the live array: changing an item of the returned array changes this
                ' product. Growing or shrinking the list requires assigning a new array through
                ' the setter.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property Unit() As UnitType
            Get
                Return Me.unitField
            End Get
            Set
                Me.unitField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent verbatim; any spacing or dots the caller includes stay in the element text.
        ''' </summary>
        Public Property CommodityCode() As String
            Get
                Return Me.commodityCodeField
            End Get
            Set
                Me.commodityCodeField = value
            End Set
        End Property
        
        Public Property PartNumber() As String
            Get
                Return Me.partNumberField
            End Get
            Set
                Me.partNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string with no length or format check, so any value the caller sets is serialized as
        ''' given.
        ''' </summary>
        Public Property OriginCountryCode() As String
            Get
                Return Me.originCountryCodeField
            End Get
            Set
                Me.originCountryCodeField = value
            End Set
        End Property
        
        Public Property JointProductionIndicator() As String
            Get
                Return Me.jointProductionIndicatorField
            End Get
            Set
                Me.jointProductionIndicatorField = value
            End Set
        End Property
        
        Public Property NetCostCode() As String
            Get
                Return Me.netCostCodeField
            End Get
            Set
                Me.netCostCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional nested range; when it is Nothing, the NetCostDateRange element is left out of
        ''' this product.
        ''' </summary>
        Public Property NetCostDateRange() As NetCostDateType
            Get
                Return Me.netCostDateRangeField
            End Get
            Set
                Me.netCostDateRangeField = value
            End Set
        End Property
        
        Public Property PreferenceCriteria() As String
            Get
                Return Me.preferenceCriteriaField
            End Get
            Set
                Me.preferenceCriteriaField = value
            End Set
        End Property
        
        Public Property ProducerInfo() As String
            Get
                Return Me.producerInfoField
            End Get
            Set
                Me.producerInfoField = value
            End Set
        End Property
        
        Public Property MarksAndNumbers() As String
            Get
                Return Me.marksAndNumbersField
            End Get
            Set
                Me.marksAndNumbersField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A count held as text: "4" is written as
        ''' &lt;NumberOfPackagesPerCommodity&gt;4&lt;/NumberOfPackagesPerCommodity&gt;, and nothing
        ''' ties it to the package data elsewhere in the request.
        ''' </summary>
        Public Property NumberOfPackagesPerCommodity() As String
            Get
                Return Me.numberOfPackagesPerCommodityField
            End Get
            Set
                Me.numberOfPackagesPerCommodityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A nested weight object rather than a bare number, so the unit travels with the value. A
        ''' ProductWeightType with both members Nothing still writes an empty ProductWeight element.
        ''' </summary>
        Public Property ProductWeight() As ProductWeightType
            Get
                Return Me.productWeightField
            End Get
            Set
                Me.productWeightField = value
            End Set
        End Property
        
        Public Property VehicleID() As String
            Get
                Return Me.vehicleIDField
            End Get
            Set
                Me.vehicleIDField = value
            End Set
        End Property
        
        Public Property ScheduleB() As ScheduleBType
            Get
                Return Me.scheduleBField
            End Get
            Set
                Me.scheduleBField = value
            End Set
        End Property
        
        Public Property ExportType() As String
            Get
                Return Me.exportTypeField
            End Get
            Set
                Me.exportTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An amount kept as text, like the charge types; nothing sums it from the Unit values of
        ''' this product.
        ''' </summary>
        Public Property SEDTotalValue() As String
            Get
                Return Me.sEDTotalValueField
            End Get
            Set
                Me.sEDTotalValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike Description, XmlArrayItemAttribute writes a wrapper: {"A", "B"} becomes an
        ''' ExcludeFromForm element holding two FormType children. IsNullable:=false makes the
        ''' serializer skip Nothing entries instead of writing them as nil elements. An empty array
        ''' still writes an empty ExcludeFromForm wrapper, while Nothing omits the wrapper entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("FormType", IsNullable:=false)>  _
        Public Property ExcludeFromForm() As String()
            Get
                Return Me.excludeFromFormField
            End Get
            Set
                Me.excludeFromFormField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A party on the form, with a name, contact details, a tax identifier and an address.
    ''' ContactType holds one of these as SoldTo. Its members appear in a different order from
    ''' ProducerType, and XmlSerializer follows that order when it writes the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class SoldToType
        
        Private nameField As String
        
        Private attentionNameField As String
        
        ''' <summary>
        ''' Kept as a string so that leading zeros and dashes, for example in "0123-45", survive
        ''' unchanged.
        ''' </summary>
        Private taxIdentificationNumberField As String
        
        ''' <summary>
        ''' Shares PhoneType with ProducerType, so the number and extension stay separate elements
        ''' rather than one combined string.
        ''' </summary>
        Private phoneField As PhoneType
        
        Private optionField As String
        
        Private addressField As AddressType
        
        Private eMailAddressField As String
        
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
        
        Public Property TaxIdentificationNumber() As String
            Get
                Return Me.taxIdentificationNumberField
            End Get
            Set
                Me.taxIdentificationNumberField = value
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
        
        ''' <summary>
        ''' The brackets escape the Option keyword; the property name, and so the element name, is
        ''' still Option.
        ''' </summary>
        Public Property [Option]() As String
            Get
                Return Me.optionField
            End Get
            Set
                Me.optionField = value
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
        
        ''' <summary>
        ''' Passed through as plain text with no format check.
        ''' </summary>
        Public Property EMailAddress() As String
            Get
                Return Me.eMailAddressField
            End Get
            Set
                Me.eMailAddressField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A phone number split into number and extension. SoldToType and ProducerType both reference
    ''' this class, so changing its shape changes both parties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class PhoneType
        
        ''' <summary>
        ''' Text, so formatting characters such as spaces or a leading plus sign are sent exactly as
        ''' the caller supplies them.
        ''' </summary>
        Private numberField As String
        
        ''' <summary>
        ''' Optional: when it is Nothing, only Number is written.
        ''' </summary>
        Private extensionField As String
        
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        Public Property Extension() As String
            Get
                Return Me.extensionField
            End Get
            Set
                Me.extensionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A postal address used by SoldToType, ProducerType, IntermediateConsigneeType,
    ''' UltimateConsigneeType and ForwardAgentType. An instance assigned to several parties is
    ''' written out in full under each one, and a change to it affects all of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class AddressType
        
        ''' <summary>
        ''' Backs the AddressLine property. The array is stored and returned by reference, not
        ''' copied.
        ''' </summary>
        Private addressLineField() As String
        
        Private cityField As String
        
        Private stateProvinceCodeField As String
        
        Private townField As String
        
        ''' <summary>
        ''' A string, so a code such as "01234" keeps its leading zero. A numeric type would drop
        ''' it.
        ''' </summary>
        Private postalCodeField As String
        
        Private countryCodeField As String
        
        ''' <summary>
        ''' Serialized flat: three items produce three consecutive AddressLine elements in array
        ''' order, with no enclosing element. A Nothing or empty array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AddressLine")>  _
        Public Property AddressLine() As String()
            Get
                Return Me.addressLineField
            End Get
            Set
                Me.addressLineField = value
            End Set
        End Property
        
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property StateProvinceCode() As String
            Get
                Return Me.stateProvinceCodeField
            End Get
            Set
                Me.stateProvinceCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of City; both are written when both are set, and nothing merges or checks
        ''' them against each other.
        ''' </summary>
        Public Property Town() As String
            Get
                Return Me.townField
            End Get
            Set
                Me.townField = value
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
    ''' The producer party. It carries the same kinds of data as SoldToType, but it has CompanyName
    ''' instead of Name and declares Option first. The two classes are not interchangeable in code,
    ''' so moving data between them means copying each property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class ProducerType
        
        ''' <summary>
        ''' Written first among this type's elements because it is declared first; the bracketed
        ''' property below keeps the element name Option.
        ''' </summary>
        Private optionField As String
        
        Private companyNameField As String
        
        Private taxIdentificationNumberField As String
        
        ''' <summary>
        ''' References an AddressType that can be shared with other parties; it is not copied on
        ''' assignment.
        ''' </summary>
        Private addressField As AddressType
        
        Private attentionNameField As String
        
        Private phoneField As PhoneType
        
        Private eMailAddressField As String
        
        Public Property [Option]() As String
            Get
                Return Me.optionField
            End Get
            Set
                Me.optionField = value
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
        
        Public Property TaxIdentificationNumber() As String
            Get
                Return Me.taxIdentificationNumberField
            End Get
            Set
                Me.taxIdentificationNumberField = value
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
        
        Public Property EMailAddress() As String
            Get
                Return Me.eMailAddressField
            End Get
            Set
                Me.eMailAddressField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A consignee holding only a company name and an address. It has the same shape as
    ''' UltimateConsigneeType but is a separate type, so neither one can be assigned where the other
    ''' is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class IntermediateConsigneeType
        
        Private companyNameField As String
        
        Private addressField As AddressType
        
        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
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
    ''' The ultimate consignee, identical in members to IntermediateConsigneeType. ContactType keeps
    ''' the two roles apart by type and by element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class UltimateConsigneeType
        
        Private companyNameField As String
        
        Private addressField As AddressType
        
        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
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
    ''' A forwarding agent. It has the consignee shape plus a tax identifier placed between the
    ''' company name and the address in element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class ForwardAgentType
        
        Private companyNameField As String
        
        ''' <summary>
        ''' Text, so separators and leading zeros pass through unchanged.
        ''' </summary>
        Private taxIdentificationNumberField As String
        
        Private addressField As AddressType
        
        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property
        
        Public Property TaxIdentificationNumber() As String
            Get
                Return Me.taxIdentificationNumberField
            End Get
            Set
                Me.taxIdentificationNumberField = value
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
    ''' Collects the five optional parties of the form under one Contacts element. Each party is
    ''' written only when it is set. A ContactType with all five set to Nothing still writes an
    ''' empty Contacts element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class ContactType
        
        ''' <summary>
        ''' These references are the only link from the form to its parties; no party points back to
        ''' the ContactType.
        ''' </summary>
        Private forwardAgentField As ForwardAgentType
        
        Private ultimateConsigneeField As UltimateConsigneeType
        
        Private intermediateConsigneeField As IntermediateConsigneeType
        
        Private producerField As ProducerType
        
        Private soldToField As SoldToType
        
        Public Property ForwardAgent() As ForwardAgentType
            Get
                Return Me.forwardAgentField
            End Get
            Set
                Me.forwardAgentField = value
            End Set
        End Property
        
        Public Property UltimateConsignee() As UltimateConsigneeType
            Get
                Return Me.ultimateConsigneeField
            End Get
            Set
                Me.ultimateConsigneeField = value
            End Set
        End Property
        
        Public Property IntermediateConsignee() As IntermediateConsigneeType
            Get
                Return Me.intermediateConsigneeField
            End Get
            Set
                Me.intermediateConsigneeField = value
            End Set
        End Property
        
        Public Property Producer() As ProducerType
            Get
                Return Me.producerField
            End Get
            Set
                Me.producerField = value
            End Set
        End Property
        
        Public Property SoldTo() As SoldToType
            Get
                Return Me.soldToField
            End Get
            Set
                Me.soldToField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The international form carried by ShipmentServiceOptionsType.InternationalForms. It ties
    ''' together the form types, the parties in Contacts, the product lines, the charge objects and
    ''' the export details. Each member is optional at this level, and whichever ones are set are
    ''' written in declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/IF/v1.0")>  _
    Public Class InternationalFormType
        
        ''' <summary>
        ''' Backs FormType. Because it is an array, several form types can be requested in one form
        ''' element.
        ''' </summary>
        Private formTypeField() As String
        
        ''' <summary>
        ''' An indicator held as a string. Any non-Nothing value, whatever its text, makes the
        ''' element appear; only Nothing leaves it out.
        ''' </summary>
        Private additionalDocumentIndicatorField As String
        
        Private formGroupIdNameField As String
        
        Private sEDFilingOptionField As String
        
        ''' <summary>
        ''' Points to the party container; when it is Nothing, no Contacts element is written for
        ''' this form.
        ''' </summary>
        Private contactsField As ContactType
        
        ''' <summary>
        ''' One ProductType per product line; the array order becomes the order of the Product
        ''' elements.
        ''' </summary>
        Private productField() As ProductType
        
        Private invoiceNumberField As String
        
        Private invoiceDateField As String
        
        Private purchaseOrderNumberField As String
        
        Private termsOfShipmentField As String
        
        Private reasonForExportField As String
        
        Private commentsField As String
        
        Private declarationStatementField As String
        
        ''' <summary>
        ''' Discount, freight and insurance all use the single-amount IFChargesType, while
        ''' OtherCharges uses OtherChargesType, which adds a description.
        ''' </summary>
        Private discountField As IFChargesType
        
        Private freightChargesField As IFChargesType
        
        Private insuranceChargesField As IFChargesType
        
        Private otherChargesField As OtherChargesType
        
        ''' <summary>
        ''' The only currency field on the form. The charge objects hold bare amounts with no
        ''' currency of their own.
        ''' </summary>
        Private currencyCodeField As String
        
        ''' <summary>
        ''' A nested period object; when it is Nothing, the BlanketPeriod element is left out.
        ''' </summary>
        Private blanketPeriodField As BlanketPeriodType
        
        ''' <summary>
        ''' A date held as text, so the caller sets its format, and nothing compares it with
        ''' InvoiceDate.
        ''' </summary>
        Private exportDateField As String
        
        Private exportingCarrierField As String
        
        Private carrierIDField As String
        
        Private inBondCodeField As String
        
        Private entryNumberField As String
        
        Private pointOfOriginField As String
        
        Private modeOfTransportField As String
        
        Private portOfExportField As String
        
        Private portOfUnloadingField As String
        
        Private loadingPierField As String
        
        Private partiesToTransactionField As String
        
        ''' <summary>
        ''' Indicators held as strings, with the same rule as the other indicators: the element is
        ''' written for any non-Nothing value.
        ''' </summary>
        Private routedExportTransactionIndicatorField As String
        
        Private containerizedIndicatorField As String
        
        ''' <summary>
        ''' A nested license object, written only when it is set.
        ''' </summary>
        Private licenseField As LicenseType
        
        Private eCCNNumberField As String
        
        ''' <summary>
        ''' An indicator like the others; setting it to Nothing is the way to keep the element out
        ''' of the request.
        ''' </summary>
        Private overridePaperlessIndicatorField As String
        
        ''' <summary>
        ''' XmlElementAttribute writes each item as its own FormType element directly under the
        ''' form. For example, {"01", "03"} gives two sibling FormType elements. This differs from
        ''' ProductType.ExcludeFromForm, where FormType items sit inside a wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FormType")>  _
        Public Property FormType() As String()
            Get
                Return Me.formTypeField
            End Get
            Set
                Me.formTypeField = value
            End Set
        End Property
        
        Public Property AdditionalDocumentIndicator() As String
            Get
                Return Me.additionalDocumentIndicatorField
            End Get
            Set
                Me.additionalDocumentIndicatorField = value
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
        
        Public Property SEDFilingOption() As String
            Get
                Return Me.sEDFilingOptionField
            End Get
            Set
                Me.sEDFilingOptionField = value
            End Set
        End Property
        
        Public Property Contacts() As ContactType
            Get
                Return Me.contactsField
            End Get
            Set
                Me.contactsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each ProductType becomes a Product element placed directly under the form, with no
        ''' wrapper. A Nothing or empty array writes no Product elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Product")>  _
        Public Property Product() As ProductType()
            Get
                ' Hands out the stored array itself; replacing a slot in it changes the form
                ' without passing through the setter.
                Return Me.productField
            End Get
            Set
                Me.productField = value
            End Set
        End Property
        
        Public Property InvoiceNumber() As String
            Get
                Return Me.invoiceNumberField
            End Get
            Set
                Me.invoiceNumberField = value
            End Set
        End Property
        
        Public Property InvoiceDate() As String
            Get
                Return Me.invoiceDateField
            End Get
            Set
                Me.invoiceDateField = value
            End Set
        End Property
        
        Public Property PurchaseOrderNumber() As String
            Get
                Return Me.purchaseOrderNumberField
            End Get
            Set
                Me.purchaseOrderNumberField = value
            End Set
        End Property
        
        Public Property TermsOfShipment() As String
            Get
                Return Me.termsOfShipmentField
            End Get
            Set
                Me.termsOfShipmentField = value
            End Set
        End Property
        
        Public Property ReasonForExport() As String
            Get
                Return Me.reasonForExportField
            End Get
            Set
                Me.reasonForExportField = value
            End Set
        End Property
        
        Public Property Comments() As String
            Get
                Return Me.commentsField
            End Get
            Set
                Me.commentsField = value
            End Set
        End Property
        
        Public Property DeclarationStatement() As String
            Get
                Return Me.declarationStatementField
            End Get
            Set
                Me.declarationStatementField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The three charge properties can hold separate instances or share one. Sharing makes a
        ''' later edit appear in every element that uses it.
        ''' </summary>
        Public Property Discount() As IFChargesType
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property
        
        Public Property FreightCharges() As IFChargesType
            Get
                Return Me.freightChargesField
            End Get
            Set
                Me.freightChargesField = value
            End Set
        End Property
        
        Public Property InsuranceCharges() As IFChargesType
            Get
                Return Me.insuranceChargesField
            End Get
            Set
                Me.insuranceChargesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses OtherChargesType, the only charge type here that carries a Description alongside
        ''' the amount.
        ''' </summary>
        Public Property OtherCharges() As OtherChargesType
            Get
                Return Me.otherChargesField
            End Get
            Set
                Me.otherChargesField = value
            End Set
        End Property
        
        Public Property CurrencyCode() As String
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property
        
        Public Property BlanketPeriod() As BlanketPeriodType
            Get
                Return Me.blanketPeriodField
            End Get
            Set
                Me.blanketPeriodField = value
            End Set
        End Property
        
        Public Property ExportDate() As String
            Get
                Return Me.exportDateField
            End Get
            Set
                Me.exportDateField = value
            End Set
        End Property
        
        Public Property ExportingCarrier() As String
            Get
                Return Me.exportingCarrierField
            End Get
            Set
                Me.exportingCarrierField = value
            End Set
        End Property
        
        Public Property CarrierID() As String
            Get
                Return Me.carrierIDField
            End Get
            Set
                Me.carrierIDField = value
            End Set
        End Property
        
        Public Property InBondCode() As String
            Get
                Return Me.inBondCodeField
            End Get
            Set
                Me.inBondCodeField = value
            End Set
        End Property
        
        Public Property EntryNumber() As String
            Get
                Return Me.entryNumberField
            End Get
            Set
                Me.entryNumberField = value
            End Set
        End Property
        
        Public Property PointOfOrigin() As String
            Get
                Return Me.pointOfOriginField
            End Get
            Set
                Me.pointOfOriginField = value
            End Set
        End Property
        
        Public Property ModeOfTransport() As String
            Get
                Return Me.modeOfTransportField
            End Get
            Set
                Me.modeOfTransportField = value
            End Set
        End Property
        
        Public Property PortOfExport() As String
            Get
                Return Me.portOfExportField
            End Get
            Set
                Me.portOfExportField = value
            End Set
        End Property
        
        Public Property PortOfUnloading() As String
            Get
                Return Me.portOfUnloadingField
            End Get
            Set
                Me.portOfUnloadingField = value
            End Set
        End Property
        
        Public Property LoadingPier() As String
            Get
                Return Me.loadingPierField
            End Get
            Set
                Me.loadingPierField = value
            End Set
        End Property
        
        Public Property PartiesToTransaction() As String
            Get
                Return Me.partiesToTransactionField
            End Get
            Set
                Me.partiesToTransactionField = value
            End Set
        End Property
        
        Public Property RoutedExportTransactionIndicator() As String
            Get
                Return Me.routedExportTransactionIndicatorField
            End Get
            Set
                Me.routedExportTransactionIndicatorField = value
            End Set
        End Property
        
        Public Property ContainerizedIndicator() As String
            Get
                Return Me.containerizedIndicatorField
            End Get
            Set
                Me.containerizedIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A nested license object; when it is Nothing, no License element is written.
        ''' </summary>
        Public Property License() As LicenseType
            Get
                Return Me.licenseField
            End Get
            Set
                Me.licenseField = value
            End Set
        End Property
        
        Public Property ECCNNumber() As String
            Get
                Return Me.eCCNNumberField
            End Get
            Set
                Me.eCCNNumberField = value
            End Set
        End Property
        
        Public Property OverridePaperlessIndicator() As String
            Get
                Return Me.overridePaperlessIndicatorField
            End Get
            Set
                Me.overridePaperlessIndicatorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' From here on, the XmlTypeAttribute switches to the shipment namespace, so these classes are
    ''' written in a different XML namespace from the form types above. Moving a class between the
    ''' two groups would change how its content is qualified.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class LabelDeliveryType
        
        ''' <summary>
        ''' A nested email details object; when it is Nothing, the EMail element is left out of
        ''' LabelDelivery.
        ''' </summary>
        Private eMailField As EmailDetailsType
        
        ''' <summary>
        ''' An indicator held as a string; any non-Nothing value writes the element.
        ''' </summary>
        Private labelLinksIndicatorField As String
        
        Public Property EMail() As EmailDetailsType
            Get
                Return Me.eMailField
            End Get
            Set
                Me.eMailField = value
            End Set
        End Property
        
        Public Property LabelLinksIndicator() As String
            Get
                Return Me.labelLinksIndicatorField
            End Get
            Set
                Me.labelLinksIndicatorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One notification request: a code and the email details it applies to.
    ''' ShipmentServiceOptionsType holds an array of these, so several codes can be sent, each with
    ''' its own EMail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class NotificationType
        
        ''' <summary>
        ''' Written as given; no list of allowed codes is checked here.
        ''' </summary>
        Private notificationCodeField As String
        
        Private eMailField As EmailDetailsType
        
        Public Property NotificationCode() As String
            Get
                Return Me.notificationCodeField
            End Get
            Set
                Me.notificationCodeField = value
            End Set
        End Property
        
        Public Property EMail() As EmailDetailsType
            Get
                Return Me.eMailField
            End Get
            Set
                Me.eMailField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Collect-on-delivery data: a funds code plus an amount typed as CurrencyMonetaryType. Unlike
    ''' the bare-string charges of the form types, this amount is a nested object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class CODType
        
        Private cODFundsCodeField As String
        
        ''' <summary>
        ''' When it is Nothing, only CODFundsCode is written for the COD element.
        ''' </summary>
        Private cODAmountField As CurrencyMonetaryType
        
        Public Property CODFundsCode() As String
            Get
                Return Me.cODFundsCodeField
            End Get
            Set
                Me.cODFundsCodeField = value
            End Set
        End Property
        
        Public Property CODAmount() As CurrencyMonetaryType
            Get
                Return Me.cODAmountField
            End Get
            Set
                Me.cODAmountField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The top of this file's object graph. Its properties reach every other class shown here,
    ''' through COD, Notification, LabelDelivery, InternationalForms and the remaining option
    ''' members. Each member is optional, and a caller sets only the options it needs before the
    ''' graph is serialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ShipmentServiceOptionsType
        
        ''' <summary>
        ''' An indicator held as a string. Any non-Nothing value, whatever its text, makes the
        ''' element appear; only Nothing omits it.
        ''' </summary>
        Private saturdayDeliveryIndicatorField As String
        
        Private cODField As CODType
        
        ''' <summary>
        ''' Backs Notification. The array is stored by reference, so items added to the caller's
        ''' array after assignment are also seen here.
        ''' </summary>
        Private notificationField() As NotificationType
        
        Private labelDeliveryField As LabelDeliveryType
        
        ''' <summary>
        ''' A single InternationalFormType despite the plural name; one form object is written under
        ''' this option element.
        ''' </summary>
        Private internationalFormsField As InternationalFormType
        
        Private deliveryConfirmationField As DeliveryConfirmationType
        
        Private returnOfDocumentIndicatorField As String
        
        Private importControlIndicatorField As String
        
        Private labelMethodField As LabelMethodType
        
        Private commercialInvoiceRemovalIndicatorField As String
        
        ''' <summary>
        ''' The field and property keep the name's mixed casing. Because the element name comes from
        ''' the property name, renaming it to change the case would change the element the service
        ''' receives.
        ''' </summary>
        Private uPScarbonneutralIndicatorField As String
        
        ''' <summary>
        ''' Backs PreAlertNotification and, like Notification, holds any number of entries.
        ''' </summary>
        Private preAlertNotificationField() As PreAlertNotificationType
        
        Private exchangeForwardIndicatorField As String
        
        Public Property SaturdayDeliveryIndicator() As String
            Get
                Return Me.saturdayDeliveryIndicatorField
            End Get
            Set
                Me.saturdayDeliveryIndicatorField = value
            End Set
        End Property
        
        Public Property COD() As CODType
            Get
                Return Me.cODField
            End Get
            Set
                Me.cODField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Writes each NotificationType as a sibling Notification element, with no wrapper. A
        ''' Nothing or empty array writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Notification")>  _
        Public Property Notification() As NotificationType()
            Get
                Return Me.notificationField
            End Get
            Set
                Me.notificationField = value
            End Set
        End Property
        
        Public Property LabelDelivery() As LabelDeliveryType
            Get
                Return Me.labelDeliveryField
            End Get
            Set
                Me.labelDeliveryField = value
            End Set
        End Property
        
        Public Property InternationalForms() As InternationalFormType
            Get
                Return Me.internationalFormsField
            End Get
            Set
                Me.internationalFormsField = value
            End Set
        End Property
        
        Public Property DeliveryConfirmation() As DeliveryConfirmationType
            Get
                Return Me.deliveryConfirmationField
            End Get
            Set
                Me.deliveryConfirmationField = value
            End Set
        End Property
        
        Public Property ReturnOfDocumentIndicator() As String
            Get
                Return Me.returnOfDocumentIndicatorField
            End Get
            Set
                Me.returnOfDocumentIndicatorField = value
            End Set
        End Property
        
        Public Property ImportControlIndicator() As String
            Get
                Return Me.importControlIndicatorField
            End Get
            Set
                Me.importControlIndicatorField = value
            End Set
        End Property
        
        Public Property LabelMethod() As LabelMethodType
            Get
                Return Me.labelMethodField
            End Get
            Set
                Me.labelMethodField = value
            End Set
        End Property
        
        Public Property CommercialInvoiceRemovalIndicator() As String
            Get
                Return Me.commercialInvoiceRemovalIndicatorField
            End Get
            Set
                Me.commercialInvoiceRemovalIndicatorField = value
            End Set
        End Property
        
        Public Property UPScarbonneutralIndicator() As String
            Get
                Return Me.uPScarbonneutralIndicatorField
            End Get
            Set
                Me.uPScarbonneutralIndicatorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Flat repeated elements, like Notification: each array item becomes one
        ''' PreAlertNotification element in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PreAlertNotification")>  _
        Public Property PreAlertNotification() As PreAlertNotificationType()
            Get
                Return Me.preAlertNotificationField
            End Get
            Set
                Me.preAlertNotificationField = value
            End Set
        End Property
        
        Public Property ExchangeForwardIndicator() As String
            Get
                Return Me.exchangeForwardIndicatorField
            End Get
            Set
                Me.exchangeForwardIndicatorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A code and description pair in the shipment namespace. It has the same shape as PaymentType
    ''' and UnitOfMeasurementType, but they are distinct types and cannot be assigned to one
    ''' another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class ServiceType
        
        ''' <summary>
        ''' Written exactly as set; nothing here checks the code against a list.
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
    ''' Three rate-related indicators grouped together. Each is a string that is written when
    ''' non-Nothing and omitted when Nothing, and the three are independent of one another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class RateInfoType
        
        Private negotiatedRatesIndicatorField As String
        
        Private fRSShipmentIndicatorField As String
        
        Private rateChartIndicatorField As String
        
        Public Property NegotiatedRatesIndicator() As String
            Get
                Return Me.negotiatedRatesIndicatorField
            End Get
            Set
                Me.negotiatedRatesIndicatorField = value
            End Set
        End Property
        
        Public Property FRSShipmentIndicator() As String
            Get
                Return Me.fRSShipmentIndicatorField
            End Get
            Set
                Me.fRSShipmentIndicatorField = value
            End Set
        End Property
        
        Public Property RateChartIndicator() As String
            Get
                Return Me.rateChartIndicatorField
            End Get
            Set
                Me.rateChartIndicatorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A code and description pair in the shipment namespace. Its members and their order match
    ''' ServiceType, but the classes are separate types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1085.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.ups.com/XMLSchema/XOLTWS/Ship/v1.0")>  _
    Public Class PaymentType
        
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
    
End Namespace
