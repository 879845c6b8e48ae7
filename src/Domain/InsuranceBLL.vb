Imports System.Web
Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Patients' credit limits with customers (op_credit).
    ''' </summary>
    Public Class InsuranceBLL
        ''' <summary>The patient's credit row for the customer, with the patient's columns.</summary>
        Public Function GetCreditLimit(ByVal patientNo As String, ByVal customerCode As String) As DataTable
            Return GetTable("SELECT " & PatientBLL.PatientColumns & ", c.from_date AS ""FROM_DATE"", c.to_date AS ""TO_DATE"", " &
                "c.credit_limit AS ""CREDIT_LIMIT"", c.credit_given AS ""CREDIT_GIVEN"", c.opc_remarks " &
                "FROM op_credit c JOIN patient p ON p.ptc_ptno = c.pt_no WHERE c.pt_no = @p0 AND c.cuc_code = @p1",
                patientNo, If(customerCode, ""))
        End Function

        ''' <summary>The patient's credit rows of every customer that are still active, newest edit first.</summary>
        Public Function GetCreditLimitData(ByVal patientNo As String) As DataTable
            Return GetTable("SELECT cu.cuc_name AS ""Cuc_Name"", c.pt_no AS ""PT_NO"", p.ptc_ptname AS ""PTC_PTNAME"", " &
                "c.from_date AS ""FROM_DATE"", c.to_date AS ""TO_DATE"", c.credit_limit AS ""CREDIT_LIMIT"", " &
                "c.credit_given AS ""CREDIT_GIVEN"", c.opc_remarks AS ""OPC_REMARKS"", c.usc_name AS ""USC_NAME"", c.eddate AS ""Eddate"" " &
                "FROM op_credit c JOIN patient p ON p.ptc_ptno = c.pt_no LEFT JOIN customer cu ON cu.cuc_code = c.cuc_code " &
                "WHERE c.pt_no = @p0 AND c.to_date >= current_date ORDER BY c.eddate DESC", patientNo)
        End Function

        ''' <summary>
        ''' Saves the credit as a new row, or over the patient's row for the same customer; the used
        ''' amount stays as it was. Returns the DTO with the saved row's PatientNo.
        ''' </summary>
        Public Function InsertCreditLimit(ByVal dto As OpCreditDTO) As OpCreditDTO
            Dim userName As String = ""
            If HttpContext.Current IsNot Nothing AndAlso HttpContext.Current.User IsNot Nothing AndAlso HttpContext.Current.User.Identity.IsAuthenticated Then
                userName = HttpContext.Current.User.Identity.Name
            End If
            Dim savedNo As Object = GetValue("INSERT INTO op_credit (pt_no, cuc_code, from_date, to_date, credit_limit, before_credit_limit, opc_remarks, usc_name, eddate) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, now()) ON CONFLICT (pt_no, cuc_code) DO UPDATE SET " &
                "from_date = EXCLUDED.from_date, to_date = EXCLUDED.to_date, credit_limit = EXCLUDED.credit_limit, " &
                "before_credit_limit = EXCLUDED.before_credit_limit, opc_remarks = EXCLUDED.opc_remarks, " &
                "usc_name = EXCLUDED.usc_name, eddate = EXCLUDED.eddate RETURNING pt_no",
                dto.PatientNo, If(dto.CustomerCode, ""), dto.fromdate.Date, dto.Todate.Date, dto.CreditLimit, dto.beforecreditlimit, dto.Remarks, userName)
            dto.PatientNo = If(savedNo Is Nothing, "", savedNo.ToString())
            Return dto
        End Function
    End Class
End Namespace
