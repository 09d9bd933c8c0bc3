Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>A doctor; the master page creates one and reads nothing of it.</summary>
    Public Class DoctorDto
    End Class
End Namespace
