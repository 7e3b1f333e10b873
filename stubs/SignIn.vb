' STAND-IN: the hospital system's sign-in, which is not part of this project. It signs in a user
' of the us_user table by user code (no password) and fills the session keys the pages read:
' HoCode, UserCode and UserName. Served at /SignIn.ashx (web.config).
Imports System.Configuration
Imports System.Web
Imports System.Web.SessionState
Imports Npgsql

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        Dim message = ""
        Dim userCode = context.Request.Form("UserCode")
        If userCode IsNot Nothing Then
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
                con.Open()
                Using cmd As New NpgsqlCommand("SELECT us_code, usc_name, mh_code FROM us_user WHERE us_code = @code", con)
                    cmd.Parameters.AddWithValue("code", userCode)
                    Using rd = cmd.ExecuteReader()
                        If rd.Read() Then
                            context.Session("UserCode") = rd.GetString(0)
                            context.Session("UserName") = rd.GetString(1)
                            context.Session("HoCode") = rd.GetString(2)
                            context.Response.Redirect("~/IP/InpatientBillEdit.aspx", False)
                            Return
                        End If
                    End Using
                End Using
            End Using
            message = "<p>Unknown user.</p>"
        End If
        context.Response.ContentType = "text/html"
        context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" & message &
            "<label>User code <input name=""UserCode"" autofocus></label> <button type=""submit"">Sign in</button></form></body></html>")
    End Sub

End Class
