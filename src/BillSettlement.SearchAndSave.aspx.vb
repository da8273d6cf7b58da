Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI

Partial Class Insurance_BillSettlement
    Inherits System.Web.UI.Page

#Region "Search View Invoice"
    ''' <summary>
    ''' Runs the invoice search inside the dialog and fills dgSIBill. The dialog and overlay are
    ''' made visible on both the client and the server first, so each warning below appears with the
    ''' dialog still open. The filters become mode codes, dates and a customer code, the search
    ''' result is fetched, and each row gets its lock count before binding.
    ''' </summary>
    Protected Sub btnSISearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSISearch.Click
        ' hidModule is cleared on every search, so a module chosen from an earlier result does not
        ' carry over.
        hidModule.Value = ""
        Dim dr As DataRow
        Dim sInsName, strBillDate, smod As String
        Dim sBillSlno, sBillType As String
        Dim BalAmt As Double
        Dim Lockcount As Integer

        Try
            hidnInvNo.Value = txtInvNo.Text
            RunScript("$('#divSearchInvoice').show();", False)
            RunScript("$('#divViewSettlement').show();", False)
            RunScript("$('#divdialogoverlay').show();", False)
            divSearchInvoice.Visible = True
            divdialogoverlay.Visible = True
            ' At least one module box must be ticked. After hdnViewInv_ServerClick opens the
            ' dialog, ClearViewInvoice has left all four unticked, so this warning shows until the
            ' user ticks one.
            If chkOp.Checked = False And chkIp.Checked = False And chkPharm.Checked = False And chkBill.Checked = False Then
                RunScript("ShowError('Warning','Select any of the modules');", False)
                chkOp.Focus()
                Exit Sub
            End If
            Dim ptName As String = ""
            ' A non-empty erstring sends the user to ErrorForm.aspx, with the text URL-encoded
            ' into ViewString.
            If erstring <> "" Then
                erstring = Server.UrlEncode(erstring)
                Response.Redirect("ErrorForm.aspx?ViewString=" & erstring)
            End If
            ' Each ticked box passes its code (IP, OP, PHAR, BIL) to the search, and an unticked
            ' box passes an empty string.
            If chkIp.Checked = True Then
                modeip = "IP"
            Else
                modeip = ""
            End If
            If chkOp.Checked = True Then
                modeop = "OP"
            Else
                modeop = ""
            End If
            If chkPharm.Checked = True Then
                modeph = "PHAR"
            Else
                modeph = ""
            End If
            If chkBill.Checked = True Then
                modebi = "BIL"
            Else
                modebi = ""
            End If

            Dim sInvNo As String
            Dim dFromDate, dToDate As Date
            ' An empty date box leaves its date at Date.MinValue, and that value is what the
            ' search receives.
            dFromDate = Date.MinValue
            dToDate = Date.MinValue

            If txtSIFrom.Value <> "" Then
                _genFun.ConvertToDate(txtSIFrom.Value, dFromDate, "dd/MM/yyyy")
            End If
            If txtSITo.Value <> "" Then
                _genFun.ConvertToDate(txtSITo.Value, dToDate, "dd/MM/yyyy")
            End If
            Dim sCompCode As String
            ' Any non-blank action (add, edit or delete) asks GetCustomerSettlement with an empty
            ' flag. Blank mode passes "F", as btnSave_Click and CheckOnSave also do for that mode.
            If hidAction.Value <> "" Then
                sCompCode = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "")
            Else
                sCompCode = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "F")
            End If
            Dim objPatientBLL As New PatientBLL
            If txtSIPtNo.Value <> "" Then
                ' The patient number in the box is replaced by its converted form, so the user
                ' sees the value actually searched.
                txtSIPtNo.Value = objPatientBLL.PatientNumberConvert(txtSIPtNo.Value)
            End If
            ' An empty customer code stops with a warning before the invoice search runs.
            If sCompCode.Length > 0 Then
                If txtSIInvNo.Value <> "" Then
                    ' Invoice numbers are left-padded with zeros to six characters, and the padded
                    ' value is written back to the box: "123" becomes "000123", while "1234567"
                    ' stays as typed.
                    sInvNo = txtSIInvNo.Value.PadLeft(6, "0")
                    txtSIInvNo.Value = sInvNo
                Else
                    sInvNo = ""
                End If
                dsDataGrid = InsuranceBLL.SearchInvoiceDataFiltr(hidRccSlno.Value, modeip, modeop, modeph, modebi, sCompCode, sInvNo, txtSIPtNo.Value, txtSIPtName.Value,
                                dFromDate, dToDate, chkStart.Checked)
            Else
                RunScript("ShowError('Warning','Customer against the receipt not found');", False)
                Exit Sub
            End If

            tempData = dsDataGrid
            Dim count, row As Integer
            Dim sBillNo As String
            count = tempData.Rows.Count
            row = 1
            ' These two columns are added with the default String type and receive the bill number
            ' and lock count for each row. After the loop they replace Bm_No and LockStatus under
            ' the same names, so the grid's Bm_No is text and LockStatus holds the lock count
            ' fetched here rather than the search's own value.
            tempData.Columns.Add("NBm_No")
            tempData.Columns.Add("NLockStatus")
            ' row runs from 1 to count, so each access uses row - 1 as the zero-based index.
            While row <= count
                dr = tempData.Rows(row - 1)
                dr.BeginEdit()

                ' A DBNull field becomes "" through IIf, or 0 for Balance.
                sBillNo = IIf(IsDBNull(tempData.Rows(row - 1)("Bm_No")), "", tempData.Rows(row - 1)("Bm_No"))
                sBillSlno = IIf(IsDBNull(tempData.Rows(row - 1)("Bmc_Slno")), "", tempData.Rows(row - 1)("Bmc_Slno"))
                If IsDBNull(tempData.Rows(row - 1)("Bmd_Date")) = False Then
                    strBillDate = Format(tempData.Rows(row - 1)("Bmd_Date"), "dd/MM/yyyy")
                Else
                    strBillDate = ""
                End If
                sInsName = IIf(IsDBNull(tempData.Rows(row - 1)("Insurance")) = True, "", tempData.Rows(row - 1)("Insurance"))
                ptName = IIf(IsDBNull(tempData.Rows(row - 1)("Ptc_Name")) = True, "", tempData.Rows(row - 1)("Ptc_Name"))
                BalAmt = IIf(IsDBNull(tempData.Rows(row - 1)("Balance")) = True, 0, tempData.Rows(row - 1)("Balance"))
                sBillType = IIf(IsDBNull(tempData.Rows(row - 1)("Type")) = True, "", tempData.Rows(row - 1)("Type"))
                ' The row's Type text picks the module code for the lock lookup: Receipt gives
                ' OPR, Op gives OPC, Ip gives IPC, Billing gives BIL and Pharmacy gives PBL.
                If sBillType = "Receipt" Then
                    smod = "OPR"
                ElseIf sBillType = "Op" Then
                    smod = "OPC"
                ElseIf sBillType = "Ip" Then
                    smod = "IPC"
                ElseIf sBillType = "Billing" Then
                    smod = "BIL"
                ElseIf sBillType = "Pharmacy" Then
                    smod = "PBL"
                End If
                Dim dtBackup As New DataTable
                ' BackupReceiptDetails is called with "S" once per result row. The LockCount of
                ' its first row is used, and no row or a DBNull value counts as 0.
                dtBackup = InsuranceBLL.BackupReceiptDetails(smod, sBillSlno, "S")
                Lockcount = 0
                If dtBackup.Rows.Count > 0 Then
                    Lockcount = Val(IIf(IsDBNull(dtBackup.Rows(0)("LockCount")), 0, dtBackup.Rows(0)("LockCount")))
                End If
                dr("NBm_No") = sBillNo
                dr("NLockStatus") = Lockcount
                dr.EndEdit()
                row = row + 1
                ' AcceptChanges after each row commits the edit, so every row is in the Unchanged
                ' state when the columns are swapped and bound.
                tempData.AcceptChanges()
            End While

            ' The column swap needs Bm_No and LockStatus in the search result, and it runs only
            ' when there are rows.
            If tempData.Rows.Count > 0 Then
                tempData.Columns.Remove("Bm_No")
                tempData.Columns.Remove("LockStatus")
                tempData.Columns("NBm_No").ColumnName = "Bm_No"
                tempData.Columns("NLockStatus").ColumnName = "LockStatus"
                dgSIBill.DataSource = tempData
                dgSIBill.DataBind()

                trSIDetails.Visible = True
            Else
                dgSIBill.DataSource = Nothing
                dgSIBill.DataBind()
                trSIDetails.Visible = False
                RunScript("ShowError('Warning','No data found');", False)
                txtSIInvNo.Focus()
                Exit Sub
            End If


            RunScript("$('#divLoadStatus1').hide();", False)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception" &
                  " Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Closing hides the dialog and overlay on both the client and the server, resets the filters
    ''' and clears the selected module and serial number, so no invoice picked in the dialog stays
    ''' selected.
    ''' </summary>
    Protected Sub btnSIClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSIClose.Click
        RunScript("$('#divSearchInvoice').hide();", False)
        divSearchInvoice.Visible = False
        RunScript("$('#divdialogoverlay').hide();", True)
        divdialogoverlay.Visible = False
        ClearViewInvoice()
        hidModule.Value = ""
        hidModSlno.Value = ""


    End Sub
    ''' <summary>
    ''' Resets the search filters to their starting state: chkStart ticked, all four module boxes
    ''' unticked and the grid unbound. LoadDialogData calls this and then ticks the four boxes
    ''' again, but hdnViewInv_ServerClick calls it without doing so.
    ''' </summary>
    Public Sub ClearViewInvoice()
        chkStart.Checked = True
        chkOp.Checked = False
        chkIp.Checked = False
        chkBill.Checked = False
        chkPharm.Checked = False
        trSIDetails.Visible = False
        txtSIInvNo.Value = ""
        txtSIPtName.Value = ""
        txtSIPtNo.Value = ""
        txtSIFrom.Value = ""
        txtSITo.Value = ""
        dgSIBill.DataSource = Nothing
        dgSIBill.DataBind()
    End Sub

    ''' <summary>
    ''' Unlike ClearViewInvoice, this also unticks chkStart and clears the selected module and
    ''' serial number, and it leaves the dialog open.
    ''' </summary>
    Protected Sub btnSICancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSICancel.Click
        txtSIFrom.Value = ""
        txtSIInvNo.Value = ""
        txtSIPtName.Value = ""
        txtSIPtNo.Value = ""
        txtSITo.Value = ""
        chkIp.Checked = False
        chkOp.Checked = False
        chkPharm.Checked = False
        chkBill.Checked = False
        chkStart.Checked = False
        dgSIBill.DataSource = Nothing
        dgSIBill.DataBind()
        hidModule.Value = ""
        hidModSlno.Value = ""
        trSIDetails.Visible = False
    End Sub
