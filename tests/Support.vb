Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions
Imports System.Xml.Linq
Imports Npgsql

''' <summary>The database the page under test uses, as web/web.config names it.</summary>
Public Module Db

    Public ReadOnly ConnectionString As String = FindConnectionString()

    Private Function FindConnectionString() As String
        Dim dir = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(dir.FullName, "web", "web.config"))
            dir = dir.Parent
        Loop
        Return XDocument.Load(Path.Combine(dir.FullName, "web", "web.config")).Descendants("add").
            First(Function(e) e.Attribute("name")?.Value = "CAS").Attribute("connectionString").Value
    End Function

    Private Function Command(con As NpgsqlConnection, sql As String, values() As Object) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(sql, con)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
        Next
        Return cmd
    End Function

    ''' <summary>Runs SQL with the values as @p0, @p1, ...</summary>
    Public Sub Execute(sql As String, ParamArray values() As Object)
        Using con As New NpgsqlConnection(ConnectionString)
            con.Open()
            Command(con, sql, values).ExecuteNonQuery()
        End Using
    End Sub

    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Using con As New NpgsqlConnection(ConnectionString)
            con.Open()
            Return Command(con, sql, values).ExecuteScalar()
        End Using
    End Function

End Module

''' <summary>A browser session against the running host: keeps cookies and posts the page back as a browser does.</summary>
Public Class Browser

    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("APP_URL"), "http://127.0.0.1:8080")
    Public Const PagePath As String = "/IP/InpatientBillEdit.aspx"

    Private ReadOnly client As HttpClient
    Public Property Status As HttpStatusCode
    Public Property Location As String
    Public Property Html As String

    Public Sub New()
        client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False})
    End Sub

    Private Function Send(request As HttpRequestMessage) As Browser
        Dim response = client.SendAsync(request).Result
        Status = response.StatusCode
        Location = If(response.Headers.Location Is Nothing, Nothing, response.Headers.Location.ToString())
        Html = response.Content.ReadAsStringAsync().Result
        Return Me
    End Function

    Public Function [Get](Optional path As String = PagePath) As Browser
        Return Send(New HttpRequestMessage(HttpMethod.Get, BaseUrl & path))
    End Function

    Public Function Post(path As String, fields As IEnumerable(Of KeyValuePair(Of String, String))) As Browser
        ' Encoded by hand: FormUrlEncodedContent refuses a field over 65519 characters, a large view state.
        Dim body = String.Join("&", fields.Select(Function(f) WebUtility.UrlEncode(f.Key) & "=" & WebUtility.UrlEncode(f.Value)))
        Return Send(New HttpRequestMessage(HttpMethod.Post, BaseUrl & path) With {.Content = New StringContent(body, Text.Encoding.UTF8, "application/x-www-form-urlencoded")})
    End Function

    ''' <summary>Signs in through the sign-in stand-in and opens the page.</summary>
    Public Function SignIn(Optional userCode As String = "ADMIN") As Browser
        Post("/SignIn.ashx", {New KeyValuePair(Of String, String)("UserCode", userCode)})
        Return [Get]()
    End Function

    ''' <summary>
    ''' Posts the page's form back with every field as the page holds it, changed by the given
    ''' name/value pairs; a button is pressed by giving its name, a control's postback by
    ''' __EVENTTARGET.
    ''' </summary>
    Public Function PostBack(ParamArray changes() As String) As Browser
        Dim fields = FormFields()
        For i = 0 To changes.Length - 1 Step 2
            fields(changes(i)) = changes(i + 1)
        Next
        Return Post(PagePath, fields)
    End Function

    ''' <summary>The form fields a browser would post: inputs with a value, checked boxes, selected options.</summary>
    Public Function FormFields() As Dictionary(Of String, String)
        Dim fields As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input\b[^>]*>", RegexOptions.IgnoreCase)
            Dim name = Attr(m.Value, "name"), type = If(Attr(m.Value, "type"), "text").ToLower()
            If name Is Nothing OrElse {"submit", "button", "image", "reset"}.Contains(type) Then Continue For
            If (type = "checkbox" OrElse type = "radio") AndAlso Not Regex.IsMatch(m.Value, "\bchecked\b") Then Continue For
            fields(name) = WebUtility.HtmlDecode(If(Attr(m.Value, "value"), If(type = "checkbox", "on", "")))
        Next
        For Each m As Match In Regex.Matches(Html, "<select\b[^>]*>.*?</select>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Dim name = Attr(m.Value, "name")
            If name Is Nothing Then Continue For
            Dim options = Regex.Matches(m.Value, "<option\b[^>]*>", RegexOptions.IgnoreCase).Cast(Of Match)().ToList()
            Dim chosen = options.FirstOrDefault(Function(o) o.Value.Contains("selected"))
            If chosen Is Nothing Then chosen = options.FirstOrDefault()
            If chosen IsNot Nothing Then fields(name) = WebUtility.HtmlDecode(If(Attr(chosen.Value, "value"), ""))
        Next
        For Each m As Match In Regex.Matches(Html, "<textarea\b[^>]*>(.*?)</textarea>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            Dim name = Attr(m.Value, "name")
            If name IsNot Nothing Then fields(name) = WebUtility.HtmlDecode(m.Groups(1).Value)
        Next
        Return fields
    End Function

    ''' <summary>The value the page holds in the field of this id or name.</summary>
    Public Function Value(id As String) As String
        Dim m = Regex.Match(Html, "<input\b[^>]*\b(?:id|name)=""" & Regex.Escape(id) & """[^>]*>", RegexOptions.IgnoreCase)
        Return If(m.Success, WebUtility.HtmlDecode(If(Attr(m.Value, "value"), "")), Nothing)
    End Function

    ''' <summary>The option texts of the select of this id.</summary>
    Public Function Options(id As String) As List(Of String)
        Dim m = Regex.Match(Html, "<select\b[^>]*\bid=""" & Regex.Escape(id) & """[^>]*>(.*?)</select>", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Return Regex.Matches(m.Groups(1).Value, "<option\b[^>]*>(.*?)</option>", RegexOptions.Singleline).Cast(Of Match)().
            Select(Function(o) WebUtility.HtmlDecode(o.Groups(1).Value).Trim()).ToList()
    End Function

    Private Shared Function Attr(tag As String, name As String) As String
        Dim m = Regex.Match(tag, "\b" & name & "\s*=\s*(?:""([^""]*)""|'([^']*)')", RegexOptions.IgnoreCase)
        Return If(m.Success, m.Groups(1).Value & m.Groups(2).Value, Nothing)
    End Function

End Class
