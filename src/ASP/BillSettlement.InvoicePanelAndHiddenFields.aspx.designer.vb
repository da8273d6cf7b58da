Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class insurance_billsettlement_aspx
    Inherits Global.Insurance_BillSettlement

    <DebuggerNonUserCode()>
    Private Function __BuildControldivWritDisc() As HtmlTableRow
        Dim result As HtmlTableRow
        Dim ctrl As HtmlTableRow = New HtmlTableRow()
        divWritDisc = ctrl
        ctrl.ID = "divWritDisc"
        ctrl.Visible = False
        __BuildControl__control12(ctrl.Cells)
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtPatName() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtPatName = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPatName"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("disabled", "disabled")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 ")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtBalance() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        txtBalance = ctrl
        ctrl.ID = "txtBalance"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "bedshift_popup_txt2 lblDecimal")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRejctioncat() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtRejctioncat = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRejctioncat"
        ctrl.MaxLength = 25
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 75%;")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlimgViewrej() As Button
        Dim result As Button
        Dim ctrl As Button = New Button()
        imgViewrej = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "imgViewrej"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-left: 5px;")
        ctrl.Text = "View"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        ctrl.UseSubmitBehavior = False
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRejctionDescr() As HtmlTextArea
        Dim result As HtmlTextArea
        Dim ctrl As HtmlTextArea = New HtmlTextArea()
        txtRejctionDescr = ctrl
        ctrl.ID = "txtRejctionDescr"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%; height: 25px; font-weight: bold;")
        ctrl.Disabled = True
        ctrl.Cols = 20
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
        ctrl.Rows = 2
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControltxtRemarks() As TextBox
        Dim result As TextBox
        Dim ctrl As TextBox = New TextBox()
        txtRemarks = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtRemarks"
        ctrl.MaxLength = 25
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 80%; resize: none; height: 25px;")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "DisplayText")
        ctrl.TextMode = TextBoxMode.MultiLine
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivInvoice() As HtmlGenericControl
        Dim result As HtmlGenericControl
        Dim ctrl As HtmlGenericControl = New HtmlGenericControl("div")
        divInvoice = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divInvoice"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 3px; box-sizing: border-box; width: 100%;")
        Dim invNoBox As TextBox
        Dim rejectionAmtDiv, creditDiv, extraAmtDiv As HtmlGenericControl
        Dim writDiscRow As HtmlTableRow
        Dim patNameBox As TextBox
        Dim balanceDiv As HtmlGenericControl
        Dim rejectionCatBox As TextBox
        Dim viewRejButton As Button
        Dim rejectionDescrArea As HtmlTextArea
        Dim remarksBox As TextBox
        Dim invSearchButton As ImageButton
        Dim insuClaimIdInput As HtmlInputText
        Dim invoiceDateDiv As HtmlGenericControl
        Dim paidAmtBox As TextBox
        Dim paidAmountHidden, selBillDateHidden, selCompanyNameHidden As HtmlInputHidden
        Dim insurCompanyDiv As HtmlGenericControl
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35380, 621, True))
        invNoBox = __BuildControltxtInvNo()
        parser.AddParsedSubObject(invNoBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        invSearchButton = __BuildControlbtnInvSearch()
        parser.AddParsedSubObject(invSearchButton)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36001, 282, True))
        insuClaimIdInput = __BuildControltxtInsuClaimId()
        parser.AddParsedSubObject(insuClaimIdInput)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>Bill Date</td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        invoiceDateDiv = __BuildControltxtInvocieDate()
        parser.AddParsedSubObject(invoiceDateDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>Paid Amount</td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        paidAmtBox = __BuildControltxtPaidAmt()
        parser.AddParsedSubObject(paidAmtBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        paidAmountHidden = __BuildControlhdnPaidAmount()
        parser.AddParsedSubObject(paidAmountHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        selBillDateHidden = __BuildControlhdnSelBillDate()
        parser.AddParsedSubObject(selBillDateHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        selCompanyNameHidden = __BuildControlhdnSelCompanyName()
        parser.AddParsedSubObject(selCompanyNameHidden)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36283, 268, True))
        insurCompanyDiv = __BuildControltxtInsurComap()
        parser.AddParsedSubObject(insurCompanyDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>Rejection Amount </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        rejectionAmtDiv = __BuildControltxtRejctionAmt()
        parser.AddParsedSubObject(rejectionAmtDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36551, 257, True))
        creditDiv = __BuildControltxtCredit()
        parser.AddParsedSubObject(creditDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>Extra Amount </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        extraAmtDiv = __BuildControltxtExtraAmt()
        parser.AddParsedSubObject(extraAmtDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                                "))
        writDiscRow = __BuildControldivWritDisc()
        parser.AddParsedSubObject(writDiscRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <tr>" & vbCrLf & "                                    <td>Patient Name</td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        patNameBox = __BuildControltxtPatName()
        parser.AddParsedSubObject(patNameBox)
        parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "                                    <td>Balance</td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        balanceDiv = __BuildControltxtBalance()
        parser.AddParsedSubObject(balanceDiv)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(36808, 556, True))
        rejectionCatBox = __BuildControltxtRejctioncat()
        parser.AddParsedSubObject(rejectionCatBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        viewRejButton = __BuildControlimgViewrej()
        parser.AddParsedSubObject(viewRejButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>Rejection Description</td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        rejectionDescrArea = __BuildControltxtRejctionDescr()
        parser.AddParsedSubObject(rejectionDescrArea)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>Remarks</td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        "))
        remarksBox = __BuildControltxtRemarks()
        parser.AddParsedSubObject(remarksBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            </table>" & vbCrLf & "                        </div>" & vbCrLf & vbCrLf & "                    "))
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlHMODE() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        HMODE = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "HMODE"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnDecimal() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnDecimal = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnDecimal"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhfDecimalCount() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hfDecimalCount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hfDecimalCount"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidRccSlno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidRccSlno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidRccSlno"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidModSlno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidModSlno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidModSlno"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOldBatch() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidOldBatch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidOldBatch"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidFinish() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidFinish = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidFinish"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidModule() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidModule = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidModule"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidOldInvoice() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidOldInvoice = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidOldInvoice"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidnInvNo() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidnInvNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidnInvNo"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidBackupSlno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidBackupSlno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidBackupSlno"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidBackupModule() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidBackupModule = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidBackupModule"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnmultibatch() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        btnmultibatch = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        ctrl.ID = "btnmultibatch"
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidnRecpSlno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidnRecpSlno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidnRecpSlno"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnBatchSlno() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnBatchSlno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnBatchSlno"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdntxtrecNo() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdntxtrecNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdntxtrecNo"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidAction() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidAction = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidAction"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "width: 50px")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidPaidAmt() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidPaidAmt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidPaidAmt"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnCredit() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hdnCredit = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdnCredit"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidExtraAmt() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidExtraAmt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidExtraAmt"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidRejAmt() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidRejAmt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidRejAmt"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidWriteOff() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidWriteOff = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidWriteOff"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidDiscount() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidDiscount = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidDiscount"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidRcnAmt() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidRcnAmt = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidRcnAmt"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidTotamount() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidTotamount = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidTotamount"
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidRcNo() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidRcNo = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hidRcNo"
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnViewInv() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        hdnViewInv = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "hdnViewInv"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnPaidButn() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        hdnPaidButn = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "hdnPaidButn"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhdnInvBtn() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        hdnInvBtn = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "hdnInvBtn"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidrcnSL() As HtmlInputButton
        Dim result As HtmlInputButton
        Dim ctrl As HtmlInputButton = New HtmlInputButton()
        hidrcnSL = ctrl
        ctrl.TemplateControl = Me
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "hidrcnSL"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidFocusElement() As HtmlInputHidden
        Dim result As HtmlInputHidden
        Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
        hidFocusElement = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidFocusElement"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        result = ctrl
        Return result
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSave() As Button
        Dim result As Button
        Dim ctrl As Button = New Button()
        btnSave = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSave"
        ctrl.Text = "Save[Alt+S]"
        ctrl.AccessKey = "S"
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        DirectCast(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 30px; width: 100px; top: 0px; left: 0px;")
        ctrl.UseSubmitBehavior = False
        result = ctrl
        Return result
    End Function
End Class
End Namespace
