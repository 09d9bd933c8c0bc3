Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Npgsql
Imports Xunit

' The tests share one database and one site, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The started site (start.sh) as a browser reaches it, and its database.</summary>
Public Module Site
    Public Const BaseUrl As String = "http://127.0.0.1:8080"
    Public Const SignInPath As String = "/stubs/SignIn.aspx"
    Private Const ConnectionString As String = "Host=127.0.0.1;Database=insurance;Username=insurance;Password=insurance"

    ''' <summary>A client without redirects, signed in through the sign-in page when a user code is given.</summary>
    Public Function NewClient(Optional userCode As String = Nothing) As HttpClient
        Dim client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False, .CookieContainer = New CookieContainer})
        client.BaseAddress = New Uri(BaseUrl)
        If userCode IsNot Nothing Then
            Dim response = client.PostAsync(SignInPath, New FormUrlEncodedContent({New KeyValuePair(Of String, String)("txtUserCode", userCode)})).Result
            Assert.Equal("/Insurance/Home.aspx", RedirectPath(response))
        End If
        Return client
    End Function

    Public Function RedirectPath(response As HttpResponseMessage) As String
        Return New Uri(New Uri(BaseUrl), response.Headers.Location).AbsolutePath
    End Function

    Public Function GetHome(userCode As String) As String
        Return NewClient(userCode).GetStringAsync("/Insurance/Home.aspx").Result
    End Function

    ''' <summary>Posts the page's hidden fields back to it, as a full postback does.</summary>
    Public Function PostBack(client As HttpClient, page As String) As String
        Dim fields = Regex.Matches(page, "<input[^>]*name=""(__\w+)""[^>]*value=""([^""]*)""").
            Select(Function(m) New KeyValuePair(Of String, String)(m.Groups(1).Value, WebUtility.HtmlDecode(m.Groups(2).Value)))
        Return client.PostAsync("/Insurance/Home.aspx", New FormUrlEncodedContent(fields)).Result.Content.ReadAsStringAsync().Result
    End Function

    Public Function CallService(client As HttpClient, method As String, json As String) As String
        Dim content As New StringContent(json, Text.Encoding.UTF8, "application/json")
        Return client.PostAsync("/WebServices/service.asmx/" & method, content).Result.Content.ReadAsStringAsync().Result
    End Function

    Public Sub Execute(sql As String)
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>The project's folder: the one above this test's output that holds src/web.config.</summary>
    Public Function ProjectFolder() As String
        Dim folder = AppContext.BaseDirectory
        Do Until File.Exists(Path.Combine(folder, "src", "web.config"))
            folder = Path.GetDirectoryName(folder.TrimEnd("/"c))
        Loop
        Return folder
    End Function
End Module
