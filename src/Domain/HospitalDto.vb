Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' The hospital's settings row (table hospital_settings). Address parts are never Nothing, since
    ''' the master page trims them.
    ''' </summary>
    Public Class HospitalDto
        Public Property HospitalName As String = ""
        Public Property HospitalAddress1 As String = ""
        Public Property HospitalAddress2 As String = ""
        Public Property HospitalAddress3 As String = ""
        Public Property HospitalAddress4 As String = ""
        Public Property CentralHospital As Boolean
        ' Minutes between the Alerts control's session pings.
        Public Property UserLoginValidityIntervel As Integer
    End Class
End Namespace
