' STAND-IN: the carrier web services (UPS, FedEx, Endicia, DHL) are outside servers that can't be
' had here. This small HTTP program answers the requests the suite's own clients send, each answer
' computed from its request. It listens on the Prefix setting of its app.config (this machine).
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Text
Imports Mono.Data.Sqlite

Module _Server

    Sub Main()
        Dim listener As New HttpListener
        listener.Prefixes.Add(ConfigurationManager.AppSettings("Prefix"))
        listener.Start()
        Console.WriteLine("Carrier stand-in listening on " & ConfigurationManager.AppSettings("Prefix"))

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim status As Integer = HttpStatusCode.OK
            Dim answerText As String
            Try
                Dim body As String = New StreamReader(context.Request.InputStream, Encoding.UTF8).ReadToEnd()
                Dim path As String = context.Request.Url.AbsolutePath.ToLowerInvariant()
                Select Case path.Split("/"c)(1)
                    Case "fedex" : answerText = _FedEx.Answer(path, body, status)
                    Case "endicia" : answerText = _Endicia.Answer(path, body, status)
                    Case "ups" : answerText = _UPS.Answer(path, body, status)
                    Case "dhl" : answerText = _DHL.Answer(path, body, status)
                    Case Else
                        status = HttpStatusCode.NotFound
                        answerText = "No service at " & path
                End Select
            Catch ex As Exception
                status = HttpStatusCode.InternalServerError
                answerText = ex.Message
            End Try
            Console.WriteLine("{0} {1} -> {2}", context.Request.HttpMethod, context.Request.Url.AbsolutePath, status)

            Dim bytes As Byte() = Encoding.UTF8.GetBytes(answerText)
            context.Response.StatusCode = status
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>
    ''' The cities and state that the ZIP table holds for the first five digits of zip; an empty
    ''' list for an unknown ZIP.
    ''' </summary>
    Public Function Find_Zip(ByVal zip As String, ByRef state As String) As List(Of String)
        Dim cities As New List(Of String)
        If zip Is Nothing OrElse zip.Length < 5 Then Return cities
        Using conn As New SqliteConnection("Data Source=" & ConfigurationManager.AppSettings("ZipCodes") & ";FailIfMissing=True")
            conn.Open()
            Using cmd As New SqliteCommand("Select [City], [State] From ZipCodes Where [Zip] = @Zip Order by [City]", conn)
                cmd.Parameters.AddWithValue("@Zip", zip.Substring(0, 5))
                Using dreader = cmd.ExecuteReader()
                    While dreader.Read()
                        cities.Add(dreader.GetString(0))
                        state = dreader.GetString(1)
                    End While
                End Using
            End Using
        End Using
        Return cities
    End Function

    ''' <summary>
    ''' The city among the ZIP's cities that matches the given one, else the ZIP's first city.
    ''' </summary>
    Public Function Pick_City(ByVal cities As List(Of String), ByVal city As String) As String
        Return If(cities.FirstOrDefault(Function(c) 0 = String.Compare(c, Trim(city), True)), cities(0)).ToUpperInvariant()
    End Function

    ''' <summary>
    ''' A street line in the carriers' style: upper case, with the usual street words shortened.
    ''' </summary>
    Public Function Standardize(ByVal line As String) As String
        Dim words As New List(Of String)
        For Each word As String In If(line, "").ToUpperInvariant().Replace(".", "").Replace(",", "").Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Select Case word
                Case "STREET" : word = "ST"
                Case "AVENUE" : word = "AVE"
                Case "ROAD" : word = "RD"
                Case "DRIVE" : word = "DR"
                Case "PLACE" : word = "PL"
                Case "LANE" : word = "LN"
                Case "BOULEVARD" : word = "BLVD"
                Case "SUITE" : word = "STE"
                Case "APARTMENT" : word = "APT"
            End Select
            words.Add(word)
        Next
        Return String.Join(" ", words)
    End Function

End Module
