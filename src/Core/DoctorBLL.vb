Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Doctors' business logic; the master page creates one and calls nothing of it.</summary>
    Public Class DoctorBLL
    End Class
End Namespace
