Imports System.Web.UI.WebControls
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Partial Public Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

End Class
