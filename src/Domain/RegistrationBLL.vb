Namespace Cylaza.Mediware.CAS.Domain
    Public Class RegistrationBLL
        ''' <summary>"1" when a patient with exactly that number is registered, else "0".</summary>
        Public Function CheckValidOpNumber(ByVal number As String) As String
            Return If(CLng(GetValue("SELECT count(*) FROM patient WHERE ptc_ptno = @p0", number)) > 0, "1", "0")
        End Function
    End Class
End Namespace
