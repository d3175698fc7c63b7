Imports System.IO
Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.RegularExpressions
Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A browser's view of the started site: signs in through the stand-in, opens the entry, posts its
''' form back with the fields ASP.NET rendered and calls LoadAjax as the page's script does.
''' </summary>
Public Class Site
    Public Shared ReadOnly BaseUrl As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080")
    Private Const ConnectionString As String = "Host=127.0.0.1;Port=5432;Database=mediware;Username=mediware;Password=mediware"
    Private ReadOnly _client As HttpClient
    Private _url As String
    ''' <summary>The last page's HTML and its form's fields.</summary>
    Public Html As String
    Public Fields As Dictionary(Of String, String)

    Public Sub New()
        _client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer(), .AllowAutoRedirect = False})
    End Sub

    ''' <summary>Loads the schema and sample data afresh.</summary>
    Public Shared Sub ResetDatabase()
        Dim folder As String = AppContext.BaseDirectory
        Do Until File.Exists(Path.Combine(folder, "db", "schema.sql"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Query(File.ReadAllText(Path.Combine(folder, "db", "schema.sql")) & File.ReadAllText(Path.Combine(folder, "db", "sample.sql")))
    End Sub

    ''' <summary>The query's rows, each as its cells' text joined by "|".</summary>
    Public Shared Function Query(ByVal sql As String) As List(Of String)
        Dim rows As New List(Of String)
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using reader As NpgsqlDataReader = New NpgsqlCommand(sql, connection).ExecuteReader()
                Do
                    While reader.Read()
                        rows.Add(String.Join("|", Enumerable.Range(0, reader.FieldCount).Select(Function(i) Convert.ToString(reader.GetValue(i), Globalization.CultureInfo.InvariantCulture))))
                    End While
                Loop While reader.NextResult()
            End Using
        End Using
        Return rows
    End Function

    Public Function Send(ByVal request As HttpRequestMessage) As HttpResponseMessage
        Dim response As HttpResponseMessage = _client.SendAsync(request).Result
        Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function

    Public Sub SignIn(ByVal outlet As String)
        Send(New HttpRequestMessage(HttpMethod.Post, BaseUrl & "/Login.aspx") With {.Content = New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"UserCode", "U1"}, {"IndentOutletCode", outlet}, {"HoCode", "HO01"}})})
    End Sub

    Public Function Open(ByVal item As String) As HttpResponseMessage
        _url = BaseUrl & "/Indent/OutletOpeningStockEntry.aspx?ItemId=" & item & "&Calfrom=Test"
        Dim response As HttpResponseMessage = Send(New HttpRequestMessage(HttpMethod.Get, _url))
        ReadFields()
        Return response
    End Function

    ''' <summary>The field whose posted name ends with "$" and the id (or is the id).</summary>
    Public Function FieldName(ByVal id As String) As String
        Return Regex.Matches(Html, "name=""([^""]+)""").Select(Function(m) m.Groups(1).Value).
            First(Function(k) k = id OrElse k.EndsWith("$" & id))
    End Function

    ''' <summary>Sets footer fields by id and posts the form back as a click on the button named by id.</summary>
    Public Sub Click(ByVal button As String, ParamArray values() As String)
        Dim form As New Dictionary(Of String, String)(Fields)
        For index As Integer = 0 To values.Length - 1 Step 2
            form(FieldName(values(index))) = values(index + 1)
        Next
        Dim name As String = FieldName(button)
        If Regex.IsMatch(Html, "type=""image""[^>]*name=""" & Regex.Escape(name) & """") Then
            form(name & ".x") = "5"
            form(name & ".y") = "5"
        Else
            form(name) = Attributes(Regex.Match(Html, "<input[^>]*name=""" & Regex.Escape(name) & """[^>]*>").Value)("value")
        End If
        Send(New HttpRequestMessage(HttpMethod.Post, _url) With {.Content = New FormUrlEncodedContent(form)})
        ReadFields()
    End Sub

    ''' <summary>What a form posts: enabled text and hidden inputs and the selected options.</summary>
    Private Sub ReadFields()
        Fields = New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim attrs As Dictionary(Of String, String) = Attributes(input.Value)
            If attrs.ContainsKey("name") AndAlso Not attrs.ContainsKey("disabled") AndAlso (attrs("type") = "hidden" OrElse attrs("type") = "text") Then
                Fields(attrs("name")) = If(attrs.ContainsKey("value"), attrs("value"), "")
            End If
        Next
        For Each selectList As Match In Regex.Matches(Html, "<select\b[^>]*name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim selected As Match = Regex.Match(selectList.Groups(2).Value, "<option selected=""selected"" value=""([^""]*)""")
            If selected.Success AndAlso Not selectList.Value.Contains("disabled=") Then Fields(selectList.Groups(1).Value) = selected.Groups(1).Value
        Next
    End Sub

    Private Shared Function Attributes(ByVal tag As String) As Dictionary(Of String, String)
        Return Regex.Matches(tag, "([\w-]+)=""([^""]*)""").GroupBy(Function(m) m.Groups(1).Value).
            ToDictionary(Function(g) g.Key, Function(g) WebUtility.HtmlDecode(g.First().Groups(2).Value))
    End Function

    ''' <summary>The text of the element with this id (the first whose id starts so, for a repeater's rows).</summary>
    Public Function Text(ByVal id As String) As String
        Dim m As Match = Regex.Match(Html, "<span id=""" & Regex.Escape(id) & """[^>]*>([^<]*)</span>")
        Return WebUtility.HtmlDecode(m.Groups(1).Value)
    End Function

    ''' <summary>The shown rows: each row's serial number, supplier, batch and quantity.</summary>
    Public Function Rows() As List(Of String)
        Return Regex.Matches(Html, "lblSlNo_\d+"">(\d*)</span>.*?lblSupplier_\d+""[^>]*>([^<]*)<.*?lblBatchNo_\d+"">([^<]*)<.*?lblQty_\d+"">([^<]*)<", RegexOptions.Singleline).
            Select(Function(m) String.Join("|", m.Groups(1).Value, WebUtility.HtmlDecode(m.Groups(2).Value), m.Groups(3).Value, m.Groups(4).Value)).ToList()
    End Function

    ''' <summary>The messages that the last response shows with ShowError, each a statement of its own.</summary>
    Public Function Messages() As List(Of String)
        Return Regex.Matches(Html, "ShowError\('(\w+)','([^']*)'\);").Select(Function(m) m.Groups(1).Value & ": " & m.Groups(2).Value).ToList()
    End Function

    ''' <summary>LoadAjax's answer, as the page's script calls it.</summary>
    Public Function LoadAjax(ByVal json As String) As String
        Send(New HttpRequestMessage(HttpMethod.Post, BaseUrl & "/Indent/OutletOpeningStockEntry.aspx/LoadAjax") With {.Content = New StringContent("{""paramData"":" & json & "}", Encoding.UTF8, "application/json")})
        Return System.Text.Json.JsonDocument.Parse(Html).RootElement.GetProperty("d").GetString()
    End Function
End Class
