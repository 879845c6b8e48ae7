Imports System.Collections.Specialized
Imports System.Configuration
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' The running site and its database, as the tests reach them: HTTP to the page, SQL for the rows
''' that each test adds for itself.
''' </summary>
Module Site
    ReadOnly PageUrl As String = ConfigurationManager.AppSettings("PageUrl")

    Function NewNumber() As String
        Return "T" & Guid.NewGuid().ToString("N").Substring(0, 12).ToUpperInvariant()
    End Function

    ''' <summary>A new patient born 30 years ago; a customer too where a code is given.</summary>
    Function NewPatient(Optional ByVal customerCode As String = Nothing) As String
        Dim number As String = NewNumber()
        GetValue("INSERT INTO patient VALUES (@p0, 'Test Patient', 'F', current_date - interval '30 years', '12 Main St', ' ', NULL, 'Town', '600001')", number)
        If customerCode IsNot Nothing Then GetValue("INSERT INTO customer VALUES (@p0, 'Customer ' || @p0)", customerCode)
        Return number
    End Function

    Sub AddCredit(ByVal patientNo As String, ByVal customerCode As String, ByVal limit As Decimal, ByVal given As Decimal, ByVal toDate As Date)
        GetValue("INSERT INTO op_credit (pt_no, cuc_code, from_date, to_date, credit_limit, credit_given, opc_remarks, usc_name, eddate) " &
            "VALUES (@p0, @p1, current_date, @p2, @p3, @p4, 'test', '', now())", patientNo, customerCode, toDate, limit, given)
    End Sub

    ''' <summary>Today, or that many days from today, as the page shows dates.</summary>
    Function Today(Optional ByVal days As Integer = 0) As String
        Return Date.Today.AddDays(days).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
    End Function

    Function OpenPage() As String
        Using client As New WebClient
            Return client.DownloadString(PageUrl)
        End Using
    End Function

    ''' <summary>
    ''' Posts the form of the page last served as a browser would, with its text and hidden fields,
    ''' the given ones changed, and eventTarget as the control that posts back.
    ''' </summary>
    Function PostBack(ByVal page As String, ByVal eventTarget As String, ByVal ParamArray fields() As String) As String
        Dim form As New NameValueCollection
        For Each input As Match In Regex.Matches(page, "<input [^>]*>")
            If input.Value.Contains("type=""button""") OrElse input.Value.Contains("disabled") Then Continue For
            form(Attribute(input.Value, "name")) = WebUtility.HtmlDecode(Attribute(input.Value, "value"))
        Next
        For i As Integer = 0 To fields.Length - 1 Step 2
            form(fields(i)) = fields(i + 1)
        Next
        form("__EVENTTARGET") = eventTarget
        form("__EVENTARGUMENT") = ""
        Using client As New WebClient
            Return Encoding.UTF8.GetString(client.UploadValues(PageUrl, form))
        End Using
    End Function

    Function Attribute(ByVal tag As String, ByVal name As String) As String
        Return Regex.Match(tag, " " & name & "=""([^""]*)""").Groups(1).Value
    End Function

    ''' <summary>The value of the input with that id in the page.</summary>
    Function FieldValue(ByVal page As String, ByVal id As String) As String
        Return WebUtility.HtmlDecode(Attribute(Regex.Match(page, "<input [^>]*id=""" & id & """[^>]*>").Value, "value"))
    End Function

    ''' <summary>The page method GetCreditData, as the page's script calls it.</summary>
    Function GetCreditData(ByVal patientNo As String, ByVal customerCode As String) As Dictionary(Of String, Object)
        Using client As New WebClient
            client.Headers(HttpRequestHeader.ContentType) = "application/json; charset=utf-8"
            Dim body As String = New JavaScriptSerializer().Serialize(New With {.paramData = New With {.patno = patientNo, .decimalcount = "2", .cucode = customerCode}})
            Dim answer = New JavaScriptSerializer().Deserialize(Of Dictionary(Of String, Object))(client.UploadString(PageUrl & "/GetCreditData", body))
            Return CType(answer("d"), Dictionary(Of String, Object))
        End Using
    End Function
End Module
