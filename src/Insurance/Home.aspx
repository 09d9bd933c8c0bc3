<%@ Page Language="VB" MasterPageFile="~/Insurance/InsHome.master" %>
<asp:Content ContentPlaceHolderID="DoctorContentPlaceHolder" runat="server">
    <script type="text/javascript">
        // The master's window title reads this screen's name from hdnScreen.
        document.getElementById("hdnScreen").value = "Home";

        // The start screen's summary bar: the From and To date fields with their labels.
        function ShowSummary() {
            $("#Span1, #txtFDate, #Span2, #txtTDate").show();
        }
    </script>
</asp:Content>
