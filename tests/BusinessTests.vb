Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports Xunit

''' <summary>
''' The rules that the jobs rest on, in the business layer itself.
''' </summary>
Public Class BusinessTests
    <Fact>
    Public Sub InsertCreditLimitUpdatesTheRowOfTheSamePatientAndCustomerAndKeepsTheUsedAmount()
        Dim customer As String = NewNumber()
        Dim patient As String = NewPatient(customer)
        ' Seeds a row with a limit of 1000, of which 300 is used. The save must then overwrite
        ' this same (patient, customer) row instead of adding a second one.
        AddCredit(patient, customer, 1000D, 300D, Date.Today)
        Dim saved As OpCreditDTO = New InsuranceBLL().InsertCreditLimit(New OpCreditDTO With {
            .PatientNo = patient, .CustomerCode = customer, .fromdate = Date.Today, .Todate = Date.Today.AddDays(10),
            .CreditLimit = 1500D, .beforecreditlimit = 1000, .Remarks = "raised"})
        Assert.Equal(patient, saved.PatientNo)
        Dim row As DataRow = New InsuranceBLL().GetCreditLimit(patient, customer).Rows(0)
        ' count(*) comes back as a Long, so 1L is compared.
        Assert.Equal(1L, GetValue("SELECT count(*) FROM op_credit WHERE pt_no = @p0", patient))
        Assert.Equal(1500D, row("CREDIT_LIMIT"))
        ' credit_given is not in the INSERT's column list, so the upsert leaves the 300 in place.
        Assert.Equal(300D, row("CREDIT_GIVEN"))
        Assert.Equal("raised", row("opc_remarks"))
    End Sub

    <Fact>
    Public Sub GetCreditLimitDataLeavesOutRowsWhoseToDateHasPassed()
        Dim patient As String = NewPatient()
        ' The first row expired yesterday and the second expires today. The filter to_date >=
        ' current_date keeps only the second, the one with a limit of 200.
        AddCredit(patient, "", 100D, 0D, Date.Today.AddDays(-1))
        AddCredit(patient, NewNumber(), 200D, 0D, Date.Today)
        Dim rows As DataTable = New InsuranceBLL().GetCreditLimitData(patient)
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal(200D, rows.Rows(0)("CREDIT_LIMIT"))
    End Sub

    <Fact>
    Public Sub ConvertToDateRefusesADateThatDoesNotExist()
        Dim result As Date
        ' The text matches dd/MM/yyyy, but 31 February does not exist, so the parse fails.
        Assert.False(New GenFunction().ConvertToDate("31/02/2026", result, "dd/MM/yyyy"))
        Assert.True(New GenFunction().ConvertToDate("28/02/2026", result, "dd/MM/yyyy"))
        Assert.Equal(New Date(2026, 2, 28), result)
    End Sub
End Class
