Namespace CommonShip

    ''' <summary>
    ''' What a ship request brings back: Packages (baseWebResponse_Package, matched by PackageID) and
    ''' ShipmentAlerts (strings) are 1-based Collections.
    ''' </summary>
    Public Class baseWebResponse_Shipment
        Public Packages As New Collection
        Public ShipmentAlerts As New Collection
        Public TotalCharges As Double
    End Class

    Public Class baseWebResponse_Package
        Public PackageID As String
        Public TrackingNo As String
    End Class

    ''' <summary>
    ''' The services asked about (baseWebResponse_TinT_Service, matched by ServiceCode) and the
    ''' service's alerts (strings), both 1-based Collections.
    ''' </summary>
    Public Class baseWebResponse_TinT_Services
        Public AvailableServices As New Collection
        Public TimeInTransitAlerts As New Collection
    End Class

    ''' <summary>
    ''' IsOnlyArrivalTransitTime: the service gave a number of days in transit, not an arrival date.
    ''' </summary>
    Public Class baseWebResponse_TinT_Service
        Public ServiceCode As String
        Public ArrivalDate As Date
        Public ArrivalTransitTime As String
        Public IsOnlyArrivalTransitTime As Boolean
    End Class

End Namespace
