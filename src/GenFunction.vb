Imports System.IO
Imports System.Web
Imports System.Web.UI

Public Class GenFunction

    ' A request whose session has no hospital code is sent to the sign-in page.
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session Is Nothing OrElse Trim(context.Session("HoCode")) = "" Then
            context.Response.Redirect("~/Login.aspx")
        End If
    End Sub

    ' Registers through the ScriptManager, so the script also runs after an UpdatePanel's async postback.
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal addScriptTags As Boolean)
        ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript", script, addScriptTags)
    End Sub

    ' Appends one entry to the site's log file, App_Data/ErrorLog.txt.
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal detail1 As String, ByVal detail2 As String)
        Dim logPath As String = HttpContext.Current.Server.MapPath("~/App_Data/ErrorLog.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(logPath))
        File.AppendAllText(logPath, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & vbCrLf & ex.ToString() & vbCrLf & detail1 & " " & detail2 & vbCrLf & vbCrLf)
    End Sub

End Class
