Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports Microsoft.Data.Sqlite
Imports Xunit

''' <summary>Starts the built site through start.sh on a port of its own and stops it after the tests.</summary>
Public Class Site
    Implements IDisposable

    Public Shared ReadOnly Root As String = Path.GetFullPath(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", ".."))
    Public Shared ReadOnly Address As New Uri("http://127.0.0.1:18080/")
    Private ReadOnly server As Process

    Public Sub New()
        server = Process.Start("bash", {Path.Combine(Root, "start.sh"), Address.Port.ToString()})
        Dim browser As New Browser()
        For i = 1 To 120
            Try
                If browser.Get("help.aspx").StatusCode = HttpStatusCode.OK Then Return
            Catch ex As HttpRequestException
            End Try
            Threading.Thread.Sleep(500)
        Next
        Dispose()
        Throw New TimeoutException("the site did not answer")
    End Sub

    ''' <summary>Runs SQL on the site's database with @p0, @p1… bound to values; returns the first column of the first row.</summary>
    Public Shared Function Sql(text As String, ParamArray values As Object()) As Object
        Using connection As New SqliteConnection("Data Source=" & Path.Combine(Root, "src", "App_Data", "database.mdb"))
            connection.Open()
            Dim command = connection.CreateCommand()
            command.CommandText = text
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return command.ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        server.Kill(True)
    End Sub
End Class

<CollectionDefinition("site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class

''' <summary>One user: keeps cookies, follows no redirect, and posts a page back with the hidden state of the page it got last.</summary>
Public Class Browser
    Public ReadOnly Cookies As New CookieContainer()
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.CookieContainer = Cookies, .AllowAutoRedirect = False}) With {.BaseAddress = Site.Address}
    Public Property Html As String

    Public Function [Get](page As String) As HttpResponseMessage
        Return Keep(client.GetAsync(page).Result)
    End Function

    Public Function Post(page As String, ParamArray fields As String()) As HttpResponseMessage
        Dim form As New Dictionary(Of String, String)
        For Each hidden As Match In Regex.Matches(Html, "name=""(__\w+)""[^>]*value=""([^""]*)""")
            form(hidden.Groups(1).Value) = hidden.Groups(2).Value
        Next
        For i = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Return Keep(client.PostAsync(page, New FormUrlEncodedContent(form)).Result)
    End Function

    Private Function Keep(response As HttpResponseMessage) As HttpResponseMessage
        Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function
End Class
