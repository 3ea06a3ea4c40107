''' <summary>
''' The site as ./start serves it, on a copy of src/ with no data but the template, shared by the
''' tests of the "Site" collection; stopped and removed when they end.
''' </summary>
Public Class Site
    Implements IDisposable

    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "site-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Url As String
    Private ReadOnly Server As Process

    Public Sub New()
        Dim repo = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "../../../.."))
        FileIO.FileSystem.CopyDirectory(Path.Combine(repo, "src"), Root)
        For Each file In Directory.GetFiles(Data(""))
            If Not Path.GetFileName(file).StartsWith("Structure1.") Then IO.File.Delete(file)
        Next
        Dim listener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Url = "http://127.0.0.1:" & port & "/"
        Dim info As New ProcessStartInfo(Path.Combine(repo, "start"))
        info.Environment("SITE") = Root
        info.Environment("PORT") = port.ToString()
        Server = Process.Start(info)
        Using client As New HttpClient
            For attempt = 1 To 120
                Try
                    If client.GetAsync(Url & "images/logo.gif").Result.IsSuccessStatusCode Then Exit Sub
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
        Dispose()
        Throw New TimeoutException("The site did not start at " & Url)
    End Sub

    Public Function Data(ByVal file As String) As String
        Return Path.Combine(Root, "data", file)
    End Function

    ''' <summary>Runs a query with sqlite3 on a database file of the site's data folder.</summary>
    Public Function Sql(ByVal query As String, Optional ByVal file As String = "Data.mdb") As String
        Dim info As New ProcessStartInfo("sqlite3", {Data(file), query}) With {.RedirectStandardOutput = True}
        Using sqlite = Process.Start(info)
            Dim output = sqlite.StandardOutput.ReadToEnd()
            sqlite.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", "-TERM " & Server.Id).WaitForExit()
        Server.WaitForExit()
        Directory.Delete(Root, True)
    End Sub
End Class

<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class

''' <summary>One session on the site: keeps its cookie and posts the pages' own forms.</summary>
Public Class Browser
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer})
    Private Address As Uri
    Public Page As String

    Public Sub New(ByVal site As Site)
        Client.BaseAddress = New Uri(site.Url)
    End Sub

    Public Function [Get](ByVal path As String) As String
        Return Receive(Client.GetAsync(path).Result)
    End Function

    ''' <summary>
    ''' Posts the form of the current page as the named button would, with the changes given as
    ''' pairs of field name and value; a value of Nothing leaves the field out (an unchecked box).
    ''' </summary>
    Public Function Post(ByVal button As String, ParamArray changes() As String) As String
        Dim fields As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Page, "<input[^>]*>")
            Dim name = Attribute(input.Value, "name"), type = Attribute(input.Value, "type")
            If name Is Nothing OrElse type = "submit" OrElse (type = "checkbox" And Not input.Value.Contains("checked")) Then Continue For
            fields(name) = If(Attribute(input.Value, "value"), If(type = "checkbox", "on", ""))
        Next
        For Each selected As Match In Regex.Matches(Page, "<select name=""([^""]*)"".*?selected=""selected"" value=""([^""]*)""", RegexOptions.Singleline)
            fields(selected.Groups(1).Value) = selected.Groups(2).Value
        Next
        If button IsNot Nothing Then fields(button) = button
        For i = 0 To changes.Length - 1 Step 2
            If changes(i + 1) Is Nothing Then fields.Remove(changes(i)) Else fields(changes(i)) = changes(i + 1)
        Next
        Dim action = Attribute(Regex.Match(Page, "<form[^>]*>").Value, "action")
        Return Receive(Client.PostAsync(New Uri(Address, action), New FormUrlEncodedContent(fields)).Result)
    End Function

    Private Function Receive(ByVal response As HttpResponseMessage) As String
        response.EnsureSuccessStatusCode()
        Address = response.RequestMessage.RequestUri
        Page = response.Content.ReadAsStringAsync().Result
        Return Page
    End Function

    Private Shared Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found = Regex.Match(tag, " " & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function
End Class
