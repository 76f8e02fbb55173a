Imports System
Imports System.Data
Imports System.Collections.Generic
Imports System.Reflection
Imports System.Web
Imports System.IO
Imports System.Data.SqlClient
Imports System.Web.Script.Serialization
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Partial Class EMR_SurgeryConsent
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Runs on every request: the session check comes first, so its outcome applies before any data
    ''' is loaded. The block below runs only on the first GET; on postbacks the hidden field and
    ''' repeaters keep their values from view state.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objGenFunction As New GenFunction
        Try

            objGenFunction.CheckSession()

            If Not IsPostBack Then
                Dim objBLL As New Cylaza.Mediware.CAS.Domain.DischargeSummaryBLL
                Dim dtDocData As New DataTable
                ' Looks up the department for the doctor code from the query string. When no row
                ' matches, hdndpcode stays at its markup value.
                dtDocData = objBLL.GetDepartmentCode(Request("docode"))
                If dtDocData.Rows.Count > 0 Then
                    hdndpcode.Value = dtDocData.Rows(0).Item("dp_code")
                End If
                ' Binds the surgery request list once here; btnLoad_ServerClick binds it again for
                ' surgery consents.
                LoadSurgeryRequest()
            End If
        Catch ex As Exception
            ' Every failure is only logged, so the page still renders, possibly with empty lists.
            objGenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Page method called from client script. The dictionary keys read below must all be present,
    ''' or the indexer throws and the caught exception makes the method return an empty string.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function SaveConsent(ByVal paramData As Dictionary(Of String, String), ByVal Surgery() As String, Surgeryname() As String) As String
        Dim objGenFunction As GenFunction = New GenFunction()
        Dim strReturnvalue As String
        Dim objConsentDto As Cylaza.Mediware.CAS.Core.ConsentDto

        Try
            Dim BLL As New Cylaza.Mediware.CAS.Domain.InvestigationBLL
            objConsentDto = New Cylaza.Mediware.CAS.Core.ConsentDto()
            objConsentDto.Ptno = paramData("ptno")

            objConsentDto.Docode = paramData("docode")
            objConsentDto.Visitno = paramData("visitNo")
            objConsentDto.SurgeonCode = paramData("surgeoncode")
            ' Only the exact value "OP" maps to "O". Anything else, including an empty or
            ' misspelled value, is stored as in-patient "I".
            If paramData("opip") = "OP" Then
                objConsentDto.OPIP = "O"
            Else
                objConsentDto.OPIP = "I"
            End If
            objConsentDto.Treatment = paramData("treatment")
            objConsentDto.DpCode = paramData("dpcode")
            objConsentDto.SurgeryType = paramData("surgerytype")
            objConsentDto.LocalAnaesthesia = paramData("local")
            objConsentDto.ConsentCode = paramData("consentcode")

            With objConsentDto
                ' The client must send the date in the 12-hour pattern "dd/MM/yyyy hh:mm:ss tt".
                ' LoadConsent formats surgery dates with the same pattern, so values round-trip
                ' between the two methods.
                objGenFunction.ConvertToDate(paramData("date"), .ConsentDate, "dd/MM/yyyy hh:mm:ss tt")
            End With

            ' The business layer's return value is passed back to the caller as is; an empty
            ' string signals that an exception was caught here.
            strReturnvalue = BLL.SaveConsent(objConsentDto, Surgery, Surgeryname)

        Catch ex As Exception
            objGenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            ' An empty string tells the client that the save failed.
            strReturnvalue = ""
        End Try

        Return strReturnvalue

    End Function

    ''' <summary>
    ''' Returns the first consent's fields plus an HTML table under the key "consentdata". The
    ''' client reads these keys by name, so renaming one breaks the page script.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function LoadConsent(ByVal paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim objGenFunction As GenFunction = New GenFunction()

        Dim Bll As New Cylaza.Mediware.CAS.Domain.InvestigationBLL
        Dim datTable As New DataTable
        Dim dictReturnValue As New Dictionary(Of String, String)

        Try

            ' Val turns a missing or non-numeric consent code into 0, for example "abc" gives 0
            ' and "12x" gives 12. The value 0 selects the listing mode further down.
            datTable = Bll.LoadConsent(paramData("ptno"), paramData("visitno"), paramData("docode"), Val(paramData("consentcode")))

            ' When rows exist, the scalar fields always come from the first row, even if several
            ' consents are returned.
            If datTable.Rows.Count > 0 Then
                dictReturnValue.Add("treatment", datTable.Rows(0).Item("TREATMENT") & "")
                dictReturnValue.Add("surgeon", datTable.Rows(0).Item("doc_name") & "")
                dictReturnValue.Add("surgeoncode", datTable.Rows(0).Item("SURGEON_CODE") & "")
                Dim dtedate = ""
                ' A null surgery date becomes an empty string, because CDate cannot convert
                ' DBNull.
                If Not IsDBNull(datTable.Rows(0).Item("SURGERY_DATE")) Then
                    dtedate = objGenFunction.GetDateString(CDate(datTable.Rows(0).Item("SURGERY_DATE")), "dd/MM/yyyy hh:mm:ss tt")
                End If
                dictReturnValue.Add("surgerydate", dtedate)
                dictReturnValue.Add("local", datTable.Rows(0).Item("ANAESCONSENTYESNO") & "")
                dictReturnValue.Add("surgerytype", datTable.Rows(0).Item("Selection_Type") & "")

                ' A code of 0 means no specific consent was asked for, so every returned consent
                ' is listed as a table for the user to choose from. A nonzero code returns the
                ' fields with an empty "consentdata".
                If Val(paramData("consentcode")) = 0 Then
                    Dim strPatientSearchRst As New System.Text.StringBuilder()
                    'BuildTableHeader
                    strPatientSearchRst.AppendLine("<table id='tblConsentSearch' class='TableData FS11' cellpadding='2' cellspacing='0'>")
                    strPatientSearchRst.AppendLine("<thead>")
                    strPatientSearchRst.AppendLine("<tr>")
                    strPatientSearchRst.AppendLine("<th class='TableHead' style='width:2%;text-align:left;'>Sl#</th>")
                    strPatientSearchRst.AppendLine("<th class='TableHead' style='width:15%;text-align:left;'>Consent type</th>")
                    strPatientSearchRst.AppendLine("<th class='TableHead' style='width:15%;text-align:left;'>Surgery date</th>")
                    strPatientSearchRst.AppendLine("<th class='TableHead' style='width:68%;text-align:left;'>Surgeon</th>")
                    strPatientSearchRst.AppendLine("</tr>")
                    strPatientSearchRst.AppendLine("</thead>")
                    'BuildTableBody
                    Dim dtestr = ""
                    strPatientSearchRst.AppendLine("<tbody>")
                    Dim slno As Integer = 1
                    For Each dr As DataRow In datTable.Rows

                        ' The client reads the data-consentcode attribute from the clicked row to
                        ' request that single consent.
                        strPatientSearchRst.AppendLine("<tr data-consentcode='" & dr.Item("CONSENTCODE") & "'>")
                        ' slno starts at 1 and gives a running serial number, independent of the
                        ' consent code.
                        strPatientSearchRst.AppendLine("<td>" & slno & "</td>")
                        ' "T" is shown as Treatment and "S" as Surgery. Any other type code,
                        ' including an empty one, falls through to Procedures.
                        strPatientSearchRst.AppendLine("<td>" & IIf(dr.Item("Selection_Type") = "T", "Treatment", IIf(dr.Item("Selection_Type") = "S", "Surgery", "Procedures")) & "</td>")
                        If Not IsDBNull(dr.Item("SURGERY_DATE")) Then
                            ' The date is reset on every row so that a null date does not carry
                            ' over the previous row's value.
                            dtestr = objGenFunction.GetDateString(CDate(dr.Item("SURGERY_DATE")), "dd/MM/yyyy hh:mm:ss tt")
                        Else
                            dtestr = ""
                        End If

                        strPatientSearchRst.AppendLine("<td>" & dtestr & "</td>")
                        ' The surgeon name is HTML-encoded before it is embedded in the markup.
                        strPatientSearchRst.AppendLine("<td>" & HttpUtility.HtmlEncode(Convert.ToString(dr.Item("doc_name"))) & "</td>")
                        strPatientSearchRst.AppendLine("</tr>")
                        slno = slno + 1
                    Next
                    strPatientSearchRst.AppendLine("</tbody>")
                    strPatientSearchRst.AppendLine("</table>")
                    dictReturnValue.Add("consentdata", strPatientSearchRst.ToString())
                Else
                    dictReturnValue.Add("consentdata", "")
                End If

            Else
                ' With no rows, the same table is returned with an empty body, so the client
                ' always gets the headers. Only the "consentdata" key is added in this case.
                Dim strPatientSearchRst As New System.Text.StringBuilder()
                strPatientSearchRst.AppendLine("<table id='tblConsentSearch' class='TableData FS11' cellpadding='2' cellspacing='0'>")
                strPatientSearchRst.AppendLine("<thead>")
                strPatientSearchRst.AppendLine("<tr>")
                strPatientSearchRst.AppendLine("<th class='TableHead' style='width:2%;text-align:left;'>Sl#</th>")
                strPatientSearchRst.AppendLine("<th class='TableHead' style='width:15%;text-align:left;'>Consent type</th>")
                strPatientSearchRst.AppendLine("<th class='TableHead' style='width:15%;text-align:left;'>Surgery date</th>")
                strPatientSearchRst.AppendLine("<th class='TableHead' style='width:68%;text-align:left;'>Surgeon</th>")
                strPatientSearchRst.AppendLine("</tr>")
                strPatientSearchRst.AppendLine("</thead>")
                'BuildTableBody

                strPatientSearchRst.AppendLine("<tbody>")

                strPatientSearchRst.AppendLine("</tbody>")
                strPatientSearchRst.AppendLine("</table>")
                dictReturnValue.Add("consentdata", strPatientSearchRst.ToString())


            End If

            ' The dictionary can be partly filled if an exception occurs after some keys were
            ' added; the catch returns whatever was added so far.
            Return dictReturnValue

        Catch ex As Exception
            objGenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return dictReturnValue
        End Try
    End Function

    ''' <summary>
    ''' The procedure list lives only in the repeater's controls. Deleting therefore rebuilds a
    ''' table from the current items and rebinds it.
    ''' </summary>
    Protected Sub rptProcedure_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptProcedure.ItemCommand
        Dim objGenFunction As GenFunction

        Try
            If e.CommandName = "DeleteRow" Then
                Dim dtProcedureData As New DataTable()
                dtProcedureData.Columns.Add("Description")
                dtProcedureData.Columns.Add("SurgCODE")

                Dim lblProcName As New Label()
                Dim hdnProcdCode As New HtmlInputHidden

                For i As Integer = 0 To rptProcedure.Items.Count - 1
                    lblProcName = rptProcedure.Items(i).FindControl("lblProcedure")
                    hdnProcdCode = rptProcedure.Items(i).FindControl("hdnProcdCode")
                    ' Every item whose code equals the command argument is skipped, so duplicate
                    ' codes are all removed together.
                    If hdnProcdCode.Value <> e.CommandArgument.ToString Then
                        ' Label text is HTML-decoded so that it is not encoded twice when it is
                        ' bound again.
                        dtProcedureData.Rows.Add(HttpUtility.HtmlDecode(lblProcName.Text), hdnProcdCode.Value)
                    End If
                Next

                If dtProcedureData.Rows.Count > 0 Then
                    rptProcedure.DataSource = dtProcedureData
                    rptProcedure.DataBind()
                Else
                    ' Binding Nothing clears the repeater when the last procedure is removed.
                    rptProcedure.DataSource = Nothing
                    rptProcedure.DataBind()
                End If
            End If

        Catch ex As Exception
            objGenFunction = New GenFunction
            objGenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the procedure list from the repeater and appends the typed procedure. It returns
    ''' False and leaves the list unchanged when the code is already present.
    ''' </summary>
    Private Function AddProcedure() As Boolean
        Try
            Dim dtProcedureData As New DataTable()
            dtProcedureData.Columns.Add("Description")
            dtProcedureData.Columns.Add("SurgCODE")

            Dim lblProcName As New Label()
            Dim hdnProcdCode As New HtmlInputHidden

            For i As Integer = 0 To rptProcedure.Items.Count - 1
                lblProcName = rptProcedure.Items(i).FindControl("lblProcedure")
                hdnProcdCode = rptProcedure.Items(i).FindControl("hdnProcdCode")
                ' The check stops at the first match, before the row is copied, so nothing is
                ' rebound on a duplicate.
                If hdnProcdCode.Value = hidProcedureCOde.Value Then
                    RunScript("ShowError('Warning','Procedure Already Selected');")
                    Return False
                End If
                dtProcedureData.Rows.Add(HttpUtility.HtmlDecode(lblProcName.Text), hdnProcdCode.Value)
            Next

            ' The code comes from the hidden field, which client script presumably fills from a
            ' picker; free text without a code is not added. The existing rows are still rebound
            ' and True is returned.
            If Not hidProcedureCOde.Value = String.Empty Then
                dtProcedureData.Rows.Add(txtNameofProcedure.Value.Trim, hidProcedureCOde.Value)
            Else
                RunScript("ShowError('Warning','Enter Valid Procedure Name.');")
            End If

            rptProcedure.DataSource = dtProcedureData
            rptProcedure.DataBind()
            Return True

        Catch ex As Exception
            Dim obj = New GenFunction
            obj.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds the typed procedure, then clears both the text box and its hidden code so the next
    ''' entry starts empty. This happens even when AddProcedure rejected a duplicate.
    ''' </summary>
    Protected Sub BtnNameofProcd_ServerClick(sender As Object, e As EventArgs) Handles BtnNameofProcd.ServerClick
        Try
            If Not txtNameofProcedure.Value = String.Empty Then
                AddProcedure()
                txtNameofProcedure.Value = String.Empty
                hidProcedureCOde.Value = String.Empty
                RunScript("$('#txtNameofProcedure').focus();")
            Else
                RunScript("ShowError('Warning','Enter name of procedure.');")
            End If
        Catch ex As Exception
            Dim obj As New GenFunction()
            obj.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Registers script to run on the client after this request. With addScriptTag set, the script
    ''' is wrapped in a jQuery document-ready handler.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ' ScriptManager ignores a second block registered with the same type and key. The
        ' timestamp plus a random suffix keeps several calls in one request, as in
        ' rptSurgeryRequest_ItemCommand, from being dropped.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType, DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    Protected Sub btnLoad_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoad.ServerClick
        Dim objGenFunction As GenFunction = New GenFunction()
        Try
            Dim Bll As New Cylaza.Mediware.CAS.Domain.InvestigationBLL
            Dim datTable As New DataTable
            Dim dtestr = ""
            Dim strPatientSearchRst As New System.Text.StringBuilder()
            Dim slno As Integer = 1

            Dim dtConsentProc As New DataTable
            ' Reads the consent code and type that client script wrote into hidden fields. Val
            ' makes an empty code 0.
            dtConsentProc = Bll.LoadConsentProcedures(Val(hdnconsentcode.Value), hdnType.Value)

            If dtConsentProc.Rows.Count > 0 Then

                rptProcedure.DataSource = dtConsentProc
                rptProcedure.DataBind()
            Else
                rptProcedure.DataSource = Nothing
                rptProcedure.DataBind()
            End If
            ' An empty type focuses the treatment box; any other type focuses the procedure name
            ' box.
            If hdnType.Value = "" Then
                RunScript("$('#txtTreatment').focus();")
            Else
                RunScript("$('#txtNameofProcedure').focus();")
            End If


            ' Only surgery consents need the surgery request list, so it is rebound just for type
            ' "S".
            If hdnType.Value = "S" Then
                LoadSurgeryRequest()
            End If

        Catch ex As Exception
            objGenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Fills rptSurgeryRequest from the theater master data, looked up by the IPNo, PT_NO and
    ''' VisitNo query values.
    ''' </summary>
    Public Sub LoadSurgeryRequest()
        Dim objGenFunction As GenFunction = New GenFunction()
        Try
            Dim theaterBll = New Cylaza.Mediware.CAS.Domain.TheaterBLL()


            Dim theaterData As New DataTable()
            Dim assessmentEnabled As String = theaterBll.GetAssessmentEnabled
            ' The query string is read on every call, including postbacks from
            ' btnLoad_ServerClick, so those values must stay in the page URL.
            theaterData = theaterBll.GetMasterData(Request("IPNo"), Request("PT_NO"), Request("VisitNo"), "", "")

            If Not IsNothing(theaterData) Then
                Dim theaterDataCopy As DataTable
                theaterDataCopy = theaterData.Copy()
                Dim filterColumns As String() = { _
                "ReqNo", _
                "SurgeryName", _
                "SurgeryCode", _
                "SurgeryType", _
                "SurgeryTypeCode", _
                "DoctorCode", _
                "DoctorName", _
                "Priority", _
                "AnsType", _
                "SurgeryDate", _
                "AnsTypeCode", _
                    "Remarks", _
               "Saved", _
               "Removed", "RQ_STATUS", "RequestStatus", _
               "WoundLevel", "PaymentType", "SurgeryDuration", "SurgeryCptCode", _
               "Assessmentstatus", "SRC_ASSESSTATUS", "SurgeryAliasName", "Reschedule", "Medical", "Surgical", "Obs", "AdmsnOthers", "AdmsnOthersDetails", "SRC_ACCOMODATIONTYPE", "Site", "Side", "SurgicalAssistant", "IsolationRoom", "PreAnaesthesiaApp", "BloodRequired", "NoofUnits", "Type", "BloodInvestigation", "SignificantMedical", "SS_CODE", "cnt", "bookcnt", "SurgeryFreeText", "PreOperativeInstruct", "Prn_Stopmedicinedays", "Prc_Anticoagmedication", "Prc_Medicines", "TBD_DATE"}
                Dim dataview As DataView = New DataView(theaterDataCopy)
                ' ToTable with True keeps only distinct rows over the listed columns, so rows that
                ' differ only in other columns collapse into one. If any listed column is missing,
                ' it throws and the error is logged.
                Dim theaterReturnDataTable As DataTable = dataview.ToTable(True, filterColumns)
                ' With no rows the repeater is not rebound and keeps whatever it showed before.
                If theaterReturnDataTable.Rows.Count > 0 Then
                    rptSurgeryRequest.DataSource = theaterReturnDataTable
                    rptSurgeryRequest.DataBind()
                End If

            End If

        Catch ex As Exception
            objGenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen surgery request into the procedure list and fills the surgeon, doctor code
    ''' and date from it. The command argument is the request number held in each item's hidSurno
    ''' field.
    ''' </summary>
    Protected Sub rptSurgeryRequest_ItemCommand(source As Object, e As RepeaterCommandEventArgs) Handles rptSurgeryRequest.ItemCommand
        Dim objGenFunction = New GenFunction()
        Try
            If e.CommandName = "AddSurgery" Then
                Dim dtProcedureData As New DataTable()
                dtProcedureData.Columns.Add("Description")
                dtProcedureData.Columns.Add("SurgCODE")

                Dim lblProcName As New Label()
                Dim hdnProcdCode As New HtmlInputHidden

                ' Each existing procedure is compared by name with every request item that has the
                ' chosen request number. Any match aborts the whole command with a warning, and
                ' nothing is rebound.
                For i As Integer = 0 To rptProcedure.Items.Count - 1
                    lblProcName = rptProcedure.Items(i).FindControl("lblProcedure")
                    hdnProcdCode = rptProcedure.Items(i).FindControl("hdnProcdCode")
                    For j As Integer = 0 To rptSurgeryRequest.Items.Count - 1
                        If CType(rptSurgeryRequest.Items(j).FindControl("hidSurno"), HtmlInputHidden).Value = e.CommandArgument.ToString AndAlso CType(rptSurgeryRequest.Items(j).FindControl("hdnSurgeryName"), HtmlInputHidden).Value = HttpUtility.HtmlDecode(lblProcName.Text) Then
                            RunScript("ShowError('Warning','Surgery Already Selected');")
                            Return
                        End If
                    Next
                    ' Existing procedures whose code equals the request number are dropped. All
                    ' others are kept in their current order.
                    If hdnProcdCode.Value <> e.CommandArgument.ToString Then
                        dtProcedureData.Rows.Add(HttpUtility.HtmlDecode(lblProcName.Text), hdnProcdCode.Value)
                    End If
                Next

                ' Every request item with the chosen number is appended, so a request with several
                ' surgeries adds all of them. When several match, the surgeon, doctor and date of
                ' the last one win.
                For j As Integer = 0 To rptSurgeryRequest.Items.Count - 1
                    If CType(rptSurgeryRequest.Items(j).FindControl("hidSurno"), HtmlInputHidden).Value = e.CommandArgument.ToString Then
                        dtProcedureData.Rows.Add(CType(rptSurgeryRequest.Items(j).FindControl("hdnSurgeryName"), HtmlInputHidden).Value, CType(rptSurgeryRequest.Items(j).FindControl("hdnsurCode"), HtmlInputHidden).Value)
                        txtSurgeon.Value = CType(rptSurgeryRequest.Items(j).FindControl("hdnSurDocName"), HtmlInputHidden).Value
                        ' The values are set both on the server controls and through
                        ' document-ready client script. JavaScriptStringEncode escapes quotes so
                        ' each value fits inside the single-quoted literal.
                        RunScript("$('#txtSurgeon').val('" & HttpUtility.JavaScriptStringEncode(CType(rptSurgeryRequest.Items(j).FindControl("hdnSurDocName"), HtmlInputHidden).Value) & "');", True)
                        RunScript("$('#hdnDocode').val('" & HttpUtility.JavaScriptStringEncode(CType(rptSurgeryRequest.Items(j).FindControl("hdnDoctorCode"), HtmlInputHidden).Value) & "');", True)
                        hdnDocode.Value = CType(rptSurgeryRequest.Items(j).FindControl("hdnDoctorCode"), HtmlInputHidden).Value
                        RunScript("$('#txtDate').val('" & HttpUtility.JavaScriptStringEncode(CType(rptSurgeryRequest.Items(j).FindControl("hdnSurDate"), HtmlInputHidden).Value) & "');", True)
                    End If
                Next

                ' As in the delete handler, an empty table is replaced by Nothing so that the
                ' repeater is cleared.
                If dtProcedureData.Rows.Count > 0 Then
                    rptProcedure.DataSource = dtProcedureData
                    rptProcedure.DataBind()
                Else
                    rptProcedure.DataSource = Nothing
                    rptProcedure.DataBind()
                End If
            End If
        Catch ex As Exception
            objGenFunction.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

End Class
