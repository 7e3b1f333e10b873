' STAND-IN: the hospital system's bill search, which is not part of this project. For the saved
' discharge bill of a serial (?serial=) it answers, as JSON, what the search hands the page when a
' bill is picked: its bill number, its patient's number and "C" when it is cancelled; null when
' no bill has that serial. Served at /BillSearch.ashx (web.config).
Imports System.Configuration
Imports System.Web
Imports System.Web.Script.Serialization
Imports Npgsql

Public Class BillSearch
    Implements IHttpHandler

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim bill As Object = Nothing
        Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Using cmd As New NpgsqlCommand("SELECT dm_no, pt_no, COALESCE(dmc_cancel, '') FROM dmc_discharge_bill WHERE dmc_slno = @serial", con)
                cmd.Parameters.AddWithValue("serial", If(context.Request.QueryString("serial"), ""))
                Using rd = cmd.ExecuteReader()
                    If rd.Read() Then
                        bill = New With {.billNo = rd.GetString(0), .patientNo = rd.GetString(1), .cancelled = rd.GetString(2)}
                    End If
                End Using
            End Using
        End Using
        context.Response.ContentType = "application/json"
        context.Response.Write(New JavaScriptSerializer().Serialize(bill))
    End Sub

End Class
