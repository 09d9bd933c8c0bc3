Namespace ASP
    ''' <summary>
    ''' The class of src/UIComponents/Alerts.ascx: every PingInterval minutes its script asks the
    ''' server whether the session still has a signed-in user, and sends the browser to sign-in
    ''' once it has not.
    ''' </summary>
    Public Class uicomponents_alerts_ascx
        Inherits System.Web.UI.UserControl

        Public Property CurrentModule As String = ""
        Public Property PingInterval As Integer
    End Class
End Namespace
