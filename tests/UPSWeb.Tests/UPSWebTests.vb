Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports UPSWeb
Imports Xunit

''' <summary>
''' The five buttons of the TestForm against the carrier stand-in, each run from a new folder, where
''' the labels' folder C:\RaldeVia\UPS\Test is a folder name.
''' </summary>
Public Class UPSWebTests
    Implements IDisposable

    ''' <summary>
    ''' Each xUnit test gets a fresh instance, so every test gets its own form, temp folder and
    ''' saved working directory.
    ''' </summary>
    Private ReadOnly form As New TestForm
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly start As String = Environment.CurrentDirectory

    Public Sub New()
        Directory.CreateDirectory(folder)
        ' Any relative path the form writes to resolves inside the per-test temp folder.
        Environment.CurrentDirectory = folder
        ' The form is shown before any button is clicked, since the tests drive it through its own
        ' buttons.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The working directory is restored before the delete, so the temp folder is no longer the
        ' process's current directory when it is removed.
        Environment.CurrentDirectory = start
        form.Dispose()
        Directory.Delete(folder, True)
    End Sub

    Private Function Click(ByVal button As Button) As List(Of String)
        ' Returns the texts Run_Modal collected while the click ran, in order; the tests check
        ' this list.
        Return Run_Modal(Sub() button.PerformClick())
    End Function

    ''' <summary>
    ''' Ships with the Ship button; returns the tracking number it showed.
    ''' </summary>
    Private Function Ship(ByVal button As Button) As String
        Dim seen = Click(button)
        ' Exactly one success message must appear; the joined list serves as the failure message.
        Dim shipped = seen.Where(Function(x) x.Contains("Shipped Successfully: ")).ToList()
        Assert.True(1 = shipped.Count, String.Join(" | ", seen))
        ' The tracking number must start with 1Z and end the message, e.g. "Shipped Successfully:
        ' 1Z99" gives 1Z99.
        Dim number As String = Regex.Match(shipped(0), "Shipped Successfully: (1Z\w+)$").Groups(1).Value
        ' The label is expected as the tracking number with an .epl extension, under the setup's
        ' label path combined with the test folder.
        Dim label As String = Path.Combine(folder, form.Init_UPSSetupData().LabelFilePath, number & ".epl")
        Assert.True(File.Exists(label), label)
        Assert.Contains(number, File.ReadAllText(label))
        Return number
    End Function

    <Fact>
    Public Sub TimeInTransit_ShowsTheArrivalOfTheFirstService()
        Dim seen = Click(form.cmdTinT)
        Dim shown As String = seen.Last()
        Assert.True(shown.Contains("Delivery Date/Time: "), String.Join(" | ", seen))
        ' The date is the text after the first ": " that follows "Delivery", so "Delivery
        ' Date/Time: X" parses X, which must lie in the future.
        Assert.True(CDate(shown.Substring(shown.IndexOf(": ", shown.IndexOf("Delivery")) + 2)) > Date.Now)
    End Sub

    <Fact>
    Public Sub Ship_ShowsTheTrackingNumber_AndWritesTheEltronLabel()
        Ship(form.cmdShip)
    End Sub

    <Fact>
    Public Sub ShipIntl_SendsTheInvoice_AndShowsTheTrackingNumber()
        Ship(form.cmdShipIntl)
    End Sub

    <Fact>
    Public Sub Void_OfAShippedPackage_Voids()
        Dim number As String = Ship(form.cmdShip)
        Dim ok As Boolean
        ' Voids the package just shipped, passing the same number for both number arguments.
        Dim seen = Run_Modal(Sub() ok = _UPSWeb.Process_VoidAPackage(form.Init_UPSSetupData(), number, number))
        Assert.True(ok, String.Join(" | ", seen))
        ' A successful void shows no messages.
        Assert.Empty(seen)
    End Sub

    <Fact>
    Public Sub Void_OfTheUnknownPlaceholder_ShowsTheServiceError()
        Dim seen = Click(form.cmdVoid)
        Assert.Equal(1, seen.Count)
        Assert.StartsWith("Error: Failed to void the package!", seen(0))
        Assert.Contains("No shipment <UPS_TRACKING_NUMBER>", seen(0))
    End Sub

    <Fact>
    Public Sub Register_ShowsTheKeyAnswered()
        Dim seen = Click(form.cmdRegister)
        Assert.Equal(1, seen.Count)
        Assert.Matches("^Added Successfully !: License Key: \S+", seen(0))
    End Sub

    ''' <summary>
    ''' The shipper's account number and the setup's shipper number go together: the account billed
    ''' must be the shipper's.
    ''' </summary>
    <Fact>
    Public Sub Ship_BilledToAnotherAccount_ShowsTheFault_AndReturnsFalse()
        Dim upsSetup As UPSSetupData = form.Init_UPSSetupData()
        upsSetup.RaldeVia_ShipperNumber = "OTHER1"
        Dim objS As New CommonShip._baseShipment
        Dim args() As Object = {upsSetup, objS}
        ' The private create_ShipmentObject is called through reflection to fill objS from the
        ' altered setup, so only the shipper number differs from a normal shipment.
        GetType(TestForm).GetMethod("create_ShipmentObject", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, args)
        Dim ok As Boolean = True
        Dim seen = Run_Modal(Sub() ok = _UPSWeb.Process_ShipAPackage(upsSetup, objS, New CommonShip.baseWebResponse_Shipment))
        Assert.False(ok)
        Assert.Equal(1, seen.Count)
        Assert.StartsWith("Error: Failed to ship the package!", seen(0))
        Assert.True(seen(0).Contains("The account billed must be the shipper's number"), seen(0))
    End Sub

End Class
