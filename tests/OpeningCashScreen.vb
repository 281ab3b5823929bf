''' <summary>
''' The Opening Cash screen as a browser holds it: signed in through the sign-in stand-in, it posts
''' back the page's own form fields for a button, as a full postback, and reads the answer.
''' </summary>
Public Class OpeningCashScreen
    Public Const Site As String = "http://127.0.0.1:8080"
    Private Shared ReadOnly Days As New Random()
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})

    Public Property Html As String

    Public Sub New(ByVal userCode As String)
        Html = _client.GetStringAsync(Site & "/SignIn.axd?UserCode=" & userCode & "&HoCode=HO1&IpCounter=C1").Result
    End Sub

    ''' <summary>A date of the test's own, far from the other tests' dates, as dd/MM/yyyy.</summary>
    Public Shared Function NewDate() As String
        SyncLock Days
            Return New Date(1000, 1, 1).AddDays(Days.Next(3000000)).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
        End SyncLock
    End Function

    Public Sub Click(ByVal button As String, ByVal dateText As String, ByVal amount As String, Optional ByVal slno As String = "", Optional ByVal cancelled As String = "")
        Dim fields As New Dictionary(Of String, String) From {
            {"__VIEWSTATE", Field("__VIEWSTATE")}, {"__EVENTVALIDATION", Field("__EVENTVALIDATION")},
            {"__EVENTTARGET", button}, {"__EVENTARGUMENT", ""},
            {"dateTxt", dateText}, {"AmountTxt", amount}, {"slnoTxt", slno}, {"chidden", cancelled}}
        Dim body As String = String.Join("&", fields.Select(Function(f) f.Key & "=" & WebUtility.UrlEncode(f.Value)))
        Dim response = _client.PostAsync(Site & "/IP/OpeningCash.aspx", New StringContent(body, Encoding.UTF8, "application/x-www-form-urlencoded")).Result
        Html = response.EnsureSuccessStatusCode().Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>The value of the page's input of that name; Nothing when the page has no such input.</summary>
    Public Function Field(ByVal name As String) As String
        Dim input As Match = Regex.Match(Html, "<input[^>]*\bname=""" & name & """[^>]*>")
        If Not input.Success Then Return Nothing
        Return WebUtility.HtmlDecode(Regex.Match(input.Value, "\bvalue=""([^""]*)""").Groups(1).Value)
    End Function

    ''' <summary>The message of the last ShowError that the answer runs.</summary>
    Public ReadOnly Property Message As String
        Get
            Dim shown = Regex.Matches(Html, "ShowError\('\w+','([^']*)'\)")
            Return If(shown.Count = 0, Nothing, shown(shown.Count - 1).Groups(1).Value)
        End Get
    End Property

    ''' <summary>
    ''' The hidden values (opslnohiddden, opamnthidden, usnamehidden, cancelhidden, ...) of the
    ''' list's newest row for that date; Nothing when the list has none.
    ''' </summary>
    Public Function Row(ByVal dateText As String) As Dictionary(Of String, String)
        Dim found As Dictionary(Of String, String) = Nothing
        For Each tr As Match In Regex.Matches(Html, "<tr>.*?</tr>", RegexOptions.Singleline)
            Dim values = Regex.Matches(tr.Value, "id=""(\w+)"" value='([^']*)'").Cast(Of Match)().ToDictionary(
                Function(m) m.Groups(1).Value, Function(m) WebUtility.HtmlDecode(m.Groups(2).Value))
            If values.ContainsKey("opdatehidden") AndAlso values("opdatehidden") = dateText Then found = values
        Next
        Return found
    End Function
End Class
