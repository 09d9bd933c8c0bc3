Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Specialities' business logic; the master page creates one and calls nothing of it.</summary>
    Public Class SpecialityBLL
    End Class
End Namespace
