''' <summary>
''' How the Address Entry form shows itself. The caller's object is read late-bound, so any object
''' with these members will do, a _FormProperties among them; Nothing keeps the defaults.
''' </summary>
Public Class _FormProperties
    Public IsShow_AddressMatches As Boolean
    Public IsShow_CompanyName As Boolean
    Public IsShow_AddresType As Boolean
    Public IsAutoComplete_CompanyName As Boolean
    Public IsAutoComplete_LastName As Boolean
    Public DefaultCountry As String = "United States"

    Public Sub New(ByVal formProperties As Object)
        If formProperties IsNot Nothing Then
            IsShow_AddressMatches = formProperties.IsShow_AddressMatches
            IsShow_CompanyName = formProperties.IsShow_CompanyName
            IsShow_AddresType = formProperties.IsShow_AddresType
            IsAutoComplete_CompanyName = formProperties.IsAutoComplete_CompanyName
            IsAutoComplete_LastName = formProperties.IsAutoComplete_LastName
            DefaultCountry = formProperties.DefaultCountry
        End If
    End Sub
End Class
