Imports System.Globalization
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the running site as a browser does: signs a nurse in through the sign-in stand-in,
''' keeps the session cookie, and posts the chart page's form back with its fields.
''' </summary>
Public Class ChartSession
    Public Const Site As String = "http://127.0.0.1:8080"

    Private ReadOnly client As HttpClient
    Private address As Uri
    Public Property Html As String

    Public Sub New(ByVal outlet As String, ByVal ipNo As String, ByVal ptNo As String)
        client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
        Open("/SignIn.axd?UserCode=N001&OutletCode=" & outlet & "&IpNo=" & ipNo & "&Pt_No=" & ptNo)
    End Sub

    ''' <summary>The chart day of a moment: 06:00 on its date to 06:00 on the next.</summary>
    Public Shared Function ChartDay(ByVal moment As DateTime) As DateTime
        Return moment.AddHours(-6).Date
    End Function

    Public Shared Function Day(ByVal value As DateTime) As String
        Return value.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
    End Function

    Public Shared Function Time(ByVal value As DateTime) As String
        Return value.ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture)
    End Function

    Public Sub Open(ByVal path As String)
        Dim response As HttpResponseMessage = client.GetAsync(Site & path).Result
        Take(response)
    End Sub

    Private Sub Take(ByVal response As HttpResponseMessage)
        response.EnsureSuccessStatusCode()
        address = response.RequestMessage.RequestUri
        Html = response.Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>The form's fields as a browser posts them: no disabled boxes and no buttons.</summary>
    Public Function Fields() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim tag As String = input.Value
            Dim name As Match = Regex.Match(tag, "name=""([^""]*)""")
            Dim kind As String = Regex.Match(tag, "type=""([^""]*)""").Groups(1).Value
            If Not name.Success OrElse tag.Contains("disabled=") OrElse {"image", "button", "submit"}.Contains(kind) Then Continue For
            result(WebUtility.HtmlDecode(name.Groups(1).Value)) = WebUtility.HtmlDecode(Regex.Match(tag, "value=""([^""]*)""").Groups(1).Value)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Posts the form back: for a control (eventTarget) or a click on an image button of the entry
    ''' or history list (whose name ends with image). Values are given as pairs of a field name, or
    ''' the end of a name in the entry list (whose script makes its total boxes postable), and its value.
    ''' </summary>
    Public Sub PostBack(ByVal eventTarget As String, ByVal image As String, ByVal ParamArray values() As String)
        Dim form As Dictionary(Of String, String) = Fields()
        form("__EVENTTARGET") = eventTarget
        form("__EVENTARGUMENT") = ""
        If image IsNot Nothing Then
            Dim button As String = Regex.Match(Html, "name=""(rptr_[^""]*" & Regex.Escape(image) & ")""").Groups(1).Value
            Assert.NotEqual("", button)
            form(button & ".x") = "4"
            form(button & ".y") = "4"
        End If
        For i As Integer = 0 To values.Length - 1 Step 2
            Dim key As String = values(i)
            Dim names As List(Of String) = Regex.Matches(Html, "name=""(rptr_InOutEntry\$ctl\d+\$" & Regex.Escape(key) & ")""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToList()
            If names.Count = 0 Then names.Add(key)
            For Each name As String In names
                form(name) = values(i + 1)
            Next
        Next
        Dim action As String = WebUtility.HtmlDecode(Regex.Match(Html, "<form[^>]*action=""([^""]*)""").Groups(1).Value)
        Take(client.PostAsync(New Uri(address, action), New FormUrlEncodedContent(form)).Result)
    End Sub

    ''' <summary>Loads a chart day, as choosing it in the header's date box does.</summary>
    Public Sub LoadDay(ByVal value As DateTime)
        PostBack("btnLoad", Nothing, "hidSelDate", Day(value))
    End Sub

    ''' <summary>A footer's values from pairs of a box's name and its value.</summary>
    Public Shared Function Row(ByVal ParamArray pairs() As String) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            values(pairs(i)) = pairs(i + 1)
        Next
        Return values
    End Function

    ''' <summary>Adds a row from the entry list's footer, with the totals its script computes.</summary>
    Public Sub AddRow(ByVal values As Dictionary(Of String, String))
        Dim intake As Double = {"txtIntakeNGTItem", "txt_FooterInOralVal", "txt_FooterInParentialVal", "txt_FooterInOtherVal"}.Sum(Function(n) Amount(values, n))
        Dim output As Double = {"txt_footerNGTOutVal", "txt_FooterOutDrainVal1", "txt_FooterOutUrineVal", "txt_FooterOutItemOtherVal"}.Sum(Function(n) Amount(values, n))
        Dim pairs As New List(Of String) From {"txt_FooterInTakeTotal", CStr(intake), "txt_FooterOutTakeTotal", CStr(output), "txt_FooterInOutBal", CStr(intake - output)}
        For Each pair As KeyValuePair(Of String, String) In values
            pairs.Add(pair.Key)
            pairs.Add(pair.Value)
        Next
        PostBack("", "$ImagebtnAdd", pairs.ToArray())
    End Sub

    Private Shared Function Amount(ByVal values As Dictionary(Of String, String), ByVal name As String) As Double
        Return If(values.ContainsKey(name), Double.Parse(values(name), CultureInfo.InvariantCulture), 0)
    End Function

    ''' <summary>The messages the server asked ShowError to show, as "Kind: text".</summary>
    Public Function Messages() As List(Of String)
        Return Regex.Matches(Html, "ShowError\('(\w+)','([^']*)'\)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value & ": " & m.Groups(2).Value).ToList()
    End Function

    ''' <summary>The value of a box of the entry list (header, rows or footer) or of the page.</summary>
    Public Function Value(ByVal id As String) As String
        Dim tag As Match = Regex.Match(Html, "<input[^>]*id=""(rptr_InOutEntry_ctl\d+_)?" & Regex.Escape(id) & "(_\d+)?""[^>]*>")
        Assert.True(tag.Success, "no box " & id)
        Return WebUtility.HtmlDecode(Regex.Match(tag.Value, "value=""([^""]*)""").Groups(1).Value)
    End Function

    ''' <summary>The values of one hidden field over the shown rows of the entry list.</summary>
    Public Function RowValues(ByVal name As String) As List(Of String)
        Return Regex.Matches(Html, "name=""rptr_InOutEntry\$ctl\d+\$" & Regex.Escape(name) & """[^>]*value=""([^""]*)""").Cast(Of Match)().Select(Function(m) WebUtility.HtmlDecode(m.Groups(1).Value)).ToList()
    End Function

    ''' <summary>The history list's rows: chart day, weight, intake, output, infusion and balance.</summary>
    Public Function History() As List(Of String)
        Dim table As String = Html.Substring(Html.IndexOf("id=""tblHistory"""))
        table = table.Substring(0, table.IndexOf("</table>"))
        Return Regex.Matches(table, "<tr>(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match)().Skip(1).Select(
            Function(row) String.Join(" ", Regex.Matches(row.Value, "<td(?: style=""[^""]*"")? ?>\s*([^<]*?)\s*</td>").Cast(Of Match)().Skip(2).Select(Function(c) c.Groups(1).Value))).ToList()
    End Function

End Class
