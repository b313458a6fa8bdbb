Namespace Cylaza.Sysatro.CAS.Domain
    Public Class InsuranceClosingDto
        ''' <summary>
        ''' Starts as an empty list, so it is never Nothing.
        ''' </summary>
        Public Property InsClosing As New List(Of InsDto)
    End Class
End Namespace
