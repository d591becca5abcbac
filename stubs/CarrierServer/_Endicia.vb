' STAND-IN for the Endicia Dial-A-ZIP service (see _Server.vb).
Imports System.Text.RegularExpressions
Imports System.Web

''' <summary>
''' Reads the XML in the form field input, looks up the ZIP that ends its last line in the shared
''' ZIP table, and answers code 31 with the standardized address, else 21.
''' </summary>
Module _Endicia

    ''' <summary>
    ''' Answers a VERIFYADDRESS request: 31 with the standardized address when its ZIP is in the
    ''' table and a street is given, 21 otherwise.
    ''' </summary>
    Public Function Answer(ByVal path As String, ByVal body As String, ByRef status As Integer) As String
        Dim request As XElement = XElement.Parse(HttpUtility.ParseQueryString(body)("input"))
        Dim lastLine As String = CStr(request.Element("ADDRESS3"))
        Dim street As String = Standardize(CStr(request.Element("ADDRESS2")))
        Dim zip As Match = Regex.Match(lastLine, "(\d{5})(-\d{4})?\s*$")
        Dim state As String = String.Empty
        Dim cities As List(Of String) = If(zip.Success, Find_Zip(zip.Groups(1).Value, state), New List(Of String))

        If 0 = cities.Count Then Return Reply("21", "ZIP code not found: " & lastLine)
        If 0 = street.Length Then Return Reply("21", "Street address missing")

        Return New XElement("Dial-A-ZIP_Response",
            New XElement("ReturnCode", "31"),
            New XElement("ReturnMessage", "Single match"),
            New XElement("AddrLine1", street),
            New XElement("AddrLine2", Standardize(CStr(request.Element("ADDRESS1")))),
            New XElement("City", Pick_City(cities, lastLine.Split(","c)(0))),
            New XElement("State", state),
            New XElement("ZIP5", zip.Groups(1).Value)).ToString()
    End Function

    Private Function Reply(ByVal code As String, ByVal message As String) As String
        Return New XElement("Dial-A-ZIP_Response", New XElement("ReturnCode", code), New XElement("ReturnMessage", message)).ToString()
    End Function

End Module
