Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Drives the started site's Package Selection screen over HTTP as a browser does: one session, its form posted back.
Public Class Screen
    Public Shared ReadOnly SiteUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Public Shared ReadOnly PageUrl As String = SiteUrl & "/IP/PackageSelection.aspx"
    Private ReadOnly _client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Public Property Html As String

    'Puts the database back to db/sample.sql and opens the screen in a new session.
    Public Sub New()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(root, "db"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        End While
        Dim web = XDocument.Load(Path.Combine(root, "src", "Web.config"))
        Dim conString = web...<connectionStrings>.<add>.First(Function(a) a.@name = "PackageSelection").@connectionString
        Using con As New NpgsqlConnection(conString), cmd As New NpgsqlCommand(File.ReadAllText(Path.Combine(root, "db", "sample.sql")), con)
            con.Open()
            cmd.ExecuteNonQuery()
        End Using
        Html = _client.GetStringAsync(PageUrl).Result
    End Sub

    'The form's text and hidden fields, as the browser would post them back.
    Public Function Fields() As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input[^>]*>")
            Dim name = Regex.Match(input.Value, "name=""([^""]*)""")
            If name.Success AndAlso Not Regex.IsMatch(input.Value, "type=""(submit|button|image)""") Then
                result(name.Groups(1).Value) = WebUtility.HtmlDecode(Regex.Match(input.Value, "value=""([^""]*)""").Groups(1).Value)
            End If
        Next
        Return result
    End Function

    Public Function Field(ByVal name As String) As String
        Dim value As String = Nothing
        Return If(Fields().TryGetValue(name, value), value, Nothing)
    End Function

    'Posts the form back with __EVENTTARGET naming the control, after setting the given fields.
    Public Function Post(ByVal target As String, ParamArray ByVal changes() As String) As Screen
        Dim form = Fields()
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = ""
        For i As Integer = 0 To changes.Length - 1 Step 2
            form(changes(i)) = changes(i + 1)
        Next
        Html = _client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    Public Function Search(ByVal patientId As String) As Screen
        Return Post("btnPatientSearch", "txtPatientID", patientId)
    End Function

    'Clicks an image button of the listed row (1 for the first): imgbEditRow or imgbDeleteRow.
    Public Function ClickRow(ByVal row As Integer, ByVal button As String) As Screen
        Dim name = String.Format("rptPackage$ctl{0:00}${1}", row, button)
        Return Post("", name & ".x", "5", name & ".y", "5")
    End Function

    'The messages of the ShowError(...) scripts in the reply.
    Public Function Messages() As List(Of String)
        Return Regex.Matches(Html, "ShowError\('[^']*','((?:\\.|[^'\\])*)'\)").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList()
    End Function

    'The listed packages, each row's cells as the page shows them, joined by "|".
    Public Function Rows() As List(Of String)
        Dim table = Regex.Match(Html, "class=""ProTable"">(.*?)</table>", RegexOptions.Singleline).Groups(1).Value
        Return Regex.Matches(table, "<tr>\s*<td(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match).Select(
            Function(r) String.Join("|", Regex.Matches("<td" & r.Groups(1).Value, "<td[^>]*>(.*?)</td>", RegexOptions.Singleline).Cast(Of Match).
                Select(Function(c) Regex.Replace(Regex.Replace(c.Groups(1).Value, "<[^>]*>", ""), "\s+", " ").Trim()).Where(Function(c) c <> ""))).ToList()
    End Function

    Public Shared Function PostJson(ByVal url As String, ByVal json As String) As String
        Using client As New HttpClient()
            Return client.PostAsync(url, New StringContent(json, Text.Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
        End Using
    End Function
End Class
