Imports System.IO
Imports System.Net
Imports Xunit

''' <summary>What the master page does, asked for through HTTP as a signed-in user asks.</summary>
Public Class MasterPageTests
    ''' <summary>
    ''' U1 has one hospital, so the page fixes hoCode to it. U2 has several, so hoCode stays empty
    ''' and the selector lists them in code order after a '0' placeholder.
    ''' </summary>
    <Fact>
    Public Sub OneHospitalIsSetAndShownAndSeveralAreOfferedInTheSelector()
        Dim page = GetHome("U1")
        Assert.Contains("var hoCode = 'MH01';", page)
        Assert.Contains(">City Care Hospital</h1>", page)
        Assert.Contains(">Insurance Desk</h1>", page)
        Assert.Contains("<span class=""UserName"" style=""cursor: default"">John Smith</span>", page)
        Assert.Contains("Insurance Officer", page)
        Assert.Contains("id=""hdnDocCode"" type=""hidden"" value=""D100""", page)
        Assert.Contains("<img src=""../Img/ProductLogo.png""", page)
        Assert.Contains("<div id=""FooterDiv"" class='Licensed'>", page)
        ' The header date uses invariant-culture names: day number, full weekday, short month and
        ' year.
        Assert.Contains(Date.Today.ToString("dd dddd, MMM yyyy", Globalization.CultureInfo.InvariantCulture), page)

        page = GetHome("U2")
        Assert.Contains("var hoCode = '';", page)
        Assert.Matches("<option value=""0"">--Select--</option>\s*<option value=""MH01"">City Care Main Campus</option>\s*<option value=""MH02"">City Care West Clinic</option>", page)
    End Sub

    <Fact>
    Public Sub HeaderJoinsTheSettingsAddressOrShowsTheCentralHospitalsMultiHospital()
        Assert.Contains(">12 Main Street, North District, Springfield</h2>", GetHome("U1"))
        Try
            ' Setting the row as central switches the header to the user's multi-hospital.
            ' Blanking MH01's fourth address part tests the trimming of the joined address.
            Execute("UPDATE hospital_settings SET central_hospital = true; UPDATE multi_hospital SET mhc_add4 = '' WHERE mh_code = 'MH01'; UPDATE modules SET modl_name = NULL")
            Dim page = GetHome("U1")
            Assert.Contains(">City Care Main Campus</h1>", page)
            ' Without a module name the title keeps its markup text.
            Assert.Contains(">Insurance Desk</h1>", page)
            ' The empty last part leaves a separator that the header trims away.
            Assert.Contains(">12 Main Street, North District, Springfield</h2>", page)
        Finally
            ' The seed values are restored in Finally so that a failed assert does not leave the
            ' shared database changed for later tests.
            Execute("UPDATE hospital_settings SET central_hospital = false; UPDATE multi_hospital SET mhc_add4 = NULL WHERE mh_code = 'MH01'; UPDATE modules SET modl_name = 'Insurance Desk'")
        End Try
    End Sub

    <Fact>
    Public Sub MenusAndToolbarComeFromTheUsersRights()
        Try
            ' Menu 90 sits in group 2, and its URL holds exturl, so it gets the ExtUrl class. Menu
            ' 10 is a top-menu row that the page does not recognise.
            Execute("INSERT INTO menu VALUES (90, 2, 'IN', 'Payer Site', 'exturl/../Home.aspx', NULL, 'E', 'MM', 'N', NULL), " &
                    "(10, NULL, 'IN', 'Unrecognised', 'Home.aspx', NULL, 'E', 'TM', 'N', 'OTHER'); " &
                    "INSERT INTO user_menu_rights VALUES ('U1', 'MH01', 90), ('U1', 'MH01', 10)")
            Dim page = GetHome("U1")
            Assert.Contains("<input id='ac-1' name='accordion' type='radio' />" & vbLf & "<label class='GroupTitle' for='ac-1'>Requests</label>", page)
            Assert.Contains("<div id='1' data-url='Home.aspx?Nsubmenuid=1&Submenuid=1&Module=IN' class='SMenu '>", page)
            Assert.Contains("<div id='2' data-url='Home.aspx?view=procedure&Nsubmenuid=2&Submenuid=1&Module=IN' class='SMenu '>", page)
            ' A row with a report code gets view=report and Code=101 in its URL.
            Assert.Contains("data-url='Home.aspx?view=report&Nsubmenuid=5&Code=101&Submenuid=3&Module=IN'", page)
            Assert.Contains("data-url='Home.aspx?source=exturl&Nsubmenuid=4&Submenuid=2&Module=IN' class='SMenu ExtUrl'", page)
            Assert.Contains("data-url='exturl/../Home.aspx?Nsubmenuid=90&Submenuid=2&Module=IN' class='SMenu ExtUrl'", page)
            ' Groups open once each, in MenuGroupId order, and every group is closed.
            Assert.Equal(3, CountOf(page, "<div class='divMenuGroup'>"))
            Assert.Equal(3, CountOf(page, "</article>"))

            ' Autohide shows as the AutoHide class. Only one of the user's rows becomes a tool
            ' button.
            Assert.Contains("<div id=""ToolBar1"" class=""ToolBar AutoHide"">", page)
            Assert.Contains("<a id=""1"" class=""ToolButton"" href=""Home.aspx?Nsubmenuid=1&amp;Submenuid=1&amp;Module=IN"" title=""Pre-Approval Requests"">Pre-Approval Requests</a>", page)
            Assert.Equal(1, CountOf(page, "class=""ToolButton"""))

            ' The unrecognised first row gives no tab, and so no tab is SelectedMenu.
            Assert.Contains("<li><a href='Home.aspx?Module=IN'  id='mnuDashboard' data-index='1'>Dashboard</a></li>", page)
            ' data-index counts the top-menu rows, so the extra row moves Reimbursement from 8 to
            ' 9.
            Assert.Contains("<li><a href='Home.aspx?view=reimbursement&Module=IN'  id='mnuReimbursment' data-index='9'>", page)
            Assert.DoesNotContain("SelectedMenu", page)
        Finally
            Execute("DELETE FROM user_menu_rights WHERE menu_id IN (90, 10); DELETE FROM menu WHERE menu_id IN (90, 10)")
        End Try
        ' After cleanup, the first tab is selected again and indexing starts at 0.
        Dim restored = GetHome("U1")
        Assert.Contains("class='SelectedMenu'  id='mnuDashboard' data-index='0'>Dashboard", restored)
        Assert.Matches("data-index='8'>Reimbursement</a></li>\s*</ul>\s*</div>", restored)

        ' U3 has no menu rights, so the side menu shows the message and the toolbar has no
        ' buttons.
        Dim noRights = GetHome("U3")
        Assert.Contains("There is no menu available for you. You have no rights !", noRights)
        Assert.DoesNotContain("class=""ToolButton""", noRights)
    End Sub

    <Fact>
    Public Sub WithoutASignedInUserTheRequestGoesToSignIn()
        ' A fresh client has no session cookie, so the session check answers 302. Redirects are
        ' not followed, which keeps that status visible.
        Dim response = NewClient().GetAsync("/Insurance/Home.aspx").Result
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal(SignInPath, RedirectPath(response))
    End Sub

    <Fact>
    Public Sub ShowSummaryIsQueuedOnEveryRequestAndDatepickOnPostbacks()
        Dim client = NewClient("U1")
        ' The first GET queues only ShowSummary. A postback built from the page's hidden fields
        ' also queues Datepick.
        Dim page = client.GetStringAsync("/Insurance/Home.aspx").Result
        Assert.Contains("$(document).ready(function() {   ShowSummary();});", page)
        Assert.DoesNotContain("Datepick();", page)

        Dim postBack = Site.PostBack(client, page)
        Assert.Contains("$(document).ready(function() {   Datepick();});", postBack)
        Assert.Contains("ShowSummary();", postBack)
    End Sub

    <Fact>
    Public Sub AFailingMenuLoadIsLoggedAndThePageStillRenders()
        ' Only text appended after the day's log file's current length is checked, since earlier
        ' tests may already have written to it.
        Dim logFile = Path.Combine(ProjectFolder(), "src", "App_Data", "Logs", "Log_" & Date.Now.ToString("yyyyMMdd") & ".txt")
        Dim before = If(File.Exists(logFile), File.ReadAllText(logFile).Length, 0)
        Dim page As String
        Try
            ' Renaming menu_group makes both menu queries fail. The page must still render its
            ' header and log each failure with its method name and request path.
            Execute("ALTER TABLE menu_group RENAME TO menu_group_away")
            page = GetHome("U1")
        Finally
            Execute("ALTER TABLE menu_group_away RENAME TO menu_group")
        End Try
        Assert.Contains(">City Care Hospital</h1>", page)
        Dim written = File.ReadAllText(logFile).Substring(before)
        Assert.Contains("Method : LoadMenu , Exception: ", written)
        Assert.Contains("Method : LoadTopMenu , Exception: ", written)
        Assert.Contains("Exception Path : /Insurance/Home.aspx", written)
    End Sub

    Private Shared Function CountOf(text As String, part As String) As Integer
        ' Removing every occurrence shortens the text by count × length. For example, three
        ' 11-character parts in 100 characters leave 67, and 33 \ 11 = 3.
        Return (text.Length - text.Replace(part, "").Length) \ part.Length
    End Function
End Class
