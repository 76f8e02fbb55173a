Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Text.Json
Imports System.Text.RegularExpressions
Imports Npgsql

'The site as site.sh starts it, used as a browser and the page's scripts use it; and its database, for the tests' own data.
Public Class Site
    Public Const ConnectionString As String = "Host=localhost;Database=surgeryconsent;Username=surgeryconsent;Password=surgeryconsent"

    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}
    Private PageUrl As String
    Public Html As String

    'Opens the page as the hospital system does, after signing in through the sign-in stand-in when signIn is set.
    Public Function Open(ByVal query As String, Optional ByVal signIn As Boolean = True) As HttpResponseMessage
        PageUrl = "EMR/SurgeryConsent.aspx?" & query
        Dim url As String = If(signIn, "Login.aspx?UserID=tester&ReturnUrl=" & Uri.EscapeDataString("/" & PageUrl), PageUrl)
        Dim response As HttpResponseMessage = Client.GetAsync(url).Result
        Html = response.Content.ReadAsStringAsync().Result
        Return response
    End Function

    'Posts the page's own fields back, with the given name and value pairs set.
    Public Sub PostBack(ByVal ParamArray fields() As String)
        Dim form As New Dictionary(Of String, String)
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim name As String = Attribute(input.Value, "name")
            If name IsNot Nothing AndAlso Not {"image", "button", "submit"}.Contains(Attribute(input.Value, "type").ToLower()) Then
                form(name) = If(Attribute(input.Value, "value"), "")
            End If
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        Html = Client.PostAsync(PageUrl, New FormUrlEncodedContent(form)).Result.Content.ReadAsStringAsync().Result
    End Sub

    'Clicks the image button: the names of the page's buttons with that ID, in their order on the page.
    Public Sub Click(ByVal buttonId As String, ByVal index As Integer)
        Dim name As String = Regex.Matches(Html, "name=""([^""]*\$" & buttonId & ")""")(index).Groups(1).Value
        PostBack(name & ".x", "4", name & ".y", "4")
    End Sub

    Public Function Attribute(ByVal tag As String, ByVal name As String) As String
        Dim found As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
        Return If(found.Success, WebUtility.HtmlDecode(found.Groups(1).Value), Nothing)
    End Function

    Public Function FieldValue(ByVal id As String) As String
        Return Attribute(Regex.Match(Html, "<input\b[^>]*\sid=""" & id & """[^>]*>").Value, "value")
    End Function

    Public Function Procedures() As List(Of String)
        Return Regex.Matches(Html, "<span id=""[^""]*lblProcedure[^""]*"">([^<]*)</span>").Select(Function(m) WebUtility.HtmlDecode(m.Groups(1).Value)).ToList()
    End Function

    'Calls a page method the way the ASP.NET AJAX client does, and returns its answer, "d".
    Public Function CallMethod(ByVal method As String, ByVal arguments As Object) As JsonElement
        Dim content As New StringContent(JsonSerializer.Serialize(arguments), Encoding.UTF8, "application/json")
        Dim answer As String = Client.PostAsync("EMR/SurgeryConsent.aspx/" & method, content).Result.Content.ReadAsStringAsync().Result
        Return JsonDocument.Parse(answer).RootElement.GetProperty("d")
    End Function

    'A patient, visit or doctor code that no other test uses.
    Public Shared Function NewCode(ByVal prefix As String) As String
        Return prefix & Guid.NewGuid().ToString("N").Substring(0, 10)
    End Function

    Public Shared Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As List(Of Object())
        Dim rows As New List(Of Object())
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using command As New NpgsqlCommand(sql, connection)
                For i As Integer = 0 To values.Length - 1
                    command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
                Next
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    While reader.Read()
                        Dim row(reader.FieldCount - 1) As Object
                        reader.GetValues(row)
                        rows.Add(row)
                    End While
                End Using
            End Using
        End Using
        Return rows
    End Function

    Public Shared Sub AddDoctor(ByVal doctorCode As String, ByVal name As String, ByVal department As String)
        Query("INSERT INTO doctors (do_code, do_name, dp_code) VALUES (@p0, @p1, @p2)", doctorCode, name, department)
    End Sub

    Public Shared Sub AddRequest(ByVal ptNo As String, ByVal visitNo As String, ByVal ipNo As String, ByVal surgeryName As String, ByVal surgeryCode As String, ByVal doctorCode As String)
        Query("INSERT INTO surgery_requests (pt_no, visitno, ipno, surgeryname, surgerycode, doctorcode, doctorname, surgerydate) " &
              "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, 'Dr. ' || @p5, '2027-01-05 14:30')", ptNo, visitNo, ipNo, surgeryName, surgeryCode, doctorCode)
    End Sub
End Class

'A test with a doctor and a patient's visit of its own, and the site to open.
Public MustInherit Class VisitTest
    Protected ReadOnly Doctor As String = Site.NewCode("D")
    Protected ReadOnly Patient As String = Site.NewCode("P")
    Protected ReadOnly Visit As String = Site.NewCode("V")
    Protected ReadOnly Page As New Site()

    Protected Sub New()
        Site.AddDoctor(Doctor, "Dr. Rao", "SURG")
    End Sub
End Class
