Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' A browser's session with the site that test.sh serves on http://127.0.0.1:8080/.
''' </summary>
Public Class Site
    Public Const Page As String = "PharmacyStore/PendingRequest.aspx"
    Public Const Prefix As String = "ctl00$DoctorContentPlaceHolder$"
    Private ReadOnly client As HttpClient

    Public Sub New(Optional ByVal followRedirects As Boolean = True)
        client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = followRedirects}) With {
            .BaseAddress = New Uri("http://127.0.0.1:8080/")}
    End Sub

    ''' <summary>Signs in through the sign-in stand-in, as user TSTU of hospital TSTH at the counter.</summary>
    Public Shared Function SignedIn(Optional ByVal counter As String = "TSTS", Optional ByVal user As String = "TSTU") As Site
        Dim site As New Site
        site.Send(HttpMethod.Post, "Login.aspx", New FormUrlEncodedContent(New Dictionary(Of String, String) From {
            {"UserCode", user}, {"UserName", "Test User"}, {"HoCode", "TSTH"}, {"StoreCounter", counter}}))
        Return site
    End Function

    Public Function Send(ByVal method As HttpMethod, ByVal url As String, Optional ByVal content As HttpContent = Nothing) As HttpResponseMessage
        Return client.SendAsync(New HttpRequestMessage(method, url) With {.Content = content}).Result
    End Function

    Public Function Open(Optional ByVal query As String = "") As String
        Return Send(HttpMethod.Get, Page & query).Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Posts the page's form back with its own values, the given ones (names without the prefix) put over them.</summary>
    Public Function PostBack(ByVal html As String, ByVal values As Dictionary(Of String, String), Optional ByVal query As String = "") As String
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(html, "<input name=""([^""]+)""[^>]*type=""(?:hidden|text)""[^>]*?(?:value=""([^""]*)""[^>]*)?/>")
            form(input.Groups(1).Value) = WebUtility.HtmlDecode(input.Groups(2).Value)
        Next
        For Each input As Match In Regex.Matches(html, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            form(input.Groups(1).Value) = input.Groups(2).Value
        Next
        For Each value In values
            form(If(value.Key.StartsWith("__"), value.Key, Prefix & value.Key)) = value.Value
        Next
        Return Send(HttpMethod.Post, Page & query, New FormUrlEncodedContent(form)).Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Calls a page method as the page's script does, with JSON.</summary>
    Public Function CallMethod(ByVal name As String, ByVal json As String) As String
        Return Send(HttpMethod.Post, Page & "/" & name, New StringContent(json, Encoding.UTF8, "application/json")).Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>The Doc# of each row of the list, in order.</summary>
    Public Shared Function DocNumbers(ByVal html As String) As String()
        Return Regex.Matches(html, "_SR_NO_\d+"">([^<]*)<").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    ''' <summary>The counts of the summary boxes High Priority, Cancelled, Sanctioned, Sanction Pending and Total.</summary>
    Public Shared Function Counts(ByVal html As String) As String
        Return String.Join(" ", {"divHighPriority", "divCancelled", "divSanctioned", "divPendingSanction", "divtotal"}.Select(
            Function(id) Regex.Match(html, id & """ class=""[^""]*"">\s*(\d+)").Groups(1).Value))
    End Function
End Class
