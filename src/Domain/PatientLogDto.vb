Namespace Cylaza.Sysatro.CAS.Domain
    Public Class PatientLogDto
    End Class
End Namespace
