Imports System.IO

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' General functions shared by the pages
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' CheckSession - sends the user to the error page when the session holds no user
        ''' </summary>
        Public Sub CheckSession()
            If Len(HttpContext.Current.Session("UserCode")) <= 0 Then
                HttpContext.Current.Response.Redirect("~/ErrorForm.aspx?Message=Session Expired.")
            End If
        End Sub

        ''' <summary>
        ''' RunScript - to run the script into the given page
        ''' </summary>
        Public Sub RunScript(ByVal page As Page, ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
            If addScriptTag = True Then
                Script = "$(document).ready(function() {   " + Script + "});"
            End If
            ScriptManager.RegisterClientScriptBlock(page, page.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500)), Script, True)
        End Sub

        ''' <summary>
        ''' ConvertToDate - parses the text in the given format; False when it is not a date in that format
        ''' </summary>
        Public Function ConvertToDate(ByVal sDate As String, ByRef dtDate As DateTime, ByVal sFormat As String) As Boolean
            Return DateTime.TryParseExact(sDate.Trim, sFormat, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, dtDate)
        End Function

        ''' <summary>
        ''' AddToLogFile - appends the time, the message and the exception to the log file in App_Data
        ''' </summary>
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sUserCode As String, ByVal sFormName As String)
            Dim sPath As String = Path.Combine(HttpRuntime.AppDomainAppPath, "App_Data", "Log.txt")
            File.AppendAllText(sPath, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss") & " " & sUserCode & " " & sFormName & " " & sMessage & Environment.NewLine & ex.ToString() & Environment.NewLine)
        End Sub

    End Class

End Namespace
