<%@ Control Language="VB" Inherits="ASP.uicomponents_toolbar_ascx" ClassName="ToolBar" %>
<div id="<%= ClientID %>" class="ToolBar<%= IIf(Autohide, " AutoHide", "") %>">
<% For Each objButton As Cylaza.Mediware.CAS.Core.ToolBarButton In ToolButtonList %>
    <a id="<%: objButton.ButtonId %>" class="ToolButton" href="<%: objButton.ButtonUrl %>" title="<%: objButton.ButtonTooltip %>"><%: IIf(ShowCaption, objButton.ButtonCaption, "") %></a>
<% Next %>
</div>