#End Region
#Region "Save function"
    ''' <summary>
    ''' Save dispatches on hidAction: edit, delete and add go to their own save methods, and a blank
    ''' action saves one invoice line against the receipt here. Each of these paths that runs to the
    ''' end hides the marking panel, search dialog, settlement view and overlay. An early Exit Sub
    ''' skips that step and leaves them as they were.
    ''' </summary>
    Protected Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        Dim dt, dt1, dt3 As DataTable
        Dim BmNo As String
        Dim BmDate As Date
        Dim Slno As String
        Dim BalAmt As Double
        Dim ExtraAmt As Double
        Dim billSlno As String
        Dim RejAmt As Double
        Dim ClaimStatus, strMarking As String
        Dim canSave As Boolean
        Dim ReceiptNO As String
        Dim ReceiptDt As Date
        Dim row As Integer
        Dim sOuCode, sCnCode, sPtNo, sPtName As String

        If hidAction.Value = "E" Then
            EditOnSave()
        ElseIf hidAction.Value = "D" Then
            DeleteOnSave()
        ElseIf hidAction.Value = "A" Then
            AddOnSave()
        Else
            ' CheckOnSave returns False from each failed check after showing its warning, so a
            ' failed check ends the save before any insert.
            canSave = CheckOnSave()
            If canSave = False Then
                Exit Sub
            End If
            strMarking = InsuranceBLL.CheckProcedureMarking()

            Dim sCustCode As String

            ' The customer is looked up again with "F", as the search does in this mode. An empty
            ' code stops the save.
            sCustCode = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "F")
            If sCustCode = "" Then
                RunScript("ShowError('Warning','Customer against receipt not found');", False)
                Exit Sub
            End If
            ' hidModule and hidModSlno come from the invoice picked earlier. CheckOnSave may
            ' already have changed hidModule from IP or OP to IPC or OPC, so Billdata receives the
            ' converted code. No row stops the save with a warning.
            dt1 = InsuranceBLL.Billdata(hidModule.Value, hidModSlno.Value, sCustCode)
            If dt1.Rows.Count > 0 Then
                billSlno = IIf(IsDBNull(dt1.Rows(0).Item("Bmc_Slno")) = True, "", dt1.Rows(0).Item("Bmc_Slno"))
                sOuCode = IIf(IsDBNull(dt1.Rows(0).Item("Ou_Code")) = True, "", dt1.Rows(0).Item("Ou_Code"))
                sCnCode = IIf(IsDBNull(dt1.Rows(0).Item("Cn_Code")) = True, "", dt1.Rows(0).Item("Cn_Code"))

                sPtNo = IIf(IsDBNull(dt1.Rows(0).Item("Pt_No")) = True, "", dt1.Rows(0).Item("Pt_No"))
                sPtName = IIf(IsDBNull(dt1.Rows(0).Item("Ptc_Name")) = True, "", dt1.Rows(0).Item("Ptc_Name"))
                If IsDBNull(dt1.Rows(0)("Bm_No")) = True Then
                    BmNo = ""
                Else
                    BmNo = dt1.Rows(0)("Bm_No")
                End If
                If IsDBNull(dt1.Rows(0)("Bmd_Date")) = False Then
                    BmDate = dt1.Rows(0)("Bmd_Date")
                Else
                    BmDate = Nothing
                End If

            Else
                txtInvNo.Focus()
                hidFocusElement.Value = "txtInvNo"
                RunScript("ShowError('Warning','No such invoice against receipt #');", False)
                Exit Sub
            End If


            ' The receipt serial, number and date come from BatchDetails with "Pr". When there is
            ' no row they stay Nothing and go into the DTO that way.
            dt = InsuranceBLL.BatchDetails(hidRccSlno.Value, "Pr")
            If dt.Rows.Count > 0 Then
                Slno = IIf(IsDBNull(dt.Rows(0)("Rcc_Slno")) = True, "", dt.Rows(0)("Rcc_Slno"))
                ReceiptNO = IIf(IsDBNull(dt.Rows(0)("Rc_No")) = True, "", dt.Rows(0)("Rc_No"))
                If IsDBNull(dt.Rows(0)("Rcd_Date")) = False Then
                    ReceiptDt = dt.Rows(0)("Rcd_Date")
                Else
                    ReceiptDt = Nothing
                End If
            End If

            ' The claim status follows the invoice balance worked out in hdnPaidButn_ServerClick:
            ' a zero balance gives F, otherwise a zero paid amount gives R, otherwise P. With
            ' credit 1000, paying 1000 leaves balance 0 and gives F, and paying 600 leaves 400 and
            ' gives P.
            If Val(txtBalance.InnerText) = 0.0 Then
                ClaimStatus = "F"
            ElseIf Val(txtPaidAmt.Text) = 0.0 Then
                ClaimStatus = "R"
            Else
                ClaimStatus = "P"
            End If

            Dim Date1 As DateTime
            Date1 = DateTime.Now
            ExtraAmt = Val(txtExtraAmt.InnerText)
            RejAmt = Val(txtRejctionAmt.InnerText)
            Dim ReceiptBillDetails As New ReceiptBillDetailsDto
            ReceiptBillDetails.BillDate = BmDate
            ReceiptBillDetails.BillNo = BmNo
            ReceiptBillDetails.BillSLNO = billSlno
            ReceiptBillDetails.CancelStatus = "N"
            ReceiptBillDetails.ClaimNo = txtInsuClaimId.Value
            ReceiptBillDetails.CounterCode = sCnCode
            ReceiptBillDetails.Discount = 0.0
            ReceiptBillDetails.Editdate = Date1
            ReceiptBillDetails.EnterDate = Date1
            ReceiptBillDetails.ExtraAmount = ExtraAmt
            ReceiptBillDetails.paidamt = Val(txtPaidAmt.Text)
            ReceiptBillDetails.Modules = hidModule.Value
            ReceiptBillDetails.MultiHospitalCode = ""
            ' The net amount leaves out the overpayment: credit 1000 and paid 1200 give extra 200,
            ' so NetAmount is 1000.
            ReceiptBillDetails.NetAmount = Val(txtPaidAmt.Text) - Val(txtExtraAmt.InnerText)
            ReceiptBillDetails.Order = row
            ReceiptBillDetails.Oucode = sOuCode
            ReceiptBillDetails.PatientName = sPtName
            ReceiptBillDetails.PatientNo = sPtNo
            ReceiptBillDetails.ReciepNo = ReceiptNO
            ReceiptBillDetails.RecieptDate = ReceiptDt
            ReceiptBillDetails.RecieptSlno = Slno
            ReceiptBillDetails.RejectedAmount = RejAmt
            ReceiptBillDetails.Remarks = txtRemarks.Text
            ' Write-off, discount and TDS are sent as 0 in this mode. The editable write-off and
            ' discount boxes are enabled by the add and edit recalculation in
            ' hdnPaidButn_ServerClick.
            ReceiptBillDetails.WriteOff = 0
            ReceiptBillDetails.UserCode = Session("uId")
            ReceiptBillDetails.TDSAmount = 0
            ReceiptBillDetails.IPNo = ""
            ReceiptBillDetails.claimstatus = ClaimStatus
            ReceiptBillDetails.rejreason = txtRejctionDescr.InnerText
            ReceiptBillDetails.rejcatCode = txtRejctioncat.Text
            ReceiptBillDetails.modeFrom = "BS"
            ReceiptBillDetails.strmarking = strMarking
            ReceiptBillDetails.invBalanamt = Val(txtBalance.InnerText)
            ' A Double result is taken as the receipt's balance and shown in txtBalanceAmt. A
            ' String result is error text, JavaScript-encoded so quotes in it cannot break the
            ' script, and the save stops with the form kept as entered.
            Dim objResult As Object = InsuranceBLL.InsertRecieptBillDetails(ReceiptBillDetails)
            If TypeOf objResult Is Double Then
                BalAmt = objResult
            Else
                If (TypeOf objResult Is String) Then
                    RunScript("ShowError('Warning','" & HttpUtility.JavaScriptStringEncode(objResult) & "');", False)
                    RunScript("SetDecimal();", False)
                    txtPaidAmt.Focus()
                    Exit Sub
                End If
            End If

            ' This call with "D" runs after the insert unless the insert returned error text. It
            ' uses the module and serial held in the backup hidden fields.
            InsuranceBLL.BackupReceiptDetails(hidBackupModule.Value.Trim(), hidBackupSlno.Value, "D")

            dt3 = InsuranceBLL.BatchDetails(hidRccSlno.Value, "S")
            txtBalanceAmt.Text = Format(BalAmt, hdnDecimal.Value)
            BindRejectionCategory("F", "P", "")
            divMarking.Visible = True
            ' The invoice fields are cleared for the next invoice on the same receipt. Clearing
            ' hidOldInvoice means btnCheckInvoice_ServerClick takes the CheckMultipleInvoice path
            ' for any non-blank number typed next.
            txtInvNo.Text = ""
            txtInvocieDate.InnerText = ""
            txtInsurComap.InnerText = ""
            txtInsuClaimId.Value = ""
            txtCredit.InnerText = ""
            txtPatName.Text = ""
            txtPaidAmt.Text = ""
            hdnCredit.Value = ""
            txtRejctionAmt.InnerText = ""
            txtExtraAmt.InnerText = ""
            txtBalance.InnerText = ""
            txtRemarks.Text = ""
            hidModSlno.Value = ""
            hidModule.Value = ""
            hidOldInvoice.Value = ""
            RunScript("ShowError('Info','Updated Successfully');", False)
            txtInvNo.Focus()

        End If
        divMarking.Visible = False
        divSearchInvoice.Visible = False
        divViewSettlement.Visible = False
        divdialogoverlay.Visible = False
    End Sub
    ''' <summary>
    ''' Validates a save and returns True only when every check for the current action passes. Each
    ''' Exit Function returns the Boolean default False after focusing a field and showing its
    ''' warning. Delete mode checks only the remarks.
    ''' </summary>
    Public Function CheckOnSave() As Boolean
        Dim dt, mdt As DataTable
        Dim BalAmt As Double

        ' Only blank mode checks the finished flag, the receipt number and the receipt serial. An
        ' empty serial also clears the receipt box, so a new number must be entered.
        If hidAction.Value = "" Then
            If hidFinish.Value = "Y" Then
                txtRecNo.Focus()
                RunScript("ShowError('Warning','Settlement finished receipt');", False)
                Exit Function
            End If

        End If

        If hidAction.Value = "" Then
            If txtRecNo.Text = "" Then
                txtRecNo.Focus()
                RunScript("ShowError('Warning','Enter the receipt #');", False)
                Exit Function
            End If
        End If
        If hidAction.Value = "" Then
            If hidRccSlno.Value = "" Then
                txtRecNo.Text = ""
                txtRecNo.Focus()
                RunScript("ShowError('Warning','Enter a valid receipt #');", False)
                Exit Function
            End If
        End If
        ' Add and edit read the receipt balance with "EC", and blank mode reads it with "Sa". In
        ' delete mode dt stays Nothing, and the guard below keeps it from being read.
        If hidAction.Value = "A" Or hidAction.Value = "E" Then
            dt = InsuranceBLL.BatchDetails(hidRccSlno.Value, "EC")
        ElseIf hidAction.Value = "" Then
            dt = InsuranceBLL.BatchDetails(hidRccSlno.Value, "Sa")
        End If
        If hidAction.Value <> "D" Then
            If dt.Rows.Count > 0 Then
                BalAmt = IIf(IsDBNull(dt.Rows(0)("Balance")) = True, 0, dt.Rows(0)("Balance"))
            End If
            ' The amount in hidPaidAmt is added back, so in edit the row's earlier payment counts
            ' as available. Balance 300 with 200 paid before gives 500, so a paid amount of 450
            ' passes and 600 is rejected. A blank hidPaidAmt adds 0.
            BalAmt = BalAmt + Val(hidPaidAmt.Value)

            If BalAmt = 0 Then
                txtBalanceAmt.Text = Format(0, hdnDecimal.Value)
                txtRecNo.Focus()
                RunScript("ShowError('Warning','Balance amount found zero');", False)
                RunScript("SetDecimal();", False)
                Exit Function
            End If
            If BalAmt < Val(txtPaidAmt.Text) Then
                txtPaidAmt.Focus()
                RunScript("ShowError('Warning','Enter amount less than or equal to balance amount');", False)
                Exit Function
            End If
            '--------Code added to validate Invoice--------
            If txtInvNo.Text = "" Then
                txtInvNo.Focus()
                hidFocusElement.Value = "txtInvNo"
                RunScript("ShowError('Warning','Enter invoice #');", False)
                Exit Function
            End If
            ' BalAmt is reset and reused for the invoice's credit.
            BalAmt = 0
            Dim sCompCode As String
            If hidAction.Value = "A" Or hidAction.Value = "E" Then
                sCompCode = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "")
            Else
                sCompCode = InsuranceBLL.GetCustomerSettlement(hidRccSlno.Value, "F")
            End If

            If sCompCode = "" Then
                RunScript("ShowError('Warning','Customer against the receipt not found');", False)
                Exit Function
            End If
            ' hidModule is rewritten in the hidden field, IP to IPC and OP to OPC, so the Billdata
            ' call in btnSave_Click uses the converted code. Other codes pass through unchanged,
            ' and an empty module stops the save with an invalid-invoice warning.
            If hidModule.Value.Length > 0 Then
                If hidModule.Value = "IP" Then
                    hidModule.Value = "IPC"
                ElseIf hidModule.Value = "OP" Then
                    hidModule.Value = "OPC"
                End If
                ' Add and blank modes re-read the invoice credit from MultipleEntryForSameBill,
                ' and edit mode skips this. No row, or a credit of 0, stops the save, which is the
                ' same rule hdnPaidButn_ServerClick applies to hdnCredit.
                If hidAction.Value = "A" Or hidAction.Value = "" Then
                    mdt = InsuranceBLL.MultipleEntryForSameBill(hidModule.Value, sCompCode, hidModSlno.Value)
                    If mdt.Rows.Count > 0 Then
                        BalAmt = IIf(IsDBNull(mdt.Rows(0)("Credit")) = True, 0, mdt.Rows(0)("Credit"))
                    Else
                        txtInvNo.Focus()
                        hidFocusElement.Value = "txtInvNo"
                        RunScript("ShowError('Warning','No such invoice found');", False)
                        Exit Function
                    End If

                    If BalAmt = 0 Then
                        txtInvNo.Focus()
                        hidFocusElement.Value = "txtInvNo"
                        RunScript("ShowError('Warning','Either invoice is fully settled or already processed against above receipt #');", False)
                        Exit Function
                    End If
                End If

            Else
                txtInvNo.Focus()
                hidFocusElement.Value = "txtInvNo"
                RunScript("ShowError('Warning','Enter valid invoice #');", False)
                Exit Function
            End If
            ' Val reads a blank or non-numeric paid amount as 0, and this check rejects it.
            If Val(txtPaidAmt.Text) = 0 Then
                txtPaidAmt.Focus()
                RunScript("ShowError('Warning','Enter paid amount');", False)
                Exit Function
            End If
            ' A remaining invoice balance needs a rejection category. Credit 1000 and paid 800
            ' leave 200 in txtBalance, so the category box must be filled.
            If Val(txtBalance.InnerText) <> 0 Then
                If txtRejctioncat.Text = "" Then
                    txtRejctioncat.Focus()
                    RunScript("ShowError('Warning','Enter rejection category');", False)
                    Exit Function
                End If
            End If
        End If
        ' Delete mode needs a cancel remark. This is the one failing check that returns False
        ' explicitly.
        If hidAction.Value = "D" Then
            If Trim(txtRemarks.Text) = "" Then
                txtRemarks.Focus()
                RunScript("ShowError('Warning','Enter remark')", False)
                Return False
            End If
        End If

        Return True
    End Function
#End Region
End Class
