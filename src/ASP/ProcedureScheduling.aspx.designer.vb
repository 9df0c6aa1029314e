Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class ns_procedurescheduling_aspx
        Inherits Global.NS_ProcedureScheduling
        Implements Global.System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/NS/ProcedureScheduling.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/NS/ProcedureScheduling.aspx"
                dependencies(1) = "~/NS/ProcedureScheduling.aspx.vb"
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
            Dim ctrl As HtmlMeta = New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            ctrl.Content = "text/html; charset=utf-8"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl("Procedure Request"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/jquery-DT-pagination.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Dim meta As HtmlMeta = __BuildControl__control3()
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(meta)
            Dim title As HtmlTitle = __BuildControl__control4()
            parser.AddParsedSubObject(title)
            Dim patientRecordLink As HtmlLink = __BuildControl__control5()
            parser.AddParsedSubObject(patientRecordLink)
            Dim nsStyleLink As HtmlLink = __BuildControl__control6()
            parser.AddParsedSubObject(nsStyleLink)
            Dim emrStyleLink As HtmlLink = __BuildControl__control7()
            parser.AddParsedSubObject(emrStyleLink)
            Dim jqueryUiLink As HtmlLink = __BuildControl__control8()
            parser.AddParsedSubObject(jqueryUiLink)
            Dim dateTimePickerLink As HtmlLink = __BuildControl__control9()
            parser.AddParsedSubObject(dateTimePickerLink)
            Dim paginationLink As HtmlLink = __BuildControl__control10()
            parser.AddParsedSubObject(paginationLink)
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control2))
            Return ctrl
        End Function

        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            parameterContainer.Controls(7).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 18496, True)
            __w.Write(MsgButton.ClientID)
            Me.WriteUTF8ResourceString(__w, 18496, 2585, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""divNormalMessage"">" & vbCrLf & "                        Processing.. Please Wait..." & vbCrLf & "                    </div>" & vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            divLoadMessage = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21081, 275, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            UpdatePanel1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
            ctrl.ID = "UpdatePanel1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnHoCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnHoCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnHoCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "--Select--"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control15()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlDdloutlets() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            Ddloutlets = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Ddloutlets"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:200px;box-sizing:border-box")
            ctrl.CssClass = "input_allocate Mandatory"
            __BuildControl__control14(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As ListItem
            Dim item As ListItem = New ListItem()
            item.Text = "--Select--"
            Return item
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As ListItemCollection)
            Dim item As ListItem = __BuildControl__control17()
            __ctrl.Add(item)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlDdlCommnProc() As DropDownList
            Dim ctrl As DropDownList = New DropDownList()
            DdlCommnProc = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DdlCommnProc"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:200px;box-sizing:border-box")
            __BuildControl__control16(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnMode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnMode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnCalculation() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnCalculation = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnCalculation"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHidPrevReqNo() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            HidPrevReqNo = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "HidPrevReqNo"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnErx() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnErx = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnErx"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnStateDoCode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnStateDoCode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnStateDoCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnActionState() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnActionState = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnActionState"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnPageState() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnPageState = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPageState"
            ctrl.Value = "CREATE"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdn_PDC_SLNO() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdn_PDC_SLNO = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_PDC_SLNO"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdn_PR_SLNO() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdn_PR_SLNO = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_PR_SLNO"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdn_IT_CODE() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdn_IT_CODE = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_IT_CODE"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdn_PDD_DATE() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdn_PDD_DATE = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_PDD_DATE"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21356, 1841, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control20
            Return ctrl
        End Function

        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("Slno"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnItemId"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control21
            Return ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ProcSlno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnItemCancel"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control22
            Return ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ProcCancel"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnItemOrder"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control23
            Return ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ProcOrder"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnProcName"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control24
            Return ctrl
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ProcName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnProcCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control25
            Return ctrl
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ProcCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDosage"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control26
            Return ctrl
        End Function

        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Dosage"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDosageCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control27
            Return ctrl
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("DosageCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDosageDSCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control28
            Return ctrl
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("DosageDSCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDosageTime"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control29
            Return ctrl
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("DosageTime"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control30() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTime"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control30
            Return ctrl
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Time"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDay"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control31
            Return ctrl
        End Function

        Public Sub __DataBinding__control31(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Day"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTotal"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control32
            Return ctrl
        End Function

        Public Sub __DataBinding__control32(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Total"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnStatus"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control33
            Return ctrl
        End Function

        Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Status"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMark"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control34
            Return ctrl
        End Function

        Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Mark"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(6, 5)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 24%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 11%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 18%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 7%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                   " & vbCrLf & "                                    <td style=""width: 7%;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(5, vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control35
            Return ctrl
        End Function

        Public Sub __DataBind__control35(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("ProcName"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("Time"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("Dosage"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("Day"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(Container.DataItem("Total"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidProcedure"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control36
            Return ctrl
        End Function

        Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ProcName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidProcedureCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control37
            Return ctrl
        End Function

        Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ProcCode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSaved"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control38
            Return ctrl
        End Function

        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Saved"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidRemoved"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control39
            Return ctrl
        End Function

        Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Removed"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidEdited"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control40
            Return ctrl
        End Function

        Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("Edited"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidItemSlno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control41
            Return ctrl
        End Function

        Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("ProcSlno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Edit.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top:1px")
            ctrl.CommandName = "EditRow"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgEdit"
            ctrl.ToolTip = "Edit Item"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control42
            Return ctrl
        End Function

        Public Sub __DataBinding__control42(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = System.Convert.ToString(Container.DataItem("ProcSlno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgDelete"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Clear")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px;margin-top:1px; cursor: pointer;")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/Clear.png"
            ctrl.ToolTip = "Delete Row"
            ctrl.CommandName = "DeleteRow"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control43
            Return ctrl
        End Function

        Public Sub __DataBinding__control43(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = System.Convert.ToString(Container.DataItem("ProcSlno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As Control)
            Dim slnoLiteral As DataBoundLiteralControl = __BuildControl__control20()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(slnoLiteral)
            Dim itemId As HtmlInputHidden = __BuildControl__control21()
            parser.AddParsedSubObject(itemId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      " & vbCrLf & "                                        "))
            Dim itemCancel As HtmlInputHidden = __BuildControl__control22()
            parser.AddParsedSubObject(itemCancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim itemOrder As HtmlInputHidden = __BuildControl__control23()
            parser.AddParsedSubObject(itemOrder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        "))
            Dim procName As HtmlInputHidden = __BuildControl__control24()
            parser.AddParsedSubObject(procName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim procCode As HtmlInputHidden = __BuildControl__control25()
            parser.AddParsedSubObject(procCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        "))
            Dim dosage As HtmlInputHidden = __BuildControl__control26()
            parser.AddParsedSubObject(dosage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim dosageCode As HtmlInputHidden = __BuildControl__control27()
            parser.AddParsedSubObject(dosageCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim dosageDSCode As HtmlInputHidden = __BuildControl__control28()
            parser.AddParsedSubObject(dosageDSCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim dosageTime As HtmlInputHidden = __BuildControl__control29()
            parser.AddParsedSubObject(dosageTime)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        " & vbCrLf & vbCrLf & "                                        "))
            Dim time As HtmlInputHidden = __BuildControl__control30()
            parser.AddParsedSubObject(time)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      " & vbCrLf & "                                        "))
            Dim day As HtmlInputHidden = __BuildControl__control31()
            parser.AddParsedSubObject(day)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                        "))
            Dim total As HtmlInputHidden = __BuildControl__control32()
            parser.AddParsedSubObject(total)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim status As HtmlInputHidden = __BuildControl__control33()
            parser.AddParsedSubObject(status)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim mark As HtmlInputHidden = __BuildControl__control34()
            parser.AddParsedSubObject(mark)
            Dim columnsLiteral As DataBoundLiteralControl = __BuildControl__control35()
            parser.AddParsedSubObject(columnsLiteral)
            Dim procedure As HtmlInputHidden = __BuildControl__control36()
            parser.AddParsedSubObject(procedure)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim procedureCode As HtmlInputHidden = __BuildControl__control37()
            parser.AddParsedSubObject(procedureCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      "))
            Dim saved As HtmlInputHidden = __BuildControl__control38()
            parser.AddParsedSubObject(saved)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim removed As HtmlInputHidden = __BuildControl__control39()
            parser.AddParsedSubObject(removed)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim edited As HtmlInputHidden = __BuildControl__control40()
            parser.AddParsedSubObject(edited)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim itemSlno As HtmlInputHidden = __BuildControl__control41()
            parser.AddParsedSubObject(itemSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;text-align:right"">" & vbCrLf & "                                        "))
            Dim editButton As ImageButton = __BuildControl__control42()
            parser.AddParsedSubObject(editButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
            Dim deleteButton As ImageButton = __BuildControl__control43()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                          "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_FooterItemSlno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_FooterItemCancel"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_FooterItemOrder"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "TxtProcedurelist"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsDictList Mandatory jumpFocusToNext")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;box-sizing:border-box; padding-left: 1px; margin-top: 1px")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "1")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "TxtFootProcedurelist"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidProcedurelist"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootprocedureCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidProcedureType"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_FooterTime"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsDictList Mandatory jumpFocusToNext")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;box-sizing:border-box; padding-left: 1px; margin-top: 1px")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "2")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txt_FooterDosage"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory clsDictList jumpFocusToNext")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 77%;box-sizing:border-box; padding-left: 1px; padding-top: -1px;float:left; margin-top: 1px")
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_FooterDosageCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_FooterDosageDSCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_FooterDoseQty"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdn_FooterDoseTime"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "Hidden1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/alarm_clock.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 15px;  height: 12px; margin-left: 2px; margin-top: 0.5px; ")
            ctrl.CommandName = "btnDosage"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "ImageButton2"
            ctrl.ToolTip = "Frequency"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "TxtDays"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory clsDictList jumpFocusToNext")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;box-sizing:border-box; padding-left: 1px; margin-top: 1px")
            ctrl.MaxLength = 3
            CType(ctrl, IAttributeAccessor).SetAttribute("tabindex", "4")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnTxtDays"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control63() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            ctrl.ID = "TxtQty"
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "clsDictList ")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;box-sizing:border-box;  padding-left: 1px; margin-top: 1px")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "TxtFootQty"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidQty"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/OK.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px;margin-top:1px")
            ctrl.CommandName = "AddRow"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgAdd"
            ctrl.ToolTip = "Add Item"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control67() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidFootItemSlno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Clear.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px;margin-top:1px; cursor: pointer;")
            ctrl.CommandName = "ClearTxt"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgclear"
            ctrl.ToolTip = "Clear Item"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control44(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr class=""noclass"" bgcolor=""#f0efef "">" & vbCrLf & "                                    <td style=""width: 5%;"">" & vbCrLf & "                                        "))
            Dim footerItemSlno As HtmlInputHidden = __BuildControl__control45()
            parser.AddParsedSubObject(footerItemSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim footerItemCancel As HtmlInputHidden = __BuildControl__control46()
            parser.AddParsedSubObject(footerItemCancel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim footerItemOrder As HtmlInputHidden = __BuildControl__control47()
            parser.AddParsedSubObject(footerItemOrder)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 24%;"">" & vbCrLf & "                                        "))
            Dim procedureListText As HtmlInputText = __BuildControl__control48()
            parser.AddParsedSubObject(procedureListText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim footProcedureList As HtmlInputHidden = __BuildControl__control49()
            parser.AddParsedSubObject(footProcedureList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim procedureList As HtmlInputHidden = __BuildControl__control50()
            parser.AddParsedSubObject(procedureList)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim footProcedureCode As HtmlInputHidden = __BuildControl__control51()
            parser.AddParsedSubObject(footProcedureCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim procedureType As HtmlInputHidden = __BuildControl__control52()
            parser.AddParsedSubObject(procedureType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 11%;"">" & vbCrLf & "                                        "))
            Dim footerTimeText As HtmlInputText = __BuildControl__control53()
            parser.AddParsedSubObject(footerTimeText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23197, 267, True))
            Dim footerDosageText As HtmlInputText = __BuildControl__control54()
            parser.AddParsedSubObject(footerDosageText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim footerDosageCode As HtmlInputHidden = __BuildControl__control55()
            parser.AddParsedSubObject(footerDosageCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim footerDosageDSCode As HtmlInputHidden = __BuildControl__control56()
            parser.AddParsedSubObject(footerDosageDSCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim footerDoseQty As HtmlInputHidden = __BuildControl__control57()
            parser.AddParsedSubObject(footerDoseQty)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            Dim footerDoseTime As HtmlInputHidden = __BuildControl__control58()
            parser.AddParsedSubObject(footerDoseTime)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
            Dim hidden1Control As HtmlInputHidden = __BuildControl__control59()
            parser.AddParsedSubObject(hidden1Control)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                           " & vbCrLf & "                                            "))
            Dim frequencyButton As ImageButton = __BuildControl__control60()
            parser.AddParsedSubObject(frequencyButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 7%;"">" & vbCrLf & "                                        "))
            Dim daysText As HtmlInputText = __BuildControl__control61()
            parser.AddParsedSubObject(daysText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                           "))
            Dim daysHidden As HtmlInputHidden = __BuildControl__control62()
            parser.AddParsedSubObject(daysHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                   " & vbCrLf & "                                    <td style=""width: 7%;"">" & vbCrLf & "                                        "))
            Dim qtyText As HtmlInputText = __BuildControl__control63()
            parser.AddParsedSubObject(qtyText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                         "))
            Dim footQty As HtmlInputHidden = __BuildControl__control64()
            parser.AddParsedSubObject(footQty)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim qtyHidden As HtmlInputHidden = __BuildControl__control65()
            parser.AddParsedSubObject(qtyHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;text-align:right"">" & vbCrLf & "                                        "))
            Dim addButton As ImageButton = __BuildControl__control66()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 2%;"">" & vbCrLf & "                                        "))
            Dim footItemSlno As HtmlInputHidden = __BuildControl__control67()
            parser.AddParsedSubObject(footItemSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim clearButton As ImageButton = __BuildControl__control68()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                </tbody>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptProcedScheduling() As Repeater
            Dim ctrl As Repeater = New Repeater()
            RptProcedScheduling = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control18))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control19))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control44))
            ctrl.ID = "RptProcedScheduling"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control69(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23464, 1012, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control71() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnFreqId"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control71
            Return ctrl
        End Function

        Public Sub __DataBinding__control71(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("FreqId"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnFreqName"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control72
            Return ctrl
        End Function

        Public Sub __DataBinding__control72(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("FreqName"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control73() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnFreqTime"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control73
            Return ctrl
        End Function

        Public Sub __DataBinding__control73(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("FreqTime"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td colspan=""2"" style=""width: 60%"">" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control74
            Return ctrl
        End Function

        Public Sub __DataBind__control74(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("FreqName"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control75() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtFreqTime"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:90%")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "txt_FooterFreqTime")
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control75
            Return ctrl
        End Function

        Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("FreqTime"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control70(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""width: 40%;padding-left:10px"">" & vbCrLf & "                                        "))
            Dim freqId As HtmlInputHidden = __BuildControl__control71()
            parser.AddParsedSubObject(freqId)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim freqName As HtmlInputHidden = __BuildControl__control72()
            parser.AddParsedSubObject(freqName)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim freqTime As HtmlInputHidden = __BuildControl__control73()
            parser.AddParsedSubObject(freqTime)
            Dim freqNameLiteral As DataBoundLiteralControl = __BuildControl__control74()
            parser.AddParsedSubObject(freqNameLiteral)
            Dim freqTimeText As HtmlInputText = __BuildControl__control75()
            parser.AddParsedSubObject(freqTimeText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control77() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/add_fd.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px;margin-top:0px;")
            ctrl.CommandName = "AddRow"
            ctrl.CssClass = "NewButton listingBtn"
            ctrl.ID = "ImagebtnAdd"
            ctrl.ToolTip = "Add Item"
            ctrl.TabIndex = 15
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control76(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""text-align: center"" colspan=""3"">" & vbCrLf & "                                        "))
            Dim addButton As ImageButton = __BuildControl__control77()
            parser.AddParsedSubObject(addButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptr_TimeTable() As Repeater
            Dim ctrl As Repeater = New Repeater()
            Rptr_TimeTable = ctrl
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control69))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control70))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control76))
            ctrl.ID = "Rptr_TimeTable"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDiv_DosageTimeTable() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            Div_DosageTimeTable = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "Div_DosageTimeTable"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder LGShadow")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim timeTable As Repeater = __BuildControlRptr_TimeTable()
            parser.AddParsedSubObject(timeTable)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control78(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24476, 2424, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRowNumber"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control80
            Return ctrl
        End Function

        Public Sub __DataBinding__control80(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control81() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDBSlno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control81
            Return ctrl
        End Function

        Public Sub __DataBinding__control81(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PNC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control82() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPRSlNo"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control82
            Return ctrl
        End Function

        Public Sub __DataBinding__control82(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PR_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control83() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMedCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control83
            Return ctrl
        End Function

        Public Sub __DataBinding__control83(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control84() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMedDesc"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control84
            Return ctrl
        End Function

        Public Sub __DataBinding__control84(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PDC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control85() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnScheduleDate"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control85
            Return ctrl
        End Function

        Public Sub __DataBinding__control85(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PND_DATE_TIME"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(10, 9)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                       ")
            ctrl.SetStaticString(1, "</div>" & vbCrLf & "                                    </td>                               " & vbCrLf & "                                    <td class=""DescColoum"" style=""word-wrap:break-word;word-break:break-all"">" & vbCrLf & "                                        <div>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, "</div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style="""">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style="""">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style="""">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(5, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style="""">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(6, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align:center"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(7, vbCrLf & "                                    </td>" & vbCrLf & "                                  " & vbCrLf & "                                    <td style=""text-align:center"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(8, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style="" width: 20px !important;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(9, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width: 32px !important;"">" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control86
            Return ctrl
        End Function

        Public Sub __DataBind__control86(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("PDC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("FMC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("ScheduleStartDate"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(Container.DataItem("ScheduleEndDate"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, System.Convert.ToString(Container.DataItem("PND_DATE_TIME"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, System.Convert.ToString(Container.DataItem("PNN_DAYS"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(7, System.Convert.ToString(Container.DataItem("PNN_GIVEDAYS"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(8, System.Convert.ToString(IIf(Container.DataItem("PNC_COMPLETED") = "N", "<img src='../Img/Cute-Ball-Go-icon.png' alt='' title='Continue'  style='padding: 0px;cursor: pointer;width:16px;Height:16px;'>", "<img src='../Img/Stop_Hand_Octagon.png' alt='' title='Stopped'  style='padding: 0px;cursor: pointer;width:16px;Height:16px;'>"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control87() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Reschedule.jpg"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 3px; width: 17px;margin-top:1px;" & vbCrLf & "                                            height: 16px;")
            ctrl.CommandName = "ReSchedule"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "ExtrFoodBtnEdit"
            ctrl.ToolTip = "Re Schedule"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control87
            Return ctrl
        End Function

        Public Sub __DataBinding__control87(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture)
            target.Visible = CBool(IIf(Container.DataItem("PNC_COMPLETED") = "N", "True", "False"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control88() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ExtrFoodBtnCancel"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Stop")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px;margin-top:1px;" & vbCrLf & "                                            cursor: pointer;")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/Stop_Hand_Octagon.png"
            ctrl.ToolTip = "Stop Procedure"
            ctrl.CommandName = "StopItem"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control88
            Return ctrl
        End Function

        Public Sub __DataBinding__control88(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture)
            target.Visible = CBool(IIf(Container.DataItem("PNC_COMPLETED") = "N", "True", "False"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgDelete"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top:1px;cursor: default !important;")
            ctrl.CssClass = "NewButton RowDelete"
            ctrl.ImageUrl = "../Img/boxclose.png"
            ctrl.ToolTip = "Delete Procedure"
            ctrl.CommandName = "DeleteRow"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control89
            Return ctrl
        End Function

        Public Sub __DataBinding__control89(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control90() As Image
            Dim ctrl As Image = New Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/checkmark.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 3px; width: 16px;margin-top:1px;" & vbCrLf & "                                            height: 16px; cursor:default !important")
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgBtnMark"
            ctrl.ToolTip = "Marking Started"
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control79(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style="""">" & vbCrLf & "                                        "))
            Dim rowNumber As HtmlInputHidden = __BuildControl__control80()
            parser.AddParsedSubObject(rowNumber)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim dbSlno As HtmlInputHidden = __BuildControl__control81()
            parser.AddParsedSubObject(dbSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                         "))
            Dim prSlno As HtmlInputHidden = __BuildControl__control82()
            parser.AddParsedSubObject(prSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim medCode As HtmlInputHidden = __BuildControl__control83()
            parser.AddParsedSubObject(medCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim medDesc As HtmlInputHidden = __BuildControl__control84()
            parser.AddParsedSubObject(medDesc)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim scheduleDate As HtmlInputHidden = __BuildControl__control85()
            parser.AddParsedSubObject(scheduleDate)
            Dim columnsLiteral As DataBoundLiteralControl = __BuildControl__control86()
            parser.AddParsedSubObject(columnsLiteral)
            Dim rescheduleButton As ImageButton = __BuildControl__control87()
            parser.AddParsedSubObject(rescheduleButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style="" width: 32px !important;"">" & vbCrLf & "                                        "))
            Dim stopButton As ImageButton = __BuildControl__control88()
            parser.AddParsedSubObject(stopButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                      <td style="" width: 32px !important;"">" & vbCrLf & "                                         "))
            Dim deleteButton As ImageButton = __BuildControl__control89()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                           "))
            Dim markImage As Image = __BuildControl__control90()
            parser.AddParsedSubObject(markImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control91(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </tbody>" & vbCrLf & "                              </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptr_History() As Repeater
            Dim ctrl As Repeater = New Repeater()
            rptr_History = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control78))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control79))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control91))
            ctrl.ID = "rptr_History"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control92(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(26900, 1972, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control94() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnRowNumber"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control94
            Return ctrl
        End Function

        Public Sub __DataBinding__control94(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control95() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnDBSlno"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control95
            Return ctrl
        End Function

        Public Sub __DataBinding__control95(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PNC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnPRSlNo"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control96
            Return ctrl
        End Function

        Public Sub __DataBinding__control96(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PR_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control97() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMedCode"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control97
            Return ctrl
        End Function

        Public Sub __DataBinding__control97(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnMedDesc"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control98
            Return ctrl
        End Function

        Public Sub __DataBinding__control98(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PDC_DESC"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control99() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnScheduleDate"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control99
            Return ctrl
        End Function

        Public Sub __DataBinding__control99(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(Container.DataItem("PND_DATE_TIME"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control100() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(8, 7)
            ctrl.TemplateControl = Me
            ctrl.SetStaticString(0, vbCrLf & "                                        ")
            ctrl.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                  " & vbCrLf & "                                    <td class=""DescColoum"" style=""text-align: left;"">" & vbCrLf & "                                        <div>" & vbCrLf & "                                            ")
            ctrl.SetStaticString(2, "</div>" & vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;"" >" & vbCrLf & "                                        ")
            ctrl.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;"" >" & vbCrLf & "                                        ")
            ctrl.SetStaticString(5, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align: left;"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(6, vbCrLf & "                                    </td>" & vbCrLf & "                                    " & vbCrLf & "                                    <td style=""text-align:left"">" & vbCrLf & "                                        ")
            ctrl.SetStaticString(7, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width:1px;"">" & vbCrLf & "                                        ")
            AddHandler ctrl.DataBinding, AddressOf __DataBind__control100
            Return ctrl
        End Function

        Public Sub __DataBind__control100(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, System.Convert.ToString(Container.DataItem("PDC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, System.Convert.ToString(Container.DataItem("FMC_DESC"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, System.Convert.ToString(Container.DataItem("ScheduleStartDate"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, System.Convert.ToString(Container.DataItem("ScheduleEndDate"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(5, System.Convert.ToString(Container.DataItem("PNN_DAYS"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(6, System.Convert.ToString(Container.DataItem("PNN_GIVEDAYS"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control101() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Reschedule.jpg"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 3px; width: 17px;margin-top:1px;" & vbCrLf & "                                            height: 16px;")
            ctrl.CommandName = "ReSchedule"
            ctrl.CssClass = "NewButton"
            ctrl.ID = "ExtrFoodBtnEdit"
            ctrl.ToolTip = "Re Schedule"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control101
            Return ctrl
        End Function

        Public Sub __DataBinding__control101(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture)
            target.Visible = CBool(IIf(Container.DataItem("PNC_COMPLETED") = "N", "True", "False"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control102() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "ExtrFoodBtnCancel"
            CType(ctrl, IAttributeAccessor).SetAttribute("title", "Stop")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px;margin-top:1px;" & vbCrLf & "                                            cursor: pointer;")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/Stop_Hand_Octagon.png"
            ctrl.ToolTip = "Stop"
            ctrl.CommandName = "StopItem"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control102
            Return ctrl
        End Function

        Public Sub __DataBinding__control102(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture)
            target.Visible = CBool(IIf(Container.DataItem("PNC_COMPLETED") = "N", "True", "False"))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control103() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgDelete"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 1px;margin-top:1px;")
            ctrl.CssClass = "NewButton RowDelete"
            ctrl.ImageUrl = "../Img/boxclose.png"
            ctrl.ToolTip = "Delete Schedule"
            ctrl.CommandName = "DeleteRow"
            AddHandler ctrl.DataBinding, AddressOf __DataBinding__control103
            Return ctrl
        End Function

        Public Sub __DataBinding__control103(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim target As ImageButton = CType(sender, ImageButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.CommandArgument = System.Convert.ToString(Container.DataItem("RowNo"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As Image
            Dim ctrl As Image = New Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/checkmark.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 3px; width: 16px;margin-top:1px;" & vbCrLf & "                                            height: 16px; cursor:default !important")
            ctrl.CssClass = "NewButton"
            ctrl.ID = "imgBtnMark"
            ctrl.ToolTip = "Marking Started"
            ctrl.Visible = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control93(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td style=""text-align:center"">" & vbCrLf & "                                        "))
            Dim rowNumber As HtmlInputHidden = __BuildControl__control94()
            parser.AddParsedSubObject(rowNumber)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim dbSlno As HtmlInputHidden = __BuildControl__control95()
            parser.AddParsedSubObject(dbSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                         "))
            Dim prSlno As HtmlInputHidden = __BuildControl__control96()
            parser.AddParsedSubObject(prSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim medCode As HtmlInputHidden = __BuildControl__control97()
            parser.AddParsedSubObject(medCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim medDesc As HtmlInputHidden = __BuildControl__control98()
            parser.AddParsedSubObject(medDesc)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Dim scheduleDate As HtmlInputHidden = __BuildControl__control99()
            parser.AddParsedSubObject(scheduleDate)
            Dim columnsLiteral As DataBoundLiteralControl = __BuildControl__control100()
            parser.AddParsedSubObject(columnsLiteral)
            Dim rescheduleButton As ImageButton = __BuildControl__control101()
            parser.AddParsedSubObject(rescheduleButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width:1px"">" & vbCrLf & "                                        "))
            Dim stopButton As ImageButton = __BuildControl__control102()
            parser.AddParsedSubObject(stopButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                      <td style="" width: 1px;"">" & vbCrLf & "                                         "))
            Dim deleteButton As ImageButton = __BuildControl__control103()
            parser.AddParsedSubObject(deleteButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                          "))
            Dim markImage As Image = __BuildControl__control104()
            parser.AddParsedSubObject(markImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control105(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlrptr_TableScheduledToday() As Repeater
            Dim ctrl As Repeater = New Repeater()
            rptr_TableScheduledToday = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control92))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control93))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control105))
            ctrl.ID = "rptr_TableScheduledToday"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivOtherAdviceData() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            divOtherAdviceData = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "divOtherAdviceData"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; max-height: 150px; overflow-y: auto;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control106() As Image
            Dim ctrl As Image = New Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Reschedule.jpg"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 21px;" & vbCrLf & "                                            height: 21px; border:none")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As Image
            Dim ctrl As Image = New Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Stop_Hand_Octagon.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 21px;" & vbCrLf & "                                            height: 21px; border:none")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control108() As Image
            Dim ctrl As Image = New Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/boxclose.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 14px;" & vbCrLf & "                                            height: 14px;margin-top: 2px;background: -webkit-gradient( linear, left top, left bottom, from(#ffffff), color-stop(0.50, #ebebeb), color-stop(0.50, #dbdbdb), to(#ECEBEB)); cursor:default")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control109() As Image
            Dim ctrl As Image = New Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/Cute-Ball-Go-icon.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 21px;" & vbCrLf & "                                            height: 21px; border:none")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control110() As Image
            Dim ctrl As Image = New Image()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ImageUrl = "../Img/checkmark.png"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 2px; width: 15px;" & vbCrLf & "                                            height: 15px; cursor:default !important; margin-top:2px;background: -webkit-gradient( linear, left top, left bottom, from(#ffffff), color-stop(0.50, #ebebeb), color-stop(0.50, #dbdbdb), to(#ECEBEB));")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Legend Priority")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As Button
            Dim ctrl As Button = New Button()
            btSave = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btSave"
            ctrl.Text = "Save[Alt + S]"
            ctrl.CssClass = "NewButton"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", " width: 100px;")
            ctrl.UseSubmitBehavior = False
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMsgButton() As Button
            Dim ctrl As Button = New Button()
            MsgButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "MsgButton"
            ctrl.Text = ""
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px; display: none")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtndummy() As Button
            Dim ctrl As Button = New Button()
            btndummy = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "btndummy"
            ctrl.Text = "Dummy"
            ctrl.CssClass = "NewButton"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", " width: 100px; display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control111() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ToolDiv")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "position: fixed; left: 0px; border: 1px solid #DDD9D9; box-sizing: border-box; text-align: right; bottom: 0px; background-color: #f1f1f1; width: 100%; height: 45px; padding: 12px;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim saveButton As Button = __BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <input name=""CloseButton"" type=""button"" class=""NewButton"" accesskey=""O"" id=""CloseButton"" value=""Close[Alt + O] """ & vbCrLf & "                            style=""width: 100px; margin-right:13px"">" & vbCrLf & "                          "))
            Dim messageButton As Button = __BuildControlMsgButton()
            parser.AddParsedSubObject(messageButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim dummyButton As Button = __BuildControlbtndummy()
            parser.AddParsedSubObject(dummyButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(28872, 431, True))
            Dim hoCodeControl As HtmlInputHidden = __BuildControlhdnHoCode()
            parser.AddParsedSubObject(hoCodeControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                  "))
            Dim outletsControl As DropDownList = __BuildControlDdloutlets()
            parser.AddParsedSubObject(outletsControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29303, 804, True))
            Dim commnProcControl As DropDownList = __BuildControlDdlCommnProc()
            parser.AddParsedSubObject(commnProcControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            Dim modeControl As HtmlInputHidden = __BuildControlhdnMode()
            parser.AddParsedSubObject(modeControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            Dim calculationControl As HtmlInputHidden = __BuildControlhdnCalculation()
            parser.AddParsedSubObject(calculationControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim prevReqNoControl As HtmlInputHidden = __BuildControlHidPrevReqNo()
            parser.AddParsedSubObject(prevReqNoControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim erxControl As HtmlInputHidden = __BuildControlhdnErx()
            parser.AddParsedSubObject(erxControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       <div>" & vbCrLf & "                    "))
            Dim stateDoCodeControl As HtmlInputHidden = __BuildControlhdnStateDoCode()
            parser.AddParsedSubObject(stateDoCodeControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim actionStateControl As HtmlInputHidden = __BuildControlhdnActionState()
            parser.AddParsedSubObject(actionStateControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Dim pageStateControl As HtmlInputHidden = __BuildControlhdnPageState()
            parser.AddParsedSubObject(pageStateControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    <div id=""div_stopMed"">" & vbCrLf & "                        "))
            Dim pdcSlnoControl As HtmlInputHidden = __BuildControlhdn_PDC_SLNO()
            parser.AddParsedSubObject(pdcSlnoControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          "))
            Dim prSlnoControl As HtmlInputHidden = __BuildControlhdn_PR_SLNO()
            parser.AddParsedSubObject(prSlnoControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim itCodeControl As HtmlInputHidden = __BuildControlhdn_IT_CODE()
            parser.AddParsedSubObject(itCodeControl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Dim pddDateControl As HtmlInputHidden = __BuildControlhdn_PDD_DATE()
            parser.AddParsedSubObject(pddDateControl)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30107, 723, True))
            Dim schedulingRepeater As Repeater = __BuildControlRptProcedScheduling()
            parser.AddParsedSubObject(schedulingRepeater)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </div>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            Dim dosageTimeTableDiv As HtmlGenericControl = __BuildControlDiv_DosageTimeTable()
            parser.AddParsedSubObject(dosageTimeTableDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30830, 1518, True))
            Dim historyRepeater As Repeater = __BuildControlrptr_History()
            parser.AddParsedSubObject(historyRepeater)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32348, 257, True))
            Dim scheduledTodayRepeater As Repeater = __BuildControlrptr_TableScheduledToday()
            parser.AddParsedSubObject(scheduledTodayRepeater)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32605, 326, True))
            Dim otherAdviceDiv As HtmlGenericControl = __BuildControldivOtherAdviceData()
            parser.AddParsedSubObject(otherAdviceDiv)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32931, 302, True))
            Dim rescheduleLegend As Image = __BuildControl__control106()
            parser.AddParsedSubObject(rescheduleLegend)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33233, 365, True))
            Dim stopLegend As Image = __BuildControl__control107()
            parser.AddParsedSubObject(stopLegend)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33598, 365, True))
            Dim deleteLegend As Image = __BuildControl__control108()
            parser.AddParsedSubObject(deleteLegend)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33963, 375, True))
            Dim continueLegend As Image = __BuildControl__control109()
            parser.AddParsedSubObject(continueLegend)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34338, 375, True))
            Dim markingLegend As Image = __BuildControl__control110()
            parser.AddParsedSubObject(markingLegend)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34713, 459, True))
            Dim toolDiv As HtmlGenericControl = __BuildControl__control111()
            parser.AddParsedSubObject(toolDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "               "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            UpdatePanel2 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13))
            ctrl.ID = "UpdatePanel2"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlProcedureScheduling() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            ProcedureScheduling = ctrl
            ctrl.ID = "ProcedureScheduling"
            CType(ctrl, IAttributeAccessor).SetAttribute("onsubmit", "btSave.disabled = true; return true;")
            Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Dim scriptManager As ScriptManager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35172, 301, True))
            Dim loadMessage As UpdateProgress = __BuildControldivLoadMessage()
            parser.AddParsedSubObject(loadMessage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""divMessage"" class=""divNormalMessage"" style=""display: none"">" & vbCrLf & "            </div>" & vbCrLf & "            " & vbCrLf & vbCrLf & "            "))
            Dim firstPanel As UpdatePanel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(firstPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            " & vbCrLf & "            "))
            Dim secondPanel As UpdatePanel = __BuildControlUpdatePanel2()
            parser.AddParsedSubObject(secondPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As ns_procedurescheduling_aspx)
            Me.InitializeCulture()
            Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim head As HtmlHead = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim form As HtmlForm = __BuildControlProcedureScheduling()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return 499877360
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
