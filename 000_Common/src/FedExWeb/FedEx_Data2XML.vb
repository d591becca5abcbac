Namespace FedExWeb

    ''' <summary>
    ''' The FedEx Web Services credentials of the store. An empty meter number means FedEx is not set
    ''' up, and address checks go to Endicia instead.
    ''' </summary>
    Public Class FedEx_Data2XML
        Public Shared Client_Key As String = String.Empty
        Public Shared Client_Password As String = String.Empty
        Public Shared Client_AccountNumber As String = String.Empty
        Public Shared Client_MeterNumber As String = String.Empty

        ''' <summary>
        ''' The credentials of the FedEx test environment.
        ''' </summary>
        Public Shared Sub Test_Load_TestCredentials()
            Client_Key = "<FEDEX_TEST_KEY>"
            Client_Password = "<FEDEX_TEST_PASSWORD>"
            Client_AccountNumber = "<FEDEX_TEST_ACCOUNT_NUMBER>"
            Client_MeterNumber = "<FEDEX_TEST_METER_NUMBER>"
        End Sub
    End Class

End Namespace
