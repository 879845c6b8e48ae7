Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalBLL
        ''' <summary>
        ''' Returns one HospitalDto for each hospital row, in the order the database returns them.
        ''' The criteria is not read, and a table with no rows gives an empty list.
        ''' </summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Dim hospitals As New List(Of HospitalDto)
            For Each row As DataRow In GetTable("SELECT hsp_decimal FROM hospital").Rows
                hospitals.Add(New HospitalDto With {.HospitalDecimal = CInt(row("hsp_decimal"))})
            Next
            Return hospitals
        End Function
    End Class
End Namespace
