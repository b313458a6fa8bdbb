Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>
    ''' Declares no members, so an instance carries no data.
    ''' </summary>
    Public Class ApplogDto
    End Class
End Namespace
