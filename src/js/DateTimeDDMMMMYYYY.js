// Date pickers of the Insurance screens: the From and To fields show dates as DD MMMM YYYY,
// e.g. 15 December 2026. They are bound on load here; the master page binds them again after
// postbacks.
function Datepick() {
    $("#txtFDate, #txtTDate").datepicker({ dateFormat: "dd MM yy", changeMonth: true, changeYear: true });
}

$(function () {
    Datepick();
});
