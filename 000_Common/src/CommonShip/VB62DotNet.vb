Namespace CommonShip

    Public Class VB62DotNet

        ''' <summary>
        ''' True: the carrier calls go to the test servers (test_url) instead of the production ones.
        ''' </summary>
        Public Shared IsItTEST As Boolean

        ''' <summary>
        ''' Copies every member of one shipment into another; the contacts, packages and invoice
        ''' are the same objects afterwards.
        ''' </summary>
        Public Shared Sub Convert_baseShipmentClass(ByVal objFrom As _baseShipment, ByRef objTo As _baseShipment)
            With objTo
                .ShipperContact = objFrom.ShipperContact
                .ShipFromContact = objFrom.ShipFromContact
                .ShipToContact = objFrom.ShipToContact
                .Comments = objFrom.Comments
                .TrackingNo = objFrom.TrackingNo
                .CarrierService = objFrom.CarrierService
                .Packages = objFrom.Packages
                .CommInvoice = objFrom.CommInvoice
            End With
        End Sub

    End Class

End Namespace
