' Web page where staff set a patient's credit limit and its validity dates against a customer
' code. Page_Load reloads the hospital's decimal setting into hfDecimalCount on every request, and
' clear and btSave_Click use it to format amounts. GetCreditData is a page web method that browser
' script can call to fill the patient details and the stored limits. btSave_Click validates the
' form, refuses to lower a limit that is already being used, then saves through
' InsuranceBLL.InsertCreditLimit. btview lists the patient's credit records in a grid; all
' feedback reaches the browser as registered jQuery script blocks.
Imports Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Collections.Generic
Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.UI

Partial Class OP_PatientCreditLimitSetting
    Inherits System.Web.UI.Page
    Dim genfun As GenFunction = New GenFunction()
    Dim _dto As DTO = New DTO
    Dim _HospitalDto As HospitalDto = New HospitalDto()
    Dim _HospitalBll As HospitalBLL = New HospitalBLL()
    ''' <summary>
    ''' Passed unchanged to HospitalBLL.Retrieve in Page_Load, so the hospital record comes from a
    ''' default-criteria query.
    ''' </summary>
    Dim _criteria As Criteria = New Criteria()
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An empty message registers a script that empties and hides divMessage, so a message from
        ' an earlier request does not stay on screen.
        ShowMessage("", True)
        ' Takes the first element Retrieve returns. This runs before the postback check, so
        ' hfDecimalCount is set before any click handler formats an amount.
        _HospitalDto = _HospitalBll.Retrieve(_criteria)(0)
        hfDecimalCount.Value = _HospitalDto.HospitalDecimal
        If (Not IsPostBack) Then
            ' Both date boxes start at today. clear, called just below, sets them again with the
            ' same format.
            txtFromdate.Value = System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InstalledUICulture)
            txtTodate.Value = System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InstalledUICulture)
            clear()
        End If
    End Sub
    ''' <summary>
    ''' Resets every input to its empty or zero state. Amounts use hfDecimalCount digits with
    ''' grouping off, so a count of 2 gives "0.00" and 1234.5 would give "1234.50". It does not
    ''' re-enable txtPatient; only GridView's empty branch and btSave's empty-number path do.
    ''' </summary>
    Private Sub clear()
        txtPatient.Value = ""
        txtCustomer.Text = ""
        hdnCustomerCode.Value = ""
        txtPatName.Value = ""
        lblGender.InnerText = ""
        txtAddress.Value = ""
        txtFromdate.Value = System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InstalledUICulture)
        txtTodate.Value = System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InstalledUICulture)
        txtExisting.Value = FormatNumber(0, hfDecimalCount.Value, , , TriState.False)
        txtUsed.Value = FormatNumber(0, hfDecimalCount.Value, , , TriState.False)
        txtCurrent.Value = FormatNumber(0, hfDecimalCount.Value, , , TriState.False)
        txtRemarks.Value = ""
        ' The grid stays hidden until GridView makes it visible again.
        grdPatients.Visible = False
        ' Wrapped in a document-ready handler so the attribute is removed once the button exists
        ' in the page.
        RunScript("$('#btSave').removeAttr('disabled');", True)
    End Sub

    ''' <summary>
    ''' Reads the keys "patno", "decimalcount" and "cucode". A missing key or a non-numeric decimal
    ''' count throws, ends in the catch, and the caller receives Nothing. An empty "message" value
    ''' means the patient is valid.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function GetCreditData(ByVal paramData As Dictionary(Of String, String)) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        Dim genFunc As New GenFunction
        Dim insBLL As New Cylaza.Mediware.CAS.Domain.InsuranceBLL
        Dim dtCredit As New DataTable
        Dim cuCurLimit As Double = 0
        Dim cuUsedLimit As Double = 0
        Dim patbll As New Cylaza.Mediware.CAS.Domain.PatientBLL
        Dim dt As New DataTable
        Dim regBll As New Cylaza.Mediware.CAS.Domain.RegistrationBLL
        Try
            Dim opNo As String = paramData("patno")
            Dim decimalCount As String = paramData("decimalcount")
            Dim cuCode As String = paramData("cucode")
            ' The converted number is used for every lookup below and is echoed back as
            ' "patientNo". If conversion yields an empty string, only the "Invalid Patient"
            ' message is returned.
            opNo = patbll.PatientNumberConvert(opNo)

            If opNo.Length = 0 Then
                result.Add("message", "Invalid Patient")
                Return result
            End If
            Dim validOP As String
            Dim strAddress As String

            validOP = regBll.CheckValidOpNumber(opNo)

            ' CheckValidOpNumber reports its result as a string, so both "False" and "0" count as
            ' unknown patients.
            If validOP = "False" Or validOP = "0" Then
                result.Add("message", "No such patient.")
                Return result
            Else
                result.Add("message", "")
            End If

            ' With a credit row for this patient and customer, the stored values are returned.
            ' Otherwise the code falls back to the plain patient record with zero amounts and
            ' today's dates.
            dtCredit = insBLL.GetCreditLimit(opNo, cuCode)

            If dtCredit.Rows.Count > 0 Then
                result.Add("patientNo", opNo)
                result.Add("ptc_ptname", dtCredit.Rows(0).Item("ptc_ptname").ToString())
                Dim gender As String = dtCredit.Rows(0).Item("Gender")
                Dim age As String = dtCredit.Rows(0).Item("PtAge")
                ' Gender and age are joined with a slash into the single value shown in the gender
                ' label.
                Dim genderage As String = gender & "/" & age
                result.Add("GenderAge", genderage)
                ' Address parts are joined with ", " and null parts are skipped. For parts A,
                ' null, C, null, E the result is "A, C, E". If every part is null, "Address" is
                ' added with Nothing.
                If Not IsDBNull(dtCredit.Rows(0).Item("Ptc_Loadd1")) Then
                    strAddress = dtCredit.Rows(0).Item("Ptc_Loadd1")
                End If
                If Not IsDBNull(dtCredit.Rows(0).Item("Ptc_Loadd2")) Then
                    If Not String.IsNullOrEmpty(strAddress) Then
                        strAddress = strAddress & ", " & dtCredit.Rows(0).Item("Ptc_Loadd2")
                    Else
                        strAddress = dtCredit.Rows(0).Item("Ptc_Loadd2")
                    End If
                End If
                If Not IsDBNull(dtCredit.Rows(0).Item("Ptc_Loadd3")) Then
                    If Not String.IsNullOrEmpty(strAddress) Then
                        strAddress = strAddress & ", " & dtCredit.Rows(0).Item("Ptc_Loadd3")
                    Else
                        strAddress = dtCredit.Rows(0).Item("Ptc_Loadd3")
                    End If
                End If
                If Not IsDBNull(dtCredit.Rows(0).Item("Ptc_Loadd4")) Then
                    If Not String.IsNullOrEmpty(strAddress) Then
                        strAddress = strAddress & ", " & dtCredit.Rows(0).Item("Ptc_Loadd4")
                    Else
                        strAddress = dtCredit.Rows(0).Item("Ptc_Loadd4")
                    End If
                End If
                If Not IsDBNull(dtCredit.Rows(0).Item("Ptc_Lopin")) Then
                    If Not String.IsNullOrEmpty(strAddress) Then
                        strAddress = strAddress & ", " & dtCredit.Rows(0).Item("Ptc_Lopin")
                    Else
                        strAddress = dtCredit.Rows(0).Item("Ptc_Lopin")
                    End If
                End If
                result.Add("Address", strAddress)
                ' A stored date is formatted through GetDateString. A null date falls back to
                ' today in invariant culture, so the client always receives both "fromdate" and
                ' "todate".
                If Not IsDBNull(dtCredit.Rows(0).Item("FROM_DATE")) Then
                    Dim fromdate As DateTime = dtCredit.Rows(0).Item("FROM_DATE")
                    result.Add("fromdate", genFunc.GetDateString(fromdate, "dd/MM/yyyy"))
                Else
                    result.Add("fromdate", System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End If
                If Not IsDBNull(dtCredit.Rows(0).Item("TO_DATE")) Then
                    Dim Todate As DateTime = dtCredit.Rows(0).Item("TO_DATE")
                    result.Add("todate", genFunc.GetDateString(Todate, "dd/MM/yyyy"))
                Else
                    result.Add("todate", System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
                End If
                ' A limit is reported only when it is numerically above zero. Null, zero or
                ' negative values show as zero, and cuCurLimit then stays 0.
                If Not IsDBNull(dtCredit.Rows(0).Item("CREDIT_LIMIT")) AndAlso Val(dtCredit.Rows(0).Item("CREDIT_LIMIT")) > 0 Then
                    result.Add("existing", FormatNumber(dtCredit.Rows(0).Item("CREDIT_LIMIT"), CInt(decimalCount), , , TriState.False))
                    cuCurLimit = dtCredit.Rows(0).Item("CREDIT_LIMIT")
                Else
                    result.Add("existing", FormatNumber(0, CInt(decimalCount), , , TriState.False))
                End If
                If Not IsDBNull(dtCredit.Rows(0).Item("CREDIT_GIVEN")) AndAlso Val(dtCredit.Rows(0).Item("CREDIT_GIVEN")) > 0 Then
                    result.Add("used", FormatNumber(dtCredit.Rows(0).Item("CREDIT_GIVEN"), CInt(decimalCount), , , TriState.False))
                    cuUsedLimit = dtCredit.Rows(0).Item("CREDIT_GIVEN")
                Else
                    result.Add("used", FormatNumber(0, CInt(decimalCount), , , TriState.False))
                End If
                ' "Current" is seeded with the stored limit, so the user edits from it. A limit of
                ' 5000 with 2 decimals gives "5000.00" for both "existing" and "Current".
                result.Add("Current", FormatNumber(cuCurLimit, CInt(decimalCount), , , TriState.False))
                ' "Remarks" is added only when stored. The fallback branch never adds it, so
                ' client code must allow for the key being absent.
                If Not IsDBNull(dtCredit.Rows(0).Item("opc_remarks")) Then
                    result.Add("Remarks", dtCredit.Rows(0).Item("opc_remarks").ToString())
                End If
            Else
                ' If this lookup finds no row, the result holds only the empty "message" entry,
                ' with no patient fields.
                dt = patbll.GetPatientById(opNo, "", "", "", "")
                If Not dt Is Nothing Then
                    If (dt.Rows.Count > 0) Then
                        result.Add("patientNo", opNo)
                        result.Add("ptc_ptname", dt.Rows(0).Item("ptc_ptname").ToString())
                        Dim gender As String = dt.Rows(0).Item("Gender")
                        Dim age As String = dt.Rows(0).Item("PtAge")
                        Dim genderage As String = gender & "/" & age
                        result.Add("GenderAge", genderage)
                        If Not IsDBNull(dt.Rows(0).Item("Ptc_Loadd1")) Then
                            strAddress = dt.Rows(0).Item("Ptc_Loadd1")
                        End If
                        If Not IsDBNull(dt.Rows(0).Item("Ptc_Loadd2")) Then
                            If Not String.IsNullOrEmpty(strAddress) Then
                                strAddress = strAddress & ", " & dt.Rows(0).Item("Ptc_Loadd2")
                            Else
                                strAddress = dt.Rows(0).Item("Ptc_Loadd2")
                            End If
                        End If
                        If Not IsDBNull(dt.Rows(0).Item("Ptc_Loadd3")) Then
                            If Not String.IsNullOrEmpty(strAddress) Then
                                strAddress = strAddress & ", " & dt.Rows(0).Item("Ptc_Loadd3")
                            Else
                                strAddress = dt.Rows(0).Item("Ptc_Loadd3")
                            End If
                        End If
                        If Not IsDBNull(dt.Rows(0).Item("Ptc_Loadd4")) Then
                            If Not String.IsNullOrEmpty(strAddress) Then
                                strAddress = strAddress & ", " & dt.Rows(0).Item("Ptc_Loadd4")
                            Else
                                strAddress = dt.Rows(0).Item("Ptc_Loadd4")
                            End If
                        End If
                        If Not IsDBNull(dt.Rows(0).Item("Ptc_Lopin")) Then
                            If Not String.IsNullOrEmpty(strAddress) Then
                                strAddress = strAddress & ", " & dt.Rows(0).Item("Ptc_Lopin")
                            Else
                                strAddress = dt.Rows(0).Item("Ptc_Lopin")
                            End If
                        End If
                        result.Add("Address", strAddress)

                        result.Add("fromdate", System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
                        result.Add("todate", System.DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
                        result.Add("existing", FormatNumber(0, CInt(decimalCount), , , TriState.False))
                        result.Add("used", FormatNumber(0, CInt(decimalCount), , , TriState.False))
                        result.Add("Current", FormatNumber(0, CInt(decimalCount), , , TriState.False))
                    End If
                End If
            End If
            Return result
        Catch ex As Exception
            ' Logged with the method name and request URL. Returning Nothing signals failure,
            ' unlike the message-based results above.
            genFunc.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' An empty message hides the box. Otherwise the text is shown and, when bAutoHide is set,
    ''' fades out after 6000 ms.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim ShowMessageScript As String
        If sMessage = "" Then
            ShowMessageScript = "$('#divMessage').html('').hide();"
        Else
            ShowMessageScript = "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"
            If bAutoHide Then ShowMessageScript = ShowMessageScript & "$('#divMessage').delay(6000).fadeOut('slow');"
        End If
        ' ScriptManager keeps only one block per type and key. The timestamp plus a random number
        ' lets several blocks registered in one request all run.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(500)), ShowMessageScript, True)
    End Sub
    ''' <summary>
    ''' The True passed to RegisterClientScriptBlock already adds the script tags. addScriptTag only
    ''' wraps the code in a document-ready handler.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(1500)), Script, True)
    End Sub
    ''' <summary>
    ''' Checks run in order: patient valid, from date, to date, date order, non-zero current limit,
    ''' then the used-limit rule. The first failure shows a warning, focuses the field and stops
    ''' without saving.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As System.EventArgs) Handles btSave.Click
        Dim insbll As New Cylaza.Mediware.CAS.Domain.InsuranceBLL
        Dim regBll As New Cylaza.Mediware.CAS.Domain.RegistrationBLL
        Dim opCreditdto As New Cylaza.Mediware.CAS.Core.OpCreditDTO
        Try
            ' Val yields 0 for empty or non-numeric hidden-field text.
            opCreditdto.beforecreditlimit = Val(hfBeforeLimit.Value)
            If txtPatient.Value <> "" Then
                Dim validOP As String = regBll.CheckValidOpNumber(txtPatient.Value)
                If validOP = "False" Or validOP = "0" Then
                    RunScript("ShowError('Warning','No such patient');", False)
                    txtPatient.Focus()
                    Exit Sub
                End If
                ' ConvertToDate is given opCreditdto.fromdate as its target. The comparison on the
                ' next check reads the dates from the DTO.
                If genfun.ConvertToDate(txtFromdate.Value, opCreditdto.fromdate, "dd/MM/yyyy") = False Then
                    RunScript("ShowError('Warning','Enter valid from date');", False)
                    txtFromdate.Value = ""
                    txtFromdate.Focus()
                    Exit Sub
                End If
                If genfun.ConvertToDate(txtTodate.Value, opCreditdto.Todate, "dd/MM/yyyy") = False Then
                    RunScript("ShowError('Warning','Enter valid to date');", False)
                    txtTodate.Value = ""
                    txtTodate.Focus()
                    Exit Sub
                End If
                ' Equal dates pass, so a one-day period is allowed.
                If opCreditdto.fromdate > opCreditdto.Todate Then
                    RunScript("ShowError('Warning','To date should be greater than or equal to from date');", False)
                    txtTodate.Value = ""
                    txtTodate.Focus()
                    Exit Sub
                End If
                ' Blank input becomes a formatted zero, so the zero check below rejects it instead
                ' of failing on an empty string.
                If txtCurrent.Value = "" Then

                    txtCurrent.Value = FormatNumber(0, hfDecimalCount.Value, , , TriState.False)
                End If

                ' The text is compared to 0 through implicit conversion, so "0.00" is rejected as
                ' zero. Non-numeric text fails the conversion and ends in the "Failed to save"
                ' catch.
                If txtCurrent.Value = 0 Then
                    RunScript("ShowError('Warning','Enter the current limit');", False)
                    txtCurrent.Focus()
                    Exit Sub
                End If
                opCreditdto.PatientNo = txtPatient.Value
                opCreditdto.CustomerCode = hdnCustomerCode.Value
                ' The limit is rounded to the hospital's decimal count, so "1234.567" with 2
                ' decimals becomes "1234.57".
                opCreditdto.CreditLimit = FormatNumber(txtCurrent.Value, hfDecimalCount.Value, , , TriState.False)
                genfun.ConvertToDate(txtFromdate.Value, opCreditdto.fromdate, "dd/MM/yyyy")
                genfun.ConvertToDate(txtTodate.Value, opCreditdto.Todate, "dd/MM/yyyy")
                opCreditdto.Remarks = txtRemarks.Value
            Else
                ' Reached only when the patient box is empty, so this warning always shows on this
                ' path and the box is unlocked for entry.
                If txtPatient.Value.Length = 0 Then
                    RunScript("ShowError('Warning','Enter patient number');", False)
                    txtPatient.Disabled = False
                    txtPatient.Focus()
                    Exit Sub
                End If
            End If
            'If the patient gained the credit limit already, then the patient reached near or reached the limit
            'Check the before credit limit and current credit limit
            'If they are different then user trying to change the credit limit
            'During this operation if the current credit limit is less than existing used limit, then don't save the data
            Dim usedLimit As Double = 0
            Dim beforeLimit As Double = 0
            ' The stored record is read fresh here instead of trusting hfBeforeLimit, so the check
            ' uses the saved limit and used amount.
            Dim dtCredit As DataTable = insbll.GetCreditLimit(txtPatient.Value, hdnCustomerCode.Value)
            If dtCredit IsNot Nothing AndAlso dtCredit.Rows.Count > 0 Then
                If Not IsDBNull(dtCredit.Rows(0).Item("CREDIT_GIVEN")) Then
                    usedLimit = Val(dtCredit.Rows(0).Item("CREDIT_GIVEN"))
                End If
                If Not IsDBNull(dtCredit.Rows(0).Item("CREDIT_LIMIT")) Then
                    beforeLimit = Val(dtCredit.Rows(0).Item("CREDIT_LIMIT"))
                End If
            End If
            ' Once any credit has been used, the new limit may not go below the stored limit. With
            ' stored limit 5000 and used 1200, a new limit of 4000 is refused even though it
            ' exceeds 1200. A new limit of 6000 passes, and with nothing used any value is
            ' allowed.
            If (usedLimit > 0) Then
                If beforeLimit > opCreditdto.CreditLimit Then
                    RunScript("ShowError('Warning','Credit limit alreay used. Current limit can not be less than exisiting limit.')", False)
                    txtCurrent.Focus()
                    Exit Sub
                End If
            End If

            'Adding to insurance details and updating to cuscontact
            opCreditdto = insbll.InsertCreditLimit(opCreditdto)

            ' The success message depends on InsertCreditLimit returning a DTO that still carries
            ' a patient number.
            If opCreditdto.PatientNo <> "" Then
                genfun.RunScript(Me, "ShowError('Info','Data Saved Successfully');", True)
            End If
            ' The form is reset after every save that gets this far, whether or not the success
            ' message was shown.
            clear()
        Catch ex As Exception
            ' Any exception during validation or saving ends here, so the user sees one generic
            ' error and the detail goes only to the log.
            genfun.RunScript(Me, "ShowError('Error','Failed to save');", True)
            genfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    Protected Sub btview_Click(sender As Object, e As System.EventArgs) Handles btview.ServerClick
        GridView()
    End Sub
    ''' <summary>
    ''' Shows the grid and copies the gender text from hidGender into the label. It then binds the
    ''' patient's credit records, or an empty source when no patient number is entered.
    ''' </summary>
    Private Sub GridView()
        Dim insbll As New Cylaza.Mediware.CAS.Domain.InsuranceBLL
        Try
            grdPatients.Visible = True
            Dim patno As String = txtPatient.Value
            lblGender.InnerText = (hidGender.Value).Trim
            If Not String.IsNullOrEmpty(patno) Then
                Dim dt As DataTable = insbll.GetCreditLimitData(patno)
                ' Both branches bind, so an empty result clears rows left from an earlier patient.
                ' An empty result also prompts the user to enter a current limit.
                If (dt.Rows.Count > 0) Then
                    grdPatients.DataSource = dt
                    grdPatients.DataBind()
                Else
                    grdPatients.DataSource = dt
                    grdPatients.DataBind()
                    RunScript("ShowError('Info','No active credit limit for this patient')")
                    txtCurrent.Focus()
                End If
                ' After a lookup the patient number is locked, so the grid and the later save
                ' refer to the same patient.
                txtPatient.Disabled = True
            Else
                grdPatients.DataSource = Nothing
                grdPatients.DataBind()
                txtPatient.Disabled = False
                txtPatient.Focus()
            End If
        Catch ex As Exception
            genfun.RunScript(Me, "ShowError('Error','Failed to Load');", True)
            genfun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form, then puts the cursor in the customer box.
    ''' </summary>
    Protected Sub btClear_ServerClick(sender As Object, e As System.EventArgs) Handles btClear.ServerClick
        clear()
        txtCustomer.Focus()
    End Sub
End Class
