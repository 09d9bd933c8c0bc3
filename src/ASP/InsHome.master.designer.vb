Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<Global.System.Runtime.CompilerServices.CompilerGlobalScopeAttribute()> _
Public Class insurance_inshome_master
    Inherits Global.INS_InsHomeMaster

    '''<summary>
    '''Control Masterhead.
    '''</summary>
    Protected WithEvents Masterhead As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''Control ScriptManager_Master1.
    '''</summary>
    Protected WithEvents ScriptManager_Master1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''Control DdlHospital.
    '''</summary>
    Protected WithEvents DdlHospital As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control hdnIdleTime.
    '''</summary>
    Protected WithEvents hdnIdleTime As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control lblHospital.
    '''</summary>
    Protected WithEvents lblHospital As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control lblHospitalAddress.
    '''</summary>
    Protected WithEvents lblHospitalAddress As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control lblModuleTitle.
    '''</summary>
    Protected WithEvents lblModuleTitle As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control DivTopMenu.
    '''</summary>
    Protected WithEvents DivTopMenu As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control Span1.
    '''</summary>
    Protected WithEvents Span1 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control Span2.
    '''</summary>
    Protected WithEvents Span2 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control Span3.
    '''</summary>
    Protected WithEvents Span3 As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control hdnScreen.
    '''</summary>
    Protected WithEvents hdnScreen As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control hdnDocCode.
    '''</summary>
    Protected WithEvents hdnDocCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control hdnType.
    '''</summary>
    Protected WithEvents hdnType As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control divReportMenuSelector.
    '''</summary>
    Protected WithEvents divReportMenuSelector As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control cmbStatus.
    '''</summary>
    Protected WithEvents cmbStatus As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control cmbStatusSub.
    '''</summary>
    Protected WithEvents cmbStatusSub As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''Control hidInsCode.
    '''</summary>
    Protected WithEvents hidInsCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control hidTPACode.
    '''</summary>
    Protected WithEvents hidTPACode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control hidDOCCode.
    '''</summary>
    Protected WithEvents hidDOCCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''Control hdn_button.
    '''</summary>
    Protected WithEvents hdn_button As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''Control lbl_Refine.
    '''</summary>
    Protected WithEvents lbl_Refine As Global.System.Web.UI.WebControls.Label

    '''<summary>
    '''Control btn_AddProc_request.
    '''</summary>
    Protected WithEvents btn_AddProc_request As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''Control Updatepanel_Master1.
    '''</summary>
    Protected WithEvents Updatepanel_Master1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''Control menuContainer.
    '''</summary>
    Protected WithEvents menuContainer As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Control DoctorContentPlaceHolder.
    '''</summary>
    Protected WithEvents DoctorContentPlaceHolder As Global.System.Web.UI.WebControls.ContentPlaceHolder

    '''<summary>
    '''Control form1.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Private __Template_Masterhead As ITemplate
    Private __Template_DoctorContentPlaceHolder As ITemplate
    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object

    <DebuggerNonUserCode()> _
    Public Sub New()
        Me.AppRelativeVirtualPath = "~/Insurance/InsHome.master"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            __initialized = True
        End If
        ContentPlaceHolders.Add("masterhead")
        ContentPlaceHolders.Add("doctorcontentplaceholder")
    End Sub

    <TemplateContainer(GetType(MasterPage))> _
    <TemplateInstance(TemplateInstance.Single)> _
    Public Overridable Property Template_Masterhead() As ITemplate
        Get
            Return __Template_Masterhead
        End Get
        Set(ByVal value As ITemplate)
            __Template_Masterhead = value
        End Set
    End Property

    <TemplateInstance(TemplateInstance.Single)> _
    <TemplateContainer(GetType(MasterPage))> _
    Public Overridable Property Template_DoctorContentPlaceHolder() As ITemplate
        Get
            Return __Template_DoctorContentPlaceHolder
        End Get
        Set(ByVal value As ITemplate)
            __Template_DoctorContentPlaceHolder = value
        End Set
    End Property

    <DebuggerNonUserCode()> _
    Private Function __BuildControlMasterhead() As ContentPlaceHolder
        Dim ctrl As New ContentPlaceHolder()
        Masterhead = ctrl
        ctrl.ID = "Masterhead"
        If ContentTemplates IsNot Nothing Then
            __Template_Masterhead = CType(ContentTemplates("Masterhead"), ITemplate)
        End If
        If __Template_Masterhead IsNot Nothing Then
            InstantiateInContentPlaceHolder(ctrl, __Template_Masterhead)
        Else
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        End If
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManager_Master1() As ScriptManager
        Dim ctrl As New ScriptManager()
        ScriptManager_Master1 = ctrl
        ctrl.ID = "ScriptManager_Master1"
        ctrl.AsyncPostBackTimeout = 3600
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlalert1() As uicomponents_alerts_ascx
        Dim ctrl As New uicomponents_alerts_ascx()
        alert1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "alert1"
        ctrl.CurrentModule = "IN"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control3() As ListItem
        Dim item As New ListItem()
        item.Value = "0"
        item.Text = "--Select--"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(__BuildControl__control3())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlDdlHospital() As DropDownList
        Dim ctrl As New DropDownList()
        DdlHospital = ctrl
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "DdlHospital"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chooseCombo")
        __BuildControl__control2(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhdnIdleTime() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnIdleTime = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnIdleTime"
        ctrl.Value = ""
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControllblHospital() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("h1")
        lblHospital = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "HospName")
        ctrl.ID = "lblHospital"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin:0px;margin-top: 5px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Hospital Name"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControllblHospitalAddress() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("h2")
        lblHospitalAddress = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "HospAddress")
        ctrl.ID = "lblHospitalAddress"
        ctrl.Visible = True
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin:0px;margin-left: 10px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Address, City, State. 38245385"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControllblModuleTitle() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("h1")
        lblModuleTitle = ctrl
        ctrl.ID = "lblModuleTitle"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ModuleName")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin:0px")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Insurance Desk"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlDivTopMenu() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        DivTopMenu = ctrl
        ctrl.ID = "DivTopMenu"
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "                " & vbCrLf & "                </a></li>" & vbCrLf & "                </a></li>" & vbCrLf & "                </a></li>" & vbCrLf & "                </a></li>" & vbCrLf & "                </a></li>" & vbCrLf & "                " & vbCrLf & "                " & vbCrLf & "                " & vbCrLf & "            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlSpan1() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Span1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Span1"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default;padding-right:10px;  display:none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("From"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlSpan2() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Span2 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Span2"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default;display:none;padding-right:10px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("To"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlSpan3() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("span")
        Span3 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "Span3"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "UserName")
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "cursor: default; margin-left: 10px; padding-right: 10px;display:none;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl("Status"))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhdnScreen() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnScreen = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnScreen"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhdnDocCode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnDocCode = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnDocCode"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhdnType() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hdnType = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnType"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControldivReportMenuSelector() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        divReportMenuSelector = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divReportMenuSelector"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "CommonMenuSelector LGBorder LGShadow ac-container")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control6() As ListItem
        Dim item As New ListItem()
        item.Text = "All"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control7() As ListItem
        Dim item As New ListItem()
        item.Text = "Pending"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control8() As ListItem
        Dim item As New ListItem()
        item.Text = "Sent"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As ListItem
        Dim item As New ListItem()
        item.Text = "Approved"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control10() As ListItem
        Dim item As New ListItem()
        item.Text = "Rejected"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(__BuildControl__control6())
        __ctrl.Add(__BuildControl__control7())
        __ctrl.Add(__BuildControl__control8())
        __ctrl.Add(__BuildControl__control9())
        __ctrl.Add(__BuildControl__control10())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlcmbStatus() As DropDownList
        Dim ctrl As New DropDownList()
        cmbStatus = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "cmbStatus"
        ctrl.TabIndex = 3S
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate bedshift_popup_txt2")
        __BuildControl__control5(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As ListItem
        Dim item As New ListItem()
        item.Text = "All"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control13() As ListItem
        Dim item As New ListItem()
        item.Text = "Pending"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As ListItem
        Dim item As New ListItem()
        item.Text = "Sent"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControl__control15() As ListItem
        Dim item As New ListItem()
        item.Text = "Completed"
        Return item
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control11(ByVal __ctrl As ListItemCollection)
        __ctrl.Add(__BuildControl__control12())
        __ctrl.Add(__BuildControl__control13())
        __ctrl.Add(__BuildControl__control14())
        __ctrl.Add(__BuildControl__control15())
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlcmbStatusSub() As DropDownList
        Dim ctrl As New DropDownList()
        cmbStatusSub = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "cmbStatusSub"
        ctrl.TabIndex = 4S
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "input_allocate bedshift_popup_txt2")
        __BuildControl__control11(ctrl.Items)
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidInsCode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidInsCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidInsCode"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "INSCODE divSearch")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidTPACode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidTPACode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidTPACode"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "TPACODE divSearch")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhidDOCCode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        hidDOCCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hidDOCCode"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "DOCCODE divSearch")
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlhdn_button() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        hdn_button = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "hdn_button"
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton ")
        ctrl.ClientIDMode = ClientIDMode.Static
        ctrl.Value = "Add New Request"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 111px; height: 26px;  margin-left:5px;display:none;")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControllbl_Refine() As Label
        Dim ctrl As New Label()
        lbl_Refine = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me.Page)
        ctrl.ID = "lbl_Refine"
        ctrl.ClientIDMode = ClientIDMode.Static
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin: 2px;display:none;")
        ctrl.Text = "Refine"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlbtn_AddProc_request() As HtmlInputButton
        Dim ctrl As New HtmlInputButton()
        btn_AddProc_request = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
        ctrl.ID = "btn_AddProc_request"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "New Procedure Order")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton ")
        ctrl.ClientIDMode = ClientIDMode.Static
        ctrl.Value = "New Procedure Order"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 144px; height: 26px;margin-left:2px;   display: none;  ")
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(__BuildControlSpan1())
        parser.AddParsedSubObject(__BuildControlSpan2())
        parser.AddParsedSubObject(__BuildControlSpan3())
        parser.AddParsedSubObject(__BuildControlhdnScreen())
        parser.AddParsedSubObject(__BuildControlhdnDocCode())
        parser.AddParsedSubObject(__BuildControlhdnType())
        parser.AddParsedSubObject(__BuildControldivReportMenuSelector())
        parser.AddParsedSubObject(__BuildControlcmbStatus())
        parser.AddParsedSubObject(__BuildControlcmbStatusSub())
        parser.AddParsedSubObject(__BuildControlhidInsCode())
        parser.AddParsedSubObject(__BuildControlhidTPACode())
        parser.AddParsedSubObject(__BuildControlhidDOCCode())
        parser.AddParsedSubObject(__BuildControlhdn_button())
        parser.AddParsedSubObject(__BuildControllbl_Refine())
        parser.AddParsedSubObject(__BuildControlbtn_AddProc_request())
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control4))
    End Sub

    Private Sub __Render__control4(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 0, 259, True)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "                    <input type=""text"" id=""txtFDate"" name=""txtFDate"" style=""width: 6%; margin-left: 0px;display:none;""" & vbCrLf & "                        tabindex=""1"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "                    <input type=""text"" id=""txtTDate"" name=""txtTDate"" style=""width: 6%;  display:none;""" & vbCrLf & "                        tabindex=""2"" />" & vbCrLf & "                    ")
        parameterContainer.Controls(2).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 259, 974, True)
        __w.Write(StrConv(CStr(IIf(Me.Session("UserRealName").ToString().Trim().Length > 0, Me.Session("UserRealName"), Me.Session("UserName"))), VbStrConv.ProperCase))
        __w.Write("</span><br />" & vbCrLf & "                                <span class=""TextNormal"">" & vbCrLf & "                                    ")
        __w.Write(StrConv(CStr(Me.Session("Designation")), VbStrConv.ProperCase))
        Me.WriteUTF8ResourceString(__w, 1233, 693, True)
        __w.Write(StrConv(CStr(IIf(Me.Session("UserRealName").ToString().Trim().Length > 0, Me.Session("UserRealName"), Me.Session("UserName"))), VbStrConv.ProperCase))
        __w.Write("</span>" & vbCrLf & vbCrLf & "                        ")
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "                        ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                        ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                    </div>" & vbCrLf & "                    <div id=""DivServerTime"" >" & vbCrLf & "                        <span id='spnServerDate' class='ServerDate'>")
        __w.Write(DateTime.Today.ToString("dd dddd, MMM yyyy", System.Globalization.CultureInfo.InvariantCulture))
        __w.Write("  </span>        " & vbCrLf & "                        <span id='spnServerTime' class='ServerTime'>")
        __w.Write(DateTime.Now.ToString("hh:mm tt", System.Globalization.CultureInfo.InvariantCulture))
        Me.WriteUTF8ResourceString(__w, 1926, 526, True)
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "                    ")
        parameterContainer.Controls(8).RenderControl(__w)
        __w.Write(vbCrLf & "                    &nbsp;<span style=""display: none;"">")
        parameterContainer.Controls(9).RenderControl(__w)
        parameterContainer.Controls(10).RenderControl(__w)
        parameterContainer.Controls(11).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 2452, 403, True)
        parameterContainer.Controls(12).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 2855, 1128, True)
        parameterContainer.Controls(13).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 3983, 819, True)
        parameterContainer.Controls(14).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 4802, 4932, True)
    End Sub

    <DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatepanel_Master1() As UpdatePanel
        Dim ctrl As New UpdatePanel()
        Updatepanel_Master1 = ctrl
        ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control4))
        ctrl.ID = "Updatepanel_Master1"
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlmenuContainer() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("section")
        menuContainer = ctrl
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "ac-container")
        ctrl.ID = "menuContainer"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 0px;")
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlToolBar1() As uicomponents_toolbar_ascx
        Dim ctrl As New uicomponents_toolbar_ascx()
        ToolBar1 = ctrl
        ctrl.InitializeAsUserControl(Me.Page)
        ctrl.ID = "ToolBar1"
        ctrl.Autohide = True
        ctrl.ShowCaption = True
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlDoctorContentPlaceHolder() As ContentPlaceHolder
        Dim ctrl As New ContentPlaceHolder()
        DoctorContentPlaceHolder = ctrl
        ctrl.ID = "DoctorContentPlaceHolder"
        If ContentTemplates IsNot Nothing Then
            __Template_DoctorContentPlaceHolder = CType(ContentTemplates("DoctorContentPlaceHolder"), ITemplate)
        End If
        If __Template_DoctorContentPlaceHolder IsNot Nothing Then
            InstantiateInContentPlaceHolder(ctrl, __Template_DoctorContentPlaceHolder)
        Else
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
        End If
        Return ctrl
    End Function

    <DebuggerNonUserCode()> _
    Private Function __BuildControlform1() As HtmlForm
        Dim ctrl As New HtmlForm()
        form1 = ctrl
        ctrl.ID = "form1"
        Dim scriptManager As ScriptManager = __BuildControlScriptManager_Master1()
        Dim parser As IParserAccessor = ctrl
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(__BuildControlalert1())
        parser.AddParsedSubObject(__BuildControlDdlHospital())
        parser.AddParsedSubObject(__BuildControlhdnIdleTime())
        parser.AddParsedSubObject(__BuildControllblHospital())
        parser.AddParsedSubObject(__BuildControllblHospitalAddress())
        parser.AddParsedSubObject(__BuildControllblModuleTitle())
        parser.AddParsedSubObject(__BuildControlDivTopMenu())
        parser.AddParsedSubObject(__BuildControlUpdatepanel_Master1())
        parser.AddParsedSubObject(__BuildControlmenuContainer())
        parser.AddParsedSubObject(__BuildControlToolBar1())
        parser.AddParsedSubObject(__BuildControlDoctorContentPlaceHolder())
        ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Renderform1))
        Return ctrl
    End Function

    Private Sub __Renderform1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(1).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 9734, 262, True)
        parameterContainer.Controls(2).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 9996, 746, True)
        parameterContainer.Controls(3).RenderControl(__w)
        __w.Write(vbCrLf & "            <div id=""DivProductLogo"">" & vbCrLf & "                <img src=""../Img/")
        __w.Write(Global.AssemblyInfo.GetProductLogo())
        __w.Write(""" style=""height: 57px; padding-left: 7px;"" border=""0"" />" & vbCrLf & "            </div>" & vbCrLf & "            <div id=""DivHospitalInfo"" style=""width: 40%;"">" & vbCrLf & "                ")
        parameterContainer.Controls(4).RenderControl(__w)
        __w.Write(vbCrLf & "                ")
        parameterContainer.Controls(5).RenderControl(__w)
        __w.Write(vbCrLf & "                ")
        parameterContainer.Controls(6).RenderControl(__w)
        __w.Write(vbCrLf & "            </div>" & vbCrLf & "            ")
        parameterContainer.Controls(7).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "        <div id=""DivDashBoardInfo"" class=""LGShadow"">" & vbCrLf & "            ")
        parameterContainer.Controls(8).RenderControl(__w)
        Me.WriteUTF8ResourceString(__w, 10742, 1017, True)
        parameterContainer.Controls(9).RenderControl(__w)
        __w.Write(vbCrLf & "        </div>" & vbCrLf & "        ")
        parameterContainer.Controls(10).RenderControl(__w)
        __w.Write(vbCrLf & "        ")
        parameterContainer.Controls(11).RenderControl(__w)
        __w.Write(vbCrLf & "        <div id=""FooterDiv"" class='")
        __w.Write(Global.AssemblyInfo.GetLicenseType())
        __w.Write("'>            " & vbCrLf & "            <p>" & vbCrLf & "                ")
        __w.Write(Global.AssemblyInfo.GetApplicationFooterNote())
        __w.Write(vbCrLf & "            </p>" & vbCrLf & "        </div>" & vbCrLf & "        <div id=""divShorcuts"" style=""display: none"">" & vbCrLf & "        </div>" & vbCrLf & "    ")
    End Sub

    <DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As insurance_inshome_master)
        Dim head As ContentPlaceHolder = __BuildControlMasterhead()
        Dim parser As IParserAccessor = __ctrl
        parser.AddParsedSubObject(head)
        parser.AddParsedSubObject(__BuildControlform1())
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf __Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 11759, 2570, False)
        __w.Write(Me.Session("HoCode"))
        Me.WriteUTF8ResourceString(__w, 14329, 13529, True)
        __w.Write(Global.System.Web.HttpUtility.JavaScriptStringEncode(Me.Request("DoCode")))
        Me.WriteUTF8ResourceString(__w, 27858, 30340, True)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "</head>" & vbCrLf & "<body id='FullPage'>" & vbCrLf & "    ")
        parameterContainer.Controls(1).RenderControl(__w)
        __w.Write(vbCrLf & "    <p>" & vbCrLf & "        &nbsp;" & vbCrLf & "    </p>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
    End Sub

    <DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        __BuildControlTree(Me)
    End Sub
End Class
End Namespace
