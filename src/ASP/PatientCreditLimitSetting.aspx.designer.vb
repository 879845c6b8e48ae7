Option Strict On
Option Explicit On

Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()> _
Public Class op_patientcreditlimitsetting_aspx
    Inherits Global.OP_PatientCreditLimitSetting

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/OP/PatientCreditLimitSetting.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies(1) As String
            dependencies(0) = "~/OP/PatientCreditLimitSetting.aspx"
            dependencies(1) = "~/OP/PatientCreditLimitSetting.aspx.vb"
            __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
            __initialized = True
        End If
        Me.Server.ScriptTimeout = 30000000
    End Sub

    Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
        Get
            Return False
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim __ctrl As New ScriptManager()
        Me.ScriptManager1 = __ctrl
        __ctrl.ID = "ScriptManager1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control2(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"">" & vbCrLf & "                Processing.. Please Wait...</div>" & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdateProgess1() As UpdateProgress
        Dim __ctrl As New UpdateProgress()
        Me.UpdateProgess1 = __ctrl
        __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control2))
        __ctrl.ID = "UpdateProgess1"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhfDecimalCount() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hfDecimalCount = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hfDecimalCount"
        __ctrl.Value = "0"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhfBeforeLimit() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hfBeforeLimit = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hfBeforeLimit"
        __ctrl.Value = "0"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtCustomer() As TextBox
        Dim __ctrl As New TextBox()
        Me.txtCustomer = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "border-left: 3px solid red; width: 80%;")
        __ctrl.ID = "txtCustomer"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhdnCustomerCode() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hdnCustomerCode = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hdnCustomerCode"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtPatient() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtPatient = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "border-left: 3px solid red;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtPatient"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidShowPatient() As HtmlInputButton
        Dim __ctrl As New HtmlInputButton()
        Me.hidShowPatient = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        __ctrl.ID = "hidShowPatient"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtPatName() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtPatName = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtPatName"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControllblGender() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("span")
        Me.lblGender = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "lblGender"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlhidGender() As HtmlInputHidden
        Dim __ctrl As New HtmlInputHidden()
        Me.hidGender = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        __ctrl.ID = "hidGender"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtAddress() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtAddress = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Name = "txtAddress"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtAddress"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtFromdate() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtFromdate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtFromdate"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtTodate() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtTodate = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtTodate"
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtExisting() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtExisting = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtExisting"
        CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtUsed() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtUsed = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtUsed"
        CType(__ctrl, IAttributeAccessor).SetAttribute("readonly", "")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtCurrent() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtCurrent = __ctrl
        __ctrl.TemplateControl = Me
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtCurrent"
        CType(__ctrl, IAttributeAccessor).SetAttribute("cssclass", "decimalCount")
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right;" & vbCrLf & "                                    border-left: 3px solid red;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControltxtRemarks() As HtmlInputText
        Dim __ctrl As New HtmlInputText()
        Me.txtRemarks = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.Name = "txtRemarks"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text")
        __ctrl.ID = "txtRemarks"
        __ctrl.MaxLength = 100
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 80%;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control4(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(22.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control5(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(22.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control6(ByVal __ctrl As PagerSettings)
        __ctrl.Mode = PagerButtons.NumericFirstLast
        __ctrl.FirstPageText = "First"
        __ctrl.NextPageText = "Next"
        __ctrl.PreviousPageText = "Prev."
        __ctrl.LastPageText = "Last"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control11() As DataBoundLiteralControl
        Dim __ctrl As New DataBoundLiteralControl(2, 1)
        __ctrl.TemplateControl = Me
        __ctrl.SetStaticString(0, vbCrLf & "                                    ")
        __ctrl.SetStaticString(1, vbCrLf & "                                ")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBind__control11
        Return __ctrl
    End Function

    Public Sub __DataBind__control11(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As IDataItemContainer
        Dim target As DataBoundLiteralControl = DirectCast(sender, DataBoundLiteralControl)
        Container = CType(target.BindingContainer, IDataItemContainer)
        target.SetDataBoundString(0, System.Convert.ToString(Container.DataItemIndex + 1, CultureInfo.CurrentCulture))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control10(ByVal __ctrl As Control)
        Dim __literal As DataBoundLiteralControl = Me.__BuildControl__control11()
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(__literal)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control9() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10), Nothing)
        __ctrl.HeaderText = "Sl#"
        __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control14() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "Cuc_Name"
        __ctrl.CssClass = "spnPatientName"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control14
        Return __ctrl
    End Function

    Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As IDataItemContainer
        Dim dataBindingExpressionBuilderTarget As Label = DirectCast(sender, Label)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        CType(dataBindingExpressionBuilderTarget, IAttributeAccessor).SetAttribute("title", System.Convert.ToString(Me.Eval("Cuc_Name"), CultureInfo.CurrentCulture))
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("Cuc_Name"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control13(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim __label As Label = Me.__BuildControl__control14()
        __parser.AddParsedSubObject(__label)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control15(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control12() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13), Nothing)
        __ctrl.HeaderText = "Customer"
        Me.__BuildControl__control15(__ctrl.HeaderStyle)
        Me.__BuildControl__control16(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control17() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.DataField = "PT_NO"
        __ctrl.HeaderText = "Patient ID"
        __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control20() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "PTC_PTNAME"
        __ctrl.CssClass = "spnPatientName"
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control20
        Return __ctrl
    End Function

    Public Sub __DataBinding__control20(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As IDataItemContainer
        Dim dataBindingExpressionBuilderTarget As Label = DirectCast(sender, Label)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        CType(dataBindingExpressionBuilderTarget, IAttributeAccessor).SetAttribute("title", System.Convert.ToString(Me.Eval("PTC_PTNAME"), CultureInfo.CurrentCulture))
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("PTC_PTNAME"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control19(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim __label As Label = Me.__BuildControl__control20()
        __parser.AddParsedSubObject(__label)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control21(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control22(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control18() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control19), Nothing)
        __ctrl.HeaderText = "Patient Name"
        Me.__BuildControl__control21(__ctrl.HeaderStyle)
        Me.__BuildControl__control22(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control23() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.DataField = "FROM_DATE"
        __ctrl.HeaderText = "From Date"
        __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control24() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.DataField = "TO_DATE"
        __ctrl.HeaderText = "To Date"
        __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control25() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.DataField = "CREDIT_LIMIT"
        __ctrl.HeaderText = "Credit Limit"
        __ctrl.DataFormatString = "{0:N2}"
        __ctrl.ItemStyle.CssClass = "CreditLimit"
        __ctrl.HeaderStyle.CssClass = "CreditLimit"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control26() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.DataField = "CREDIT_GIVEN"
        __ctrl.HeaderText = "Used "
        __ctrl.DataFormatString = "{0:N2}"
        __ctrl.ItemStyle.CssClass = "CreditLimit"
        __ctrl.HeaderStyle.CssClass = "CreditLimit"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control29() As Label
        Dim __ctrl As New Label()
        __ctrl.TemplateControl = Me
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "OPC_REMARKS"
        __ctrl.CssClass = "spnPatientName"
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "")
        AddHandler __ctrl.DataBinding, AddressOf Me.__DataBinding__control29
        Return __ctrl
    End Function

    Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Container As IDataItemContainer
        Dim dataBindingExpressionBuilderTarget As Label = DirectCast(sender, Label)
        Container = CType(dataBindingExpressionBuilderTarget.BindingContainer, IDataItemContainer)
        CType(dataBindingExpressionBuilderTarget, IAttributeAccessor).SetAttribute("title", System.Convert.ToString(Me.Eval("OPC_REMARKS"), CultureInfo.CurrentCulture))
        dataBindingExpressionBuilderTarget.Text = System.Convert.ToString(Me.Eval("OPC_REMARKS"), CultureInfo.CurrentCulture)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control28(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
        Dim __label As Label = Me.__BuildControl__control29()
        __parser.AddParsedSubObject(__label)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "PInfoTd"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control27() As TemplateField
        Dim __ctrl As New TemplateField()
        __ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control28), Nothing)
        __ctrl.HeaderText = "Remarks"
        Me.__BuildControl__control30(__ctrl.HeaderStyle)
        Me.__BuildControl__control31(__ctrl.ItemStyle)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control32() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.DataField = "USC_NAME"
        __ctrl.HeaderText = "User"
        __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        __ctrl.ItemStyle.CssClass = "UserName"
        __ctrl.HeaderStyle.CssClass = "UserName"
        __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control33() As BoundField
        Dim __ctrl As New BoundField()
        __ctrl.DataField = "Eddate"
        __ctrl.HeaderText = "Edit Date"
        __ctrl.HeaderStyle.HorizontalAlign = HorizontalAlign.Left
        __ctrl.ItemStyle.CssClass = "Edit Date"
        __ctrl.HeaderStyle.CssClass = "Edit Date"
        __ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control8(ByVal __ctrl As DataControlFieldCollection)
        __ctrl.Add(Me.__BuildControl__control9())
        __ctrl.Add(Me.__BuildControl__control12())
        __ctrl.Add(Me.__BuildControl__control17())
        __ctrl.Add(Me.__BuildControl__control18())
        __ctrl.Add(Me.__BuildControl__control23())
        __ctrl.Add(Me.__BuildControl__control24())
        __ctrl.Add(Me.__BuildControl__control25())
        __ctrl.Add(Me.__BuildControl__control26())
        __ctrl.Add(Me.__BuildControl__control27())
        __ctrl.Add(Me.__BuildControl__control32())
        __ctrl.Add(Me.__BuildControl__control33())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlgrdPatients() As GridView
        Dim __ctrl As New GridView()
        Me.grdPatients = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        __ctrl.ID = "grdPatients"
        __ctrl.CssClass = "CommonTable dataTable grdPatient"
        CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "margin-top: 0px;")
        __ctrl.BorderStyle = BorderStyle.None
        __ctrl.CellSpacing = 0
        __ctrl.CellPadding = 0
        __ctrl.AutoGenerateColumns = False
        __ctrl.PageSize = 10
        __ctrl.GridLines = GridLines.None
        __ctrl.ShowHeaderWhenEmpty = True
        __ctrl.Width = New Unit(100.0R, UnitType.Percentage)
        Me.__BuildControl__control4(__ctrl.RowStyle)
        Me.__BuildControl__control5(__ctrl.AlternatingRowStyle)
        Me.__BuildControl__control6(__ctrl.PagerSettings)
        Me.__BuildControl__control7(__ctrl.PagerStyle)
        Me.__BuildControl__control8(__ctrl.Columns)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlSearchListDiv() As HtmlGenericControl
        Dim __ctrl As New HtmlGenericControl("div")
        Me.SearchListDiv = __ctrl
        __ctrl.TemplateControl = Me
        __ctrl.ID = "SearchListDiv"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 22px; overflow: auto; box-sizing: border-box;" & vbCrLf & "                    width: 100%; padding: 0px;")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Dim __grid As GridView = Me.__BuildControlgrdPatients()
        __parser.AddParsedSubObject(__grid)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 290, True))
        __parser.AddParsedSubObject(Me.__BuildControlhfDecimalCount())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                        <tr style=""height: 3px"">" & vbCrLf & "                            <td colspan=""4"">" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhfBeforeLimit())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(290, 492, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtCustomer())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhdnCustomerCode())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(782, 336, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtPatient())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhidShowPatient())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1118, 766, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtPatName())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Gender/Age :" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControllblGender())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControlhidGender())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1884, 806, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtAddress())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(2690, 762, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtFromdate())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                To Date" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControltxtTodate())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(3452, 767, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtExisting())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                Used" & vbCrLf & "                            </td>" & vbCrLf & "                            <td>" & vbCrLf & "                                "))
        __parser.AddParsedSubObject(Me.__BuildControltxtUsed())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4219, 766, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtCurrent())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(4985, 910, True))
        __parser.AddParsedSubObject(Me.__BuildControltxtRemarks())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                </div>" & vbCrLf & "                "))
        __parser.AddParsedSubObject(Me.__BuildControlSearchListDiv())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                " & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control35() As AsyncPostBackTrigger
        Dim __ctrl As New AsyncPostBackTrigger()
        __ctrl.ControlID = "btview"
        __ctrl.EventName = "ServerClick"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control36() As AsyncPostBackTrigger
        Dim __ctrl As New AsyncPostBackTrigger()
        __ctrl.ControlID = "btClear"
        __ctrl.EventName = "ServerClick"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControl__control37() As AsyncPostBackTrigger
        Dim __ctrl As New AsyncPostBackTrigger()
        __ctrl.ControlID = "btSave"
        __ctrl.EventName = "Click"
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControl__control34(ByVal __ctrl As UpdatePanelTriggerCollection)
        __ctrl.Add(Me.__BuildControl__control35())
        __ctrl.Add(Me.__BuildControl__control36())
        __ctrl.Add(Me.__BuildControl__control37())
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlUpdatePanel1() As UpdatePanel
        Dim __ctrl As New UpdatePanel()
        Me.UpdatePanel1 = __ctrl
        __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        __ctrl.ID = "UpdatePanel1"
        Me.__BuildControl__control34(__ctrl.Triggers)
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtSave() As Button
        Dim __ctrl As New Button()
        Me.btSave = __ctrl
        __ctrl.ApplyStyleSheetSkin(Me)
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        __ctrl.ID = "btSave"
        __ctrl.AccessKey = "s"
        __ctrl.Text = "Save [Alt+S]"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;")
        __ctrl.TabIndex = 22S
        __ctrl.UseSubmitBehavior = False
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtview() As HtmlInputButton
        Dim __ctrl As New HtmlInputButton()
        Me.btview = __ctrl
        __ctrl.Name = "btview"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "r")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        __ctrl.ID = "btview"
        __ctrl.Value = "View"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px; display: none;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtClear() As HtmlInputButton
        Dim __ctrl As New HtmlInputButton()
        Me.btClear = __ctrl
        __ctrl.Name = "Clear"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "C")
        __ctrl.ID = "btClear"
        __ctrl.Value = "Clear [Alt+C]"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlbtnClose() As HtmlInputButton
        Dim __ctrl As New HtmlInputButton()
        Me.btnClose = __ctrl
        __ctrl.Name = "CloseButton"
        CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
        CType(__ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(__ctrl, IAttributeAccessor).SetAttribute("accesskey", "O")
        __ctrl.ID = "btnClose"
        __ctrl.Value = "Close [Alt+O]"
        CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 30px; width: 100px;")
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function __BuildControlPatientCreditLimit() As HtmlForm
        Dim __ctrl As New HtmlForm()
        Me.PatientCreditLimit = __ctrl
        __ctrl.ID = "PatientCreditLimit"
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        __parser.AddParsedSubObject(Me.__BuildControlScriptManager1())
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(5895, 545, True))
        __parser.AddParsedSubObject(Me.__BuildControlUpdateProgess1())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    <div id=""SummaryDiv"" style=""height: 565px; width: 100%; padding: 3px; margin-top: 35px;" & vbCrLf & "        box-sizing: border-box;"">" & vbCrLf & "        "))
        __parser.AddParsedSubObject(Me.__BuildControlUpdatePanel1())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""ToolDiv"" style=""position: fixed; bottom: -4px; left: 0px; width: 99%;" & vbCrLf & "        text-align: right; background-color: #dedddd; padding: 10px;"">" & vbCrLf & "                  " & vbCrLf & "            "))
        __parser.AddParsedSubObject(Me.__BuildControlbtSave())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        __parser.AddParsedSubObject(Me.__BuildControlbtview())
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        __parser.AddParsedSubObject(Me.__BuildControlbtClear())
        __parser.AddParsedSubObject(New LiteralControl("  " & vbCrLf & "            "))
        __parser.AddParsedSubObject(Me.__BuildControlbtnClose())
        __parser.AddParsedSubObject(New LiteralControl("          " & vbCrLf & "    </div>" & vbCrLf & "    </div>" & vbCrLf & "    " & vbCrLf & "    "))
        Return __ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub __BuildControlTree(ByVal __ctrl As op_patientcreditlimitsetting_aspx)
        Me.InitializeCulture()
        Dim __parser As IParserAccessor = __ctrl
        __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(6440, 12928, True))
        Dim __form As HtmlForm = Me.__BuildControlPatientCreditLimit()
        __parser.AddParsedSubObject(__form)
        __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
        Me.Request.ValidateInput()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function GetTypeHashCode() As Integer
        Return 176591299
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
