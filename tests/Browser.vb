Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' One browser session against the site that site.sh starts: it keeps the session cookie, and
''' posts the list page back with the page's own hidden state fields.
''' </summary>
Public Class Browser
    Public Const ListUrl As String = "/PAssessment/AssessmentRateIncreaseList.aspx"
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer, .AllowAutoRedirect = False}) With {
        .BaseAddress = New Uri(Environment.GetEnvironmentVariable("SITE_URL"))}
    Public Response As HttpResponseMessage
    Public Html As String

    ''' <summary>Opens the list, signs in with HoCode where it is sent to and follows it back.</summary>
    Public Sub New(Optional ByVal HoCode As String = Nothing)
        If HoCode Is Nothing Then Return
        Open(ListUrl)
        Send(New HttpRequestMessage(HttpMethod.Post, Response.Headers.Location) With {
            .Content = New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"HoCode", HoCode}})})
        Open(Response.Headers.Location.OriginalString)
    End Sub

    Public Function Open(ByVal Url As String) As Browser
        Send(New HttpRequestMessage(HttpMethod.Get, Url))
        Return Me
    End Function

    ''' <summary>Posts the form back with Fields over the page's hidden fields.</summary>
    Public Function PostBack(ByVal ParamArray Fields As String()) As Browser
        Dim Form As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            Form(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        For i As Integer = 0 To Fields.Length - 1 Step 2
            Form(Fields(i)) = Fields(i + 1)
        Next
        Send(New HttpRequestMessage(HttpMethod.Post, ListUrl) With {.Content = New FormUrlEncodedContent(Form)})
        Return Me
    End Function

    ''' <summary>The texts of the grid's labels with this ID, row by row, joined by spaces.</summary>
    Public Function Column(ByVal LabelId As String) As String
        Return String.Join(" ", Regex.Matches(Html, "_" & LabelId & "_\d+"">([^<]*)<").Select(Function(m) m.Groups(1).Value))
    End Function

    Private Sub Send(ByVal Request As HttpRequestMessage)
        Response = Client.Send(Request)
        Html = Response.Content.ReadAsStringAsync().Result
    End Sub
End Class
