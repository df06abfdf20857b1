''' <summary>
''' Helpers that the EMR pages share: the signed-in check, dates in a fixed format and the log file.
''' </summary>
Public Class GenFunction
    ''' <summary>Sends a request with no signed-in user to the sign-in page, which brings the user back.</summary>
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        If context.Session("UserCode") Is Nothing Then
            context.Response.Redirect(VirtualPathUtility.ToAbsolute(Configuration.ConfigurationManager.AppSettings("SignInUrl")) &
                                      "?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ''' <summary>False for text that is not a date in that format.</summary>
    Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
        Return Date.TryParseExact(Trim(text), format, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, value)
    End Function

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        Return value.ToString(format, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Appends the message and the exception to EMR.log in the folder that the LogFolder setting
    ''' names. The pages pass "" for the last two.
    ''' </summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal userCode As String, ByVal pageName As String)
        Dim folder As String = Configuration.ConfigurationManager.AppSettings("LogFolder")
        If folder.StartsWith("~") Then folder = Hosting.HostingEnvironment.MapPath(folder)
        IO.Directory.CreateDirectory(folder)
        IO.File.AppendAllText(IO.Path.Combine(folder, "EMR.log"), Now.ToString("yyyy-MM-dd HH:mm:ss ") & message & vbLf & ex.ToString() & vbLf)
    End Sub
End Class
