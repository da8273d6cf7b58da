Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class insurance_billsettlement_aspx
        Inherits Global.Insurance_BillSettlement

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Insurance/BillSettlement.aspx"
            If Not insurance_billsettlement_aspx.__initialized Then
                insurance_billsettlement_aspx.__stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/Insurance/BillSettlement.aspx"
                dependencies(1) = "~/Insurance/BillSettlement.aspx.vb"
                insurance_billsettlement_aspx.__fileDependencies = GetWrappedFileDependencies(dependencies)
                insurance_billsettlement_aspx.__initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlMeta
            Dim __ctrl As HtmlMeta = New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            __ctrl.Content = "text/html; charset=utf-8"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlTitle
            Dim __ctrl As HtmlTitle = New HtmlTitle()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Bill Settlement"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/NSStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../CSS/StyleForms.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As HtmlLink
            Dim __ctrl As HtmlLink = New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlHead
            Dim __ctrl As HtmlHead = New HtmlHead("head")
            Dim contentTypeMeta As HtmlMeta = Me.__BuildControl__control3()
            Dim headTitle As HtmlTitle
            Dim jqueryUiLink, patientRecordLink, nsStyleLink, styleFormsLink, emrStyleLink As HtmlLink
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(contentTypeMeta)
            headTitle = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(headTitle)
            jqueryUiLink = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(jqueryUiLink)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 356, True))
            patientRecordLink = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(patientRecordLink)
            nsStyleLink = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(nsStyleLink)
            styleFormsLink = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(styleFormsLink)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-ui-1.10.0.custom.js""></script>" & vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/commonScript.js""></script>" & vbCrLf & "    "))
            emrStyleLink = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(emrStyleLink)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(356, 35024, True))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As ScriptManager = New ScriptManager()
            ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"">" & vbCrLf & "                    Processing.. Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdateProgess1() As UpdateProgress
            Dim __ctrl As UpdateProgress = New UpdateProgress()
            UpdateProgess1 = __ctrl
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            __ctrl.ID = "UpdateProgess1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivdialogoverlay() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            divdialogoverlay = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ui-widget-overlay ui-front")
            __ctrl.ID = "divdialogoverlay"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none; z-index: 1;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlDivRightCloseButton() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            DivRightCloseButton = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "DivRightCloseButton"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <img src=""../Img/whiteclose.png"" id=""btnDialogClose"" style=""margin-left: -3px;"" title=""Close"">" & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtRecNo() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            txtRecNo = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtRecNo"
            __ctrl.MaxLength = 15
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 79%; margin-top: 2px;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onKeyPress", "return decimalOnly(event, false,'B');")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            __ctrl.AutoPostBack = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
            __ctrl.CssClass = "Mandatory"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtCustomer() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtCustomer = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtCustomer"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControllblCheCaBank() As Label
            Dim __ctrl As Label = New Label()
            lblCheCaBank = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "lblCheCaBank"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(" No "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtChequeDD() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtChequeDD = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtChequeDD"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtReceiptAmt() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtReceiptAmt = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtReceiptAmt"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtCash() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtCash = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtCash"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtBalanceAmt() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            txtBalanceAmt = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtBalanceAmt"
            CType(__ctrl, IAttributeAccessor).SetAttribute("disabled", "disabled")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "font-weight: bold; text-align: right; width: 80%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtCard() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtCard = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtCard"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnViewInvoice() As Button
            Dim __ctrl As Button = New Button()
            btnViewInvoice = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnViewInvoice"
            __ctrl.Text = "Marked Invoices"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            __ctrl.UseSubmitBehavior = False
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtCheque() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtCheque = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtCheque"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtbank() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtbank = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "txtbank"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtInvNo() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            txtInvNo = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtInvNo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 80%;margin-top:3px;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            __ctrl.AutoPostBack = False
            CType(__ctrl, IAttributeAccessor).SetAttribute("pasteable", "")
            __ctrl.CssClass = "Mandatory"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnInvSearch() As ImageButton
            Dim __ctrl As ImageButton = New ImageButton()
            btnInvSearch = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ToolTip = "Search"
            __ctrl.ImageUrl = "../img/search.png"
            __ctrl.AccessKey = "R"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px; display: inline-block; vertical-align: middle; float: right;")
            __ctrl.ID = "btnInvSearch"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("UseSubmitBehavior", "false")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtInsuClaimId() As HtmlInputText
            Dim __ctrl As HtmlInputText = New HtmlInputText()
            txtInsuClaimId = __ctrl
            __ctrl.ID = "txtInsuClaimId"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtInvocieDate() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtInvocieDate = __ctrl
            __ctrl.ID = "txtInvocieDate"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtPaidAmt() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            txtPaidAmt = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtPaidAmt"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 79%; text-align: right;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onfocus", "this.select();")
            __ctrl.CssClass = "Mandatory lblDecimal"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnPaidAmount() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnPaidAmount = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnPaidAmount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnSelBillDate() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnSelBillDate = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnSelBillDate"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhdnSelCompanyName() As HtmlInputHidden
            Dim __ctrl As HtmlInputHidden = New HtmlInputHidden()
            hdnSelCompanyName = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnSelCompanyName"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtInsurComap() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtInsurComap = __ctrl
            __ctrl.ID = "txtInsurComap"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtRejctionAmt() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtRejctionAmt = __ctrl
            __ctrl.ID = "txtRejctionAmt"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 lblDecimal ")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtCredit() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtCredit = __ctrl
            __ctrl.ID = "txtCredit"
            __ctrl.Disabled = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 lblDecimal")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtExtraAmt() As HtmlGenericControl
            Dim __ctrl As HtmlGenericControl = New HtmlGenericControl("div")
            txtExtraAmt = __ctrl
            __ctrl.ID = "txtExtraAmt"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2  lblDecimal")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Write Off"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtWriteoff() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            txtWriteoff = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtWriteoff"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 2px; width: 49.5%; height: 19%; text-align: right;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            Dim writeOffBox As TextBox
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            writeOffBox = Me.__BuildControltxtWriteoff()
            __parser.AddParsedSubObject(writeOffBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control15() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Discount Amount "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtDiscount() As TextBox
            Dim __ctrl As TextBox = New TextBox()
            txtDiscount = __ctrl
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "txtDiscount"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 2px; width: 49.5%; height: 19%; text-align: right;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control16() As HtmlTableCell
            Dim __ctrl As HtmlTableCell = New HtmlTableCell("td")
            Dim discountBox As TextBox
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            discountBox = Me.__BuildControltxtDiscount()
            __parser.AddParsedSubObject(discountBox)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control12(ByVal __ctrl As HtmlTableCellCollection)
            Dim writeOffLabelCell As HtmlTableCell = Me.__BuildControl__control13()
            __ctrl.Add(writeOffLabelCell)
            Dim writeOffCell As HtmlTableCell = Me.__BuildControl__control14()
            __ctrl.Add(writeOffCell)
            Dim discountLabelCell As HtmlTableCell = Me.__BuildControl__control15()
            __ctrl.Add(discountLabelCell)
            Dim discountCell As HtmlTableCell = Me.__BuildControl__control16()
            __ctrl.Add(discountCell)
        End Sub
    End Class
End Namespace
