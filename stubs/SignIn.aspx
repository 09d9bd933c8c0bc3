<%@ Page Language="VB" %>
<%@ Import Namespace="System.Configuration" %>
<%@ Import Namespace="Npgsql" %>
<%-- Stand-in for the hospital system's sign-in page, which is not part of this module: it takes a
     user code, fills the session from the users table and goes to the Insurance start page. --%>
<script runat="server">
    Private Message As String = ""

    Sub Page_Load()
        If Request.HttpMethod <> "POST" Then Return
        Dim userCode As String = Trim(Request.Form("txtUserCode"))
        If userCode.Length > 0 Then
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("InsuranceDb").ConnectionString)
                connection.Open()
                Dim command As New NpgsqlCommand("SELECT user_code, user_name, user_real_name, designation, do_code FROM users WHERE user_code = @code", connection)
                command.Parameters.AddWithValue("code", userCode)
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    If reader.Read() Then
                        Session("UserCode") = reader("user_code")
                        Session("UserName") = reader("user_name")
                        Session("UserRealName") = reader("user_real_name")
                        Session("Designation") = reader("designation")
                        Session("DoCode") = reader("do_code")
                        Response.Redirect("~/Insurance/Home.aspx")
                    End If
                End Using
            End Using
        End If
        Message = "Unknown user code."
    End Sub
</script>
<!DOCTYPE html>
<html>
<head><title>Sign in</title></head>
<body>
    <form method="post" action="SignIn.aspx">
        <label for="txtUserCode">User code</label>
        <input type="text" id="txtUserCode" name="txtUserCode" />
        <input type="submit" id="btnSignIn" value="Sign in" />
        <p id="lblMessage"><%: Message %></p>
    </form>
</body>
</html>
