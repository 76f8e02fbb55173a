Imports System.Text.Json
Imports Xunit

'The page methods, called as the page's scripts call them.
Public Class ConsentTests
    Inherits VisitTest

    ''' <summary>
    ''' Builds the JSON body the page's SaveConsent takes. It holds paramData as text plus the
    ''' Surgery and Surgeryname arrays, and uses the doctor also as surgeon. The date is day first:
    ''' "31/12/2026" below only parses that way.
    ''' </summary>
    Public Shared Function Consent(ByVal patient As String, ByVal visit As String, ByVal doctor As String, ByVal consentCode As String, ByVal type As String,
                                   ByVal codes() As String, ByVal names() As String, Optional ByVal treatment As String = "Consent",
                                   Optional ByVal consentDate As String = "05/01/2027 02:30:00 PM") As Object
        Return New With {.paramData = New Dictionary(Of String, String) From {
            {"ptno", patient}, {"docode", doctor}, {"visitNo", visit}, {"surgeoncode", doctor}, {"opip", "OP"}, {"treatment", treatment},
            {"dpcode", "SURG"}, {"surgerytype", type}, {"local", "Y"}, {"consentcode", consentCode}, {"date", consentDate}},
            .Surgery = codes, .Surgeryname = names}
    End Function

    ''' <summary>
    ''' With "0" the answer lists all the visit's consents as table HTML; with a code it gives that
    ''' consent's fields.
    ''' </summary>
    Private Function LoadConsent(ByVal consentCode As String) As JsonElement
        Return Page.CallMethod("LoadConsent", New With {.paramData = New Dictionary(Of String, String) From {
            {"ptno", Patient}, {"visitno", Visit}, {"docode", Doctor}, {"consentcode", consentCode}}})
    End Function

    ''' <summary>
    ''' Reads what SaveConsent stored straight from the database, as "code name" strings in id
    ''' order, so the check does not depend on what the page shows.
    ''' </summary>
    Private Function Procedures(ByVal consentCode As String) As List(Of String)
        Return Site.Query("SELECT surgcode || ' ' || description FROM consent_procedures WHERE consentcode = @p0 ORDER BY id", CInt(consentCode)).Select(Function(row) CStr(row(0))).ToList()
    End Function

    <Fact>
    Public Sub SavingAConsentAgainWithItsCodeUpdatesItAndReplacesItsProcedures()
        ' Code "0" creates the consent; its returned code is then sent back to update it.
        Dim code As String = Page.CallMethod("SaveConsent", Consent(Patient, Visit, Doctor, "0", "S", {"S100", "S200"}, {"Appendectomy", "Hernia repair"})).GetString()
        Assert.Equal({"S100 Appendectomy", "S200 Hernia repair"}, Procedures(code))
        ' Saving with the code again changes the treatment and leaves a single procedure.
        Dim again As String = Page.CallMethod("SaveConsent", Consent(Patient, Visit, Doctor, code, "S", {"P10"}, {"Biopsy"}, "Changed")).GetString()
        Assert.Equal(code, again)
        Assert.Equal({"P10 Biopsy"}, Procedures(code))
        Dim saved = Site.Query("SELECT treatment FROM consents WHERE pt_no = @p0", Patient)
        ' Exactly one row for the patient proves the second save updated the consent and inserted
        ' no new one.
        Assert.Equal(1, saved.Count)
        Assert.Equal("Changed", CStr(saved(0)(0)))
    End Sub

    <Fact>
    Public Sub AFailingSaveReturnsEmptyAndSavesNothing()
        ' Two codes with one name make the save throw; the page method answers "" and the rollback
        ' leaves no consent row.
        Assert.Equal("", Page.CallMethod("SaveConsent", Consent(Patient, Visit, Doctor, "0", "S", {"S100", "S200"}, {"Appendectomy"})).GetString())
        Assert.Empty(Site.Query("SELECT 1 FROM consents WHERE pt_no = @p0", Patient))
    End Sub

    <Fact>
    Public Sub LoadingConsentsListsThoseOfTheVisitOrReturnsTheOneAsWritten()
        ' Type "T" with no procedures; the day 31 checks that the date is read and written day
        ' first.
        Dim first As String = Page.CallMethod("SaveConsent", Consent(Patient, Visit, Doctor, "0", "T", {}, {}, "The patient's treatment", "31/12/2026 11:45:10 PM")).GetString()
        Dim second As String = Page.CallMethod("SaveConsent", Consent(Patient, Visit, Doctor, "0", "S", {"S100"}, {"Appendectomy"})).GetString()
        ' A consent of another visit, which the list below must leave out.
        Page.CallMethod("SaveConsent", Consent(Patient, Site.NewCode("V"), Doctor, "0", "S", {"S100"}, {"Appendectomy"}))

        Dim all As JsonElement = LoadConsent("0")
        Dim table As String = all.GetProperty("consentdata").GetString()
        Assert.Contains("<tr data-consentcode='" & first & "'>", table)
        Assert.Contains("<tr data-consentcode='" & second & "'>", table)
        ' Splitting on the marker gives one piece more than its matches, so this counts exactly
        ' two rows.
        Assert.Equal(2, table.Split("data-consentcode").Length - 1)
        ' The stored types "T" and "S" show as these words.
        Assert.Contains("<td>Treatment</td>", table)
        Assert.Contains("<td>Surgery</td>", table)

        ' A code returns that consent's fields, and consentdata is then empty.
        Dim one As JsonElement = LoadConsent(first)
        Assert.Equal("The patient's treatment", one.GetProperty("treatment").GetString())
        Assert.Equal("31/12/2026 11:45:10 PM", one.GetProperty("surgerydate").GetString())
        ' The surgeon's name comes from the doctors row that VisitTest adds.
        Assert.Equal("Dr. Rao", one.GetProperty("surgeon").GetString())
        Assert.Equal(Doctor, one.GetProperty("surgeoncode").GetString())
        Assert.Equal("T", one.GetProperty("surgerytype").GetString())
        Assert.Equal("Y", one.GetProperty("local").GetString())
        Assert.Equal("", one.GetProperty("consentdata").GetString())
    End Sub

    <Fact>
    Public Sub LoadingConsentsOfAVisitWithNoneReturnsTheEmptyTable()
        ' With no consents, the answer has only consentdata, holding an empty tbody. Carriage
        ' returns are removed so the check holds with either line ending.
        Dim none As JsonElement = LoadConsent("0")
        Assert.Equal({"consentdata"}, none.EnumerateObject().Select(Function(p) p.Name))
        Assert.Contains("<tbody>" & vbLf & "</tbody>", none.GetProperty("consentdata").GetString().Replace(vbCr, ""))
    End Sub
End Class
