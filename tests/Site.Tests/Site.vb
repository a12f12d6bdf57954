Imports System.Data
Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets
Imports System.Text.RegularExpressions
Imports System.Web.Hosting
Imports System.Web.Security

''' <summary>
''' The school site as its start command runs it: the database (stubs/SqlServer/run-db.sh) with its SQL Server
''' stand-in on a free port, the web root ASP/src served by the web host on another, and a first
''' administrator made by AddAdmin. The web root is served through a folder of links to it whose
''' web.config names this stand-in's port, as the application /velveRia that the site's own links name.
''' </summary>
Public Class Site
    Implements IDisposable

    Public ReadOnly Repo As String
    ''' <summary>The site's address, with its application path: the tests' paths are relative to it.</summary>
    Public Url As String
    Public Const AppPath As String = "/velveRia"
    Public ReadOnly AdminID As String = "admin" & DateTime.Now.Ticks.ToString().Substring(10)
    Public Const AdminPassword As String = "Start#2024"

    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "site-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly sqlPort As Integer = FreePort()
    Private ReadOnly postgresWasRunning As Boolean
    Private host As Process
    Private maker As TicketMaker

    ''' <summary>This test assembly where it was built: the runner may load a copy of it from elsewhere.</summary>
    Public Shared ReadOnly Here As String = New Uri(GetType(Site).Assembly.CodeBase).LocalPath

    Public Sub New()
        Repo = Path.GetDirectoryName(Here)
        Do Until File.Exists(Path.Combine(Repo, "build.sh"))
            Repo = Path.GetDirectoryName(Repo)
        Loop
        postgresWasRunning = Answers(CInt(If(Environment.GetEnvironmentVariable("PGPORT"), "55432")))
        Run("bash", "stubs/SqlServer/run-db.sh")
        Try
            Serve()
        Catch
            Dispose()
            Throw
        End Try
    End Sub

    ''' <summary>Makes the web root of links, the first administrator, and starts the web host on it.</summary>
    Private Sub Serve()
        Dim web As String = Path.Combine(Repo, "ASP", "src")
        Directory.CreateDirectory(Path.Combine(root, "bin"))
        For Each entry In Directory.GetFileSystemEntries(web)
            Select Case Path.GetFileName(entry).ToLowerInvariant()
                Case "bin"
                    For Each built In Directory.GetFileSystemEntries(entry)
                        Run("ln", "-s", built, Path.Combine(root, "bin"))
                    Next
                Case "web.config"
                    File.WriteAllText(Path.Combine(root, "web.config"), Regex.Replace(File.ReadAllText(entry), "127\.0\.0\.1,\d+", "127.0.0.1," & sqlPort))
                Case Else
                    Run("ln", "-s", entry, root)
            End Select
        Next
        File.Copy(Here, Path.Combine(root, "bin", Path.GetFileName(Here)))

        Run("mono", Path.Combine(Path.GetDirectoryName(Here), "AddAdmin.exe"), root, AdminID, AdminPassword, "School Administrator")

        Dim port As Integer = FreePort()
        host = Start("mono", Path.Combine(Repo, "stubs", "WebHost", "bin", "Debug", "net48", "WebHost.exe"), root, port.ToString(), AppPath)
        Url = "http://127.0.0.1:" & port & AppPath
        For i = 1 To 100
            If Answers(port) Then Exit For
            Threading.Thread.Sleep(200)
        Next
    End Sub

    ''' <summary>The forms cookie that the password page issues on a sign-in that passes the licence check.</summary>
    Public Function SignedIn(ByVal userID As String, ByVal role As String) As Browser
        If maker Is Nothing Then
            ' Its own compilation folder, as AddAdmin does, so that the running site keeps its compiled pages.
            Environment.SetEnvironmentVariable("__MONO_DOMAIN_ID_SUFFIX", "TicketMaker")
            maker = CType(ApplicationHost.CreateApplicationHost(GetType(TicketMaker), "/", root), TicketMaker)
        End If
        Dim b As New Browser(Url)
        b.Cookies.Add(New Uri(Url), New Cookie(maker.CookieName(), maker.Ticket(userID, role), "/"))
        Return b
    End Function

    ''' <summary>Runs SQL on the site's database, its values as the parameters @p0, @p1, ...; answers its first result set.</summary>
    Public Function Sql(ByVal query As String, ByVal ParamArray values As Object()) As DataTable
        Using connection As New SqlClient.SqlConnection("Data Source=127.0.0.1," & sqlPort & ";Initial Catalog=velveria;User ID=sa;Password=sa")
            Dim command As New SqlClient.SqlCommand(query, connection)
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            connection.Open()
            Dim table As New DataTable()
            table.Load(command.ExecuteReader())
            Return table
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlClient.SqlConnection.ClearAllPools()
        If host IsNot Nothing AndAlso Not host.HasExited Then host.Kill()
        If postgresWasRunning Then
            Dim pid As String = Path.Combine(Repo, ".data", "sqlserver-" & sqlPort & ".pid")
            If File.Exists(pid) Then Run("kill", File.ReadAllText(pid).Trim())
        Else
            Run("bash", "stubs/SqlServer/run-db.sh", "stop")
        End If
        Run("rm", "-rf", root)
    End Sub

    Private Function Start(ByVal program As String, ByVal ParamArray args As String()) As Process
        Dim info As New ProcessStartInfo(program, String.Join(" ", args.Select(Function(a) """" & a & """"))) With {
            .UseShellExecute = False, .WorkingDirectory = Repo}
        info.EnvironmentVariables("SQLSERVER_PORT") = sqlPort.ToString()
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("PATH") = Path.Combine(Repo, "stubs") & ":" & Environment.GetEnvironmentVariable("PATH")
        Return Process.Start(info)
    End Function

    Private Sub Run(ByVal program As String, ByVal ParamArray args As String())
        Dim p As Process = Start(program, args)
        p.WaitForExit()
        If p.ExitCode <> 0 Then Throw New InvalidOperationException(program & " " & String.Join(" ", args) & " exited with " & p.ExitCode)
    End Sub

    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    Private Shared Function Answers(ByVal port As Integer) As Boolean
        Try
            Using client As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch ex As SocketException
            Return False
        End Try
    End Function
End Class

<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class

''' <summary>Issues the sign-in ticket inside the site's application domain, with its machine key, as iLogin does.</summary>
Public Class TicketMaker
    Inherits MarshalByRefObject

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    Public Function CookieName() As String
        Return FormsAuthentication.FormsCookieName
    End Function

    Public Function Ticket(ByVal userID As String, ByVal role As String) As String
        Return FormsAuthentication.Encrypt(New FormsAuthenticationTicket(1, userID, DateTime.Now, DateTime.Now.AddMinutes(60), False, role, FormsAuthentication.FormsCookiePath))
    End Function
