Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class pharmacystore_poconversion_aspx
        Inherits Global.PharmacyStore_POconversion
        Implements Global.System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/PharmacyStore/POconversion.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/PharmacyStore/POconversion.aspx"
                dependencies(1) = "~/PharmacyStore/POconversion.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlTitle
            Dim title As New HtmlTitle()
            Dim parser As IParserAccessor = title
            parser.AddParsedSubObject(New LiteralControl("PO Conversion"))
            Return title
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlMeta
            Dim meta As New HtmlMeta()
            CType(meta, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            meta.Content = "text/html; charset=utf-8"
            Return meta
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery-DT-pagination.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/jquery.datetimepicker.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "css/CommonStyles.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim title As HtmlTitle = __BuildControl__control3()
            Dim meta As HtmlMeta
            Dim styleLink, patientRecordLink, nsStyleLink, jqueryUiLink, paginationLink, dateTimePickerLink, commonStylesLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(title)
            meta = __BuildControl__control4()
            parser.AddParsedSubObject(meta)
            styleLink = __BuildControl__control5()
            parser.AddParsedSubObject(styleLink)
            patientRecordLink = __BuildControl__control6()
            parser.AddParsedSubObject(patientRecordLink)
            nsStyleLink = __BuildControl__control7()
            parser.AddParsedSubObject(nsStyleLink)
            jqueryUiLink = __BuildControl__control8()
            parser.AddParsedSubObject(jqueryUiLink)
            paginationLink = __BuildControl__control9()
            parser.AddParsedSubObject(paginationLink)
            dateTimePickerLink = __BuildControl__control10()
            parser.AddParsedSubObject(dateTimePickerLink)
            commonStylesLink = __BuildControl__control11()
            parser.AddParsedSubObject(commonStylesLink)
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control2))
            Return head
        End Function

        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 349, True)
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.dataTables.js""></script>" & vbCrLf & "    <script src=""../jqueryui/js/jquery-DT-pagination.js"" type=""text/javascript""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(6).RenderControl(__w)
            parameterContainer.Controls(7).RenderControl(__w)
            __w.Write(vbCrLf & "    <script src=""../jqueryui/js/jquery.datetimepicker.js"" type=""text/javascript""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(8).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 349, 1386, True)
            __w.Write(updateProgress1.ClientID)
            Me.WriteUTF8ResourceString(__w, 1735, 8388, True)
            __w.Write(updateProgress1.ClientID)
            Me.WriteUTF8ResourceString(__w, 10123, 2762, True)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "             <div class=""divNormalMessage"" style=""margin-top:3%;position: absolute;width: 88.2%;margin-left: 6%;"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim progress As New UpdateProgress()
            updateProgress1 = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control12))
            progress.ID = "updateProgress1"
            Return progress
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidAmtDecimal() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidAmtDecimal = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidAmtDecimal"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidTotalDecimal() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidTotalDecimal = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidTotalDecimal"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12885, 2082, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control19() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control19
            Return literal
        End Function

        Public Sub __DataBind__control19(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control18() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control19()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control21() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control21
            Return literal
        End Function

        Public Sub __DataBind__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.DataItem("QU_NO"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQUNO"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control22
            Return hidden
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("QU_NO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control20() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control21()
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            hidden = __BuildControl__control22()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control24() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control24
            Return literal
        End Function

        Public Sub __DataBind__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(IsDBNull(Container.DataItem("AMT")), "", FormatNumber(CDbl(Container.DataItem("AMT")), CInt(Val(hidTotalDecimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False)), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control25() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidAMT"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control25
            Return hidden
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("AMT"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidTax"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control26
            Return hidden
        End Function

        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("QUN_TAX"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control23() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; font-size: 12px; height: 20px;    padding-right: 5%;    width: 10%;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control24()
            Dim amountHidden, taxHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            amountHidden = __BuildControl__control25()
            parser.AddParsedSubObject(amountHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            taxHidden = __BuildControl__control26()
            parser.AddParsedSubObject(taxHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control28() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control28
            Return literal
        End Function

        Public Sub __DataBind__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(IsDBNull(Container.DataItem("POD_VALIDUPTO")), "", New GenFunction().GetDateString(CDate(Container.DataItem("POD_VALIDUPTO")), "dd/MM/yyyy")), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidPOvalidUpto"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control29
            Return hidden
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(IsDBNull(Container.DataItem("POD_VALIDUPTO")), "", New GenFunction().GetDateString(CDate(Container.DataItem("POD_VALIDUPTO")), "dd/MM/yyyy")), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control30() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidEDdate"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control30
            Return hidden
        End Function

        Public Sub __DataBinding__control30(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("POD_EDD")) AndAlso Not IsNothing(Container.DataItem("POD_EDD")), New GenFunction().GetDateString(CDate(Container.DataItem("POD_EDD")), "dd/MM/yyyy"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control27() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control28()
            Dim validUptoHidden, deliveryDateHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            validUptoHidden = __BuildControl__control29()
            parser.AddParsedSubObject(validUptoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            deliveryDateHidden = __BuildControl__control30()
            parser.AddParsedSubObject(deliveryDateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control32() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control32
            Return literal
        End Function

        Public Sub __DataBind__control32(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("MFC_DESC")), Container.DataItem("MFC_DESC"), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control33() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidMFCCODE"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control33
            Return hidden
        End Function

        Public Sub __DataBinding__control33(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("MF_CODE")), Container.DataItem("MF_CODE"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control34() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidMFCDESC"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control34
            Return hidden
        End Function

        Public Sub __DataBinding__control34(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("MFC_DESC")), Container.DataItem("MFC_DESC"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control31() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "tdmanuf")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control32()
            Dim codeHidden, descHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            codeHidden = __BuildControl__control33()
            parser.AddParsedSubObject(codeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            descHidden = __BuildControl__control34()
            parser.AddParsedSubObject(descHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control36() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.ID = "chkmark"
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "chkmark")
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            AddHandler checkBox.DataBinding, AddressOf __DataBinding__control36
            Return checkBox
        End Function

        Public Sub __DataBinding__control36(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputCheckBox = CType(sender, HtmlInputCheckBox)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            CType(target, IAttributeAccessor).SetAttribute("data-qucslno", Convert.ToString(Container.DataItem("QUC_SLNO"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control35() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "chkcntrl")
            Dim checkBox As HtmlInputCheckBox
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            checkBox = __BuildControl__control36()
            parser.AddParsedSubObject(checkBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control38() As HtmlInputText
            Dim textBox As New HtmlInputText()
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            CType(textBox, IAttributeAccessor).SetAttribute("class", "divDicEnable")
            CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 90%;")
            textBox.ID = "txtSUNAME"
            AddHandler textBox.DataBinding, AddressOf __DataBinding__control38
            Return textBox
        End Function

        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputText = CType(sender, HtmlInputText)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("SUC_NAME")), Container.DataItem("SUC_NAME"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control39() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidSUCODE"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control39
            Return hidden
        End Function

        Public Sub __DataBinding__control39(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("SU_CODE")), Container.DataItem("SU_CODE"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control40() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidSUNAME"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control40
            Return hidden
        End Function

        Public Sub __DataBinding__control40(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("SUC_NAME")), Container.DataItem("SUC_NAME"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control41() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidSUCDELIVERY"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control41
            Return hidden
        End Function

        Public Sub __DataBinding__control41(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("SUC_DELIVERY")), Container.DataItem("SUC_DELIVERY"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control37() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("class", "tdsupp")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; font-size: 12px; height: 20px;")
            Dim nameText As HtmlInputText
            Dim codeHidden, nameHidden, deliveryHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            nameText = __BuildControl__control38()
            parser.AddParsedSubObject(nameText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            codeHidden = __BuildControl__control39()
            parser.AddParsedSubObject(codeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            nameHidden = __BuildControl__control40()
            parser.AddParsedSubObject(nameHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            deliveryHidden = __BuildControl__control41()
            parser.AddParsedSubObject(deliveryHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control17(ByVal __ctrl As HtmlTableCellCollection)
            Dim serialCell As HtmlTableCell = __BuildControl__control18()
            __ctrl.Add(serialCell)
            Dim quotationCell As HtmlTableCell = __BuildControl__control20()
            __ctrl.Add(quotationCell)
            Dim amountCell As HtmlTableCell = __BuildControl__control23()
            __ctrl.Add(amountCell)
            Dim validUptoCell As HtmlTableCell = __BuildControl__control27()
            __ctrl.Add(validUptoCell)
            Dim manufacturerCell As HtmlTableCell = __BuildControl__control31()
            __ctrl.Add(manufacturerCell)
            Dim checkCell As HtmlTableCell = __BuildControl__control35()
            __ctrl.Add(checkCell)
            Dim supplierCell As HtmlTableCell = __BuildControl__control37()
            __ctrl.Add(supplierCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As HtmlTableRow
            Dim row As New HtmlTableRow()
            row.TemplateControl = Me
            row.ID = "rptRW"
            CType(row, IAttributeAccessor).SetAttribute("class", "TableData")
            __BuildControl__control17(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim row As HtmlTableRow
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            row = __BuildControl__control16()
            parser.AddParsedSubObject(row)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control42(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlrptMastDataList() As Repeater
            Dim list As New Repeater()
            rptMastDataList = list
            list.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control14))
            list.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control15))
            list.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control42))
            list.ID = "rptMastDataList"
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidActiveDtlQucSlno() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidActiveDtlQucSlno = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidActiveDtlQucSlno"
            hidden.Value = ""
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlBTNloadDetails() As HtmlInputButton
            Dim inputButton As New HtmlInputButton()
            BTNloadDetails = inputButton
            CType(inputButton, IAttributeAccessor).SetAttribute("type", "button")
            CType(inputButton, IAttributeAccessor).SetAttribute("style", "display: none;")
            inputButton.ID = "BTNloadDetails"
            Return inputButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldivMastData() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divMastData = div
            div.TemplateControl = Me
            div.ID = "divMastData"
            CType(div, IAttributeAccessor).SetAttribute("style", "height: 45%; box-sizing: border-box;overflow: auto; ")
            Dim list As Repeater
            Dim hidden As HtmlInputHidden
            Dim inputButton As HtmlInputButton
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            list = __BuildControlrptMastDataList()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            hidden = __BuildControlhidActiveDtlQucSlno()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            inputButton = __BuildControlBTNloadDetails()
            parser.AddParsedSubObject(inputButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidActiveDtlQuNO() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidActiveDtlQuNO = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidActiveDtlQuNO"
            hidden.Value = ""
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidActiveRowIndex() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidActiveRowIndex = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidActiveRowIndex"
            hidden.Value = ""
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldivpurchasemain() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divpurchasemain = div
            div.TemplateControl = Me
            CType(div, IAttributeAccessor).SetAttribute("class", "SelectAll")
            div.ID = "divpurchasemain"
            CType(div, IAttributeAccessor).SetAttribute("style", "padding: 6px; background-color: rgb(17, 169, 228);" & vbCrLf & "                            float: left; margin-top: 2px;")
            Dim quotationHidden, rowIndexHidden As HtmlInputHidden
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            Items under Quotation# : <span id=""spnQuNO""></span>" & vbCrLf & "                            "))
            quotationHidden = __BuildControlhidActiveDtlQuNO()
            parser.AddParsedSubObject(quotationHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            rowIndexHidden = __BuildControlhidActiveRowIndex()
            parser.AddParsedSubObject(rowIndexHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control43(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(14967, 2859, True))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control48() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                    ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control48
            Return literal
        End Function

        Public Sub __DataBind__control48(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control47() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: center; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control48()
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control50() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control50
            Return literal
        End Function

        Public Sub __DataBind__control50(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("MCC_ALIAS")), Container.DataItem("MCC_ALIAS"), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control51() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidMCCODE"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control51
            Return hidden
        End Function

        Public Sub __DataBinding__control51(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MC_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control52() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidMCCALIAS"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control52
            Return hidden
        End Function

        Public Sub __DataBinding__control52(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("MCC_ALIAS"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control53() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQUno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control53
            Return hidden
        End Function

        Public Sub __DataBinding__control53(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(Container.DataItem("QU_NO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control49() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control50()
            Dim codeHidden, aliasHidden, quotationHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            codeHidden = __BuildControl__control51()
            parser.AddParsedSubObject(codeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            aliasHidden = __BuildControl__control52()
            parser.AddParsedSubObject(aliasHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            quotationHidden = __BuildControl__control53()
            parser.AddParsedSubObject(quotationHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control55() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control55
            Return literal
        End Function

        Public Sub __DataBind__control55(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("ITC_DESC")), Container.DataItem("ITC_DESC"), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control56() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidITCODE"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control56
            Return hidden
        End Function

        Public Sub __DataBinding__control56(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("IT_CODE")), Container.DataItem("IT_CODE"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control57() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidITCDESC"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control57
            Return hidden
        End Function

        Public Sub __DataBinding__control57(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("ITC_DESC")), Container.DataItem("ITC_DESC"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control54() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: left; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control55()
            Dim codeHidden, descHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            codeHidden = __BuildControl__control56()
            parser.AddParsedSubObject(codeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            descHidden = __BuildControl__control57()
            parser.AddParsedSubObject(descHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control59() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control59
            Return literal
        End Function

        Public Sub __DataBind__control59(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_QTY")), FormatNumber(CDbl(Container.DataItem("QUN_QTY")), CInt(Val(hidTotalDecimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control60() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQUNQTY"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control60
            Return hidden
        End Function

        Public Sub __DataBinding__control60(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_QTY")), Container.DataItem("QUN_QTY"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control58() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control59()
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            hidden = __BuildControl__control60()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control62() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control62
            Return literal
        End Function

        Public Sub __DataBind__control62(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_FREEQTY")), FormatNumber(CDbl(Container.DataItem("QUN_FREEQTY")), CInt(Val(hidTotalDecimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control63() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQUNFREEQTY"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control63
            Return hidden
        End Function

        Public Sub __DataBinding__control63(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_FREEQTY")), Container.DataItem("QUN_FREEQTY"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control61() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control62()
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            hidden = __BuildControl__control63()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control65() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control65
            Return literal
        End Function

        Public Sub __DataBind__control65(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_RATE")), FormatNumber(CDbl(Container.DataItem("QUN_RATE")), CInt(Val(hidAmtDecimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control66() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQUNRATE"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control66
            Return hidden
        End Function

        Public Sub __DataBinding__control66(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_RATE")), Container.DataItem("QUN_RATE"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control64() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control65()
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            hidden = __BuildControl__control66()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control68() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control68
            Return literal
        End Function

        Public Sub __DataBind__control68(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_TAXAMT")), FormatNumber(CDbl(Container.DataItem("QUN_TAXAMT")), CInt(Val(hidTotalDecimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control69() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQUNTAXAMT"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control69
            Return hidden
        End Function

        Public Sub __DataBinding__control69(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_TAXAMT")), Container.DataItem("QUN_TAXAMT"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control67() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control68()
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            hidden = __BuildControl__control69()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control71() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control71
            Return literal
        End Function

        Public Sub __DataBind__control71(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_DISAMT")), FormatNumber(CDbl(Container.DataItem("QUN_DISAMT")), CInt(Val(hidTotalDecimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control72() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQUNDISAMT"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control72
            Return hidden
        End Function

        Public Sub __DataBinding__control72(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_DISAMT")), Container.DataItem("QUN_DISAMT"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control70() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control71()
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            hidden = __BuildControl__control72()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control74() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control74
            Return literal
        End Function

        Public Sub __DataBind__control74(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("NETFIGURE")), FormatNumber(CDbl(Container.DataItem("NETFIGURE")), CInt(Val(hidTotalDecimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control75() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidUNITRATE"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control75
            Return hidden
        End Function

        Public Sub __DataBinding__control75(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("NETFIGURE")), Container.DataItem("NETFIGURE"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control73() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control74()
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            hidden = __BuildControl__control75()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control77() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control77
            Return literal
        End Function

        Public Sub __DataBind__control77(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_NETAMT")), FormatNumber(CDbl(Container.DataItem("QUN_NETAMT")), CInt(Val(hidTotalDecimal.Value)), TriState.UseDefault, TriState.UseDefault, TriState.False), ""), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control78() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidQUNNETAMT"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control78
            Return hidden
        End Function

        Public Sub __DataBinding__control78(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim Container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(If(Not IsDBNull(Container.DataItem("QUN_NETAMT")), Container.DataItem("QUN_NETAMT"), ""), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control76() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            CType(cell, IAttributeAccessor).SetAttribute("style", "text-align: right; font-size: 12px; height: 20px;")
            Dim literal As DataBoundLiteralControl = __BuildControl__control77()
            Dim hidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(literal)
            hidden = __BuildControl__control78()
            parser.AddParsedSubObject(hidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return cell
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control46(ByVal __ctrl As HtmlTableCellCollection)
            Dim serialCell As HtmlTableCell = __BuildControl__control47()
            __ctrl.Add(serialCell)
            Dim netAmountCell As HtmlTableCell
            Dim aliasCell As HtmlTableCell = __BuildControl__control49()
            __ctrl.Add(aliasCell)
            Dim itemCell As HtmlTableCell = __BuildControl__control54()
            __ctrl.Add(itemCell)
            Dim quantityCell As HtmlTableCell = __BuildControl__control58()
            __ctrl.Add(quantityCell)
            Dim freeQuantityCell As HtmlTableCell = __BuildControl__control61()
            __ctrl.Add(freeQuantityCell)
            Dim rateCell As HtmlTableCell = __BuildControl__control64()
            __ctrl.Add(rateCell)
            Dim taxAmountCell As HtmlTableCell = __BuildControl__control67()
            __ctrl.Add(taxAmountCell)
            Dim discountCell As HtmlTableCell = __BuildControl__control70()
            __ctrl.Add(discountCell)
            Dim unitRateCell As HtmlTableCell = __BuildControl__control73()
            __ctrl.Add(unitRateCell)
            netAmountCell = __BuildControl__control76()
            __ctrl.Add(netAmountCell)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control45() As HtmlTableRow
            Dim row As New HtmlTableRow()
            row.TemplateControl = Me
            row.ID = "rptRW"
            CType(row, IAttributeAccessor).SetAttribute("class", "TableData")
            __BuildControl__control46(row.Cells)
            Return row
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control44(ByVal __ctrl As Control)
            Dim row As HtmlTableRow
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            row = __BuildControl__control45()
            parser.AddParsedSubObject(row)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control79(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlrptDetailDataList() As Repeater
            Dim list As New Repeater()
            rptDetailDataList = list
            list.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control43))
            list.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control44))
            list.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control79))
            list.ID = "rptDetailDataList"
            Return list
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControldivDetailData() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            divDetailData = div
            div.TemplateControl = Me
            div.ID = "divDetailData"
            CType(div, IAttributeAccessor).SetAttribute("style", " height: 44%; overflow: auto; ")
            Dim list As Repeater
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            list = __BuildControlrptDetailDataList()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlcmdClose() As Button
            Dim closeButton As New Button()
            cmdClose = closeButton
            closeButton.ApplyStyleSheetSkin(Me)
            closeButton.ID = "cmdClose"
            CType(closeButton, IAttributeAccessor).SetAttribute("Style", "width: 100px;float:right;margin-right:1%; margin-top: 3px; cursor: pointer;")
            closeButton.Text = "Close[Alt+C]"
            closeButton.TabIndex = CShort(14)
            closeButton.CssClass = "NewButton"
            Return closeButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlcmdConvert() As HtmlInputButton
            Dim convertButton As New HtmlInputButton()
            cmdConvert = convertButton
            CType(convertButton, IAttributeAccessor).SetAttribute("type", "button")
            convertButton.ID = "cmdConvert"
            CType(convertButton, IAttributeAccessor).SetAttribute("style", "width: 100px;float:right;margin-right:1%; margin-top: 3px; cursor: pointer;")
            CType(convertButton, IAttributeAccessor).SetAttribute("text", "Save[Alt+S]")
            CType(convertButton, IAttributeAccessor).SetAttribute("class", "NewButton")
            convertButton.Value = "Convert[Alt+S]"
            Return convertButton
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControl__control80() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            div.TemplateControl = Me
            CType(div, IAttributeAccessor).SetAttribute("class", "bottombar")
            CType(div, IAttributeAccessor).SetAttribute("align", "center")
            CType(div, IAttributeAccessor).SetAttribute("style", "position: fixed; bottom: 0; right: 0;    height: 7%;" & vbCrLf & "                            left: 0")
            Dim closeButton As Button
            Dim convertButton As HtmlInputButton
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""spacerdiv""> </div>" & vbCrLf & "                         "))
            closeButton = __BuildControlcmdClose()
            parser.AddParsedSubObject(closeButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            convertButton = __BuildControlcmdConvert()
            parser.AddParsedSubObject(convertButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                    "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlhidSelectedQucSlnos() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidSelectedQucSlnos = hidden
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidSelectedQucSlnos"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim amtDecimalHidden, totalDecimalHidden As HtmlInputHidden
            Dim mastDataDiv, purchaseMainDiv, detailDataDiv, bottomBarDiv As HtmlGenericControl
            Dim selectedHidden As HtmlInputHidden
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(17826, 819, True))
            amtDecimalHidden = __BuildControlhidAmtDecimal()
            parser.AddParsedSubObject(amtDecimalHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            totalDecimalHidden = __BuildControlhidTotalDecimal()
            parser.AddParsedSubObject(totalDecimalHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            mastDataDiv = __BuildControldivMastData()
            parser.AddParsedSubObject(mastDataDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""TableHead2"" style=""height: 30px; width: 100%;box-sizing: border-box; margin-top: 2px;"">" & vbCrLf & "                        "))
            purchaseMainDiv = __BuildControldivpurchasemain()
            parser.AddParsedSubObject(purchaseMainDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                    "))
            detailDataDiv = __BuildControldivDetailData()
            parser.AddParsedSubObject(detailDataDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            bottomBarDiv = __BuildControl__control80()
            parser.AddParsedSubObject(bottomBarDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            selectedHidden = __BuildControlhidSelectedQucSlnos()
            parser.AddParsedSubObject(selectedHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control13))
            panel.ID = "UpdatePanel1"
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As HtmlForm
            Dim pageForm As New HtmlForm()
            form1 = pageForm
            pageForm.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = pageForm
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18645, 409, True))
            manager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""div1"" class=""divLoadStatus"" style=""display: none; top: 40px"">" & vbCrLf & "            Refreshing....</div>" & vbCrLf & "         "))
            progress = __BuildControlupdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            panel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Return pageForm
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As pharmacystore_poconversion_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim pageForm As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            pageForm = __BuildControlform1()
            parser.AddParsedSubObject(pageForm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return 620516018
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
