Option Strict Off
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class pharmacystore_pendingrequest_aspx
        Inherits Global.PharmacyStore_PendingRequest

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/PendingRequest.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(7) As String
                dependencies(0) = "~/PharmacyStore/PendingRequest.aspx"
                dependencies(1) = "~/PharmacyStore/PharmacyStore.master"
                dependencies(2) = "~/PharmacyStore/PharmacyStore.master.vb"
                dependencies(3) = "~/UIComponents/Alerts.ascx"
                dependencies(4) = "~/UIComponents/Alerts.ascx.vb"
                dependencies(5) = "~/UIComponents/ToolBar.ascx"
                dependencies(6) = "~/UIComponents/ToolBar.ascx.vb"
                dependencies(7) = "~/PharmacyStore/PendingRequest.aspx.vb"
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

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            Me.WriteUTF8ResourceString(__w, 0, 6526, True)
            __w.Write(System.Web.HttpUtility.JavaScriptStringEncode(Request("MaxItems")))
            Me.WriteUTF8ResourceString(__w, 6526, 1726, True)
            __w.Write(DateTime.Today.ToString("dd MMM yyyy"))
            __w.Write("');" & vbCrLf & vbCrLf & "            $('#txtSelectedDate').val('")
            __w.Write(DateTime.Today.ToString("dd/MM/yyyy"))
            Me.WriteUTF8ResourceString(__w, 8252, 3803, True)
            __w.Write(Session("StoreCounter"))
            Me.WriteUTF8ResourceString(__w, 12055, 8707, True)
            __w.Write(Session("StoreCounter"))
            Me.WriteUTF8ResourceString(__w, 20762, 9855, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control3(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "            <div class="" divNormalMessage"" style=""top: 25px"">" & vbCrLf &
                "                Processing...Please Wait..." & vbCrLf &
                "            </div>" & vbCrLf &
                "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim __ctrl As New UpdateProgress()
            updateProgress1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
            __ctrl.ID = "updateProgress1"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnCentralHoParam() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hdnCentralHoParam = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnCentralHoParam"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnCounterChange() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            btnCounterChange = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "btnCounterChange"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan1() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 25px;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("From"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFrmDate() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            txtFrmDate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('DoctorContentPlaceHolder_txtFrmDate', 'ddmmyyyy')")
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px;display:inline-block;")
            __ctrl.ID = "txtFrmDate"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan2() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span2"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 25px;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("To"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtToDate() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            txtToDate = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "javascript: NewCal('DoctorContentPlaceHolder_txtToDate', 'ddmmyyyy')")
            CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 70px; display: inline-block;")
            __ctrl.ID = "txtToDate"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnShow() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            btnShow = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "btnShow"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click to view requests")
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "3")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100px; height: 26px; margin-left: 6px;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "R")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.Value = "Search [Alt+R]"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtItemSearch() As HtmlInputText
            Dim __ctrl As New HtmlInputText()
            txtItemSearch = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            __ctrl.ID = "txtItemSearch"
            CType(__ctrl, IAttributeAccessor).SetAttribute("placeholder", "Search Item")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 5px; margin-left:96px;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhdnItemcode() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            hdnItemcode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnItemcode"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf &
                "                                    <table id=""rptPendingRequestTable"" class="" CommonTable dataTable"" border=""0"" cellpadding=""0"" align=""center"" " & vbCrLf &
                "                                        cellspacing=""0"" style=""width:100%;margin-top:0px;padding :0px;"">" & vbCrLf &
                "                                        <thead>" & vbCrLf &
                "                                            <tr>" & vbCrLf &
                "                                                <th>Sl#" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                                <th>Doc#" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                                <th>Date" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                                <th ")
            __ctrl.SetStaticString(1, ">Hospital" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                                <th>Outlet/<span style=""color: #037EEA;"">Store</span>" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                                <th>Requested By" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                                <th>Sanctioned Date" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                                <th>Status" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                                <th>&nbsp;</th>" & vbCrLf &
                "                                                " & vbCrLf &
                "                                                <th  style="" text-align: center;"">Select" & vbCrLf &
                "                                                </th>" & vbCrLf &
                "                                            </tr>" & vbCrLf &
                "                                        </thead><tbody>" & vbCrLf &
                "                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control5
            Return __ctrl
        End Function

        Public Sub __DataBind__control5(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(hdnCentralHoParam.Value = "N", "style='display:none;'", "style=''"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control4(ByVal __ctrl As Control)
            Dim headerLiteral As DataBoundLiteralControl = Me.__BuildControl__control5()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(headerLiteral)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, "                                 " & vbCrLf &
                "                                        <tr id=""prtblrow"" style=""cursor: pointer; font-size:12px !important;"">" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                                ")
            __ctrl.SetStaticString(1, vbCrLf &
                "                                                " & vbCrLf &
                "                                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control7
            Return __ctrl
        End Function

        Public Sub __DataBind__control7(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidType"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control8
            Return __ctrl
        End Function

        Public Sub __DataBinding__control8(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("TYP"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidSrcslno"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control9
            Return __ctrl
        End Function

        Public Sub __DataBinding__control9(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("SRC_SLNO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SR_NO"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control10
            Return __ctrl
        End Function

        Public Sub __DataBinding__control10(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("SR_NO"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SRD_DATE"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control11
            Return __ctrl
        End Function

        Public Sub __DataBinding__control11(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Me.DateNullCheck(Container.DataItem("SRD_DATE"), "N"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td ")
            __ctrl.SetStaticString(1, ">" & vbCrLf &
                "                                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control12
            Return __ctrl
        End Function

        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(hdnCentralHoParam.Value = "N", "style='display:none;'", "style=''"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblHospital"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control13
            Return __ctrl
        End Function

        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("MHC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
            target.ToolTip = Convert.ToString(Container.DataItem("MHC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td ")
            __ctrl.SetStaticString(1, ">" & vbCrLf &
                "                                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control14
            Return __ctrl
        End Function

        Public Sub __DataBind__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("TYP") = "S", "style='color: #037EEA;'", "style=''"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "OUC_DESC"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control15
            Return __ctrl
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("OUC_DESC"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SRC_REQUEST"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control16
            Return __ctrl
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("SRC_REQUEST"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "SECDATE"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control17
            Return __ctrl
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(IIf(Container.DataItem("TYP") = "S", "", Me.DateNullCheck(Container.DataItem("SECDATE"), "Y")), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(6, 5)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                            <table cellpadding=""0"" cellspacing=""0"">" & vbCrLf &
                "                                            <tr>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                              <div id=""divPriority"" title=""High Priority"" class=""Priority Legend LGShadow"" style='")
            __ctrl.SetStaticString(1, "'>" & vbCrLf &
                "                                                    HP" & vbCrLf &
                "                                                </div>" & vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                             <div id=""DivCancel"" title=""Cancelled"" class=""cancel Legend LGShadow"" style='")
            __ctrl.SetStaticString(2, "'>" & vbCrLf &
                "                                                    CN" & vbCrLf &
                "                                                </div>" & vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                              <div id=""divSanctioned"" title=""Indent Sanctioned"" class=""sanctioned Legend LGShadow"" style='")
            __ctrl.SetStaticString(3, "'>" & vbCrLf &
                "                                                    SD" & vbCrLf &
                "                                                </div>" & vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                              <div id=""divPartiallySanctioned"" title=""Indent Partially Sanctioned"" class=""sanctioned Legend LGShadow"" style='")
            __ctrl.SetStaticString(4, "'>" & vbCrLf &
                "                                                    PS" & vbCrLf &
                "                                                </div>" & vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                            <div id=""divFullySanctioned"" title=""Indent Fully Sanctioned"" class=""fullysanctioned Legend LGShadow"" style='")
            __ctrl.SetStaticString(5, "'>" & vbCrLf &
                "                                                    FS" & vbCrLf &
                "                                                </div>" & vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            </tr>" & vbCrLf &
                "                                            </table>" & vbCrLf &
                "                                              " & vbCrLf &
                "                                               " & vbCrLf &
                "                                              " & vbCrLf &
                "                                               " & vbCrLf &
                "                                                 " & vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td class=""chkbx"" >" & vbCrLf &
                "                                                ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control18
            Return __ctrl
        End Function

        Public Sub __DataBind__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("SRD_PRIORITY") = "H", "display:block;cursor: pointer;padding: 3px;", "display:none;cursor: pointer"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(IIf(Container.DataItem("SRC_CANCEL") = "Y", "display:block;cursor: pointer", "display:none;cursor: pointer"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(IIf(Not IsDBNull(Container.DataItem("SECDATE")) And Container.DataItem("TYP") = "O", "display:none;cursor: pointer", "display:none;cursor: pointer"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(IIf(Container.DataItem("Approved") = "PS" And Container.DataItem("TYP") = "O", "display:block;cursor: pointer", "display:none;cursor: pointer"), System.Globalization.CultureInfo.CurrentCulture))
            target.SetDataBoundString(4, Convert.ToString(IIf(Container.DataItem("Approved") = "FS" And Container.DataItem("TYP") = "O", "display:block;cursor: pointer", "display:none;cursor: pointer"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.Value = " View "
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton btnrmrks")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: inline; margin-top: 1px; margin-bottom: 1px; padding: 1px;")
            __ctrl.ID = "btnRemarks"
            CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "View Remark")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control19
            Return __ctrl
        End Function

        Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputButton = CType(sender, HtmlInputButton)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            CType(target, IAttributeAccessor).SetAttribute("data-srslno", Convert.ToString(Container.DataItem("SRC_SLNO"), System.Globalization.CultureInfo.CurrentCulture))
            CType(target, IAttributeAccessor).SetAttribute("data-date", Convert.ToString(Me.DateNullCheck(Container.DataItem("SRD_DATE"), "N"), System.Globalization.CultureInfo.CurrentCulture))
            CType(target, IAttributeAccessor).SetAttribute("data-docid", Convert.ToString(Container.DataItem("SR_NO"), System.Globalization.CultureInfo.CurrentCulture))
            CType(target, IAttributeAccessor).SetAttribute("data-cancelled", Convert.ToString(IIf(Container.DataItem("SRC_CANCEL") = "Y", "Y", "N"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim __ctrl As New DataBoundLiteralControl(2, 1)
            __ctrl.TemplateControl = Me
            __ctrl.SetStaticString(0, vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            " & vbCrLf &
                "                                            <td align=""center"" class=""chkbx"" style=""white-space: nowrap; text-align: center;"">" & vbCrLf &
                "                                                <div style='")
            __ctrl.SetStaticString(1, "cursor: pointer;'>" & vbCrLf &
                "                                                    ")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control20
            Return __ctrl
        End Function

        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(IIf(Container.DataItem("SRC_CANCEL") = "N", "display:block;", "display:none;"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputCheckBox
            Dim __ctrl As New HtmlInputCheckBox()
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click to select ")
            __ctrl.ID = "PR_check"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "PR_check")
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control21
            Return __ctrl
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            CType(target, IAttributeAccessor).SetAttribute("data-alt", Convert.ToString(Container.DataItem("SRC_SLNO"), System.Globalization.CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "priority"
            __ctrl.CssClass = "hide"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control22
            Return __ctrl
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("SRD_PRIORITY"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As Label
            Dim __ctrl As New Label()
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "rmrk"
            __ctrl.CssClass = "hide"
            AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control23
            Return __ctrl
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As Label = CType(sender, Label)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Text = Convert.ToString(Container.DataItem("REMARK"), System.Globalization.CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = Me.__BuildControl__control7()
            Dim requestLabel As Label
            Dim secDateLabel As Label
            Dim legendLiteral As DataBoundLiteralControl
            Dim remarksButton As HtmlInputButton
            Dim selectLiteral As DataBoundLiteralControl
            Dim selectCheck As HtmlInputCheckBox
            Dim priorityLabel As Label
            Dim remarkLabel As Label
            Dim typeHidden As HtmlInputHidden
            Dim slnoHidden As HtmlInputHidden
            Dim srNoLabel As Label
            Dim srdDateLabel As Label
            Dim hospitalLiteral As DataBoundLiteralControl
            Dim hospitalLabel As Label
            Dim outletLiteral As DataBoundLiteralControl
            Dim outletLabel As Label
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(rowStart)
            typeHidden = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(typeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                                "))
            slnoHidden = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(slnoHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                                "))
            srNoLabel = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(srNoLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td> " & vbCrLf &
                "                                                " & vbCrLf &
                "                                                "))
            srdDateLabel = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(srdDateLabel)
            hospitalLiteral = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(hospitalLiteral)
            hospitalLabel = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(hospitalLabel)
            outletLiteral = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(outletLiteral)
            outletLabel = Me.__BuildControl__control15()
            __parser.AddParsedSubObject(outletLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                                "))
            requestLabel = Me.__BuildControl__control16()
            __parser.AddParsedSubObject(requestLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                            <td>" & vbCrLf &
                "                                                "))
            secDateLabel = Me.__BuildControl__control17()
            __parser.AddParsedSubObject(secDateLabel)
            legendLiteral = Me.__BuildControl__control18()
            __parser.AddParsedSubObject(legendLiteral)
            remarksButton = Me.__BuildControl__control19()
            __parser.AddParsedSubObject(remarksButton)
            selectLiteral = Me.__BuildControl__control20()
            __parser.AddParsedSubObject(selectLiteral)
            selectCheck = Me.__BuildControl__control21()
            __parser.AddParsedSubObject(selectCheck)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                                    "))
            priorityLabel = Me.__BuildControl__control22()
            __parser.AddParsedSubObject(priorityLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                                    "))
            remarkLabel = Me.__BuildControl__control23()
            __parser.AddParsedSubObject(remarkLabel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                                </div>" & vbCrLf &
                "                                            </td>" & vbCrLf &
                "                                        </tr>                  " & vbCrLf &
                "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                </tbody></table>" & vbCrLf &
                "                                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptPendingRequest() As Repeater
            Dim __ctrl As New Repeater()
            rptPendingRequest = __ctrl
            __ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
            __ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control6))
            __ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control24))
            __ctrl.ID = "rptPendingRequest"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlDivItem() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            DivItem = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivItem"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "max-height: 400px; min-height: 440px; width: auto; box-sizing: border-box;display: flex;")
            Dim pendingRepeater As Repeater
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                            "))
            pendingRepeater = Me.__BuildControlrptPendingRequest()
            __parser.AddParsedSubObject(pendingRepeater)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivHighPriority() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            divHighPriority = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Hp")
            __ctrl.ID = "divHighPriority"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        0" & vbCrLf &
                "                    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradHighPriority() As RadioButton
            Dim __ctrl As New RadioButton()
            radHighPriority = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summery"
            __ctrl.ID = "radHighPriority"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivCancelled() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            divCancelled = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Cancelled")
            __ctrl.ID = "divCancelled"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        0" & vbCrLf &
                "                    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradCancelled() As RadioButton
            Dim __ctrl As New RadioButton()
            radCancelled = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summery"
            __ctrl.ID = "radCancelled"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivSanctioned() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            divSanctioned = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Sanctioned")
            __ctrl.ID = "divSanctioned"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        0" & vbCrLf &
                "                    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradSanctioned() As RadioButton
            Dim __ctrl As New RadioButton()
            radSanctioned = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summery"
            __ctrl.ID = "radSanctioned"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivPendingSanction() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            divPendingSanction = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount PendingSanction")
            __ctrl.ID = "divPendingSanction"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        0" & vbCrLf &
                "                    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradPendingSanction() As RadioButton
            Dim __ctrl As New RadioButton()
            radPendingSanction = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summery"
            __ctrl.ID = "radPendingSanction"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivtotal() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            divtotal = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "SummaryCount Total")
            __ctrl.ID = "divtotal"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        0" & vbCrLf &
                "                    "))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlradTotal() As RadioButton
            Dim __ctrl As New RadioButton()
            radTotal = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.GroupName = "Summery"
            __ctrl.ID = "radTotal"
            __ctrl.Checked = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "display: none;")
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpnVip() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            SpnVip = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "SpnVip"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("- High Priority"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan3() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span3 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span3"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("- Cancelled"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan4() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span4 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span4"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("- Indent Fully Sanctioned"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlSpan5() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Span5 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span5"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("- Indent Partially Sanctioned"))
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlCloseBTN() As Button
            Dim __ctrl As New Button()
            CloseBTN = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.CssClass = "hide"
            __ctrl.ID = "CloseBTN"
            __ctrl.Text = "Close"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As Control)
            Dim progress As UpdateProgress
            Dim itemCodeHidden As HtmlInputHidden
            Dim itemDiv As HtmlGenericControl
            Dim highPriorityDiv As HtmlGenericControl
            Dim highPriorityRadio As RadioButton
            Dim cancelledDiv As HtmlGenericControl
            Dim cancelledRadio As RadioButton
            Dim sanctionedDiv As HtmlGenericControl
            Dim sanctionedRadio As RadioButton
            Dim pendingSanctionDiv As HtmlGenericControl
            Dim pendingSanctionRadio As RadioButton
            Dim centralHoHidden As HtmlInputHidden
            Dim totalDiv As HtmlGenericControl
            Dim totalRadio As RadioButton
            Dim vipSpan As HtmlGenericControl
            Dim cancelledSpan As HtmlGenericControl
            Dim fullySanctionedSpan As HtmlGenericControl
            Dim partiallySanctionedSpan As HtmlGenericControl
            Dim closeButton As Button
            Dim counterChangeText As HtmlInputText
            Dim fromSpan As HtmlGenericControl
            Dim fromDateText As HtmlInputText
            Dim toSpan As HtmlGenericControl
            Dim toDateText As HtmlInputText
            Dim showButton As HtmlInputButton
            Dim itemSearchText As HtmlInputText
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "             <div id=""divLoadStatus1"" class=""divLoadStatus"" style=""display: none; top: 40px"">" & vbCrLf &
                "        Refreshing...." & vbCrLf &
                "    </div>" & vbCrLf &
                "      " & vbCrLf &
                "    "))
            progress = Me.__BuildControlupdateProgress1()
            __parser.AddParsedSubObject(progress)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "            "))
            centralHoHidden = Me.__BuildControlhdnCentralHoParam()
            __parser.AddParsedSubObject(centralHoHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "            "))
            counterChangeText = Me.__BuildControlbtnCounterChange()
            __parser.AddParsedSubObject(counterChangeText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "            " & vbCrLf &
                "            <div id=""DivSerach"" style=""position: absolute;margin-left: 274px;margin-top: -37px;width: auto;"">" & vbCrLf &
                "                "))
            fromSpan = Me.__BuildControlSpan1()
            __parser.AddParsedSubObject(fromSpan)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                "))
            fromDateText = Me.__BuildControltxtFrmDate()
            __parser.AddParsedSubObject(fromDateText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                "))
            toSpan = Me.__BuildControlSpan2()
            __parser.AddParsedSubObject(toSpan)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                "))
            toDateText = Me.__BuildControltxtToDate()
            __parser.AddParsedSubObject(toDateText)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                "))
            showButton = Me.__BuildControlbtnShow()
            __parser.AddParsedSubObject(showButton)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30617, 729, True))
            itemSearchText = Me.__BuildControltxtItemSearch()
            __parser.AddParsedSubObject(itemSearchText)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31346, 1279, True))
            itemCodeHidden = Me.__BuildControlhdnItemcode()
            __parser.AddParsedSubObject(itemCodeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                              " & vbCrLf &
                "                        </div>" & vbCrLf &
                vbCrLf &
                vbCrLf &
                vbCrLf &
                "                        "))
            itemDiv = Me.__BuildControlDivItem()
            __parser.AddParsedSubObject(itemDiv)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32625, 985, True))
            highPriorityDiv = Me.__BuildControldivHighPriority()
            __parser.AddParsedSubObject(highPriorityDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    <div class='SummaryNote Hp'>" & vbCrLf &
                "                        High Priority" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    "))
            highPriorityRadio = Me.__BuildControlradHighPriority()
            __parser.AddParsedSubObject(highPriorityRadio)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                </div>" & vbCrLf &
                "                <div class='SummaryMain' style=""cursor: pointer;"">" & vbCrLf &
                "                    "))
            cancelledDiv = Me.__BuildControldivCancelled()
            __parser.AddParsedSubObject(cancelledDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    <div class='SummaryNote Cancelled'>" & vbCrLf &
                "                        Cancelled" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    "))
            cancelledRadio = Me.__BuildControlradCancelled()
            __parser.AddParsedSubObject(cancelledRadio)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                </div>" & vbCrLf &
                "                <div class='SummaryMain' style=""cursor: pointer;"">" & vbCrLf &
                "                    "))
            sanctionedDiv = Me.__BuildControldivSanctioned()
            __parser.AddParsedSubObject(sanctionedDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    <div class='SummaryNote Sanctioned'>" & vbCrLf &
                "                        Sanctioned" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    "))
            sanctionedRadio = Me.__BuildControlradSanctioned()
            __parser.AddParsedSubObject(sanctionedRadio)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                </div>" & vbCrLf &
                "                <div class='SummaryMain' style=""cursor: pointer;"">" & vbCrLf &
                "                    "))
            pendingSanctionDiv = Me.__BuildControldivPendingSanction()
            __parser.AddParsedSubObject(pendingSanctionDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    <div class='SummaryNote PendingSanction'>" & vbCrLf &
                "                        Sanction Pending" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    "))
            pendingSanctionRadio = Me.__BuildControlradPendingSanction()
            __parser.AddParsedSubObject(pendingSanctionRadio)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                </div>" & vbCrLf &
                "                <div id=""DivTot"" class='SummaryMain' style=""cursor: pointer;"">" & vbCrLf &
                "                    "))
            totalDiv = Me.__BuildControldivtotal()
            __parser.AddParsedSubObject(totalDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                    <div class='SummaryNote Total'>" & vbCrLf &
                "                        <b class='DocName'>Total Requests</b>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                    "))
            totalRadio = Me.__BuildControlradTotal()
            __parser.AddParsedSubObject(totalRadio)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33610, 344, True))
            vipSpan = Me.__BuildControlSpnVip()
            __parser.AddParsedSubObject(vipSpan)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33954, 267, True))
            cancelledSpan = Me.__BuildControlSpan3()
            __parser.AddParsedSubObject(cancelledSpan)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34221, 273, True))
            fullySanctionedSpan = Me.__BuildControlSpan4()
            __parser.AddParsedSubObject(fullySanctionedSpan)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34494, 273, True))
            partiallySanctionedSpan = Me.__BuildControlSpan5()
            __parser.AddParsedSubObject(partiallySanctionedSpan)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                </div>" & vbCrLf &
                "                    <div style=""padding: 10px; position: relative; bottom: 10px; right: 10px; float: right"">" & vbCrLf &
                "                        <span class=""FLR"">" & vbCrLf &
                "                            "))
            closeButton = Me.__BuildControlCloseBTN()
            __parser.AddParsedSubObject(closeButton)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(34767, 546, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdatepanel1() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            Updatepanel1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
            __ctrl.ID = "Updatepanel1"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control25(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35313, 3229, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlupdRemarks() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            updRemarks = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control25))
            __ctrl.ID = "updRemarks"
            Return __ctrl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlContent2(ByVal __ctrl As Control)
            Dim mainPanel As UpdatePanel
            Dim remarksPanel As UpdatePanel
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "    " & vbCrLf &
                "    "))
            mainPanel = Me.__BuildControlUpdatepanel1()
            __parser.AddParsedSubObject(mainPanel)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(38542, 3532, True))
            remarksPanel = Me.__BuildControlupdRemarks()
            __parser.AddParsedSubObject(remarksPanel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "    </div>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_pendingrequest_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/PharmacyStore/PharmacyStore.master"
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Me.AddContentTemplate("Masterhead", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Me.AddContentTemplate("DoctorContentPlaceHolder", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent2)))
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1163141362
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
