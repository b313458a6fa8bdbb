Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>One insurance to close, as the page reads it from a ticked row and the Session.</summary>
    Public Class InsDto
        Public Property Ins_Slno As String
        Public Property MH_CODE As String
        Public Property US_CODE As String
        Public Property Ins_Valid_Upto As String
        Public Property PT_NO As String
    End Class
End Namespace
