Namespace Cylaza.Sysatro.CAS.Core
    Public Class GenFunction
        ' Registers the script to run when the page (or its partial update) has loaded, after the scripts registered
        ' before it. The callers give the flag no meaning of its own: every script runs the same way.
        Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal flag As Boolean)
            Dim count As Integer = CInt(If(page.Items("GenFunction.RunScript"), 0)) + 1
            page.Items("GenFunction.RunScript") = count
            ScriptManager.RegisterStartupScript(page, page.GetType(), "RunScript" & count, script & ";" & vbLf, True)
        End Sub

        ' Appends a dated line to the log file named by the LogFile app setting.
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal source As String, ByVal detail As String)
            Dim path As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFile"))
            Directory.CreateDirectory(System.IO.Path.GetDirectoryName(path))
            File.AppendAllText(path, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & " | " & ex.Message & vbLf)
        End Sub
    End Class
End Namespace
