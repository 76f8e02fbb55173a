Imports Xunit

'The form's jobs as a doctor does them: the page opened after sign-in, then its postbacks.
Public Class FormTests
    Inherits VisitTest

    ''' <summary>
    ''' Every test starts with two requests of the visit. Later clicks use their order on the page:
    ''' index 0 is Appendectomy and index 1 is Hernia repair.
    ''' </summary>
    Public Sub New()
        Site.AddRequest(Patient, Visit, Nothing, "Appendectomy", "S100", Doctor)
        Site.AddRequest(Patient, Visit, Nothing, "Hernia repair", "S200", Doctor)
    End Sub

    Private Sub OpenForm()
        ' OPIP=OP with no IpNo lists the requests of this patient's visit.
        Page.Open("DoCode=" & Doctor & "&PT_NO=" & Patient & "&VisitNo=" & Visit & "&OPIP=OP")
    End Sub

    <Fact>
    Public Sub OpeningTheFormListsTheSurgeryRequestsAndTheDepartment()
        ' A name with a quote and a "<", and a doctor name with "&", check that the page encodes
        ' what it writes.
        Site.AddRequest(Patient, Visit, Nothing, "O'Neil flap <2 cm", "S300", Doctor)
        Site.Query("UPDATE surgery_requests SET doctorname = 'Dr. Rao & Rao' WHERE pt_no = @p0 AND surgerycode = 'S300'", Patient)
        OpenForm()
        Assert.Contains("Name Of Surgery", Page.Html)
        Assert.Contains("Appendectomy", Page.Html)
        Assert.Contains("Hernia repair", Page.Html)
        ' The request's 2027-01-05 14:30 shows as day/month/year with a 12-hour clock.
        Assert.Contains("05/01/2027 02:30:00 PM", Page.Html)
        ' SURG is the department VisitTest gives the doctor.
        Assert.Equal("SURG", Page.FieldValue("hdndpcode"))
        ' The name appears only encoded, in a title attribute with a leading space.
        Assert.Contains("title=' O&#39;Neil flap &lt;2 cm'", Page.Html)
        Assert.DoesNotContain("O'Neil", Page.Html)
        Assert.DoesNotContain("Rao & Rao", Page.Html)
        Assert.DoesNotContain("<2 cm", Page.Html)
    End Sub

    <Fact>
    Public Sub WithNoSignedInUserTheFormSendsToSignIn()
        ' Without sign-in, the client follows the redirect; the final request shows where it
        ' landed.
        Dim response = Page.Open("DoCode=" & Doctor & "&PT_NO=" & Patient & "&VisitNo=" & Visit & "&OPIP=OP", signIn:=False)
        Assert.Equal("/Login.aspx", response.RequestMessage.RequestUri.AbsolutePath)
        ' The return address arrives encoded with a lowercase %2f.
        Assert.Contains("ReturnUrl=%2fEMR%2fSurgeryConsent.aspx", response.RequestMessage.RequestUri.Query)
        Assert.DoesNotContain("Appendectomy", Page.Html)
    End Sub

    <Fact>
    Public Sub AnOutPatientsRequestsAreThoseOfTheVisitAndAnInPatientsThoseOfTheAdmission()
        ' Two requests of other visits: one with no admission and one under this admission number.
        Dim admission As String = Site.NewCode("IP")
        Site.AddRequest(Patient, Site.NewCode("V"), Nothing, "Tonsillectomy", "S300", Doctor)
        Site.AddRequest(Patient, Site.NewCode("V"), admission, "Cataract surgery", "S400", Doctor)
        OpenForm()
        Assert.Contains("Appendectomy", Page.Html)
        Assert.DoesNotContain("Tonsillectomy", Page.Html)
        Assert.DoesNotContain("Cataract surgery", Page.Html)
        ' As an in-patient with IpNo, the list is by admission only, so the visit's own requests
        ' drop out.
        Page.Open("DoCode=" & Doctor & "&PT_NO=" & Patient & "&VisitNo=" & Visit & "&OPIP=IP&IpNo=" & admission)
        Assert.Contains("Cataract surgery", Page.Html)
        Assert.DoesNotContain("Appendectomy", Page.Html)
    End Sub

    <Fact>
    Public Sub AddingASurgeryRequestListsItAndFillsTheSurgeon()
        OpenForm()
        ' Index 1 adds Hernia repair. The surgeon box takes the request's doctor name, which
        ' AddRequest sets to "Dr. " and the code.
        Page.Click("imgAddSurgery", 1)
        Assert.Equal({"Hernia repair"}, Page.Procedures())
        Assert.Equal("S200", Page.FieldValue("rptProcedure_ctl01_hdnProcdCode_0"))
        Assert.Equal("Dr. " & Doctor, Page.FieldValue("txtSurgeon"))
        Assert.Equal(Doctor, Page.FieldValue("hdnDocode"))
    End Sub

    <Fact>
    Public Sub AddingTheSameSurgeryAgainWarnsAndKeepsOne()
        OpenForm()
        ' Adding the same request twice must warn and keep a single row.
        Page.Click("imgAddSurgery", 0)
        Page.Click("imgAddSurgery", 0)
        Assert.Contains("ShowError('Warning','Surgery Already Selected');", Page.Html)
        Assert.Equal({"Appendectomy"}, Page.Procedures())
    End Sub

    <Fact>
    Public Sub AddingAProcedureByNameListsIt()
        OpenForm()
        ' Posts with BtnNameofProcd as the event target. The name with "<" and "&" checks that it
        ' comes back intact, and the name box is cleared afterwards.
        Page.PostBack("__EVENTTARGET", "BtnNameofProcd", "txtNameofProcedure", "Excision <2 cm & drain", "hidProcedureCOde", "P10")
        Assert.Equal({"Excision <2 cm & drain"}, Page.Procedures())
        Assert.Equal("", Page.FieldValue("txtNameofProcedure"))
        Page.Click("imgAddSurgery", 0)
        ' A request added afterwards goes below the named procedure.
        Assert.Equal({"Excision <2 cm & drain", "Appendectomy"}, Page.Procedures())
    End Sub

    <Fact>
    Public Sub AddingAProcedureByNameWarnsOfNoNameAListedOneAndNoCode()
        OpenForm()
        Page.PostBack("__EVENTTARGET", "BtnNameofProcd", "txtNameofProcedure", "Biopsy", "hidProcedureCOde", "P10")
        ' An empty name is refused with a warning.
        Page.PostBack("__EVENTTARGET", "BtnNameofProcd", "txtNameofProcedure", "", "hidProcedureCOde", "P11")
        Assert.Contains("ShowError('Warning','Enter name of procedure.');", Page.Html)
        ' The code P10 is already listed, so a different name is still refused.
        Page.PostBack("__EVENTTARGET", "BtnNameofProcd", "txtNameofProcedure", "Biopsy again", "hidProcedureCOde", "P10")
        Assert.Contains("ShowError('Warning','Procedure Already Selected');", Page.Html)
        ' A name with no code is refused.
        Page.PostBack("__EVENTTARGET", "BtnNameofProcd", "txtNameofProcedure", "Dressing", "hidProcedureCOde", "")
        Assert.Contains("ShowError('Warning','Enter Valid Procedure Name.');", Page.Html)
        ' After the refusals, only the first procedure remains.
        Assert.Equal({"Biopsy"}, Page.Procedures())
    End Sub

    <Fact>
    Public Sub DeletingARowRemovesThatProcedureOnly()
        OpenForm()
        Page.Click("imgAddSurgery", 0)
        Page.Click("imgAddSurgery", 1)
        Assert.Equal({"Appendectomy", "Hernia repair"}, Page.Procedures())
        ' Deleting row 0 leaves the second procedure in place.
        Page.Click("imgDelete", 0)
        Assert.Equal({"Hernia repair"}, Page.Procedures())
    End Sub

    <Fact>
    Public Sub LoadingASavedSurgeryConsentListsItsProceduresAndTheRequests()
        Dim code As String = Page.CallMethod("SaveConsent", ConsentTests.Consent(Patient, Visit, Doctor, "0", "S", {"S100", "P10"}, {"Appendectomy", "Biopsy"})).GetString()
        OpenForm()
        ' Added after the form opened, so its showing after the load means the requests are read
        ' again.
        Site.AddRequest(Patient, Visit, Nothing, "Skin graft", "S500", Doctor)
        ' hdnType must match the saved selection_type "S", or no procedures would load.
        Page.PostBack("__EVENTTARGET", "btnLoad", "hdnconsentcode", code, "hdnType", "S")
        Assert.Equal({"Appendectomy", "Biopsy"}, Page.Procedures())
        Assert.Contains("Skin graft", Page.Html)
    End Sub
End Class
