Imports System.Web.Script.Services
Imports System.Web.Services
Imports Cylaza.Mediware.CAS.Core

''' <summary>The JSON services of the Insurance screens, at src/WebServices/service.asmx.</summary>
<ScriptService()>
<WebService(Namespace:="http://tempuri.org/")>
Public Class Service
    Inherits WebService

    ''' <summary>Ends the session; answers the hospital's logout URL when one is given, else the sign-in page.</summary>
    <WebMethod(EnableSession:=True)>
    Public Function LoggedOutUser(ByVal strHospitalLogoutUrl As String) As String
        Session.Abandon()
        If Len(strHospitalLogoutUrl) > 0 Then
            Return strHospitalLogoutUrl
        End If
        Return GenFunction.SignInUrl()
    End Function

    ''' <summary>The Alerts control's ping: whether the session still has a signed-in user.</summary>
    <WebMethod(EnableSession:=True)>
    Public Function IsUserSignedIn() As Boolean
        Return GenFunction.IsSignedIn()
    End Function
End Class
