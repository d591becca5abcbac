Namespace CommonShip

    ''' <summary>
    ''' One shipment: its contacts, service, packages (a 1-based Collection of _baseShipmentPackage)
    ''' and, for an international one, the commercial invoice.
    ''' </summary>
    Public Class _baseShipment
        ''' <summary>
        ''' The three contacts start as empty objects, so their fields can be set at once.
        ''' CarrierService and CommInvoice start as Nothing and must be created before use.
        ''' </summary>
        Public ShipperContact As New _baseContact
        Public ShipFromContact As New _baseContact
        Public ShipToContact As New _baseContact
        Public Comments As String
        Public TrackingNo As String
        Public CarrierService As _baseCarrierService
        Public Packages As New Collection
        Public CommInvoice As _baseCommInvoice
    End Class

    ''' <summary>
    ''' The carrier, service and ship date of one shipment.
    ''' </summary>
    Public Class _baseCarrierService
        Public ShipDate As Date
        Public CarrierName As String
        Public ServiceCode As String
        Public IsDomestic As Boolean

        ''' <summary>
        ''' IsDomestic is not set here; it stays False until the caller sets it.
        ''' </summary>
        Public Sub New(ByVal shipDate As Date, ByVal carrier As String, ByVal serviceCode As String)
            Me.ShipDate = shipDate
            Me.CarrierName = carrier
            Me.ServiceCode = serviceCode
        End Sub
    End Class

    ''' <summary>
    ''' One box of a shipment, kept in _baseShipment.Packages.
    ''' </summary>
    Public Class _baseShipmentPackage
        Public Weight As Double
        Public Length As Double
        Public Width As Double
        Public Height As Double
        Public Packaging As String
        Public DeclaredValue As Double
        Public Weight_Units As String
        ''' <summary>
        ''' A response package's tracking number is matched back to this package through PackageID.
        ''' </summary>
        Public PackageID As String
        Public DeliveryConfirmation As String

        ''' <summary>
        ''' The value argument goes into DeclaredValue. Weight_Units, PackageID and
        ''' DeliveryConfirmation stay Nothing for the caller to fill.
        ''' </summary>
        Public Sub New(ByVal weight As Double, ByVal length As Double, ByVal width As Double, ByVal height As Double, ByVal packaging As String, ByVal value As Double)
            Me.Weight = weight
            Me.Length = length
            Me.Width = width
            Me.Height = height
            Me.Packaging = packaging
            Me.DeclaredValue = value
        End Sub
    End Class

    ''' <summary>
    ''' The commercial invoice of an international shipment; CommoditiesList holds _baseCommodities.
    ''' </summary>
    Public Class _baseCommInvoice
        Public Comments As String
        Public CurrencyType As String
        Public InvoiceNo As String
        Public TypeOfContents As String
        ''' <summary>
        ''' CommoditiesList starts as an empty Collection rather than Nothing, so items can be added
        ''' at once.
        ''' </summary>
        Public CommoditiesList As New Collection
    End Class

    ''' <summary>
    ''' One commodity line of the commercial invoice; its values are plain numbers, and the units
    ''' are given as text beside them.
    ''' </summary>
    Public Class _baseCommodities
        Public Item_Code As String
        Public Item_CountryOfOrigin As String
        Public Item_CustomsValue As Double
        Public Item_Description As String
        Public Item_Quantity As Integer
        Public Item_UnitPrice As Double
        Public Item_UnitsOfMeasure As String
        Public Item_Weight As Double
        Public Item_WeightUnits As String
    End Class

    ''' <summary>
    ''' A cash-on-delivery surcharge. Since Types has a single member, an unset PaymentType already
    ''' equals that member.
    ''' </summary>
    Public Class _baseServiceSurchargeCOD
        Public Amount As Double
        Public CurrencyType As String
        Public PaymentType As _e_Payment_Type.Types
        Public AddCOD2Total As Boolean
    End Class

    ''' <summary>
    ''' Types is nested in this class, so it is always written as _e_Payment_Type.Types.
    ''' </summary>
    Public Class _e_Payment_Type
        Public Enum Types
            Certified_Check___Cashiers_Check___Money_Order
        End Enum
    End Class

End Namespace
