Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class emr_surgeryconsent_aspx
        Inherits Global.EMR_SurgeryConsent
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/EMR/SurgeryConsent.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/SurgeryConsent.aspx"
                dependencies(1) = "~/EMR/SurgeryConsent.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlMeta
            Dim __ctrl As HtmlMeta = New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            __ctrl.Content = "text/html; charset=utf-8"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim __ctrl As HtmlTitle = New HtmlTitle()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Consent For Surgery/Treatment"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.min.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim __ctrl As HtmlHead = New HtmlHead("head")
            Dim metaControl As HtmlMeta = Me.__BuildControl__control3()
            Dim titleControl As HtmlTitle
            Dim jqueryUiLink, styleLink, patientRecordLink, jqueryUiMinLink, dateTimePickerLink As HtmlLink
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(metaControl)
            titleControl = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(titleControl)
            jqueryUiLink = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(jqueryUiLink)
            styleLink = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(styleLink)
            patientRecordLink = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(patientRecordLink)
            jqueryUiMinLink = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(jqueryUiMinLink)
            dateTimePickerLink = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(dateTimePickerLink)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
            Return __ctrl
        End Function

        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../javascript/jquery/jquery.min.js""></script>" &
                      vbCrLf & "    <script type=""text/javascript"">" &
                      vbCrLf & "        function ShowError(title, message) {" &
                      vbCrLf & "            alert(title + ': ' + message);" &
                      vbCrLf & "        }" &
                      vbCrLf & "        var RefreshParen = false;" &
                      vbCrLf & "        function PageLoad() {" &
                      vbCrLf & "             RefreshParen = true;" &
                      vbCrLf & "            var paramData = {};" &
                      vbCrLf & "            paramData.action = 'GetDate';" &
                      vbCrLf & "            PageMethods.GetServerDate(paramData, OnGetDatesucess, OnGetDatesucessError);" &
                      vbCrLf & "            //Open Popup for Edit" &
                      vbCrLf & "            function OnGetDatesucess(result) {" &
                      vbCrLf & "                if (result != """") {" &
                      vbCrLf & "                       document.getElementById(""")
            __w.Write(hdnDocode.ClientID)
            __w.Write(""").value = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("';" &
                      vbCrLf & "                        document.getElementById(""")
            __w.Write(hdndpcode.ClientID)
            __w.Write(""").value = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("PT_NO")))
            __w.Write("';" &
                      vbCrLf &
                      vbCrLf & "                        var paramData = {};" &
                      vbCrLf & "                        paramData.doctorcode = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("';" &
                      vbCrLf & "                        paramData.dpcode = $('#hdndpcode').val();" &
                      vbCrLf & "                        if ('")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            __w.Write("' == ""IP"") {" &
                      vbCrLf & "                            paramData.visitNo = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            __w.Write("';" &
                      vbCrLf & "                        } else {" &
                      vbCrLf & "                            paramData.visitNo = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("';" &
                      vbCrLf & "                        }" &
                      vbCrLf & "                        paramData.opip = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            __w.Write("'" &
                      vbCrLf & "                        var paramList = 'RequestType=GetSurgeryConsent';" &
                      vbCrLf & "                        paramList += '<|>docode=' + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + '&pt_no=' + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            __w.Write("';" &
                      vbCrLf & "                        PageMethods.GetServerDate(paramData, OnSuccess, function (err) { alert(err._message); });" &
                      vbCrLf & "                        //for IP surgery consent" &
                      vbCrLf & "                        var paramData = {};" &
                      vbCrLf & "                        paramData.doctorcode = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("';" &
                      vbCrLf & "                        paramData.dpcode = $('#hdndpcode').val();" &
                      vbCrLf & "                        if ('")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            __w.Write("' == ""IP"") {" &
                      vbCrLf & "                            paramData.visitNo = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            __w.Write("';" &
                      vbCrLf & "                        } else {" &
                      vbCrLf & "                            paramData.visitNo = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("';" &
                      vbCrLf & "                        }" &
                      vbCrLf & "                        paramData.opip = '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("OPIP")))
            __w.Write("'" &
                      vbCrLf & "                        var paramList = 'RequestType=GetSurgeryPTAck';" &
                      vbCrLf & "                        PageMethods.GetServerDate(paramData, OnSuccess2, function (err) { alert(err._message); });" &
                      vbCrLf &
                      vbCrLf & "                } else {" &
                      vbCrLf &
                      vbCrLf & "                    var surgType = $(""#hdnType"").val() == ""S"" ? ""49"" : ""50"";" &
                      vbCrLf & "                    var langauge = $('#drpLanguage').val();" &
                      vbCrLf & "                    if (surgType == '49' && langauge == '2') {" &
                      vbCrLf & "                        translatetoRegional();" &
                      vbCrLf & "                    } else {" &
                      vbCrLf & "                        parent.openPopup(""../EMR/SurgeryConsentAck.aspx?PT_NO="" + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("PT_NO")))
            __w.Write("' + ""&DoCode="" + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&Popup=Y&VisitNo="" + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("VisitNo")))
            __w.Write("' + ""&ConsentCode="" + $(""#hdnconsentcode"").val() + ""&Type="" + surgType + ""&Language="" + langauge + ""&IpNo="" + '")
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("IpNo")))
            __w.Write("', ""Consent For Surgery/Treatment"", 900, 500, 0, 0, ""resizable=yes,scrollbars=yes,toolbar=no,top=50,left=150,directories=no,status=no"");" &
                      vbCrLf & "                    }" &
                      vbCrLf & "                }" &
                      vbCrLf & "            }" &
                      vbCrLf & "            function OnGetDatesucessError(error) {" &
                      vbCrLf & "                alert(error._message);" &
                      vbCrLf & "            }" &
                      vbCrLf & "        }" &
                      vbCrLf & "       " &
                      vbCrLf & "    </script>" &
                      vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As ScriptManager = New ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                Working...Please Wait..." & vbCrLf & "            </div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim __ctrl As UpdateProgress = New UpdateProgress()
            Me.updateProgress1 = __ctrl
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            __ctrl.ID = "updateProgress1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblTitle() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            Me.lblTitle = __ctrl
            __ctrl.ID = "lblTitle"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                Consent For Surgery/Treatment" & vbCrLf & "            "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtSurgeon() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtSurgeon = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtSurgeon"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 17%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnDocode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnDocode = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnDocode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdndpcode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdndpcode = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdndpcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnconsentcode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnconsentcode = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnconsentcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidProcedureCOde() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hidProcedureCOde = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidProcedureCOde"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnType() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnType = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnType"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSrcode() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnSrcode = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnSrcode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnSurgeryName() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            Me.hdnSurgeryName = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnSurgeryName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <table style=""width: 100%;"">" &
                                                           vbCrLf & "                        <tr >" &
                                                           vbCrLf & "                            <td style=""width: 5%; text-align: left;"" class=""DisplayFont TDPart"">" &
                                                           vbCrLf & "                                " &
                                                           vbCrLf & "                            </td>" &
                                                           vbCrLf & "                            " &
                                                           vbCrLf & "                            <td style=""width: 10%; text-align: left;"" class=""DisplayFont TDPart"">Date" &
                                                           vbCrLf & "                            </td>" &
                                                           vbCrLf & "                            <td style=""width: 20%; text-align: left;"" class=""DisplayFont TDPart"">Doctor Name" &
                                                           vbCrLf & "                            </td>" &
                                                           vbCrLf & "                            <td style=""width: 40%; text-align: left;"" class=""DisplayFont TDPart"">Name Of Surgery" &
                                                           vbCrLf & "                            </td>" &
                                                           vbCrLf & "                             <td style=""width: 15%; text-align: center;"" class=""DisplayFont TDPart""></td>" &
                                                           vbCrLf & "                        </tr>" &
                                                           vbCrLf & "                    </table>" &
                                                           vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                    <tr >" & vbCrLf & "                        <td class=""btnTd"" style=""width: 5%; text-align: left;"">" & vbCrLf & "                            ")
            __ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control13
            Return __ctrl
        End Function

        Public Sub __DataBind__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hidSlno"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control14
            Return __ctrl
        End Function

        Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hidSurno"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control15
            Return __ctrl
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("ReqNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                        </td>" & vbCrLf & vbCrLf & "                        <td style=""width: 10%; white-space: initial; text-align: left;""  >" & vbCrLf & "                         ")
            __ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control16
            Return __ctrl
        End Function

        Public Sub __DataBind__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(New GenFunction().GetDateString(CDate(Container.DataItem("SurgeryDate")), "dd/MM/yyyy hh:mm:ss tt"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnSurDate"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return __ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(New GenFunction().GetDateString(CDate(Container.DataItem("SurgeryDate")), "dd/MM/yyyy hh:mm:ss tt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                            " & vbCrLf & vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""width: 10%; white-space: initial; text-align: left;"" >" & vbCrLf & "                            ")
            __ctrl.SetStaticString(1, vbCrLf & "                            ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control18
            Return __ctrl
        End Function

        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(Convert.ToString(If(Container.DataItem("DoctorName") = "Dr.", "", Container.DataItem("DoctorName")), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnSurDocName"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control19
            Return __ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("DoctorName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnDoctorCode"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control20
            Return __ctrl
        End Function

        Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("DoctorCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(3, 2)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                        </td>" & vbCrLf & vbCrLf & "                        <td style=""width: 10%; white-space: initial; text-align: left;"" title=' ")
            __ctrl.SetStaticString(1, "' >" & vbCrLf & "                           ")
            __ctrl.SetStaticString(2, vbCrLf & "                            ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control21
            Return __ctrl
        End Function

        Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("SurgeryName"), CultureInfo.CurrentCulture)))
            target.SetDataBoundString(1, System.Web.HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("SurgeryName"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnsurCode"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22
            Return __ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("SurgeryCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnSurgeryName"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23
            Return __ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("SurgeryName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As ImageButton
            Dim __ctrl As ImageButton = New ImageButton()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "imgAddSurgery"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px")
            __ctrl.CssClass = "NewButton"
            __ctrl.ImageUrl = "../Img/Ok.png"
            __ctrl.ToolTip = "Add Surgery"
            __ctrl.CommandName = "AddSurgery"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control24
            Return __ctrl
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("ReqNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim indexLiteral As DataBoundLiteralControl = Me.__BuildControl__control13()
            Dim surgeryCodeHidden, surgeryNameHidden As HtmlInputHidden
            Dim addSurgeryButton As ImageButton
            Dim slNoHidden, reqNoHidden As HtmlInputHidden
            Dim dateLiteral As DataBoundLiteralControl
            Dim dateHidden As HtmlInputHidden
            Dim doctorLiteral As DataBoundLiteralControl
            Dim doctorNameHidden, doctorCodeHidden As HtmlInputHidden
            Dim surgeryLiteral As DataBoundLiteralControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(indexLiteral)
            slNoHidden = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(slNoHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            reqNoHidden = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(reqNoHidden)
            dateLiteral = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(dateLiteral)
            dateHidden = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(dateHidden)
            doctorLiteral = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(doctorLiteral)
            doctorNameHidden = Me.__BuildControl__control19()
            __parser.AddParsedSubObject(doctorNameHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            doctorCodeHidden = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(doctorCodeHidden)
            surgeryLiteral = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(surgeryLiteral)
            surgeryCodeHidden = Me.__BuildControl__control22()
            __parser.AddParsedSubObject(surgeryCodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            surgeryNameHidden = Me.__BuildControl__control23()
            __parser.AddParsedSubObject(surgeryNameHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>                        " & vbCrLf & "                        <td width=""10%"" style=""text-align: center; white-space: initial;"">" & vbCrLf & "                             "))
            addSurgeryButton = Me.__BuildControl__control24()
            __parser.AddParsedSubObject(addSurgeryButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </table>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptSurgeryRequest() As Repeater
            Dim __ctrl As Repeater = New Repeater()
            Me.rptSurgeryRequest = __ctrl
            __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
            __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control25))
            __ctrl.ID = "rptSurgeryRequest"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtNameofProcedure() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            Me.txtNameofProcedure = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtNameofProcedure"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; float: left;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Select")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnNameofProcd() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.BtnNameofProcd = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            __ctrl.Value = "Add"
            __ctrl.ID = "BtnNameofProcd"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 36px;" & vbCrLf & "                            display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control27(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As DataBoundLiteralControl
            Dim __ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        ")
            __ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 88%;"">" & vbCrLf & "                                        ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control29
            Return __ctrl
        End Function

        Public Sub __DataBind__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As Label
            Dim __ctrl As Label = New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblProcedure"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control30
            Return __ctrl
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = System.Web.HttpUtility.HtmlEncode(Convert.ToString(Container.DataItem("Description"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnProcdCode"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control31
            Return __ctrl
        End Function

        Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("SurgCODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hdnSurgeryname"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control32
            Return __ctrl
        End Function

        Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("Description"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As ImageButton
            Dim __ctrl As ImageButton = New ImageButton()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "imgDelete"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px")
            __ctrl.CssClass = "NewButton"
            __ctrl.ImageUrl = "../Img/boxclose.png"
            __ctrl.ToolTip = "Delete Row"
            __ctrl.CommandName = "DeleteRow"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control33
            Return __ctrl
        End Function

        Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = Convert.ToString(Container.DataItem("SurgCODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As Control)
            Dim indexLiteral As DataBoundLiteralControl = Me.__BuildControl__control29()
            Dim procedureLabel As Label
            Dim procedureCodeHidden, surgeryNameHidden As HtmlInputHidden
            Dim deleteButton As ImageButton
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(indexLiteral)
            procedureLabel = Me.__BuildControl__control30()
            __parser.AddParsedSubObject(procedureLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            procedureCodeHidden = Me.__BuildControl__control31()
            __parser.AddParsedSubObject(procedureCodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            surgeryNameHidden = Me.__BuildControl__control32()
            __parser.AddParsedSubObject(surgeryNameHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 10%;"">" & vbCrLf & "                                        "))
            deleteButton = Me.__BuildControl__control33()
            __parser.AddParsedSubObject(deleteButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptProcedure() As Repeater
            Dim __ctrl As Repeater = New Repeater()
            Me.rptProcedure = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control27))
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control28))
            __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control34))
            __ctrl.ID = "rptProcedure"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As Control)
            Dim procedureText As HtmlInputText
            Dim addProcedureButton As HtmlInputButton
            Dim procedureRepeater As Repeater
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div id=""divSurgery"" style=""height: 95%;"">" & vbCrLf & "                        "))
            procedureText = Me.__BuildControltxtNameofProcedure()
            __parser.AddParsedSubObject(procedureText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            addProcedureButton = Me.__BuildControlBtnNameofProcd()
            __parser.AddParsedSubObject(addProcedureButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            procedureRepeater = Me.__BuildControlrptProcedure()
            __parser.AddParsedSubObject(procedureRepeater)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As AsyncPostBackTrigger
            Dim __ctrl As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            __ctrl.ControlID = "BtnNameofProcd"
            __ctrl.EventName = "ServerClick"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As AsyncPostBackTrigger
            Dim __ctrl As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            __ctrl.ControlID = "btnLoad"
            __ctrl.EventName = "ServerClick"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As AsyncPostBackTrigger
            Dim __ctrl As AsyncPostBackTrigger = New AsyncPostBackTrigger()
            __ctrl.ControlID = "rptSurgeryRequest"
            __ctrl.EventName = "ItemCommand"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control35(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim addProcedureTrigger As AsyncPostBackTrigger = Me.__BuildControl__control36()
            __ctrl.Add(addProcedureTrigger)
            Dim loadTrigger As AsyncPostBackTrigger = Me.__BuildControl__control37()
            __ctrl.Add(loadTrigger)
            Dim surgeryRequestTrigger As AsyncPostBackTrigger = Me.__BuildControl__control38()
            __ctrl.Add(surgeryRequestTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim __ctrl As UpdatePanel = New UpdatePanel()
            Me.UpdatePanel1 = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control26))
            __ctrl.ID = "UpdatePanel1"
            Me.__BuildControl__control35(__ctrl.Triggers)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtTreatment() As HtmlTextArea
            Dim __ctrl As HtmlTextArea = New HtmlTextArea()
            Me.txtTreatment = __ctrl
            __ctrl.ID = "txtTreatment"
            CType(__ctrl, IAttributeAccessor).SetAttribute("maxlength", "1990")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 97%; height: 350px;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnLoad() As HtmlInputButton
            Dim __ctrl As HtmlInputButton = New HtmlInputButton()
            Me.btnLoad = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnLoad"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            __ctrl.Value = ""
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "min-width: 90px;" & vbCrLf & "            height: 30px; display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As HtmlForm = New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim scriptManagerControl As ScriptManager
            Dim srcodeHidden, surgeryNameHidden As HtmlInputHidden
            Dim surgeryRequestRepeater As Repeater
            Dim updatePanelControl As UpdatePanel
            Dim treatmentText As HtmlTextArea
            Dim loadButton As HtmlInputButton
            Dim progressControl As UpdateProgress
            Dim titleLabel As HtmlGenericControl
            Dim surgeonText As HtmlInputText
            Dim docodeHidden, dpcodeHidden, consentCodeHidden, procedureCodeHidden, typeHidden As HtmlInputHidden
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            scriptManagerControl = Me.__BuildControlScriptManager1()
            __parser.AddParsedSubObject(scriptManagerControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            progressControl = Me.__BuildControlupdateProgress1()
            __parser.AddParsedSubObject(progressControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div id=""SummaryDiv"" style=""width: 100%; padding: 3px !important; box-sizing: border-box;"">" & vbCrLf & "        <div class=""TitleDisplay"">" & vbCrLf & "            "))
            titleLabel = Me.__BuildControllblTitle()
            __parser.AddParsedSubObject(titleLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            Surgeon<font color=""red""> * :</font>" &
                                                           vbCrLf & "                " &
                                                           vbCrLf & "                "))
            surgeonText = Me.__BuildControltxtSurgeon()
            __parser.AddParsedSubObject(surgeonText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            docodeHidden = Me.__BuildControlhdnDocode()
            __parser.AddParsedSubObject(docodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            dpcodeHidden = Me.__BuildControlhdndpcode()
            __parser.AddParsedSubObject(dpcodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            consentCodeHidden = Me.__BuildControlhdnconsentcode()
            __parser.AddParsedSubObject(consentCodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            procedureCodeHidden = Me.__BuildControlhidProcedureCOde()
            __parser.AddParsedSubObject(procedureCodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            typeHidden = Me.__BuildControlhdnType()
            __parser.AddParsedSubObject(typeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            srcodeHidden = Me.__BuildControlhdnSrcode()
            __parser.AddParsedSubObject(srcodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            surgeryNameHidden = Me.__BuildControlhdnSurgeryName()
            __parser.AddParsedSubObject(surgeryNameHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div id=""divSurgeryRequest"" style=""width: 100%;padding: 5px; max-height: 100px; height: 100px;overflow: auto;box-sizing: border-box;"">" & vbCrLf & "            "))
            surgeryRequestRepeater = Me.__BuildControlrptSurgeryRequest()
            __parser.AddParsedSubObject(surgeryRequestRepeater)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "        <div id=""divDetails"" class=""LGBorder"" style=""padding: 8px; box-sizing: border-box;"">" & vbCrLf & "            <label id=""lblHead"" class=""SubText"">" & vbCrLf & "                Surgery</label>" & vbCrLf & "            "))
            updatePanelControl = Me.__BuildControlUpdatePanel1()
            __parser.AddParsedSubObject(updatePanelControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divTreatment"" style=""display: none;"">" & vbCrLf & "                "))
            treatmentText = Me.__BuildControltxtTreatment()
            __parser.AddParsedSubObject(treatmentText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            </div>" &
                                                           vbCrLf & "            &nbsp;" &
                                                           vbCrLf & "            "))
            loadButton = Me.__BuildControlbtnLoad()
            __parser.AddParsedSubObject(loadButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_surgeryconsent_aspx)
            Me.InitializeCulture()
            Dim headControl As HtmlHead
            Dim formControl As HtmlForm
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html>" & vbCrLf))
            headControl = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(headControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            formControl = Me.__BuildControlform1()
            __parser.AddParsedSubObject(formControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -249594647
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
