Namespace CommonShip

    ''' <summary>
    ''' One address book contact, as the Contacts table holds it.
    ''' </summary>
    Public Class _baseContact
        ''' <summary>
        ''' TYPE_ and STATE_ are instance fields, not constants, so they are read through an object,
        ''' e.g. obj.TYPE_SHIPPER. The TYPE_ values go into CLASS_TYPE.
        ''' </summary>
        Public ReadOnly TYPE_UNKNOWN As Byte = 0
        Public ReadOnly TYPE_SHIPPER As Byte = 1

        Public ReadOnly STATE_NEWCONTACT As Byte = 1
        Public ReadOnly STATE_CHANGED As Byte = 2

        ''' <summary>
        ''' ContactID is the Contacts row ID. It is 0 on a new object until Contacts_GetContactID
        ''' sets it.
        ''' </summary>
        Public ContactID As Long
        Public UniqueID As String
        Public CreatedOn As Date
        ''' <summary>
        ''' When saved, 1 is stored as "Shipper" and 2 as "Consignee". When read back, only
        ''' "Shipper" maps to a type, so 2 returns as TYPE_UNKNOWN.
        ''' </summary>
        Public CLASS_TYPE As Byte
        Public CURRENT_STATE As Byte

        Public CompanyName As String
        Public FName As String
        Public LName As String
        Public Addr1 As String
        Public Addr2 As String
        Public City As String
        Public State As String
        Public Zip As String
        Public Province As String
        Public Country As String
        Public CountryCode As String
        Public Tel As String
        Public Fax As String
        Public Email As String
        Public Residential As Boolean
        Public AccountNumber As String

        Public CellCarrier As String
        Public CellDomain As String
        Public CellPhone As String

        ''' <summary>
        ''' Example: City "Utica", State "NY", Zip "13502" gives "Utica, NY 13502"; a Nothing part
        ''' leaves its place blank.
        ''' </summary>
        Public ReadOnly Property CityStateZip As String
            Get
                Return String.Format("{0}, {1} {2}", City, State, Zip)
            End Get
        End Property
    End Class

End Namespace
