Namespace Cylaza.Sysatro.CAS.Core
    Public Class PatientBLL
        ''' <summary>Stored patient numbers have 8 characters: a shorter one gets leading zeros.</summary>
        Public Function PatientNumberConvert(ByVal patientNo As String) As String
            Return patientNo.PadLeft(8, "0"c)
        End Function
    End Class
End Namespace
