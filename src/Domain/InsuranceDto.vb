Namespace Cylaza.Sysatro.CAS.Domain
    Public Class InsuranceDto
    End Class
End Namespace
