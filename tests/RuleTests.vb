''' <summary>
''' The rules the jobs rest on: the receipt and invoice checks, the payment split, the save
''' checks and the data layer's balances.
''' </summary>
Public Class RuleTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so this reset gives every test the same seeded
    ''' tables, whatever earlier tests saved or locked.
    ''' </summary>
    Public Sub New()
        TestDb.Reset()
    End Sub

    <Fact>
    Public Sub ReceiptLookup_WarnsForUnknownFinishedAndZeroReceipts()
        ' Each lookup opens a fresh page, so each assertion sees only the message from its own
        ' receipt: 999 is unknown, 103 is finished and 104 has a zero balance.
        Assert.Equal({"Warning: No records found against the entered receipt #"}, JobTests.OpenPage().Post("txtRecNo", "txtRecNo", "999").Messages())
        Assert.Equal({"Warning: Settlement finished receipt"}, JobTests.OpenPage().Post("txtRecNo", "txtRecNo", "103").Messages())
        Assert.Equal({"Warning: Balance total found zero"}, JobTests.OpenPage().Post("txtRecNo", "txtRecNo", "104").Messages())
    End Sub

    <Fact>
    Public Sub BatchChoice_RefusesAFinishedBatch()
        ' Batch 2 is marked finished before it is picked, so choosing it must be refused even
        ' though its receipt 102 is still open.
        TestDb.Execute("UPDATE receipt SET rcc_finish = 'Y' WHERE rcc_slno = 2")
        Dim page As PageClient = JobTests.OpenPage().Post("txtRecNo", "txtRecNo", "102")
        ' The post sends the receipt in its year/six-digit form, both as text and as the hidden
        ' serial, along with the Bind mode and the batch serial.
        page.Post("btnmultibatch", "hdnBatchSlno", "2", "txtRecNo", "2025/000102", "hidnRecpSlno", "2025/000102", "HMODE", "Bind")
        Assert.Equal({"Warning: Settlement finished batch"}, page.Messages())
    End Sub

    <Fact>
    Public Sub InvoiceLookup_WarnsForUnknownSettledProcessedAndOtherCustomersBills()
        Assert.Equal({"Warning: No such invoice found"}, JobTests.WithInvoice("101", "999").Messages())
        ' Invoice 204 exists but gives the same warning as the unknown 999, so a bill the
        ' receipt's customer does not own looks like a missing one.
        Assert.Equal({"Warning: No such invoice found"}, JobTests.WithInvoice("101", "204").Messages())
        Assert.Equal({"Warning: Amount fully settled"}, JobTests.WithInvoice("101", "203").Messages())
        Dim processed As PageClient = JobTests.WithInvoice("106", "206")
        Assert.Equal({"Warning: Invoice already processed against above receipt #"}, processed.Messages())
        ' A refused invoice leaves the credit empty, and no row is written to bill_lock, so the
        ' refusal never holds a lock.
        Assert.Equal("", processed.Text("txtCredit"))
        Assert.Null(TestDb.Row("SELECT * FROM bill_lock"))
    End Sub

    <Fact>
    Public Sub LockedBill_IsRefusedAndShownLockedInSearch()
        ' The lock row comes from another address and user on bill serial 5, so invoice 205 must
        ' be refused for this session.
        TestDb.Execute("INSERT INTO bill_lock (module, bmc_slno, client_ip, us_code) VALUES ('BIL', '5', '127.0.0.2', 'OTHER')")
        Dim page As PageClient = JobTests.WithInvoice("101", "205")
        Assert.Equal({"Warning: Already another user using the invoice"}, page.Messages())
        Assert.Equal({"", ""}, {page.Value("hidModSlno"), page.Text("txtCredit")})
        page.Post("", "btnInvSearch.x", "1", "btnInvSearch.y", "1").Post("btnSISearch", "txtSIPtNo", "503")
        ' The grid row's last two columns are the amount and the lock state, so a locked bill
        ' still appears in search.
        Assert.EndsWith("|500.00|Locked", page.Grid("dgSIBill")(1))
    End Sub

    <Fact>
    Public Sub Search_FiltersByModuleNumberNameAndDate()
        Dim page As PageClient = JobTests.OpenPage().Post("txtRecNo", "txtRecNo", "101").Post("", "btnInvSearch.x", "1", "btnInvSearch.y", "1")
        page.Post("btnSISearch", "chkOp", Nothing, "chkPharm", Nothing, "chkBill", Nothing)
        ' Only 000202 is left once those three filters are posted without a value.
        Assert.Equal({"000202"}, page.Grid("dgSIBill").Skip(1).Select(Function(r) r.Split("|"c)(1)))
        page.Post("btnSISearch", "chkOp", "on", "chkIp", "on", "chkStart", Nothing, "txtSIPtName", "kumar", "txtSIFrom", "01/11/2026", "txtSITo", "01/11/2026")
        Assert.Equal({"000201"}, page.Grid("dgSIBill").Skip(1).Select(Function(r) r.Split("|"c)(1)))
        ' Cancel clears the filters, so the next search has no module ticked and warns.
        page.Post("btnSICancel").Post("btnSISearch")
        Assert.Equal({"Warning: Select any of the modules"}, page.Messages())
    End Sub

    <Fact>
    Public Sub PaidAmount_OverTheCreditIsExtra()
        Dim page As PageClient = JobTests.WithPaid(JobTests.WithInvoice("101", "201"), "1200")
        ' A credit of 1000 and a payment of 1200 leave a balance of 0 and an extra of 200, with
        ' nothing rejected.
        Assert.Equal({"0.00", "0.00", "200.00"}, {page.Text("txtBalance"), page.Text("txtRejctionAmt"), page.Text("txtExtraAmt")})
        page.Post("btnSave")
        ' The new settlement row stores 1000 settled, 200 extra, 0 pending and status F; rows
        ' above serial 2 are the ones the test created.
        Assert.Equal("1000.00|200.00|0.00|F", TestDb.Row("SELECT rcn_amount, rcn_extamt, rcn_pendamt, claim_status FROM settlement WHERE rcn_sl > 2"))
        Assert.Equal("300.00", TestDb.Row("SELECT rcc_balance FROM receipt WHERE rcc_slno = 1"))
    End Sub

    <Fact>
    Public Sub Save_RefusesPaidAboveReceiptBalanceAndABalanceWithoutCategory()
        ' Receipt 105 holds only 100, as the finish test shows, so paying 800 from it is refused.
        Dim page As PageClient = JobTests.WithPaid(JobTests.WithInvoice("105", "202"), "800").Post("btnSave")
        Assert.Equal({"Warning: Enter amount less than or equal to balance amount"}, page.Messages())
        ' Paying 800 on a credit of 1000 leaves 200 unpaid, which needs a rejection category
        ' before saving.
        page = JobTests.WithPaid(JobTests.WithInvoice("101", "201"), "800").Post("btnSave", "txtRejctioncat", "")
        Assert.Equal({"Warning: Enter rejection category"}, page.Messages())
        Assert.Null(TestDb.Row("SELECT * FROM settlement WHERE rcn_sl > 2"))
    End Sub

    <Fact>
    Public Sub Save_FinishesTheReceiptAtZero()
        Dim page As PageClient = JobTests.WithPaid(JobTests.WithInvoice("105", "201"), "100").Post("btnSave")
        Assert.Equal({"Info: Updated Successfully"}, page.Messages())
        ' Paying 100 takes receipt serial 6 to exactly 0, which marks it finished, so a later
        ' lookup refuses it.
        Assert.Equal("0.00|Y", TestDb.Row("SELECT rcc_balance, rcc_finish FROM receipt WHERE rcc_slno = 6"))
        Assert.Equal({"Warning: Settlement finished receipt"}, JobTests.OpenPage().Post("txtRecNo", "txtRecNo", "105").Messages())
    End Sub

    <Fact>
    Public Sub Edit_RefusesPaidAboveReceiptBalance()
        ' Paying 1001 while editing exceeds the receipt balance by one, which is enough to trigger
        ' the refusal.
        Dim page As PageClient = JobTests.WithPaid(JobTests.OpenPage(JobTests.EditQuery).Post("btnEdit"), "1001")
        Assert.Equal({"Warning: Paid amount should be less than or equal to receipt balance amount"}, page.Messages())
    End Sub

    <Fact>
    Public Sub Cancel_NeedsRemarksAndReopensAFinishedReceipt()
        TestDb.Execute("UPDATE receipt SET rcc_balance = 0, rcc_finish = 'Y' WHERE rcc_slno = 7")
        ' A cancel saved without remarks is refused and changes nothing.
        Dim page As PageClient = JobTests.OpenPage(JobTests.EditQuery).Post("btnDelete").Post("btnSave")
        Assert.Equal({"Warning: Enter remark"}, page.Messages())
        page.Post("btnSave", "txtRemarks", "Duplicate")
        ' Cancelling returns the settled 300 to receipt 7 and reopens it, even though it had been
        ' finished at 0.
        Assert.Equal("300.00|N", TestDb.Row("SELECT rcc_balance, rcc_finish FROM receipt WHERE rcc_slno = 7"))
    End Sub
End Class
