''' <summary>
''' One test for each job of the page (shared/jobs.md), through the running host and MariaDB,
''' with tests/seed.sql loaded before each.
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Opens a saved settlement directly; the receipt serial 7 and settlement serial 2 named here
    ''' are the rows that the edit, add and cancel tests later check in the database.
    ''' </summary>
    Public Const EditQuery As String = "?Inc_No=000206&Rc_No=000106&Rcc_slNo=7&rcnslno=2&modslno=6&module=OPC&Nsubmenuid=5&Submenuid=9"

    ''' <summary>
    ''' The framework builds a new instance for each test, so every test starts from the seed data.
    ''' Parallel runs are disabled for the assembly, so no two tests use the database at once.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    ''' <summary>
    ''' Every helper signs in first, because a request without a session is redirected instead of
    ''' being given the form.
    ''' </summary>
    Public Shared Function OpenPage(Optional ByVal query As String = "") As PageClient
        Dim page As New PageClient()
        page.SignIn()
        Return page.Open(query)
    End Function

    ''' <summary>
    ''' The receipt is looked up before the invoice, since the invoice is settled against the
    ''' receipt already on the page. Each Post carries forward the fields of the previous reply.
    ''' </summary>
    Public Shared Function WithInvoice(ByVal receipt As String, ByVal invoice As String) As PageClient
        Return OpenPage().Post("txtRecNo", "txtRecNo", receipt).Post("btnCheckInvoice", "txtInvNo", invoice)
    End Function

    ''' <summary>
    ''' Fires the hidden paid-amount button with the amount in both the visible box and its hidden
    ''' copy.
    ''' </summary>
    Public Shared Function WithPaid(ByVal page As PageClient, ByVal paid As String) As PageClient
        Return page.Post("hdnPaidButn", "txtPaidAmt", paid, "hdnPaidAmount", paid)
    End Function

    <Fact>
    Public Sub Job01_OpenPage_SignedOutGoesToSignIn_SignedInShowsFormWithHospitalDecimals()
        ' Set before the page opens, so the decimal placeholder shows three places ("0.000")
        ' instead of the reset value of two.
        TestDb.Execute("UPDATE hospital_setting SET hs_decimal = 3")
        ' A new client has no session cookie, and because redirects are not followed, the 302
        ' itself can be checked.
        Dim response As HttpResponseMessage = New PageClient().Send(PageClient.PagePath)
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.StartsWith("/Login.aspx?ReturnUrl=", response.Headers.Location.OriginalString)
        Dim page As PageClient = OpenPage()
        Assert.True(page.Has("txtRecNo"))
        Assert.Equal("0.000", page.Value("hdnDecimal"))
        Assert.Equal("3", page.Value("hfDecimalCount"))
    End Sub

    <Fact>
    Public Sub Job02_LookUpReceipt_ShowsCustomerAmountsAndBalance()
        Dim page As PageClient = OpenPage().Post("txtRecNo", "txtRecNo", "101")
        Assert.Empty(page.Messages())
        ' The typed "101" comes back in its full stored form.
        Assert.Equal("2026/000101", page.Value("txtRecNo"))
        ' The receipt amount is the sum of its parts: 1000 cash + 500 cheque = 1500.
        Assert.Equal({"Star Health", "1000.00", "0.00", "500.00", "0.00", "1500.00", "CHQ77"},
                     {page.Text("txtCustomer"), page.Text("txtCash"), page.Text("txtCard"), page.Text("txtCheque"), page.Text("txtbank"), page.Text("txtReceiptAmt"), page.Text("txtChequeDD")})
        Assert.Equal("1500.00", page.Value("txtBalanceAmt"))
        ' An untouched receipt's stored balance equals its full amount.
        Assert.Equal("1500.00", TestDb.Row("SELECT rcc_balance FROM receipt WHERE rcc_slno = 1"))
    End Sub

    <Fact>
    Public Sub Job03_PickOneOfSeveralBatches()
        Dim page As PageClient = OpenPage().Post("txtRecNo", "txtRecNo", "102")
        ' Grid rows include the header row, so 3 rows are the header plus two batches, and rows(2)
        ' is the second batch.
        Dim rows As List(Of String) = page.Grid("dgLIBatch")
        Assert.Equal(3, rows.Count)
        Assert.StartsWith("2|000102|02/12/2026|Star Health", rows(2))
        ' Picking a batch posts its serial in hdnBatchSlno together with the receipt fields and
        ' the "Bind" mode; the batch list must then be gone.
        page.Post("btnmultibatch", "hdnBatchSlno", "3", "txtRecNo", "2026/000102", "hidnRecpSlno", "2026/000102", "HMODE", "Bind")
        Assert.Empty(page.Messages())
        Assert.Equal("3", page.Value("hidRccSlno"))
        Assert.Equal("400.00", page.Text("txtReceiptAmt"))
        Assert.False(page.Has("divListInvoice"))
    End Sub

    <Fact>
    Public Sub Job04_LookUpInvoice_FillsItAndLocksTheBill()
        Dim page As PageClient = WithInvoice("101", "201")
        Assert.Empty(page.Messages())
        Assert.Equal({"OPC/000201", "01/11/2026", "Star Health", "RAVI KUMAR", "1000.00", "1000.00"},
                     {page.Value("txtInvNo"), page.Text("txtInvocieDate"), page.Text("txtInsurComap"), page.Value("txtPatName"), page.Text("txtCredit"), page.Value("txtPaidAmt")})
        ' Looking up an invoice writes a lock row naming its module and bill serial; Job08 shows
        ' that saving removes it.
        Assert.Equal("OPC|1", TestDb.Row("SELECT module, bmc_slno FROM bill_lock"))
    End Sub

    <Fact>
    Public Sub Job05_SearchInvoicesAndPickOne()
        ' An image button is posted as name.x and name.y with an empty event target, the way a
        ' browser sends a click on it.
        Dim page As PageClient = OpenPage().Post("txtRecNo", "txtRecNo", "101").Post("", "btnInvSearch.x", "1", "btnInvSearch.y", "1")
        Assert.True(page.Has("divSearchInvoice"))
        ' The pharmacy box is expected to be ticked when the search panel opens; Fields holds "on"
        ' only for checked boxes.
        Assert.Equal("on", page.Fields("chkPharm"))
        page.Post("btnSISearch", "txtSIPtName", "RAVI")
        Dim rows As List(Of String) = page.Grid("dgSIBill")
        Assert.Equal(2, rows.Count)
        Assert.Contains("|000201|Op|", rows(1))
        Assert.Contains("|RAVI KUMAR|1000.00|", rows(1))
        ' Choosing a search row is simulated by posting the hidden module and serial, plus the
        ' invoice number, with the check-invoice event.
        page.Post("btnCheckInvoice", "hidModule", "OPC", "hidModSlno", "1", "txtInvNo", "OPC/000201", "hidOldInvoice", "OPC/000201")
        Assert.Equal("1000.00", page.Text("txtCredit"))
        ' The search panel is reopened first so that its close button is on the page.
        page.Post("", "btnInvSearch.x", "1", "btnInvSearch.y", "1").Post("btnSIClose")
        Assert.False(page.Has("divSearchInvoice"))
    End Sub

    <Fact>
    Public Sub Job06_EnterPaidAmount_WorksOutBalanceAndRejection()
        Dim page As PageClient = WithPaid(WithInvoice("101", "201"), "800")
        ' With a credit of 1000 and 800 paid, 1000 - 800 = 200 is both the balance and the
        ' rejection, and nothing is extra.
        Assert.Equal({"200.00", "200.00", "0.00"}, {page.Text("txtBalance"), page.Text("txtRejctionAmt"), page.Text("txtExtraAmt")})
    End Sub

    <Fact>
    Public Sub Job07_PickRejectionCategoryFromItsList()
        Dim page As PageClient = OpenPage().Post("txtRecNo", "txtRecNo", "101").Post("imgViewrej")
        Dim rows As List(Of String) = page.Grid("dgRejCategory")
        ' The first row is the grid header, followed by the seeded categories in order.
        Assert.Equal({"Sl|Rjc_Code|Rjc_Reason|Rjc_Remarks", "1|DOC|Documents missing|Claim papers incomplete", "2|TAR|Tariff difference|Billed above the agreed tariff"}, rows)
        page.Post("btnRejClose")
        Assert.False(page.Has("divRejection"))
    End Sub

    <Fact>
    Public Sub Job08_SaveSettlement_StoresRowAndLowersReceiptBalance()
        ' The remarks contain an apostrophe, so the test can see that the text is stored exactly
        ' as typed.
        Dim page As PageClient = WithPaid(WithInvoice("101", "201"), "800").Post("btnSave", "txtRejctioncat", "TAR", "txtInsuClaimId", "CL9", "txtRemarks", "Part paid, see O'Neil")
        Assert.Equal({"Info: Updated Successfully"}, page.Messages())
        ' The receipt balance falls by the paid amount, 1500 - 800 = 700, both on the page and in
        ' the stored row, and the receipt stays unfinished.
        Assert.Equal("700.00", page.Value("txtBalanceAmt"))
        ' The filter on serials above 2 selects the newly saved row; its pending amount is the 200
        ' that was rejected.
        Assert.Equal("1|OPC|1|800.00|0.00|200.00|TAR|CL9|P|ADMIN|Part paid, see O'Neil",
                     TestDb.Row("SELECT rcc_slno, module, bmc_slno, rcn_amount, rcn_extamt, rcn_pendamt, rjc_code, rcc_claimno, claim_status, us_code, rcc_remarks FROM settlement WHERE rcn_sl > 2"))
        Assert.Equal("700.00|N", TestDb.Row("SELECT rcc_balance, rcc_finish FROM receipt WHERE rcc_slno = 1"))
        ' Null means the table has no rows, so saving released the lock taken by the invoice
        ' lookup.
        Assert.Null(TestDb.Row("SELECT * FROM bill_lock"))
    End Sub

    <Fact>
    Public Sub Job09_ViewReceiptSettlements()
        ' The typed "106" selects the receipt whose settlements the view lists; the banner and the
        ' first data row are checked.
        Dim page As PageClient = OpenPage().Post("txtRecNo", "txtRecNo", "106").Post("btnViewInvoice")
        Assert.Equal("Details Of Bill Settlement For Batch # : - 2026/000106 (06/12/2026)", page.Text("lblBanner"))
        Assert.Equal("1|Op|000206|06/11/2026|300.00|200.00|0.00|CL2|Part paid", page.Grid("dgBVBill")(1))
        page.Post("btnSVClose")
        Assert.False(page.Has("divViewSettlement"))
    End Sub

    <Fact>
    Public Sub Job10_ClearEntry()
        Dim page As PageClient = WithInvoice("101", "201").Post("", "btnInvSearch.x", "1", "btnInvSearch.y", "1").Post("btnCancel")
        Assert.Equal({"", "", ""}, {page.Value("txtRecNo"), page.Value("txtInvNo"), page.Text("txtCustomer")})
        Assert.False(page.Has("divSearchInvoice"))
    End Sub

    <Fact>
    Public Sub Job11_OpenSavedSettlementForEditing()
        ' Opening with the edit query fills every field from the saved settlement and shows the
        ' edit, add and cancel buttons in place of save.
        Dim page As PageClient = OpenPage(EditQuery)
        Assert.Equal({"2026/000106", "OPC/000206", "300.00", "500.00", "200.00", "0.00", "CL2", "DOC", "Part paid"},
                     {page.Value("txtRecNo"), page.Value("txtInvNo"), page.Value("txtPaidAmt"), page.Text("txtCredit"), page.Text("txtRejctionAmt"), page.Text("txtExtraAmt"),
                      page.Value("txtInsuClaimId"), page.Value("txtRejctioncat"), page.Fields("txtRemarks")})
        Assert.True(page.Has("btnEdit") AndAlso page.Has("btnAdd") AndAlso page.Has("btnDelete"))
        Assert.False(page.Has("btnSave"))
    End Sub

    <Fact>
    Public Sub Job12_EditSettlement_KeepsUnchangedAmountsAndMovesReceiptBalanceByTheDifference()
        ' Raising cash to 2000 with a balance of 1700 makes the balance arithmetic below visible.
        TestDb.Execute("UPDATE receipt SET cash = 2000, rcc_balance = 1700 WHERE rcc_slno = 7")
        Dim page As PageClient = OpenPage(EditQuery).Post("btnEdit")
        ' In edit mode the shown balance adds back this settlement's 300 paid: 1700 + 300 = 2000.
        Assert.Equal("2000.00", page.Value("txtBalanceAmt"))
        ' Saving with unchanged amounts keeps 300 paid and 200 pending; only the remarks change.
        page.Post("btnSave", "txtRejctioncat", "DOC", "txtRemarks", "Checked")
        Assert.Equal({"Warning: Data updated successfully"}, page.Messages())
        Assert.Equal("300.00|0.00|200.00|Checked", TestDb.Row("SELECT rcn_amount, rcn_extamt, rcn_pendamt, rcc_remarks FROM settlement WHERE rcn_sl = 2"))
        ' Paying 1600 against a 500 credit gives 1600 - 500 = 1100 extra and no rejection; the
        ' stored amount is the 500 credit, with 1100 as extra.
        page = WithPaid(OpenPage(EditQuery).Post("btnEdit"), "1600")
        Assert.Equal({"1100.00", "0.00"}, {page.Text("txtExtraAmt"), page.Text("txtRejctionAmt")})
        page.Post("btnSave")
        Assert.Equal({"Warning: Data updated successfully"}, page.Messages())
        Assert.Equal("500.00|1100.00|0.00", TestDb.Row("SELECT rcn_amount, rcn_extamt, rcn_pendamt FROM settlement WHERE rcn_sl = 2"))
        ' The receipt moves only by the change in the paid amount: 1700 - (1600 - 300) = 400.
        Assert.Equal("400.00", TestDb.Row("SELECT rcc_balance FROM receipt WHERE rcc_slno = 7"))
    End Sub

    <Fact>
    Public Sub Job13_AddAnotherInvoiceInEditMode()
        ' The bill is raised to 1500 so the new invoice leaves a large rejection.
        TestDb.Execute("UPDATE bill SET bm_amount = 1500 WHERE bmc_slno = 5")
        Dim page As PageClient = OpenPage(EditQuery).Post("btnAdd")
        ' In add mode the page shows the receipt's balance of 700, which the 300 paid below lowers
        ' to 400.
        Assert.Equal("700.00", page.Value("txtBalanceAmt"))
        page.Post("btnCheckInvoice", "txtInvNo", "205")
        Assert.Equal("1500.00", page.Text("txtCredit"))
        WithPaid(page, "300")
        ' 1500 credit - 300 paid = 1200, which is both rejected and still owed.
        Assert.Equal({"1200.00", "1200.00", "0.00"}, {page.Text("txtRejctionAmt"), page.Text("txtBalance"), page.Text("txtExtraAmt")})
        page.Post("btnSave", "txtRejctioncat", "TAR")
        Assert.Equal({"Warning: Data updated successfully"}, page.Messages())
        ' The new row belongs to receipt 7 under module BIL with bill serial 5 and status P.
        Assert.Equal("7|BIL|5|300.00|1200.00|P", TestDb.Row("SELECT rcc_slno, module, bmc_slno, rcn_amount, rcn_pendamt, claim_status FROM settlement WHERE rcn_sl > 2"))
        Assert.Equal("400.00|N", TestDb.Row("SELECT rcc_balance, rcc_finish FROM receipt WHERE rcc_slno = 7"))
    End Sub

    <Fact>
    Public Sub Job14_CancelSettlementWithRemarks()
        Dim page As PageClient = OpenPage(EditQuery).Post("btnDelete")
        Assert.Equal({"Warning: Please click save after entering cancel remarks"}, page.Messages())
        page.Post("btnSave", "txtRemarks", "Wrong bill")
        Assert.Equal({"Info: Data updated succesfully"}, page.Messages())
        Assert.Equal("Y|Wrong bill", TestDb.Row("SELECT rcn_cancel, rcn_cancelremarks FROM settlement WHERE rcn_sl = 2"))
        ' Cancelling returns the 300 paid to the receipt: 700 + 300 = 1000.
        Assert.Equal("1000.00|N", TestDb.Row("SELECT rcc_balance, rcc_finish FROM receipt WHERE rcc_slno = 7"))
    End Sub

    <Fact>
    Public Sub Job15_CloseEditMode_GoesBackToSettledInvoiceView()
        Dim page As PageClient = OpenPage(EditQuery)
        ' Sent directly because the close reply is a redirect, which Read would reject as not
        ' being 200.
        Dim response As HttpResponseMessage = page.Send(page.Action, page.PostData("btnClose"))
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        ' The redirect carries the menu ids and receipt numbers from the edit query.
        Assert.Equal("/Insurance/SettledInvoiceView.aspx?Nsubmenuid=5&Submenuid=9&Rc_No=000106&Rcc_slno=7", response.Headers.Location.OriginalString)
    End Sub
End Class
