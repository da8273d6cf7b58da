Imports Microsoft.VisualBasic
Imports CReports.reportObjIns
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Drawing


Partial Public Class Insurance_BillSettlement
    Inherits System.Web.UI.Page

#Region "C O N S T A N T S"

#End Region

End Class