End Class

''' <summary>A visitor's browser: keeps its cookies, follows no redirect by itself, and posts a page's form back.</summary>
Public Class Browser
    Public ReadOnly Cookies As New CookieContainer()
    Private ReadOnly site As String

    Public Sub New(ByVal url As String)
        site = url
    End Sub

    Public Function [Get](ByVal path As String) As Answer
        Return Send(New Uri(site & path), Nothing)
    End Function

    ''' <summary>Posts the answer's form with its hidden fields and the given fields (name ends with the control's ID).</summary>
    Public Function Post(ByVal page As Answer, ByVal fields As IDictionary(Of String, String)) As Answer
        Dim form As New List(Of String)
        For Each m As Match In Regex.Matches(page.Body, "<input type=""hidden"" name=""([^""]*)""[^>]*value=""([^""]*)""")
            form.Add(m.Groups(1).Value & "=" & Uri.EscapeDataString(WebUtility.HtmlDecode(m.Groups(2).Value)))
        Next
        For Each field In fields
            Dim name As String = Regex.Match(page.Body, "name=""([^""]*\$" & field.Key & ")""").Groups(1).Value
            form.Add(Uri.EscapeDataString(name) & "=" & Uri.EscapeDataString(field.Value))
        Next
        Dim action As String = WebUtility.HtmlDecode(Regex.Match(page.Body, "<form [^>]*action=""([^""]*)""").Groups(1).Value)
        Return Send(New Uri(page.Url, action), String.Join("&", form))
    End Function

    ''' <summary>Posts the answer's form back as the control named target does through __doPostBack, which names it in __EVENTTARGET.</summary>
    Public Function PostBack(ByVal page As Answer, ByVal target As String, ByVal fields As IDictionary(Of String, String), Optional ByVal argument As String = "") As Answer
        page.Bytes = Text.Encoding.UTF8.GetBytes(page.Body.Replace("id=""__EVENTTARGET"" value=""""", "id=""__EVENTTARGET"" value=""" & target & """") _
                                                          .Replace("id=""__EVENTARGUMENT"" value=""""", "id=""__EVENTARGUMENT"" value=""" & argument & """"))
        Return Post(page, fields)
    End Function

    ''' <summary>Follows the page's link of that text, naming the page as referrer, as a browser does.</summary>
    Public Function Follow(ByVal page As Answer, ByVal text As String) As Answer
        Return Send(New Uri(page.Url, Regex.Match(page.Body, "<a href=""([^""]*)""[^>]*>" & text & "<").Groups(1).Value), Nothing, page.Url)
    End Function

    Private Function Send(ByVal url As Uri, ByVal form As String, Optional ByVal referrer As Uri = Nothing) As Answer
        Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
        request.AllowAutoRedirect = False
        If referrer IsNot Nothing Then request.Referer = referrer.ToString()
        request.CookieContainer = Cookies
        request.Timeout = 300000
        If form IsNot Nothing Then
            request.Method = "POST"
            request.ContentType = "application/x-www-form-urlencoded"
            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(form)
            request.GetRequestStream().Write(bytes, 0, bytes.Length)
        End If
        Dim response As HttpWebResponse
        Try
            response = CType(request.GetResponse(), HttpWebResponse)
        Catch ex As WebException When ex.Response IsNot Nothing
            response = CType(ex.Response, HttpWebResponse)
        End Try
        Using response
            Using body As New MemoryStream()
                response.GetResponseStream().CopyTo(body)
                Return New Answer With {.Url = url, .Status = CInt(response.StatusCode), .Location = response.Headers("Location"),
                                        .ContentType = response.ContentType, .Bytes = body.ToArray()}
            End Using
        End Using
    End Function
End Class

Public Class Answer
    Public Url As Uri
    Public Status As Integer
    Public Location As String
    Public ContentType As String
    Public Bytes As Byte()

    Public ReadOnly Property Body As String
        Get
            Return Text.Encoding.UTF8.GetString(Bytes)
        End Get
    End Property

    ''' <summary>The path a redirect leads to, within the site's application path.</summary>
    Public ReadOnly Property LocationPath As String
        Get
            If Location Is Nothing Then Return Nothing
            Dim target As String = New Uri(Url, Location).PathAndQuery
            Return If(target.StartsWith(Site.AppPath & "/"), target.Substring(Site.AppPath.Length), target)
        End Get
    End Property
End Class
