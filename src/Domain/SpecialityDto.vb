Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>A speciality; the master page creates one and reads nothing of it.</summary>
    Public Class SpecialityDto
    End Class
End Namespace
