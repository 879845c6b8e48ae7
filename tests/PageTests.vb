Imports Cylaza.Mediware.CAS.Domain
Imports Xunit

''' <summary>
''' The page's jobs, through the site as ./run.sh serves it.
''' </summary>
Public Class PageTests
    <Fact>
    Public Sub OpenShowsTodayAndZeroAmountsInTheHospitalsDecimals()
        ' Reads hsp_decimal from the first hospital row, which is the same value the page is
        ' expected to put in hfDecimalCount.
        Dim decimals As Integer = CInt(GetValue("SELECT hsp_decimal FROM hospital"))
        Dim page As String = OpenPage()
        Assert.Equal(CStr(decimals), FieldValue(page, "hfDecimalCount"))
        Assert.Equal(Today(), FieldValue(page, "txtFromdate"))
        Assert.Equal(Today(), FieldValue(page, "txtTodate"))
        For Each amount As String In {"txtExisting", "txtUsed", "txtCurrent"}
            ' Each amount is zero shown with the hospital's decimals. For example, with 2 decimals
            ' the expected text is "0.00".
            Assert.Equal("0." & New String("0"c, decimals), FieldValue(page, amount))
        Next
    End Sub

    <Fact>
    Public Sub LookupFillsThePatientsCredit()
        Dim customer As String = NewNumber()
        Dim patient As String = NewPatient(customer)
        AddCredit(patient, customer, 1234.5D, 200D, Date.Today.AddDays(30))
        ' The number is sent with a leading space and in lower case. The answer must still give
        ' patientNo in its stored, trimmed, upper-case form.
        Dim d = GetCreditData(" " & patient.ToLowerInvariant(), customer)
        Assert.Equal("", d("message"))
        Assert.Equal(patient, d("patientNo"))
        Assert.Equal("Test Patient", d("ptc_ptname"))
        ' "F/30" joins the sex and the age of the patient that NewPatient made 30 years old.
        Assert.Equal("F/30", d("GenderAge"))
        ' The stored address lines are '12 Main St', ' ', NULL and 'Town', with pin 600001.
        ' PatientColumns turns the blank line into NULL, so only the non-empty parts are expected,
        ' joined by commas.
        Assert.Equal("12 Main St, Town, 600001", d("Address"))
        Assert.Equal(Today(), d("fromdate"))
        Assert.Equal(Today(30), d("todate"))
        ' GetCreditData sends decimalcount "2", so a limit of 1234.5 shows as "1234.50". Current
        ' starts equal to the existing limit.
        Assert.Equal("1234.50", d("existing"))
        Assert.Equal("200.00", d("used"))
        Assert.Equal("1234.50", d("Current"))
        Assert.Equal("test", d("Remarks"))
    End Sub

    <Fact>
    Public Sub LookupRefusesUnknownAndBlankNumbers()
        ' An unknown number and a blank number get different messages.
        Assert.Equal("No such patient.", GetCreditData(NewNumber(), "")("message"))
        Assert.Equal("Invalid Patient", GetCreditData("   ", "")("message"))
    End Sub

    <Fact>
    Public Sub SaveStoresANewLimit()
        Dim customer As String = NewNumber()
        Dim patient As String = NewPatient(customer)
        ' Saves through btSave, with only the named fields changed. The from and to dates keep the
        ' page's default of today.
        Dim answer As String = PostBack(OpenPage(), "btSave", "txtPatient", patient, "hdnCustomerCode", customer, "txtCurrent", "2500", "txtRemarks", "new")
        Assert.Contains("ShowError('Info','Data Saved Successfully');", answer)
        Assert.Equal(2500D, CDec(GetValue("SELECT credit_limit FROM op_credit WHERE pt_no = @p0 AND cuc_code = @p1", patient, customer)))
    End Sub

    <Fact>
    Public Sub SaveRefusesALimitBelowTheStoredOneOnceCreditIsUsed()
        Dim customer As String = NewNumber()
        Dim patient As String = NewPatient(customer)
        ' 1200 of the 5000 is already used. Lowering the limit to 4000 must be refused, and the
        ' stored limit must stay at 5000.
        AddCredit(patient, customer, 5000D, 1200D, Date.Today)
        Dim answer As String = PostBack(OpenPage(), "btSave", "txtPatient", patient, "hdnCustomerCode", customer, "txtCurrent", "4000")
        Assert.Contains("ShowError('Warning','Credit limit alreay used.", answer)
        Assert.Equal(5000D, CDec(GetValue("SELECT credit_limit FROM op_credit WHERE pt_no = @p0", patient)))
    End Sub

    <Fact>
    Public Sub SaveRefusesAToDateBeforeTheFromDate()
        Dim patient As String = NewPatient()
        ' The to date is yesterday while the from date stays today, so nothing may be saved.
        Dim answer As String = PostBack(OpenPage(), "btSave", "txtPatient", patient, "txtTodate", Today(-1), "txtCurrent", "100")
        Assert.Contains("ShowError('Warning','To date should be greater than or equal to from date');", answer)
        Assert.Equal(0L, GetValue("SELECT count(*) FROM op_credit WHERE pt_no = @p0", patient))
    End Sub

    <Fact>
    Public Sub ViewShowsThePatientsActiveRows()
        Dim customer As String = NewNumber()
        Dim patient As String = NewPatient(customer)
        AddCredit(patient, customer, 700D, 0D, Date.Today)
        ' The view should list the patient's active row. The customer name comes from NewPatient's
        ' 'Customer ' || code.
        Dim answer As String = PostBack(OpenPage(), "btview", "txtPatient", patient)
        Assert.Contains(">" & patient & "</td>", answer)
        Assert.Contains(">Customer " & customer & "</span>", answer)
        ' A new patient with no credit rows gets the info message instead of a table.
        Assert.Contains("ShowError('Info','No active credit limit for this patient')", PostBack(OpenPage(), "btview", "txtPatient", NewPatient()))
    End Sub

    <Fact>
    Public Sub ClearResetsTheFields()
        ' Fills fields with non-default values before clearing, so the check shows that each field
        ' is reset. The dates go back to today and the amount goes back to zero.
        Dim answer As String = PostBack(OpenPage(), "btClear", "txtCustomer", "C1", "txtPatient", "P1", "txtPatName", "Name", "txtFromdate", "01/01/2020", "txtCurrent", "99", "txtRemarks", "note")
        For Each field As String In {"txtCustomer", "txtPatient", "txtPatName", "txtRemarks"}
            Assert.Equal("", FieldValue(answer, field))
        Next
        Assert.Equal(Today(), FieldValue(answer, "txtFromdate"))
        Assert.Equal("0.00", FieldValue(answer, "txtCurrent"))
    End Sub
End Class
