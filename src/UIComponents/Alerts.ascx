<%@ Control Language="VB" Inherits="ASP.uicomponents_alerts_ascx" ClassName="Alerts" %>
<div id="<%= ClientID %>" data-module="<%: CurrentModule %>" data-interval="<%: PingInterval %>"></div>
<script type="text/javascript">
    // Every PingInterval minutes, asks the server whether the session still has a signed-in user;
    // once it has not, says so and goes to the sign-in page.
    $(function () {
        var alerts = $("#<%= ClientID %>");
        if (!(alerts.data("interval") > 0)) return;
        var timer = setInterval(function () {
            $.ajax({
                type: "POST",
                url: "<%= ResolveUrl("~/WebServices/service.asmx/IsUserSignedIn") %>",
                contentType: "application/json; charset=utf-8",
                dataType: "json",
                data: "{}",
                success: function (msg) {
                    if (msg.d) return;
                    clearInterval(timer);
                    swal({ title: "Session ended", text: "You are signed out of module " + alerts.data("module") + ". Please sign in again.", type: "warning" },
                        function () { window.location = "<%= Cylaza.Mediware.CAS.Core.GenFunction.SignInUrl() %>"; });
                }
            });
        }, alerts.data("interval") * 60000);
    });
</script>
