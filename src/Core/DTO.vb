Namespace Cylaza.Mediware.CAS.Core
    Public Class DTO
    End Class

    ''' <summary>
    ''' Selection for a business class's Retrieve; it filters nothing.
    ''' </summary>
    Public Class Criteria
    End Class

    Public Class HospitalDto
        ''' <summary>The number of decimals that the hospital shows amounts with.</summary>
        Public Property HospitalDecimal As Integer
    End Class

    ''' <summary>
    ''' A patient's credit limit with one customer.
    ''' </summary>
    Public Class OpCreditDTO
        Public Property PatientNo As String
        Public Property CustomerCode As String
        Public Property fromdate As Date
        Public Property Todate As Date
        Public Property CreditLimit As Decimal
        ''' <summary>The limit shown on the page before it was changed.</summary>
        Public Property beforecreditlimit As Double
        Public Property Remarks As String
    End Class
End Namespace
