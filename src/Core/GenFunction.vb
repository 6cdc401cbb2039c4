Namespace Cylaza.Sysatro.CAS.Core

    Public Class GenFunction

        ''' <summary>Parses the text in exactly the given format, with the invariant culture.</summary>
        Public Sub ConvertToDate(ByVal sText As String, ByRef dtResult As Date, ByVal sFormat As String)
            dtResult = Date.ParseExact(sText, sFormat, CultureInfo.InvariantCulture)
        End Sub

        ''' <summary>Registers a client script on the page, in a full or a partial postback alike.</summary>
        Public Sub RunScript(ByVal oPage As Page, ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
            If addScriptTag Then
                Script = "$(document).ready(function() {" & "   " & Script & "});"
            End If
            ScriptManager.RegisterClientScriptBlock(oPage, oPage.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
        End Sub

        ''' <summary>Appends the message and the exception to the site's log file (appSettings LogFile).</summary>
        Public Sub AddToLogFile(ByVal sMessage As String, ByVal ex As Exception, ByVal sUser As String, ByVal sModule As String)
            Dim sPath As String = System.Web.Hosting.HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(Path.GetDirectoryName(sPath))
            File.AppendAllText(sPath, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & " " & sUser & " " & sModule & " " & sMessage & Environment.NewLine & Convert.ToString(ex) & Environment.NewLine)
        End Sub

    End Class

End Namespace
