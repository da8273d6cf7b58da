#Region "Imports"

Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS.Core
Imports System.Drawing
Imports System.IO

#End Region

Partial Class Insurance_BillSettlement
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Loads the batch the user picked from the batch list, whose serial is in hdnBatchSlno. Like
    ''' CheckBatchEntry, it refuses a finished batch or a cheque amount of zero or less, and
    ''' rebuilds and saves a non-positive balance. It then clears HMODE, reruns txtRecNo_TextChanged
    ''' so the normal receipt load fills the page, and closes the list and dialogs.
    ''' </summary>
    Protected Sub btnmultibatch_ServerClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnmultibatch.ServerClick
        Try
            Dim total As Double
            Dim balnc As Double
            Dim coll As Double
            Dim finish As String
            Dim cheamount As Double
            Dim rccslno As String
            rccslno = hdnBatchSlno.Value
            Dim dtVal As New DataTable
            Dim dtColl As New DataTable
            If hdnBatchSlno.Value <> "" Then
                dtVal = InsuranceBLL.BatchDetails(hdnBatchSlno.Value, "Sa")
                ' With no row returned the checks are skipped and rccslno keeps the selected
                ' serial, so the reload below still runs for it.
                If dtVal.Rows.Count > 0 Then
                    total = IIf(IsDBNull(dtVal.Rows(0)("Balance")), 0, Val(dtVal.Rows(0)("Balance")))
                    finish = IIf(IsDBNull(dtVal.Rows(0)("Rcc_Finish")), "", dtVal.Rows(0)("Rcc_Finish"))
                    cheamount = IIf(IsDBNull(dtVal.Rows(0)("cheAmount")), 0, Val(dtVal.Rows(0)("cheAmount")))
                    rccslno = IIf(IsDBNull(dtVal.Rows(0)("Rcc_Slno")), "", dtVal.Rows(0)("Rcc_Slno"))
                    If finish = "Y" Then
                        RunScript("ShowError('Warning','Settlement finished batch');", False)
                        Exit Sub
                    Else
                        If cheamount <= 0 Then
                            RunScript("ShowError('Warning','Balance total found zero');", False)
                            Exit Sub
                        End If
                        ' A non-positive stored balance is rebuilt from the "S" query. No row or
                        ' nothing collected leaves the whole cheque amount; otherwise it is the
                        ' cheque amount minus the collected amount, so 5000 with 2000 collected
                        ' gives 3000.
                        If Val(total) <= 0 Then
                            dtColl = InsuranceBLL.BatchDetails(hdnBatchSlno.Value, "S")
                            If dtColl.Rows.Count > 0 Then
                                coll = IIf(IsDBNull(dtColl.Rows(0)("Coll")), 0, dtColl.Rows(0)("Coll"))
                                If coll = 0 Then
                                    balnc = cheamount
                                Else
                                    balnc = cheamount - coll
                                End If
                            Else
                                balnc = cheamount
                            End If
                            total = balnc
                        End If
                        If total = 0 Then
                            RunScript("ShowError('Warning','Balance total found zero');", False)
                            Exit Sub
                        End If
                        InsuranceBLL.UpdateCollectnBalnc(total, rccslno)
                        hidRccSlno.Value = rccslno

                    End If
                End If
            Else
                RunScript("ShowError('Warning','No records found against the selected batch no');", False)
                Exit Sub
            End If
            ' The TextChanged handler compares txtRecNo with hidOldBatch. A match calls
            ' CheckBatchEntry directly, which looks the batch up by the serial in hidRccSlno.
            hidOldBatch.Value = hidnRecpSlno.Value
            hidRccSlno.Value = rccslno
            ' HMODE must not be "Bind" here, or the handler called next would return at once.
            HMODE.Value = ""
            ' Calls the TextChanged handler directly to clear the fields and load the chosen
            ' batch; the handler ignores its sender and event arguments.
            txtRecNo_TextChanged(hidRccSlno.Value, Nothing)
            divListInvoice.Visible = False
            divSearchInvoice.Visible = False
            divViewSettlement.Visible = False
            divdialogoverlay.Visible = False
            ' Empties the batch grid so the old list is not shown again.
            dgLIBatch.DataSource = Nothing
            dgLIBatch.DataBind()

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Marks the action as add and calls BackupReceiptDetails with "D" for the current module and
    ''' invoice. It then prepares the form for a new invoice.
    ''' </summary>
    Protected Sub btnAdd_Click(sender As Object, e As System.EventArgs) Handles btnAdd.Click
        hidAction.Value = "A"
        InsuranceBLL.BackupReceiptDetails(hidModule.Value, hidnInvNo.Value, "D")
        AddingInvoice()
    End Sub

    ''' <summary>
    ''' Reads the batch's remaining balance with the "E" option and stops with a warning when it is
    ''' zero. Otherwise it unlocks the invoice, paid-amount, claim and rejection inputs and keeps
    ''' write-off and discount read-only. It also empties every invoice field and hidden invoice
    ''' identifier.
    ''' </summary>
    Function AddingInvoice() As Boolean
        Dim dtBatch As New DataTable
        dtBatch = InsuranceBLL.BatchDetails(hidRccSlno.Value, "E")
        If dtBatch.Rows.Count > 0 Then
            txtBalance.InnerText = Format(IIf(IsDBNull(dtBatch.Rows(0)("Balance")), 0, Val(dtBatch.Rows(0)("Balance"))), hdnDecimal.Value)
        Else
            txtBalance.InnerText = Format(0, hdnDecimal.Value)
        End If
        If Val(txtBalance.InnerText) = 0 Then
            setalert("Balance amount found zero..")
            Exit Function
        End If
        btnSave.Visible = True
        btnAdd.Visible = False
        btnEdit.Visible = False
        btnDelete.Visible = False
        txtInsuClaimId.Disabled = False
        txtInvNo.Enabled = True
        txtPaidAmt.Enabled = True
        txtRejctioncat.Enabled = True
        btnSave.Visible = True
        txtInvNo.CssClass = "Topred"
        txtPaidAmt.CssClass = "Topred"
        txtRemarks.Attributes.Remove("Class")
        txtRemarks.Attributes.Remove("readonly")
        txtWriteoff.Enabled = False
        txtDiscount.Enabled = False
        txtWriteoff.CssClass = "DisplayText"
        txtDiscount.CssClass = "DisplayText"
        upControl = Me.Page.FindControl("UpdatePanel1")
        txtInvNo.Text = ""
        txtInvocieDate.InnerText = ""
        txtInsurComap.InnerText = ""
        txtInsuClaimId.Value = ""
        txtCredit.InnerText = ""
        txtPatName.Text = ""
        txtPaidAmt.Text = ""
        hdnCredit.Value = ""
        txtWriteoff.Text = ""
        txtDiscount.Text = ""
        txtRejctionAmt.InnerText = ""
        txtExtraAmt.InnerText = ""
        ' A new invoice starts with the whole remaining batch balance available.
        txtBalanceAmt.Text = txtBalance.InnerText
        txtRemarks.Text = ""
        ' AddOnSave reads the module and bill serial to find the bill, so they stay empty until an
        ' invoice is chosen again.
        hidModSlno.Value = ""
        hidModule.Value = ""
        hidOldInvoice.Value = ""
        txtInvNo.Focus()
        hidFocusElement.Value = "txtInvNo"
        btnInvSearch.Visible = True
    End Function

    ''' <summary>
    ''' Prepares the open invoice for editing. The amount available is the batch balance plus what
    ''' this invoice has already paid, so a balance of 200 with 300 already paid shows 500.
    ''' hidAction "E" makes EditOnSave fetch the existing detail row.
    ''' </summary>
    Protected Sub btnEdit_Click(sender As Object, e As System.EventArgs) Handles btnEdit.Click
        Dim dtBatch As New DataTable
        dtBatch = InsuranceBLL.BatchDetails(hidRccSlno.Value, "E")
        If dtBatch.Rows.Count > 0 Then
            txtBalance.InnerText = Format(IIf(IsDBNull(dtBatch.Rows(0)("Balance")), 0, Val(dtBatch.Rows(0)("Balance"))), hdnDecimal.Value)
        Else
            txtBalance.InnerText = Format(0, hdnDecimal.Value)
        End If
        txtBalanceAmt.Text = Format(Val(txtBalance.InnerText) + Val(hidPaidAmt.Value), hdnDecimal.Value)
        btnSave.Visible = True
        btnAdd.Visible = False
        btnEdit.Visible = False
        btnDelete.Visible = False
        txtInsuClaimId.Disabled = False
        txtPaidAmt.Enabled = True
        txtRejctioncat.Enabled = True
        imgViewrej.Visible = True
        imgViewrej.Enabled = True
        btnSave.Visible = True
        hidAction.Value = "E"
        txtInsuClaimId.Focus()
        txtRejctioncat.Text = ""
        txtRemarks.Enabled = True

    End Sub

    ''' <summary>
    ''' Saves changes to an existing invoice settlement. Once CheckOnSave passes, it reads the
    ''' stored detail row ("CE") for the user code and entry date and requires a customer for the
    ''' receipt. It then sends the new screen values, with the previous amounts held in hidden
    ''' fields, to UpdateBillFinalDetails with "E". A String result is an error message to show; a
    ''' Boolean result means the update went through.
    ''' </summary>
    Public Sub EditOnSave()
        Dim dtVal As New DataTable
        Dim bllDto As New ReceiptBillDetailsDto
        Try
            Dim countpay As Double
            If CheckOnSave() = False Then
                Exit Sub
            End If
            If hidAction.Value = "E" Then
                dtVal = InsuranceBLL.CheckMultipleBatch(hidRccSlno.Value, "CE", hidModSlno.Value, hidModule.Value, "", hidrcnSL.Value)
            End If
            Dim UserCode As String
            Dim editdate As Date
            If hidAction.Value = "E" Then
                ' With no stored row, or a null entry date, the user code stays Nothing and the
                ' edit date stays the default Date.
                If dtVal.Rows.Count > 0 Then
                    UserCode = IIf(IsDBNull(dtVal.Rows(0)("Us_Code")), "", dtVal.Rows(0)("Us_Code"))
                    If IsDBNull(dtVal.Rows(0)("Rcd_Entereddate")) = False Then
                        editdate = CDate(dtVal.Rows(0)("Rcd_Entereddate"))
                    Else
                        editdate = Nothing
                    End If
                End If
            End If

            Dim Cn_Code As String
            Cn_Code = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "")
            If Cn_Code = "" Then
                RunScript("ShowError('Warning','Customer against receipt not found');", False)
                Exit Sub
            End If

            countpay = (Val(txtPaidAmt.Text) - Val(txtExtraAmt.InnerText) + Val(txtWriteoff.Text) + Val(txtDiscount.Text)) - (Val(hidRcnAmt.Value) + Val(hidWriteOff.Value) + Val(hidDiscount.Value))

            ' Net amount settled on the invoice is paid minus extra plus write-off plus discount,
            ' so 500 paid, 20 extra, 50 written off and no discount give 530.
            hidTotamount.Value = Val(txtPaidAmt.Text) - Val(txtExtraAmt.InnerText) + Val(txtWriteoff.Text) + Val(txtDiscount.Text)

            bllDto.Remarks = txtRemarks.Text
            bllDto.WriteOff = txtWriteoff.Text
            bllDto.paidamt = txtPaidAmt.Text
            bllDto.Disput = txtWriteoff.Text
            bllDto.ExtraAmount = txtExtraAmt.InnerText
            bllDto.ClaimNo = txtInsuClaimId.Value
            bllDto.rejcatCode = txtRejctioncat.Text
            bllDto.rejreason = txtRejctionDescr.Value
            bllDto.RecieptSlno = hidRccSlno.Value
            bllDto.Modules = hidModule.Value
            bllDto.Rcn_Sl = hidrcnSL.Value
            bllDto.RejectedAmount = txtRejctionAmt.InnerText
            ' CDbl throws on empty or non-numeric text, and the Catch then logs it with nothing
            ' saved. DeleteOnSave reads the same fields with Val, which gives 0 instead.
            bllDto.hidDiscount = CDbl(hidDiscount.Value)
            bllDto.hidPaidamt = CDbl(hidPaidAmt.Value)
            bllDto.hidWriteOff = CDbl(hidWriteOff.Value)
            bllDto.Editdate = editdate
            bllDto.UserCode = UserCode
            bllDto.hidExtraAmt = CDbl(hidExtraAmt.Value)
            bllDto.hidRejAmt = CDbl(hidRejAmt.Value)
            bllDto.invBalanamt = txtBalance.InnerText
            bllDto.hidRcnAmt = CDbl(hidRcnAmt.Value)
            bllDto.BillSLNO = hidModSlno.Value
            Dim result As Object
            result = InsuranceBLL.UpdateBillFinalDetails(bllDto, "E")
            ' JavaScriptStringEncode escapes quotes and line breaks so the returned message can
            ' sit inside the single-quoted ShowError call.
            If TypeOf (result) Is String Then
                RunScript(" ShowError('Warning','" & HttpUtility.JavaScriptStringEncode(result) & "');", False)
                Exit Sub
            ElseIf TypeOf (result) Is Boolean Then
                ' After a successful update Delete is hidden and Save disabled, so the same values
                ' cannot be posted a second time from this screen.
                btnDelete.Visible = False
                RunScript(" ShowError('Warning','Data updated successfully');", False)
                btnSave.Enabled = False
                Exit Sub
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Sub CheckPaidEntry()
    End Sub

    ''' <summary>
    ''' Saves a new invoice settlement against the batch. It needs CheckOnSave and a customer code.
    ''' It loads the chosen bill by module, bill serial and customer, reads the batch row for its
    ''' receipt date and works out the claim status. Everything goes to UpdateBillFinalDetails with
    ''' "A"; a String result is shown as a warning and a Boolean one disables Save.
    ''' </summary>
    Public Sub AddOnSave()
        Dim Cn_Code As String
        Dim dtColl As New DataTable
        Dim bllDto As New ReceiptBillDetailsDto

        Try
            If CheckOnSave() = False Then
                Exit Sub
            End If
            Cn_Code = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "")
            If Cn_Code = "" Then
                RunScript("ShowError('Warning','Customer against receipt not found');", False)
                Exit Sub

            End If
            Dim Bmcslno As String
            Dim BillNo As String
            Dim invDate As Date
            Dim Patno As String
            Dim PatName As String
            Dim OuCode As String
            Dim CustCode As String
            ' No bill for this module, serial and customer stops the save with a warning and
            ' returns focus to the invoice number.
            dsDataGrid = InsuranceBLL.Billdata(hidModule.Value, hidModSlno.Value, Cn_Code)
            If dsDataGrid.Rows.Count > 0 Then
                Bmcslno = IIf(IsDBNull(dsDataGrid.Rows(0)("Bmc_Slno")), "", dsDataGrid.Rows(0)("Bmc_Slno"))
                OuCode = IIf(IsDBNull(dsDataGrid.Rows(0)("Ou_Code")), "", dsDataGrid.Rows(0)("Ou_Code"))
                CustCode = IIf(IsDBNull(dsDataGrid.Rows(0)("Cn_Code")), "", dsDataGrid.Rows(0)("Cn_Code"))
                Patno = IIf(IsDBNull(dsDataGrid.Rows(0)("Pt_No")), "", dsDataGrid.Rows(0)("Pt_No"))
                PatName = IIf(IsDBNull(dsDataGrid.Rows(0)("Ptc_Name")), "", dsDataGrid.Rows(0)("Ptc_Name"))
                BillNo = IIf(IsDBNull(dsDataGrid.Rows(0)("Bm_No")), "", dsDataGrid.Rows(0)("Bm_No"))
                If IsDBNull(dsDataGrid.Rows(0)("Bmd_Date")) = False Then
                    invDate = CDate(dsDataGrid.Rows(0)("Bmd_Date"))
                Else
                    invDate = Nothing
                End If

            Else
                txtInvNo.Focus()
                hidFocusElement.Value = "txtInvNo"
                setalert("No Such Invoice Found..")
                Exit Sub
            End If

            Dim UserCode As String
            Dim rcdate As Date
            Dim rccnslno As String
            ' The batch row's Rcd_Date becomes the DTO's Editdate; with no row it stays the
            ' default Date.
            dtColl = InsuranceBLL.BatchDetails(hidRccSlno.Value, "E")

            If dtColl.Rows.Count > 0 Then
                rccnslno = IIf(IsDBNull(dtColl.Rows(0)("Rcc_Slno")), "", dtColl.Rows(0)("Rcc_Slno"))
                Dim CashRecptNo As String = IIf(IsDBNull(dtColl.Rows(0)("Rc_No")), "", dtColl.Rows(0)("Rc_No"))
                If IsDBNull(dtColl.Rows(0)("Rcd_Date")) = False Then
                    rcdate = CDate(dtColl.Rows(0)("Rcd_Date"))
                Else
                    rcdate = Nothing
                End If
            End If

            Dim claimstatus As String
            ' A remaining balance of 0 gives "F"; otherwise nothing paid gives "R" and any payment
            ' gives "P", so a balance of 150 with 0 paid gives "R". The comparison converts the
            ' text to a number, so "0.00" counts as zero.
            If txtBalance.InnerText = 0 Then
                claimstatus = "F"
            ElseIf Val(txtPaidAmt.Text) = 0 Then
                claimstatus = "R"
            Else
                claimstatus = "P"

            End If


            bllDto.Remarks = txtRemarks.Text
            bllDto.WriteOff = txtWriteoff.Text
            bllDto.paidamt = txtPaidAmt.Text
            bllDto.Disput = txtWriteoff.Text
            bllDto.ExtraAmount = txtExtraAmt.InnerText
            bllDto.ClaimNo = txtInsuClaimId.Value
            bllDto.rejcatCode = txtRejctioncat.Text
            bllDto.rejreason = txtRejctionDescr.Value
            bllDto.RecieptSlno = hidRccSlno.Value
            bllDto.Modules = hidModule.Value
            bllDto.hidModSlNo = hidModSlno.Value
            bllDto.Rcn_Sl = hidRccSlno.Value
            bllDto.RejectedAmount = txtRejctionAmt.InnerText
            bllDto.hidDiscount = CDbl(hidDiscount.Value)
            bllDto.hidPaidamt = CDbl(hidPaidAmt.Value)
            bllDto.hidWriteOff = CDbl(hidWriteOff.Value)
            bllDto.UserCode = UserCode
            bllDto.hidExtraAmt = CDbl(hidExtraAmt.Value)
            bllDto.hidRejAmt = CDbl(hidRejAmt.Value)
            bllDto.invBalanamt = txtBalance.InnerText
            bllDto.hidRcnAmt = CDbl(hidRcnAmt.Value)
            bllDto.BillSLNO = hidModSlno.Value
            bllDto.Editdate = rcdate
            bllDto.CounterCode = CustCode
            bllDto.PatientNo = Patno
            bllDto.PatientName = PatName
            bllDto.BillDate = invDate
            bllDto.claimstatus = claimstatus
            ' ReciepNo receives the bill number (Bm_No), not the receipt number.
            bllDto.ReciepNo = BillNo

            Dim result As Object
            result = InsuranceBLL.UpdateBillFinalDetails(bllDto, "A")
            If TypeOf (result) Is String Then
                RunScript(" ShowError('Warning','" & HttpUtility.JavaScriptStringEncode(result) & "');", False)
                Exit Sub
            ElseIf TypeOf (result) Is Boolean Then
                RunScript(" ShowError('Warning','Data updated successfully');", False)
                btnSave.Enabled = False
                Exit Sub
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Sends a delete of the invoice settlement as "D". The stored detail row supplies the user
    ''' code and entry date; the date is formatted to text and parsed back before it goes into the
    ''' DTO. Hidden amounts are read with Val, so an empty field counts as 0, and the client IP
    ''' address goes with the request.
    ''' </summary>
    Public Sub DeleteOnSave()
        Dim dtVal As New DataTable
        Dim UserCode As String = ""
        Dim editdate As String = ""
        Dim bllDto As New ReceiptBillDetailsDto
        Try
            If CheckOnSave() = False Then
                Exit Sub
            End If
            If hidAction.Value = "D" Then
                dtVal = InsuranceBLL.CheckMultipleBatch(hidRccSlno.Value, "CE", hidModSlno.Value, hidModule.Value, "", rcnslno)
            End If
            If hidAction.Value = "D" Then
                If dtVal.Rows.Count > 0 Then
                    UserCode = IIf(IsDBNull(dtVal.Rows(0)("Us_Code")), "", dtVal.Rows(0)("Us_Code"))
                    If IsDBNull(dtVal.Rows(0)("Rcd_Entereddate")) = False Then
                        ' The same pattern is passed to ConvertToDate below, so the text is read
                        ' back in the layout it was written in. A null date becomes "NULL", and no
                        ' row leaves an empty string.
                        editdate = Format(dtVal.Rows(0)("Rcd_Entereddate"), "dd/MM/yyyy hh:mm:ss tt")
                    Else
                        editdate = "NULL"
                    End If
                End If
            End If
            Dim Moddate As Date
            _genFun.ConvertToDate(editdate, Moddate, "dd/MM/yyyy hh:mm:ss tt")

            bllDto.Remarks = txtRemarks.Text
            bllDto.WriteOff = txtWriteoff.Text
            bllDto.paidamt = txtPaidAmt.Text
            bllDto.Disput = txtWriteoff.Text
            bllDto.ExtraAmount = txtExtraAmt.InnerText
            bllDto.ClaimNo = txtInsuClaimId.Value
            bllDto.rejcatCode = txtRejctioncat.Text
            bllDto.rejreason = txtRejctionDescr.Value
            bllDto.RecieptSlno = hidRccSlno.Value
            bllDto.Modules = hidModule.Value
            bllDto.Rcn_Sl = hidrcnSL.Value
            bllDto.RejectedAmount = txtRejctionAmt.InnerText
            bllDto.hidDiscount = Val(hidDiscount.Value)
            bllDto.hidPaidamt = Val(hidPaidAmt.Value)
            bllDto.hidWriteOff = Val(hidWriteOff.Value)
            bllDto.Editdate = Moddate
            bllDto.UserCode = UserCode
            bllDto.hidExtraAmt = Val(hidExtraAmt.Value)
            bllDto.hidRejAmt = Val(hidRejAmt.Value)
            bllDto.invBalanamt = txtBalance.InnerText
            bllDto.hidRcnAmt = Val(hidRcnAmt.Value)
            bllDto.BillSLNO = hidModSlno.Value
            bllDto.hidModSlNo = hidModSlno.Value
            bllDto.IPNo = _genFun.GetClientIPAddress()
            Dim result As Object
            result = InsuranceBLL.UpdateBillFinalDetails(bllDto, "D")
            If TypeOf (result) Is String Then
                RunScript("ShowError('Warning','" & HttpUtility.JavaScriptStringEncode(result) & "')", False)
                Exit Sub
            ElseIf TypeOf (result) Is Boolean Then
                RunScript("ShowError('Info','Data updated succesfully')", False)
                ' On success Save is disabled on the server and again in the browser by script.
                btnSave.Enabled = False
                RunScript("$('#btnSave').attr('disabled','disabled');", False)
                Exit Sub
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex)
        End Try
    End Sub

End Class
