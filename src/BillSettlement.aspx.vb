' Declares the server-side references for a bill settlement page: its text boxes, labels, hidden
' fields, buttons, data grids and pop-up panels, plus per-request working fields. Every control is
' declared WithEvents, so event handlers can attach through Handles clauses. Implementing
' IRequiresSessionState gives the page read and write access to session state during each request.
' The ScriptManager and the two UpdatePanel controls let parts of the page refresh through partial
' postbacks, while the hidden inputs carry values between the browser and the server across round
' trips.
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web
Imports System.Data
Imports CylazaFx40.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.Services.WebService
Imports System.Web.Script.Services
Imports System.Web.Services


Partial Class Insurance_BillSettlement
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' The ScriptManager must be present on the page for the UpdatePanel and UpdateProgress
    ''' controls declared here to perform partial postbacks.
    ''' </summary>
    Protected WithEvents ScriptManager1 As System.Web.UI.ScriptManager
    Protected WithEvents UpdateProgess1 As System.Web.UI.UpdateProgress
    Protected WithEvents divdialogoverlay As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents DivRightCloseButton As System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' The page mixes TextBox controls, which expose Text, with HtmlGenericControl elements, which
    ''' expose InnerText and InnerHtml. Code that fills or reads these fields must use the property
    ''' that matches the declared type.
    ''' </summary>
    Protected WithEvents txtRecNo As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtCustomer As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblCheCaBank As System.Web.UI.WebControls.Label
    Protected WithEvents txtChequeDD As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtReceiptAmt As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtCash As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtBalanceAmt As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtCard As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btnViewInvoice As System.Web.UI.WebControls.Button
    Protected WithEvents txtCheque As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtbank As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtInvNo As System.Web.UI.WebControls.TextBox
    Protected WithEvents btnInvSearch As System.Web.UI.WebControls.ImageButton
    ''' <summary>
    ''' HtmlInputText exposes its content through Value rather than Text, so it posts back as a
    ''' plain form field.
    ''' </summary>
    Protected WithEvents txtInsuClaimId As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtInvocieDate As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtPaidAmt As System.Web.UI.WebControls.TextBox
    ''' <summary>
    ''' Hidden inputs are posted with the form and can be read or set by client script. They are
    ''' therefore the channel for amounts, serial numbers and mode flags that must survive a
    ''' postback, since instance fields do not. Their Value is always a string, so numeric amounts
    ''' need parsing before any arithmetic.
    ''' </summary>
    Protected WithEvents hdnPaidAmount As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnSelBillDate As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnSelCompanyName As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents txtInsurComap As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtRejctionAmt As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtCredit As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtExtraAmt As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtWriteoff As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtDiscount As System.Web.UI.WebControls.TextBox
    Protected WithEvents divWritDisc As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents txtPatName As System.Web.UI.WebControls.TextBox
    Protected WithEvents txtBalance As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtRejctioncat As System.Web.UI.WebControls.TextBox
    Protected WithEvents imgViewrej As System.Web.UI.WebControls.Button
    Protected WithEvents txtRejctionDescr As System.Web.UI.HtmlControls.HtmlTextArea
    Protected WithEvents txtRemarks As System.Web.UI.WebControls.TextBox
    Protected WithEvents divInvoice As System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' Holds a mode flag as a posted string, which lets client script and server code agree on the
    ''' current mode after a round trip.
    ''' </summary>
    Protected WithEvents HMODE As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnDecimal As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hfDecimalCount As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidRccSlno As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidModSlno As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidOldBatch As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidFinish As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidModule As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidOldInvoice As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidnInvNo As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidBackupSlno As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidBackupModule As System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' HtmlInputButton is a plain HTML input. It posts back to the server only through its
    ''' ServerClick event or through client script.
    ''' </summary>
    Protected WithEvents btnmultibatch As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents hidnRecpSlno As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnBatchSlno As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdntxtrecNo As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidAction As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidPaidAmt As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnCredit As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidExtraAmt As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidRejAmt As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidWriteOff As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidDiscount As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidRcnAmt As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTotamount As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidRcNo As System.Web.UI.HtmlControls.HtmlInputHidden
    ''' <summary>
    ''' These four fields are declared as input buttons, not hidden fields, despite their prefixes.
    ''' They expose ServerClick, and a Value that posts back.
    ''' </summary>
    Protected WithEvents hdnViewInv As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents hdnPaidButn As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents hdnInvBtn As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents hidrcnSL As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents hidFocusElement As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnAdd As System.Web.UI.WebControls.Button
    Protected WithEvents btnEdit As System.Web.UI.WebControls.Button
    Protected WithEvents btnDelete As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents btnClose As System.Web.UI.WebControls.Button
    Protected WithEvents divBottomSave As System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' A DataGrid shows rows only after its DataSource is assigned and DataBind is called. A
    ''' rebound grid replaces the rows shown before.
    ''' </summary>
    Protected WithEvents dgRejCategory As System.Web.UI.WebControls.DataGrid
    Protected WithEvents div2 As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Hidden1 As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnRejClose As System.Web.UI.WebControls.Button
    Protected WithEvents divRejection As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txtSIInvNo As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSIPtName As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSIFrom As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSITo As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents txtSIPtNo As System.Web.UI.HtmlControls.HtmlInputText
    ''' <summary>
    ''' The Checked state of each box comes back with the posted form, so the filter choices stay
    ''' available on the postback that runs a search.
    ''' </summary>
    Protected WithEvents chkOp As System.Web.UI.WebControls.CheckBox
    Protected WithEvents chkIp As System.Web.UI.WebControls.CheckBox
    Protected WithEvents chkPharm As System.Web.UI.WebControls.CheckBox
    Protected WithEvents chkBill As System.Web.UI.WebControls.CheckBox
    Protected WithEvents chkStart As System.Web.UI.WebControls.CheckBox
    Protected WithEvents btnSISearch As System.Web.UI.WebControls.Button
    Protected WithEvents btnSIClose As System.Web.UI.WebControls.Button
    Protected WithEvents dgSIBill As System.Web.UI.WebControls.DataGrid
    Protected WithEvents divSIBill As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents TxtSIred As System.Web.UI.WebControls.TextBox
    Protected WithEvents lblSIRed As System.Web.UI.WebControls.Label
    Protected WithEvents btnSICancel As System.Web.UI.WebControls.Button
    Protected WithEvents trSIDetails As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents divSearchInvoice As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents dgLIBatch As System.Web.UI.WebControls.DataGrid
    Protected WithEvents divLIBill As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents dgLIInvoice As System.Web.UI.WebControls.DataGrid
    Protected WithEvents divLIInvoice As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents trLIDetails As System.Web.UI.HtmlControls.HtmlTableRow
    Protected WithEvents TxtLIred As System.Web.UI.WebControls.TextBox
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents divListInvoice As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblPaidAmount As System.Web.UI.WebControls.Label
    Protected WithEvents dgProcDetails As System.Web.UI.WebControls.DataGrid
    Protected WithEvents txtTotalAmt As System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents btnProcSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnProcCancel As System.Web.UI.WebControls.Button
    Protected WithEvents divMarking As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Div_Table_Detl As System.Web.UI.HtmlControls.HtmlGenericControl
    ''' <summary>
    ''' Only content inside an UpdatePanel is re-rendered on a partial postback. Changes to controls
    ''' outside it do not reach the browser during such a request.
    ''' </summary>
    Protected WithEvents UpdatePanel1 As System.Web.UI.UpdatePanel
    Protected WithEvents lblBanner As System.Web.UI.WebControls.Label
    Protected WithEvents dgBVBill As System.Web.UI.WebControls.DataGrid
    Protected WithEvents divBVList As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents hidSVMode As System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnSVClose As System.Web.UI.WebControls.Button
    Protected WithEvents divViewSettlement As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents btnCheckInvoice As System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents UpdatePanel2 As System.Web.UI.UpdatePanel
    ''' <summary>
    ''' The server-side form that contains every posting control above; inputs outside it would not
    ''' be submitted.
    ''' </summary>
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' ASP.NET creates a new page instance for each request, so this field and all fields below
    ''' start from their initial values on every postback.
    ''' </summary>
    Dim ssql As String = ""
    ''' <summary>
    ''' A new business-logic object is created with each page instance and is not shared between
    ''' requests.
    ''' </summary>
    Dim InsuranceBLL As New Cylaza.Mediware.CAS.Domain.InsuranceBLL
    ''' <summary>
    ''' Declared without a value, so it is Nothing until code assigns a panel to it.
    ''' </summary>
    Dim upControl As UpdatePanel

    Dim erstring As String
    Dim objDbFunctions As New ClassDbFunctions
    ''' <summary>
    ''' In VB, the single As String clause types all four names as String, and each starts as
    ''' Nothing.
    ''' </summary>
    Dim modeip, modeop, modeph, modebi As String
    ''' <summary>
    ''' Both tables are Nothing until assigned. Any code that reads rows must run after a method has
    ''' filled them within the same request.
    ''' </summary>
    Dim dsDataGrid As DataTable
    Dim tempData As DataTable
    Dim _genFun As New GenFunction
    Dim EdMode As String = ""
    ''' <summary>
    ''' Starts as Nothing. VB's = operator treats Nothing as equal to an empty string, but .NET
    ''' string methods called on it throw.
    ''' </summary>
    Dim invNo As String
    Dim rcnslno As String = ""
    ''' <summary>
    ''' Both flags reset to False on every request, so any state they record lasts only for a single
    ''' postback.
    ''' </summary>
    Dim chngTexMod As Boolean = False
    Dim dirMode As Boolean = False

    ''' <summary>
    ''' The parameterless constructor is what ASP.NET calls to build the page. Its empty body means
    ''' only the base constructor and the field initializers above run.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
