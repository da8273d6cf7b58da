Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
Partial Public Class insurance_billsettlement_aspx
    Inherits Global.Insurance_BillSettlement

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control11(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""TitleDisplay"" style=""z-index: 0;"">" & vbCrLf & "                        Bill Settlement" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
        Dim divRightCloseButtonCtl As HtmlGenericControl = __BuildControlDivRightCloseButton()
        parser.AddParsedSubObject(divRightCloseButtonCtl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47333, 590, True))
        Dim txtRecNoCtl As TextBox = __BuildControltxtRecNo()
        parser.AddParsedSubObject(txtRecNoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>Customer" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim txtCustomerCtl As HtmlGenericControl = __BuildControltxtCustomer()
        parser.AddParsedSubObject(txtCustomerCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & vbCrLf & "                            </tr>" & vbCrLf & "                            <tr>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim lblCheCaBankCtl As Label = __BuildControllblCheCaBank()
        parser.AddParsedSubObject(lblCheCaBankCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim txtChequeDDCtl As HtmlGenericControl = __BuildControltxtChequeDD()
        parser.AddParsedSubObject(txtChequeDDCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>Receipt Amount" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim txtReceiptAmtCtl As HtmlGenericControl = __BuildControltxtReceiptAmt()
        parser.AddParsedSubObject(txtReceiptAmtCtl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(47923, 265, True))
        Dim txtCashCtl As HtmlGenericControl = __BuildControltxtCash()
        parser.AddParsedSubObject(txtCashCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td>Balance Amount" & vbCrLf & "                                </td>" & vbCrLf & "                                <td>" & vbCrLf & "                                    "))
        Dim txtBalanceAmtCtl As TextBox = __BuildControltxtBalanceAmt()
        parser.AddParsedSubObject(txtBalanceAmtCtl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48188, 265, True))
        Dim txtCardCtl As HtmlGenericControl = __BuildControltxtCard()
        parser.AddParsedSubObject(txtCardCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td></td>" & vbCrLf & "                                <td rowspan=""2"">" & vbCrLf & "                                    "))
        Dim btnViewInvoiceCtl As Button = __BuildControlbtnViewInvoice()
        parser.AddParsedSubObject(btnViewInvoiceCtl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48453, 267, True))
        Dim txtChequeCtl As HtmlGenericControl = __BuildControltxtCheque()
        parser.AddParsedSubObject(txtChequeCtl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(48720, 308, True))
        Dim txtbankCtl As HtmlGenericControl = __BuildControltxtbank()
        parser.AddParsedSubObject(txtbankCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                                <td></td>" & vbCrLf & "                                <td></td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                    "))
        Dim divInvoiceCtl As HtmlGenericControl = __BuildControldivInvoice()
        parser.AddParsedSubObject(divInvoiceCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                    <div>" & vbCrLf & "                        "))
        Dim hmodeCtl As HtmlInputHidden = __BuildControlHMODE()
        parser.AddParsedSubObject(hmodeCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hdnDecimalCtl As HtmlInputHidden = __BuildControlhdnDecimal()
        parser.AddParsedSubObject(hdnDecimalCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hfDecimalCountCtl As HtmlInputHidden = __BuildControlhfDecimalCount()
        parser.AddParsedSubObject(hfDecimalCountCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidRccSlnoCtl As HtmlInputHidden = __BuildControlhidRccSlno()
        parser.AddParsedSubObject(hidRccSlnoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidModSlnoCtl As HtmlInputHidden = __BuildControlhidModSlno()
        parser.AddParsedSubObject(hidModSlnoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidOldBatchCtl As HtmlInputHidden = __BuildControlhidOldBatch()
        parser.AddParsedSubObject(hidOldBatchCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidFinishCtl As HtmlInputHidden = __BuildControlhidFinish()
        parser.AddParsedSubObject(hidFinishCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidModuleCtl As HtmlInputHidden = __BuildControlhidModule()
        parser.AddParsedSubObject(hidModuleCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidOldInvoiceCtl As HtmlInputHidden = __BuildControlhidOldInvoice()
        parser.AddParsedSubObject(hidOldInvoiceCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidnInvNoCtl As HtmlInputHidden = __BuildControlhidnInvNo()
        parser.AddParsedSubObject(hidnInvNoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidBackupSlnoCtl As HtmlInputHidden = __BuildControlhidBackupSlno()
        parser.AddParsedSubObject(hidBackupSlnoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidBackupModuleCtl As HtmlInputHidden = __BuildControlhidBackupModule()
        parser.AddParsedSubObject(hidBackupModuleCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim btnmultibatchCtl As HtmlInputButton = __BuildControlbtnmultibatch()
        parser.AddParsedSubObject(btnmultibatchCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidnRecpSlnoCtl As HtmlInputHidden = __BuildControlhidnRecpSlno()
        parser.AddParsedSubObject(hidnRecpSlnoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hdnBatchSlnoCtl As HtmlInputHidden = __BuildControlhdnBatchSlno()
        parser.AddParsedSubObject(hdnBatchSlnoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hdntxtrecNoCtl As HtmlInputHidden = __BuildControlhdntxtrecNo()
        parser.AddParsedSubObject(hdntxtrecNoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidActionCtl As HtmlInputHidden = __BuildControlhidAction()
        parser.AddParsedSubObject(hidActionCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidPaidAmtCtl As HtmlInputHidden = __BuildControlhidPaidAmt()
        parser.AddParsedSubObject(hidPaidAmtCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hdnCreditCtl As HtmlInputHidden = __BuildControlhdnCredit()
        parser.AddParsedSubObject(hdnCreditCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidExtraAmtCtl As HtmlInputHidden = __BuildControlhidExtraAmt()
        parser.AddParsedSubObject(hidExtraAmtCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidRejAmtCtl As HtmlInputHidden = __BuildControlhidRejAmt()
        parser.AddParsedSubObject(hidRejAmtCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidWriteOffCtl As HtmlInputHidden = __BuildControlhidWriteOff()
        parser.AddParsedSubObject(hidWriteOffCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidDiscountCtl As HtmlInputHidden = __BuildControlhidDiscount()
        parser.AddParsedSubObject(hidDiscountCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidRcnAmtCtl As HtmlInputHidden = __BuildControlhidRcnAmt()
        parser.AddParsedSubObject(hidRcnAmtCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidTotamountCtl As HtmlInputHidden = __BuildControlhidTotamount()
        parser.AddParsedSubObject(hidTotamountCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidRcNoCtl As HtmlInputHidden = __BuildControlhidRcNo()
        parser.AddParsedSubObject(hidRcNoCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hdnViewInvCtl As HtmlInputButton = __BuildControlhdnViewInv()
        parser.AddParsedSubObject(hdnViewInvCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hdnPaidButnCtl As HtmlInputButton = __BuildControlhdnPaidButn()
        parser.AddParsedSubObject(hdnPaidButnCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hdnInvBtnCtl As HtmlInputButton = __BuildControlhdnInvBtn()
        parser.AddParsedSubObject(hdnInvBtnCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidrcnSLCtl As HtmlInputButton = __BuildControlhidrcnSL()
        parser.AddParsedSubObject(hidrcnSLCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Dim hidFocusElementCtl As HtmlInputHidden = __BuildControlhidFocusElement()
        parser.AddParsedSubObject(hidFocusElementCtl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49028, 290, True))
        Dim divBottomSaveCtl As HtmlGenericControl = __BuildControldivBottomSave()
        parser.AddParsedSubObject(divBottomSaveCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & vbCrLf & "                    "))
        Dim divRejectionCtl As HtmlGenericControl = __BuildControldivRejection()
        parser.AddParsedSubObject(divRejectionCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    </div>" & vbCrLf & "                   " & vbCrLf & "                    "))
        Dim divSearchInvoiceCtl As HtmlGenericControl = __BuildControldivSearchInvoice()
        parser.AddParsedSubObject(divSearchInvoiceCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim divListInvoiceCtl As HtmlGenericControl = __BuildControldivListInvoice()
        parser.AddParsedSubObject(divListInvoiceCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim divMarkingCtl As HtmlGenericControl = __BuildControldivMarking()
        parser.AddParsedSubObject(divMarkingCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim divTableDetlCtl As HtmlGenericControl = __BuildControlDiv_Table_Detl()
        parser.AddParsedSubObject(divTableDetlCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControl__control141() As AsyncPostBackTrigger
        Dim trigger As New AsyncPostBackTrigger()
        trigger.ControlID = "hdnPaidButn"
        Return trigger
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control140(ByVal __ctrl As UpdatePanelTriggerCollection)
        Dim trigger As AsyncPostBackTrigger = __BuildControl__control141()
        __ctrl.Add(trigger)
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel1 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control11))
        panel.ID = "UpdatePanel1"
        __BuildControl__control140(panel.Triggers)
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControllblBanner() As Label
        Dim lbl As New Label()
        lblBanner = lbl
        lbl.ApplyStyleSheetSkin(Me)
        lbl.ID = "lblBanner"
        Return lbl
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control143(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "grdAltItemStyle"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control144(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "grdItemStyle"
    End Sub

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control145(ByVal __ctrl As TableItemStyle)
        __ctrl.Font.Bold = True
        __ctrl.CssClass = "HDRLEFT"
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControldgBVBill() As DataGrid
        Dim grid As New DataGrid()
        dgBVBill = grid
        grid.ApplyStyleSheetSkin(Me)
        grid.ID = "dgBVBill"
        grid.Width = New Unit(100.0R, UnitType.Percentage)
        grid.CellSpacing = 1
        grid.CssClass = "grdDetails "
        grid.BorderStyle = BorderStyle.None
        __BuildControl__control143(grid.AlternatingItemStyle)
        __BuildControl__control144(grid.ItemStyle)
        __BuildControl__control145(grid.HeaderStyle)
        Return grid
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivBVList() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divBVList = div
        CType(div, IAttributeAccessor).SetAttribute("class", "grdList")
        div.ID = "divBVList"
        CType(div, IAttributeAccessor).SetAttribute("style", "overflow: auto; width: 100%; height: 350px;")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
        Dim gridCtl As DataGrid = __BuildControldgBVBill()
        parser.AddParsedSubObject(gridCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlhidSVMode() As HtmlInputHidden
        Dim hidden As New HtmlInputHidden()
        hidSVMode = hidden
        hidden.ID = "hidSVMode"
        CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
        Return hidden
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnSVClose() As Button
        Dim btn As New Button()
        btnSVClose = btn
        btn.ApplyStyleSheetSkin(Me)
        btn.ID = "btnSVClose"
        btn.Text = "Close"
        btn.CssClass = "btnNormal"
        btn.UseSubmitBehavior = False
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControldivViewSettlement() As HtmlGenericControl
        Dim div As New HtmlGenericControl("div")
        divViewSettlement = div
        div.TemplateControl = Me
        div.ID = "divViewSettlement"
        CType(div, IAttributeAccessor).SetAttribute("class", "LGBorder")
        CType(div, IAttributeAccessor).SetAttribute("style", "width: 90%; position: absolute; box-sizing: border-box; border-radius: 5px; z-index: 1; cursor: pointer; display: block; background-color: rgb(247, 247, 247); enable-background: accumulate; border: 1px solid grey;top:10%;left:50%;margin-left:-45%")
        Dim parser As IParserAccessor = div
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                        <h2 style=""color: black; border-radius: 4px; text-shadow: none; font-size: 12px; width: 100%; padding: 8px; margin: 0px; box-sizing: border-box;"">" & vbCrLf & "                            "))
        Dim bannerCtl As Label = __BuildControllblBanner()
        parser.AddParsedSubObject(bannerCtl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(49318, 869, True))
        Dim listCtl As HtmlGenericControl = __BuildControldivBVList()
        parser.AddParsedSubObject(listCtl)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(50187, 430, True))
        Dim modeCtl As HtmlInputHidden = __BuildControlhidSVMode()
        parser.AddParsedSubObject(modeCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim closeCtl As Button = __BuildControlbtnSVClose()
        parser.AddParsedSubObject(closeCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </table>" & vbCrLf & "                    "))
        Return div
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlbtnCheckInvoice() As HtmlInputButton
        Dim btn As New HtmlInputButton()
        btnCheckInvoice = btn
        btn.TemplateControl = Me
        CType(btn, IAttributeAccessor).SetAttribute("type", "button")
        CType(btn, IAttributeAccessor).SetAttribute("style", "display: none;")
        btn.ID = "btnCheckInvoice"
        Return btn
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControl__control142(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim settlementCtl As HtmlGenericControl = __BuildControldivViewSettlement()
        parser.AddParsedSubObject(settlementCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim checkCtl As HtmlInputButton = __BuildControlbtnCheckInvoice()
        parser.AddParsedSubObject(checkCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
    End Sub

    <DebuggerNonUserCode()>
    Private Function __BuildControlUpdatePanel2() As UpdatePanel
        Dim panel As New UpdatePanel()
        UpdatePanel2 = panel
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control142))
        panel.ID = "UpdatePanel2"
        Return panel
    End Function

    <DebuggerNonUserCode()>
    Private Function __BuildControlform1() As HtmlForm
        Dim form As New HtmlForm()
        form1 = form
        form.ID = "form1"
        CType(form, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Dim parser As IParserAccessor = form
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim scriptManagerCtl As ScriptManager = __BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManagerCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "        "))
        Dim progressCtl As UpdateProgress = __BuildControlUpdateProgess1()
        parser.AddParsedSubObject(progressCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        Dim overlayCtl As HtmlGenericControl = __BuildControldivdialogoverlay()
        parser.AddParsedSubObject(overlayCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""SummaryDiv"" style=""height: 537px; width: 100%; padding: 3px; margin-top: 35px; box-sizing: border-box; overflow: auto;"">" & vbCrLf & "            "))
        Dim panel1Ctl As UpdatePanel = __BuildControlUpdatePanel1()
        parser.AddParsedSubObject(panel1Ctl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "            "))
        Dim panel2Ctl As UpdatePanel = __BuildControlUpdatePanel2()
        parser.AddParsedSubObject(panel2Ctl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    "))
        Return form
    End Function

    <DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As insurance_billsettlement_aspx)
        __ctrl.EnableEventValidation = False
        InitializeCulture()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html  >" & vbCrLf & vbCrLf & "<html>" & vbCrLf))
        Dim headCtl As HtmlHead = __BuildControl__control2()
        parser.AddParsedSubObject(headCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & vbCrLf & "    "))
        Dim formCtl As HtmlForm = __BuildControlform1()
        parser.AddParsedSubObject(formCtl)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
        AddWrappedFileDependencies(__fileDependencies)
        Request.ValidateInput()
    End Sub

    <DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return -439538328
    End Function

    <DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace

Namespace __ASP
Friend Class FastObjectFactory_app_web_billsettlement_aspx_9c164dc4

    Private Sub New()
    End Sub

    Public Shared Function Create_ASP_insurance_billsettlement_aspx() As Object
        Return New Global.ASP.insurance_billsettlement_aspx()
    End Function
End Class
End Namespace
