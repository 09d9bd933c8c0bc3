' Builds the shared page frame for the "IN" module: the hospital name and address in the header,
' the module title, an accordion side menu, a toolbar and a top menu bar, all from rows returned
' by HospitalBLL, MultiHospitalBLL and MenuBLL. On the first request, Page_Load seeds the doctor
' code and then runs LoadHospital, FillHospitalInfo, LoadMenu and LoadTopMenu in that order.
' Postbacks skip all four and only register client scripts. The methods share state through
' Session. LoadHospital can store "HoCode", which FillHospitalInfo and both menu loaders read, so
' it must run first. When exactly one hospital row comes back, LoadHospital also calls the other
' three itself, so on that path each of them runs twice.
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Text

Public Class INS_InsHomeMaster
    Inherits System.Web.UI.MasterPage

    ''' <summary>
    ''' Controls declared in the master's markup and bound by id. The code below writes to the
    ''' header labels, DdlHospital, hdnDocCode, menuContainer, DivTopMenu, ToolBar1 and alert1.
    ''' </summary>
    Protected WithEvents Masterhead As Global.System.Web.UI.WebControls.ContentPlaceHolder
    Protected WithEvents ScriptManager_Master1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents alert1 As Global.ASP.uicomponents_alerts_ascx
    Protected WithEvents DdlHospital As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents hdnIdleTime As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents lblHospital As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblHospitalAddress As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents lblModuleTitle As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents DivTopMenu As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Span1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Span2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Span3 As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents hdnScreen As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnDocCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnType As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents divReportMenuSelector As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents cmbStatus As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents cmbStatusSub As Global.System.Web.UI.WebControls.DropDownList
    Protected WithEvents hidInsCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidTPACode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidDOCCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdn_button As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents lbl_Refine As Global.System.Web.UI.WebControls.Label
    Protected WithEvents btn_AddProc_request As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents Updatepanel_Master1 As Global.System.Web.UI.UpdatePanel
    Protected WithEvents menuContainer As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents ToolBar1 As Global.ASP.uicomponents_toolbar_ascx
    Protected WithEvents DoctorContentPlaceHolder As Global.System.Web.UI.WebControls.ContentPlaceHolder
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    ''' <summary>
    ''' The session check comes first, so nothing below reads Session before it has run. The
    ''' hospital and menu builders run only on a non-postback request. A postback instead registers
    ''' Datepick().
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Dim GenFn As New GenFunction
        GenFn.CheckSession()
        If Not Page.IsPostBack Then
            ' Only an empty field is filled from Session("DoCode"). Any value already present is
            ' left as it is.
            If hdnDocCode.Value.Trim().Length = 0 Then
                hdnDocCode.Value = Session("DoCode")
            End If

            ' Order matters here. LoadHospital may set Session("HoCode"), which the
            ' central-hospital branch of FillHospitalInfo and both menu queries read.
            LoadHospital()
            FillHospitalInfo()
            LoadMenu()
            LoadTopMenu()
        Else
            RunScript("Datepick();", True)
        End If
        ' Registered on first loads and postbacks alike. RunScript gives it its own key, so it
        ' sits beside any Datepick registration rather than replacing it.
        RunScript("ShowSummary();", True)
    End Sub

    ''' <summary>
    ''' Looks up the hospitals for the current user. Zero rows change nothing. One row selects that
    ''' hospital at once by writing Session("HoCode") and rebuilding the header and menus. More rows
    ''' fill DdlHospital for the user to choose from instead. Errors are logged and swallowed, so
    ''' Page_Load carries on with its next step.
    ''' </summary>
    Private Sub LoadHospital()
        Dim objHosBLL As New HospitalBLL
        Dim dt As DataTable
        Dim mAddress As String = ""
        Try
            dt = objHosBLL.GetMultiHospital(Session("UserCode"), "")

            If dt.Rows.Count > 0 Then
                If dt.Rows.Count = 1 Then
                    ' Session.Add replaces any HoCode already stored, so the single returned
                    ' hospital becomes the current one.
                    Session.Add("HoCode", dt.Rows(0).Item("MH_CODE"))
                    lblHospital.InnerText = dt.Rows(0).Item("MH_CODE")
                    ' This runs before the address below is set, so MHC_ADD1 then overwrites the
                    ' address FillHospitalInfo wrote. Page_Load later calls FillHospitalInfo
                    ' again, which can rewrite both labels once more.
                    FillHospitalInfo()
                    LoadMenu()
                    LoadTopMenu()

                    ' A DBNull address leaves mAddress empty, so the label is cleared instead of
                    ' failing on the conversion.
                    If Not IsDBNull(dt.Rows(0).Item("MHC_ADD1")) Then
                        mAddress = dt.Rows(0).Item("MHC_ADD1")
                    End If
                    lblHospitalAddress.InnerText = mAddress

                ElseIf dt.Rows.Count > 1 Then
                    DdlHospital.DataSource = dt
                    DdlHospital.DataTextField = "MHC_DESC"
                    DdlHospital.DataValueField = "MH_CODE"
                    DdlHospital.DataBind()
                    ' Inserted after DataBind, since binding replaces the list's items. The
                    ' placeholder with value "0" sits at index 0, ahead of the bound hospitals.
                    DdlHospital.Items.Insert(0, New ListItem("--Select--", "0"))

                End If
            End If



        Catch ex As Exception
            Dim GenFn As New GenFunction
            GenFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


    ''' <summary>
    ''' Fills the header from the first HospitalDto returned for an empty criteria set. A
    ''' non-central hospital shows its own name and address. A central one shows the MultiHospital
    ''' row matching Session("HoCode"). There is no Try block, so any exception goes up to
    ''' Page_Load, including the one raised when Retrieve returns nothing and (0) is read.
    ''' </summary>
    Private Sub FillHospitalInfo()
        Dim dt As DataTable
        Dim Hobll As New HospitalBLL
        Dim HoDto As HospitalDto
        Dim objMHosptl As New MultiHospitalBLL
        Dim objmenu As MenuBLL
        Dim objCriteria As Criteria = New Criteria
        HoDto = Hobll.Retrieve(objCriteria)(0)

        ' The alert control's ping interval is taken directly from the hospital's login validity
        ' setting.
        alert1.PingInterval = HoDto.UserLoginValidityIntervel

        If HoDto.CentralHospital = False Then
            lblHospital.InnerText = HoDto.HospitalName
            Dim mAddress As String = ""
            ' Each address part is trimmed, blank parts are skipped, and the rest are joined with
            ' ", ". For example, parts "12 Main St", "", " North " and "" give "12 Main St,
            ' North". Trim is called on each part directly, so every part must be non-Nothing.
            If HoDto.HospitalAddress1.Trim.Length > 0 Then
                mAddress = HoDto.HospitalAddress1.Trim
            End If
            If HoDto.HospitalAddress2.Trim.Length > 0 Then
                If mAddress.Length > 0 Then
                    mAddress = mAddress + ", " + HoDto.HospitalAddress2.Trim
                Else
                    mAddress = HoDto.HospitalAddress2.Trim
                End If
            End If
            If HoDto.HospitalAddress3.Trim.Length > 0 Then
                If mAddress.Length > 0 Then
                    mAddress = mAddress + ", " + HoDto.HospitalAddress3.Trim
                Else
                    mAddress = HoDto.HospitalAddress3.Trim
                End If
            End If
            If HoDto.HospitalAddress4.Trim.Length > 0 Then
                If mAddress.Length > 0 Then
                    mAddress = mAddress + ", " + HoDto.HospitalAddress4.Trim
                Else
                    mAddress = HoDto.HospitalAddress4.Trim
                End If
            End If
            lblHospitalAddress.InnerText = mAddress

        Else
            ' The same Criteria object is reused after Clear. Session("HoCode") must be set by
            ' this point, or ToString throws.
            objCriteria.Clear()
            objCriteria.Add("MH_Code", "=", Session("HoCode").ToString, "")

            Dim mhdt As DataTable = objMHosptl.RetrieveAsDt(objCriteria)
            If Not IsNothing(mhdt) AndAlso mhdt.Rows.Count > 0 Then
                lblHospital.InnerText = mhdt.Rows(0).Item("MultiHospitalName")

                Dim mAddress As String = ""
                ' Here only DBNull parts are skipped and values are not trimmed, so an empty
                ' string still adds a separator. For example, "12 Main St" followed by an empty
                ' second part gives "12 Main St, ". The Trim and TrimEnd below reduce that to "12
                ' Main St".
                If Not IsDBNull(mhdt.Rows(0).Item("MultiAddress1")) Then
                    mAddress = mhdt.Rows(0).Item("MultiAddress1")
                End If
                If Not IsDBNull(mhdt.Rows(0).Item("MultiAddress2")) Then
                    If mAddress.Length > 0 Then
                        mAddress = mAddress + ", " & mhdt.Rows(0).Item("MultiAddress2")
                    Else
                        mAddress = mhdt.Rows(0).Item("MultiAddress2")
                    End If
                End If
                If Not IsDBNull(mhdt.Rows(0).Item("MultiAddress3")) Then
                    If mAddress.Length > 0 Then
                        mAddress = mAddress + ", " & mhdt.Rows(0).Item("MultiAddress3")
                    Else
                        mAddress = mhdt.Rows(0).Item("MultiAddress3")
                    End If
                End If
                If Not IsDBNull(mhdt.Rows(0).Item("MultiAddress4")) Then
                    If mAddress.Length > 0 Then
                        mAddress = mAddress + ", " & mhdt.Rows(0).Item("MultiAddress4")
                    Else
                        mAddress = mhdt.Rows(0).Item("MultiAddress4")
                    End If
                End If
                ' Trim runs first, so a trailing ", " becomes ",", and TrimEnd then removes that
                ' comma.
                lblHospitalAddress.InnerText = mAddress.Trim.TrimEnd(",")

            End If

        End If


        objmenu = New MenuBLL
        ' The module title comes from the first row for module "IN". With no rows, or a DBNull
        ' name, the label keeps its markup text.
        dt = objmenu.GetModuleName("IN")
        If dt.Rows.Count >= 1 AndAlso Not IsDBNull(dt.Rows(0).Item("MODL_NAME")) Then
            lblModuleTitle.InnerText = dt.Rows(0).Item("MODL_NAME")
        End If

    End Sub

    ''' <summary>
    ''' Builds the side menu from the rows for "IN", "E,R" and "MM". Rows are written as an
    ''' accordion: each run of consecutive rows with the same MenuGroupId becomes one group with its
    ''' own radio input and label. Rows must therefore arrive grouped, or a group id is emitted
    ''' twice with duplicate element ids. Returns True on success and False after logging an error.
    ''' Page_Load ignores the result.
    ''' </summary>
    Private Function LoadMenu() As Boolean
        Dim objMenu As New MenuBLL
        Dim dt As DataTable
        Dim strbHtml As New StringBuilder
        Dim mURL As String = ""

        Dim mToolButtonList As New List(Of ToolBarButton)
        Try

            dt = objMenu.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "IN", "E,R", "MM")
            ' The "Menu" header is written only when there are rows. The empty case is handled
            ' after the loop.
            If dt.Rows.Count > 0 Then
                strbHtml.AppendLine("<div class='MenuToolDiv'>")
                strbHtml.AppendLine("<img src='../img/CommonMenuSeletorWhite.png' style='vertical-align: middle; height: 20px;padding: 5px;'> Menu")
                strbHtml.AppendLine("</div>")
            End If

            ' Starting at 0 is how the first group is detected and how the final close is skipped
            ' when no group was opened. Group ids are therefore expected to be positive.
            Dim mGrpId As Integer
            For Each dRow As DataRow In dt.Select
                If mGrpId <> dRow("MenuGroupId") Then
                    ' Closes the previous group's article and div before the next group opens.
                    ' Skipped for the first group.
                    If (mGrpId > 0) Then
                        strbHtml.AppendLine("</article>")
                        strbHtml.AppendLine("</div>")
                    End If
                    strbHtml.AppendLine("<div class='divMenuGroup'>")
                    strbHtml.AppendLine("<input id='ac-" & dRow("MenuGroupId") & "' name='accordion' type='radio' />")
                    strbHtml.AppendLine("<label class='GroupTitle' for='ac-" & dRow("MenuGroupId") & "'>" & dRow("MenuGroup") & "</label>")
                    strbHtml.AppendLine("<article class='ac-medium'>")
                End If
                ' Parameters are appended with "&" when the stored URL already contains "?", and
                ' otherwise start with "?". For example, "Claims.aspx" with MenuId 12, ReportCode
                ' 0, group 3 and Module "IN" gives
                ' "Claims.aspx?Nsubmenuid=12&Submenuid=3&Module=IN". A ReportCode of 5 would add
                ' "&Code=5" after the Nsubmenuid part.
                mURL = dRow("MenuUrl")
                If dRow("MenuUrl").ToString.IndexOf("?") > -1 Then
                    mURL = dRow("MenuUrl") & "&"
                Else
                    mURL = dRow("MenuUrl") & "?"
                End If

                mURL = mURL + "Nsubmenuid=" & dRow("MenuId")
                If dRow("ReportCode") > 0 Then
                    mURL = mURL + "&Code=" & dRow("ReportCode")
                End If
                mURL = mURL + "&Submenuid=" & dRow("MenuGroupId")
                mURL = mURL + "&Module=" & dRow("Module")

                ' The match is case-insensitive and finds "exturl" anywhere in the URL, at its start
                ' too.
                strbHtml.AppendLine("<div id='" & dRow("MenuId") & "' data-url='" & mURL & "' class='SMenu " & IIf(mURL.ToLower.IndexOf("exturl") > -1, "ExtUrl", "") & "'>" & dRow("MenuName") & "</div>")

                ' Rows flagged "Y" also become toolbar buttons, reusing the same URL, caption and
                ' id as their menu entry.
                If dRow("WMC_TOOLBUTTON") = "Y" Then
                    Dim objTlb As New ToolBarButton
                    objTlb.ButtonCaption = dRow("MenuName")
                    objTlb.ButtonUrl = mURL
                    objTlb.ButtonId = dRow("MenuId")
                    objTlb.ButtonTooltip = dRow("MenuName")
                    mToolButtonList.Add(objTlb)
                End If

                mGrpId = dRow("MenuGroupId")


            Next
            ' Closes the last open group, since the loop never meets another group change to close
            ' it.
            If mGrpId > 0 Then
                strbHtml.AppendLine("</article>")
                strbHtml.AppendLine("</div>")
            End If

            If dt.Rows.Count > 0 Then
                menuContainer.InnerHtml = strbHtml.ToString
            Else
                menuContainer.InnerHtml = "<div style='margin-top:10px;padding-left:10px;font-size:12px;'>There is no menu available for you. You have no rights !</div>"
            End If

            ' Assigned even when the list is empty, so the toolbar receives a list on every
            ' successful run.
            ToolBar1.ToolButtonList = mToolButtonList

            Return True
        Catch ex As Exception
            Dim GenFn As New GenFunction
            GenFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Registers a script through the ScriptManager, which also covers partial postbacks of the
    ''' UpdatePanel. The addScriptTag flag wraps the script in a jQuery document-ready handler. The
    ''' script tags themselves come from the final True argument of RegisterClientScriptBlock.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ' The key is the current time to the second plus a Rnd value. A repeated type and key pair
        ' keeps only the first script, so the Rnd part keeps apart two scripts registered in the
        ' same second, such as Datepick and ShowSummary.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Builds the top menu bar from the rows for "IN", "E" and "TM". Each row's CMENU_UNIQUEID
    ''' picks a fixed element id for its link. Rows with any other id produce no link but still
    ''' advance icounter, so data-index counts every row. With no rows, DivTopMenu keeps whatever it
    ''' already holds. Errors are only logged.
    ''' </summary>
    Private Sub LoadTopMenu()
        Dim objMenu As New MenuBLL
        Dim dt As DataTable
        Dim strbHtml As New StringBuilder
        Dim mURL As String = ""

        Try
            dt = objMenu.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "IN", "E", "TM")
            If dt.Rows.Count > 0 Then
                strbHtml.AppendLine("<ul>")
                Dim icounter As Integer = 0
                For Each dRow As DataRow In dt.Select

                    mURL = dRow("MenuUrl")

                    ' Only Module is appended here, unlike the side menu, which also adds its ids.
                    ' For example, "Dash.aspx?x=1" with Module "IN" becomes
                    ' "Dash.aspx?x=1&Module=IN".
                    If mURL.Contains("?") Then
                        mURL = mURL + "&Module=" & dRow("Module")
                    Else
                        mURL = mURL + "?Module=" & dRow("Module")
                    End If

                    ' Only the row at index 0 gets the SelectedMenu class, and only if that row
                    ' matches one of the ids below. Mid cuts link text to its first 38 characters,
                    ' so a 45-character name shows just 38 of them.
                    If dRow("CMENU_UNIQUEID") = "DASHBOARD" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='mnuDashboard' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='mnuDashboard' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If
                    ElseIf dRow("CMENU_UNIQUEID") = "PROCEDURE_REQ" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='mnuProcSurgeryRequest' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='mnuProcSurgeryRequest' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If

                    ElseIf dRow("CMENU_UNIQUEID") = "PREAPPROVAL" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='mnuPreApprovalRequest' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='mnuPreApprovalRequest' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If
                    ElseIf dRow("CMENU_UNIQUEID") = "BATCHCREATION" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='mnuClaimSubmissions' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='mnuClaimSubmissions' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If
                    ElseIf dRow("CMENU_UNIQUEID") = "BATCHPROCESSING" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='mnuBatchProcessing' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='mnuBatchProcessing' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If
                    ElseIf dRow("CMENU_UNIQUEID") = "FIRSTREVIEW" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='mnuDiagnolinker' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='mnuDiagnolinker' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If
                    ElseIf dRow("CMENU_UNIQUEID") = "SECONDREVIEW" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='SecondReview' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='SecondReview' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If
                    ElseIf dRow("CMENU_UNIQUEID") = "AUDITING" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='Auditing' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='Auditing' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If
                    ElseIf dRow("CMENU_UNIQUEID") = "REIMBURSMENT" Then
                        If icounter = 0 Then
                            strbHtml.AppendLine("<li><a href='" & mURL & "' class='SelectedMenu'  id='mnuReimbursment' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        Else
                            strbHtml.AppendLine("<li><a href='" & mURL & "'  id='mnuReimbursment' data-index='" & icounter & "'>" & Mid(dRow("MenuName").ToString, 1, 38) & "</a></li>")
                        End If
                    End If
                    icounter = icounter + 1
                Next
                strbHtml.AppendLine("</ul>")
                DivTopMenu.InnerHtml = strbHtml.ToString
            End If
        Catch ex As Exception
            Dim GenFn As New GenFunction
            GenFn.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

End Class
