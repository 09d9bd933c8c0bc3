Imports Xunit

''' <summary>The web service that the master's logout and the Alerts control's ping call.</summary>
Public Class ServiceTests
    <Fact>
    Public Sub LogoutEndsTheSessionAndAnswersWhereToGo()
        Dim client = NewClient("U1")
        ' Answers come wrapped in a JSON "d" property. The client's session cookie lets the
        ' service see U1.
        Assert.Equal("{""d"":true}", CallService(client, "IsUserSignedIn", "{}"))
        ' An empty logout URL answers the sign-in path, and the abandoned session then fails the
        ' ping and the page's session check.
        Assert.Equal("{""d"":""" & SignInPath & """}", CallService(client, "LoggedOutUser", "{strHospitalLogoutUrl:""""}"))
        Assert.Equal("{""d"":false}", CallService(client, "IsUserSignedIn", "{}"))
        Assert.Equal(SignInPath, RedirectPath(client.GetAsync("/Insurance/Home.aspx").Result))

        client = NewClient("U1")
        ' A given hospital logout URL comes back unchanged, and the session is abandoned all the
        ' same.
        Assert.Equal("{""d"":""https://hospital.example/logout""}", CallService(client, "LoggedOutUser", "{strHospitalLogoutUrl:""https://hospital.example/logout""}"))
        Assert.Equal("{""d"":false}", CallService(client, "IsUserSignedIn", "{}"))
    End Sub
End Class
