Imports System.Configuration
Imports System.IO
Imports System.Web
Imports System.Web.Hosting

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Functions that every Insurance screen shares: the session check and the error log.</summary>
    Public Class GenFunction
        ''' <summary>Sends a request whose session has no signed-in user to the sign-in page.</summary>
        Public Sub CheckSession()
            If Not IsSignedIn() Then
                HttpContext.Current.Response.Redirect(SignInUrl())
            End If
        End Sub

        ''' <summary>Whether the current request's session has a signed-in user (Session("UserCode")).</summary>
        Public Shared Function IsSignedIn() As Boolean
            Return Len(HttpContext.Current.Session("UserCode")) > 0
        End Function

        ''' <summary>The sign-in page of the hospital system (appSettings SignInUrl), as an absolute path.</summary>
        Public Shared Function SignInUrl() As String
            Return VirtualPathUtility.ToAbsolute(ConfigurationManager.AppSettings("SignInUrl"))
        End Function

        ''' <summary>
        ''' Appends a dated line with the message, the screen and the user (when given) and the
        ''' exception to the day's file in the log folder (appSettings LogFolder).
        ''' </summary>
        Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal screenName As String, ByVal userCode As String)
            Dim folder As String = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFolder"))
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "Log_" & Now.ToString("yyyyMMdd") & ".txt"),
                Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & message & " " & screenName & " " & userCode & vbCrLf & ex.ToString & vbCrLf)
        End Sub
    End Class
End Namespace
