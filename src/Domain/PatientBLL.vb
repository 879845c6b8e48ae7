Namespace Cylaza.Mediware.CAS.Domain
    Public Class PatientBLL
        ''' <summary>
        ''' The patient columns that the page reads, for a query that joins patient as p.
        ''' </summary>
        Friend Const PatientColumns As String =
            "p.ptc_ptname, p.ptc_sex AS ""Gender"", date_part('year', age(p.ptd_dob))::int AS ""PtAge"", " &
            "NULLIF(trim(p.ptc_loadd1), '') AS ""Ptc_Loadd1"", NULLIF(trim(p.ptc_loadd2), '') AS ""Ptc_Loadd2"", " &
            "NULLIF(trim(p.ptc_loadd3), '') AS ""Ptc_Loadd3"", NULLIF(trim(p.ptc_loadd4), '') AS ""Ptc_Loadd4"", " &
            "NULLIF(trim(p.ptc_lopin), '') AS ""Ptc_Lopin"""

        ''' <summary>The stored form of a typed patient number: trimmed and upper-cased.</summary>
        Public Function PatientNumberConvert(ByVal number As String) As String
            Return If(number, "").Trim().ToUpperInvariant()
        End Function

        ''' <summary>The patient's row; the four filters are not used.</summary>
        Public Function GetPatientById(ByVal number As String, ByVal filter1 As String, ByVal filter2 As String, ByVal filter3 As String, ByVal filter4 As String) As DataTable
            Return GetTable("SELECT " & PatientColumns & " FROM patient p WHERE p.ptc_ptno = @p0", number)
        End Function
    End Class
End Namespace
