''' <summary>
''' The store's UPS account (licence, user, shipper number, how it pays) and how its labels are
''' printed: LabelImageType ("Eltron Thermal", "Zebra Thermal", else GIF), the stock size in inches
''' and the folder the label files go to.
''' </summary>
Public Class UPSSetupData
    Public RaldeVia_AccessLicenseNumber As String
    Public RaldeVia_AccessLicensingOnlyNumber As String
    Public RaldeVia_DeveloperLicenseNumber As String
    Public RaldeVia_Username As String
    Public RaldeVia_Password As String
    Public RaldeVia_ShipperNumber As String
    Public RaldeVia_PaymentType As String
    Public LabelImageType As String
    Public LabelStockSize_Height As String
    Public LabelStockSize_Width As String
    Public LabelFilePath As String
End Class
