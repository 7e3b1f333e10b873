Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Helpers the hospital pages share: client script, session check, logging and dates.</summary>
    Public Class GenFunction

        ''' <summary>Where a visitor without a session is sent to sign in.</summary>
        Private Const SignInUrl As String = "~/SignIn.ashx"

        ''' <summary>
        ''' Registers a script block for the page; with ready = True it runs once the document is
        ''' ready.
        ''' </summary>
        Public Sub RunScript(page As Page, script As String, ready As Boolean)
            If ready Then
                script = "$(document).ready(function() {   " & script & "});"
            End If
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
        End Sub

        ''' <summary>Sends a visitor who has not signed in to the sign-in page.</summary>
        Public Sub CheckSession()
            Dim context = HttpContext.Current
            If context.Session Is Nothing OrElse context.Session("UserCode") Is Nothing OrElse context.Session("HoCode") Is Nothing Then
                context.Response.Redirect(SignInUrl, True)
            End If
        End Sub

        ''' <summary>Appends the message and the exception to App_Data/ErrorLog.txt of the application.</summary>
        Public Sub AddToLogFile(message As String, ex As Exception, source As String, detail As String)
            Dim folder = Path.Combine(If(HttpRuntime.AppDomainAppPath, AppDomain.CurrentDomain.BaseDirectory), "App_Data")
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "ErrorLog.txt"),
                DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & " " & source & " " & detail & Environment.NewLine &
                If(ex Is Nothing, "", ex.ToString() & Environment.NewLine))
        End Sub

        ''' <summary>
        ''' Reads a date given as a Date or as text in the format; result keeps its value when the
        ''' text is not a date.
        ''' </summary>
        Public Sub ConvertToDate(value As Object, ByRef result As Date, format As String)
            If TypeOf value Is Date Then
                result = value
                Return
            End If
            Dim text = Convert.ToString(value).Trim()
            Dim parsed As Date
            If Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, parsed) OrElse
               Date.TryParse(text, CultureInfo.GetCultureInfo("en-GB"), DateTimeStyles.None, parsed) Then
                result = parsed
            End If
        End Sub

        ''' <summary>The date in the format, or "" for NULL or empty.</summary>
        Public Function GetDateString(value As Object, format As String) As String
            If value Is Nothing OrElse IsDBNull(value) OrElse Convert.ToString(value) = "" Then Return ""
            Dim result As Date
            ConvertToDate(value, result, format)
            Return result.ToString(format, CultureInfo.InvariantCulture)
        End Function

    End Class

End Namespace
