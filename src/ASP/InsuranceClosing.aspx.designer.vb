Option Explicit On

Imports System.Collections.Specialized
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
<System.Runtime.CompilerServices.CompilerGlobalScope()>
Public Class insurance_insuranceclosing_aspx
    Inherits Global.InsuranceClosing
    Implements System.Web.SessionState.IRequiresSessionState

    Private Shared __initialized As Boolean
    Private Shared __stringResource As Object
    Private Shared __fileDependencies As Object

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
        Me.AppRelativeVirtualPath = "~/Insurance/InsuranceClosing.aspx"
        If Not __initialized Then
            __stringResource = Me.ReadStringResource()
            Dim dependencies As String() = New String(1) {}
            dependencies(0) = "~/Insurance/InsuranceClosing.aspx"
            dependencies(1) = "~/Insurance/InsuranceClosing.aspx.vb"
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

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlScriptManager1() As ScriptManager
        Dim ctrl As New ScriptManager()
        Me.ScriptManager1 = ctrl
        ctrl.ID = "ScriptManager1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control4(ByVal __ctrl As Control)
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div class=""divLoadStatus"">" & vbCrLf & "                            Processing.. Please Wait...</div>" & vbCrLf & "                    "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlUpdateProgress1() As UpdateProgress
        Dim ctrl As New UpdateProgress()
        Me.UpdateProgress1 = ctrl
        ctrl.TemplateControl = Me
        ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control4))
        ctrl.ID = "UpdateProgress1"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtptno() As TextBox
        Dim ctrl As New TextBox()
        Me.txtptno = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtptno"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 22px; width: 90%; background: #fff;" & vbCrLf & "                                    outline: none; border: 0; padding: 0px 10px 0px 5px; border-radius: 2px; font-size: 11px;" & vbCrLf & "                                    color: #000; border-left: 3px solid red;")
        ctrl.TabIndex = 1
        ctrl.MaxLength = 10
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPatName() As TextBox
        Dim ctrl As New TextBox()
        Me.txtPatName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPatName"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 22px; width: 90%; background: #fff;" & vbCrLf & "                                    outline: none; border: 0; padding: 0px 10px 0px 5px; border-radius: 2px; font-size: 11px;" & vbCrLf & "                                    color: #000;")
        ctrl.TabIndex = 2
        ctrl.MaxLength = 100
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhiddenInsCode() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hiddenInsCode = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hiddenInsCode"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtInsName() As TextBox
        Dim ctrl As New TextBox()
        Me.txtInsName = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtInsName"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 22px; width: 90%; background: #fff;" & vbCrLf & "                                    outline: none; border: 0; padding: 0px 10px 0px 5px; border-radius: 2px; font-size: 11px;" & vbCrLf & "                                    color: #000;")
        ctrl.TabIndex = 3
        ctrl.MaxLength = 500
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControltxtPolicyNo() As TextBox
        Dim ctrl As New TextBox()
        Me.txtPolicyNo = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "txtPolicyNo"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "height: 22px; width: 60%; background: #fff;" & vbCrLf & "                                    outline: none; border: 0; padding: 0px 10px 0px 5px; border-radius: 2px; font-size: 11px;" & vbCrLf & "                                    color: #000;")
        ctrl.TabIndex = 4
        CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numDotOnly(event);")
        ctrl.MaxLength = 30
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtnSearch() As Button
        Dim ctrl As New Button()
        Me.btnSearch = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btnSearch"
        ctrl.CssClass = "NewButton"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100px;height:30px;" & vbCrLf & "                                    margin-left: 5px; font-size: 12px; margin: 0px; top: -1px; left: -46px;")
        ctrl.TabIndex = 5
        ctrl.Text = " Search[Alt+R]"
        CType(ctrl, IAttributeAccessor).SetAttribute("title", " Search [Alt+R]")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control5(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control6(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(30.0R, UnitType.Pixel)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control7(ByVal __ctrl As TableItemStyle)
        __ctrl.Height = New Unit(5.0R, UnitType.Pixel)
        __ctrl.CssClass = ""
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control8(ByVal __ctrl As PagerSettings)
        __ctrl.FirstPageText = "First"
        __ctrl.LastPageText = "Last"
        __ctrl.NextPageText = "Prev."
        __ctrl.PreviousPageText = "Last"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control9(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "pgr"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control12(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "HDRCENTER"
        __ctrl.Width = New Unit(3.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control11() As BoundField
        Dim field As New BoundField()
        field.DataField = "SLNO"
        field.HeaderText = "Sl#"
        Me.__BuildControl__control12(field.HeaderStyle)
        Me.__BuildControl__control13(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control15(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
        __ctrl.Width = New Unit(8.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control14() As BoundField
        Dim field As New BoundField()
        field.DataField = "PatientNo"
        field.HeaderText = "Patient ID"
        Me.__BuildControl__control15(field.HeaderStyle)
        Me.__BuildControl__control16(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control19() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label1"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control19
        Return ctrl
    End Function

    Public Sub __DataBinding__control19(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As IDataItemContainer
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, IDataItemContainer)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = System.Convert.ToString(Me.Eval("PatientName"), System.Globalization.CultureInfo.CurrentCulture)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control18(ByVal __ctrl As Control)
        Dim patientNameLabel As Label
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        patientNameLabel = Me.__BuildControl__control19()
        parser.AddParsedSubObject(patientNameLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            " & vbCrLf & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Function __ExtractValues__control18(ByVal __container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim patientNameLabel As Label = CType(__container.FindControl("Label1"), Label)
        values = New OrderedDictionary()
        If patientNameLabel IsNot Nothing Then
            values("PatientName") = patientNameLabel.Text
        End If
        Return values
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control20(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "HDRLEFT wrap"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(20.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control21(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control17() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control18), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control18))
        field.HeaderText = "Patient Name"
        Me.__BuildControl__control20(field.HeaderStyle)
        Me.__BuildControl__control21(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control24() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label4"
        ctrl.CssClass = "stylenew"
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control24
        Return ctrl
    End Function

    Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As IDataItemContainer
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, IDataItemContainer)
        If Me.Page.GetDataItem() IsNot Nothing Then
            target.Text = System.Convert.ToString(Me.Eval("CLStatus"), System.Globalization.CultureInfo.CurrentCulture)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control25() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label2"
        ctrl.CssClass = "UserName1 span1"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("Admitted"))
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control25
        Return ctrl
    End Function

    Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As IDataItemContainer
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, IDataItemContainer)
        target.Visible = System.Convert.ToBoolean(IIf(Me.Eval("PatStatus") = "AD", True, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control26() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label6"
        ctrl.CssClass = "UserName1 span3"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("Discharged"))
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control26
        Return ctrl
    End Function

    Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As IDataItemContainer
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, IDataItemContainer)
        target.Visible = System.Convert.ToBoolean(IIf(Me.Eval("PatStatus") = "DISC", True, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control27() As Label
        Dim ctrl As New Label()
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "Label3"
        ctrl.CssClass = "UserName1 span2"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl("Closed today"))
        AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control27
        Return ctrl
    End Function

    Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim container As IDataItemContainer
        Dim target As Label = CType(sender, Label)
        container = CType(target.BindingContainer, IDataItemContainer)
        target.Visible = System.Convert.ToBoolean(IIf(Me.Eval("CLStatus") = "CL", True, False))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control23(ByVal __ctrl As Control)
        Dim statusLabel, admittedLabel, dischargedLabel, closedLabel As Label
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
        statusLabel = Me.__BuildControl__control24()
        parser.AddParsedSubObject(statusLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        admittedLabel = Me.__BuildControl__control25()
        parser.AddParsedSubObject(admittedLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        dischargedLabel = Me.__BuildControl__control26()
        parser.AddParsedSubObject(dischargedLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
        closedLabel = Me.__BuildControl__control27()
        parser.AddParsedSubObject(closedLabel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Function __ExtractValues__control23(ByVal __container As Control) As IOrderedDictionary
        Dim values As OrderedDictionary
        Dim statusLabel As Label = CType(__container.FindControl("Label4"), Label)
        values = New OrderedDictionary()
        If statusLabel IsNot Nothing Then
            values("CLStatus") = statusLabel.Text
        End If
        Return values
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "HDRLEFT wrap"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(10.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control29(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control22() As TemplateField
        Dim field As New TemplateField()
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control23), New ExtractTemplateValuesMethod(AddressOf Me.__ExtractValues__control23))
        field.HeaderText = "Status"
        Me.__BuildControl__control28(field.HeaderStyle)
        Me.__BuildControl__control29(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control31(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control33(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "HDRLEFT"
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.Width = New Unit(20.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control34(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control30() As BoundField
        Dim field As New BoundField()
        field.DataField = "InsDesc"
        field.HeaderText = "Insurance"
        Me.__BuildControl__control31(field.HeaderStyle)
        Me.__BuildControl__control33(field.HeaderStyle)
        Me.__BuildControl__control32(field.ItemStyle)
        Me.__BuildControl__control34(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control36(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "HDRLEFT"
        __ctrl.Width = New Unit(8.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control37(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control35() As BoundField
        Dim field As New BoundField()
        field.DataField = "PolicyNo"
        field.HeaderText = "Policy/Card No"
        Me.__BuildControl__control36(field.HeaderStyle)
        Me.__BuildControl__control37(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control39(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "HDRLEFT"
        __ctrl.Width = New Unit(12.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control40(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control38() As BoundField
        Dim field As New BoundField()
        field.DataField = "IND_PFDATE"
        field.HeaderText = "Policy From "
        field.DataFormatString = "{0:dd/MM/yyyy}"
        field.HtmlEncode = False
        Me.__BuildControl__control39(field.HeaderStyle)
        Me.__BuildControl__control40(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control42(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.Width = New Unit(12.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control43(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control41() As BoundField
        Dim field As New BoundField()
        field.DataField = "ind_pto"
        field.DataFormatString = "{0:dd/MM/yyyy}"
        field.HeaderText = "Policy To"
        field.HtmlEncode = False
        Me.__BuildControl__control42(field.HeaderStyle)
        Me.__BuildControl__control43(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control46() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkMain")
        ctrl.ID = "ChkStatus"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control45(ByVal __ctrl As Control)
        Dim checkAll As HtmlInputCheckBox
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        checkAll = Me.__BuildControl__control46()
        parser.AddParsedSubObject(checkAll)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control48() As HtmlInputCheckBox
        Dim ctrl As New HtmlInputCheckBox()
        ctrl.TemplateControl = Me
        ctrl.ID = "ChkStatusIns"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "checkbox")
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "chkSub")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control47(ByVal __ctrl As Control)
        Dim checkRow As HtmlInputCheckBox
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
        checkRow = Me.__BuildControl__control48()
        parser.AddParsedSubObject(checkRow)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control49(ByVal __ctrl As TableItemStyle)
        __ctrl.Width = New Unit(5.0R, UnitType.Percentage)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control50(ByVal __ctrl As TableItemStyle)
        __ctrl.CssClass = "backcolor"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control44() As TemplateField
        Dim field As New TemplateField()
        field.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control45))
        field.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control47), Nothing)
        Me.__BuildControl__control49(field.HeaderStyle)
        Me.__BuildControl__control50(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control52(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Center
        __ctrl.CssClass = "HDRLEFT displaycls"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control53(ByVal __ctrl As TableItemStyle)
        __ctrl.HorizontalAlign = HorizontalAlign.Left
        __ctrl.CssClass = "displaycls"
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control51() As BoundField
        Dim field As New BoundField()
        field.DataField = "INS_SLNO"
        field.HtmlEncode = False
        Me.__BuildControl__control52(field.HeaderStyle)
        Me.__BuildControl__control53(field.ItemStyle)
        Return field
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control10(ByVal __ctrl As DataControlFieldCollection)
        Dim serialField As BoundField = Me.__BuildControl__control11()
        __ctrl.Add(serialField)
        Dim patientNoField As BoundField = Me.__BuildControl__control14()
        __ctrl.Add(patientNoField)
        Dim patientNameField As TemplateField = Me.__BuildControl__control17()
        __ctrl.Add(patientNameField)
        Dim statusField As TemplateField = Me.__BuildControl__control22()
        __ctrl.Add(statusField)
        Dim insuranceField As BoundField = Me.__BuildControl__control30()
        __ctrl.Add(insuranceField)
        Dim policyNoField As BoundField = Me.__BuildControl__control35()
        __ctrl.Add(policyNoField)
        Dim policyFromField As BoundField = Me.__BuildControl__control38()
        __ctrl.Add(policyFromField)
        Dim policyToField As BoundField = Me.__BuildControl__control41()
        __ctrl.Add(policyToField)
        Dim checkField As TemplateField = Me.__BuildControl__control44()
        __ctrl.Add(checkField)
        Dim insSlNoField As BoundField = Me.__BuildControl__control51()
        __ctrl.Add(insSlNoField)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlgrdBatch() As GridView
        Dim ctrl As New GridView()
        Me.grdBatch = ctrl
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "grdBatch"
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "width:99.6%; border-collapse: inherit;")
        ctrl.AutoGenerateColumns = False
        ctrl.BorderStyle = BorderStyle.None
        ctrl.CellPadding = 10
        ctrl.CssClass = "CommonTable dataTable"
        ctrl.GridLines = GridLines.None
        ctrl.ShowHeader = True
        ctrl.ShowHeaderWhenEmpty = True
        Me.__BuildControl__control5(ctrl.RowStyle)
        Me.__BuildControl__control6(ctrl.AlternatingRowStyle)
        Me.__BuildControl__control7(ctrl.HeaderStyle)
        Me.__BuildControl__control8(ctrl.PagerSettings)
        Me.__BuildControl__control9(ctrl.PagerStyle)
        Me.__BuildControl__control10(ctrl.Columns)
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldiv_GridDatasOnly() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.div_GridDatasOnly = ctrl
        ctrl.ID = "div_GridDatasOnly"
        Dim grid As GridView
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
        grid = Me.__BuildControlgrdBatch()
        parser.AddParsedSubObject(grid)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControldivGrid() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.divGrid = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "divGrid"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 390px;  margin-top: 8px; width:99.6%;")
        Dim gridDiv As HtmlGenericControl
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        gridDiv = Me.__BuildControldiv_GridDatasOnly()
        parser.AddParsedSubObject(gridDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDivNocontent() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.DivNocontent = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "DivNocontent"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 300px")
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnInsSlNo() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnInsSlNo = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnInsSlNo"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdnReason() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdnReason = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ID = "hdnReason"
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlinfodiv() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.infodiv = ctrl
        ctrl.TemplateControl = Me
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "box-sizing:border-box;margin-top: -2%; left: 1%;font-weight: bold;")
        ctrl.ID = "infodiv"
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                First 100 rows are loaded. Please enter the criteria to see the insurance closing details." & vbCrLf & "                                    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control3(ByVal __ctrl As Control)
        Dim progress As UpdateProgress
        Dim insSlNoHidden, reasonHidden As HtmlInputHidden
        Dim infoDivControl As HtmlGenericControl
        Dim patientNoBox, patientNameBox As TextBox
        Dim insCodeHidden As HtmlInputHidden
        Dim insNameBox, policyNoBox As TextBox
        Dim searchButton As Button
        Dim gridDiv, noContentDiv As HtmlGenericControl
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div id=""SummaryDiv"" class=""LGShadow"" style=""height: 500px; width: 99.6%; padding: 1px;"">" & vbCrLf & "                "))
        progress = Me.__BuildControlUpdateProgress1()
        parser.AddParsedSubObject(progress)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 1051, True))
        patientNoBox = Me.__BuildControltxtptno()
        parser.AddParsedSubObject(patientNoBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1051, 276, True))
        patientNameBox = Me.__BuildControltxtPatName()
        parser.AddParsedSubObject(patientNameBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1327, 278, True))
        insCodeHidden = Me.__BuildControlhiddenInsCode()
        parser.AddParsedSubObject(insCodeHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        insNameBox = Me.__BuildControltxtInsName()
        parser.AddParsedSubObject(insNameBox)
        parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(1605, 328, True))
        policyNoBox = Me.__BuildControltxtPolicyNo()
        parser.AddParsedSubObject(policyNoBox)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                            <td style=""text-align: center"">" & vbCrLf & "                                "))
        searchButton = Me.__BuildControlbtnSearch()
        parser.AddParsedSubObject(searchButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
        gridDiv = Me.__BuildControldivGrid()
        parser.AddParsedSubObject(gridDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
        noContentDiv = Me.__BuildControlDivNocontent()
        parser.AddParsedSubObject(noContentDiv)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   "))
        insSlNoHidden = Me.__BuildControlhdnInsSlNo()
        parser.AddParsedSubObject(insSlNoHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        reasonHidden = Me.__BuildControlhdnReason()
        parser.AddParsedSubObject(reasonHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              " & vbCrLf & "            </div>" & vbCrLf & "                 "))
        infoDivControl = Me.__BuildControlinfodiv()
        parser.AddParsedSubObject(infoDivControl)
        parser.AddParsedSubObject(New LiteralControl("     " & vbCrLf & "        "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control2() As UpdatePanel
        Dim panel As New UpdatePanel()
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control3))
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlVisitListHolder() As HtmlGenericControl
        Dim ctrl As New HtmlGenericControl("div")
        Me.VisitListHolder = ctrl
        ctrl.ID = "VisitListHolder"
        CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 176.5px; width: 99%; margin-top: -10px;" & vbCrLf & "        display: none;")
        Dim parser As IParserAccessor = CType(ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlbtSave() As Button
        Dim ctrl As New Button()
        Me.btSave = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "btSave"
        ctrl.CssClass = "NewButton"
        ctrl.Text = " Save[Alt+S]"
        ctrl.TabIndex = 7
        CType(ctrl, IAttributeAccessor).SetAttribute("title", "Save[Alt+S]")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 5px;   width: 100px;height:30px; top: 0px;  margin-left:80%;")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlMsgButton() As Button
        Dim ctrl As New Button()
        Me.MsgButton = ctrl
        ctrl.TemplateControl = Me
        ctrl.ApplyStyleSheetSkin(Me)
        ctrl.ID = "MsgButton"
        ctrl.Text = ""
        CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
        CType(ctrl, IAttributeAccessor).SetAttribute("Style", vbCrLf & "                    height: 30px; width: 100px; top: 0px; left: 0px; display: none")
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdn_banner() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdn_banner = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdn_banner"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ClientIDMode = ClientIDMode.Static
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlhdn_value() As HtmlInputHidden
        Dim ctrl As New HtmlInputHidden()
        Me.hdn_value = ctrl
        ctrl.TemplateControl = Me
        ctrl.ID = "hdn_value"
        CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
        ctrl.ClientIDMode = ClientIDMode.Static
        Return ctrl
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControl__control55(ByVal __ctrl As Control)
        Dim saveButton, messageButton As Button
        Dim bannerHidden, valueHidden As HtmlInputHidden
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        saveButton = Me.__BuildControlbtSave()
        parser.AddParsedSubObject(saveButton)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <input type=""button"" accesskey=""O"" id=""CloseButton"" value=""Close[Alt + O]"" class=""NewButton"" style=""" & vbCrLf & "                     width: 100px;height:30px;margin-left:0%"" tabindex=""8"" title=""Close[Alt + O]"" />" & vbCrLf & "                "))
        messageButton = Me.__BuildControlMsgButton()
        parser.AddParsedSubObject(messageButton)
        parser.AddParsedSubObject(New LiteralControl("       " & vbCrLf & "                "))
        bannerHidden = Me.__BuildControlhdn_banner()
        parser.AddParsedSubObject(bannerHidden)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        valueHidden = Me.__BuildControlhdn_value()
        parser.AddParsedSubObject(valueHidden)
        parser.AddParsedSubObject(New LiteralControl("           " & vbCrLf & "            "))
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControl__control54() As UpdatePanel
        Dim panel As New UpdatePanel()
        panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control55))
        Return panel
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Function __BuildControlDailyVisitEntry() As HtmlForm
        Dim form As New HtmlForm()
        Me.DailyVisitEntry = form
        form.ID = "DailyVisitEntry"
        Dim scriptManager As ScriptManager
        Dim summaryPanel As UpdatePanel
        Dim visitList As HtmlGenericControl
        Dim toolPanel As UpdatePanel
        Dim parser As IParserAccessor = CType(form, IParserAccessor)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        scriptManager = Me.__BuildControlScriptManager1()
        parser.AddParsedSubObject(scriptManager)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        summaryPanel = Me.__BuildControl__control2()
        parser.AddParsedSubObject(summaryPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
        visitList = Me.__BuildControlVisitListHolder()
        parser.AddParsedSubObject(visitList)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""ToolDiv"" style=""position: fixed; bottom: -4px;  background-color: #f1f1f1; width: 99.9%; padding: 10px; box-sizing: border-box; border: 1px solid #DDD9D9;"">" & vbCrLf & "        "))
        toolPanel = Me.__BuildControl__control54()
        parser.AddParsedSubObject(toolPanel)
        parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    <!--SummaryDiv""-->" & vbCrLf & "    "))
        Return form
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Private Sub __BuildControlTree(ByVal __ctrl As insurance_insuranceclosing_aspx)
        __ctrl.EnableEventValidation = False
        Me.InitializeCulture()
        Dim form As HtmlForm = Me.__BuildControlDailyVisitEntry()
        Dim parser As IParserAccessor = CType(__ctrl, IParserAccessor)
        parser.AddParsedSubObject(form)
        __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control1))
    End Sub

    Private Sub __Render__control1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
        Me.WriteUTF8ResourceString(__w, 1933, 22634, True)
        __w.Write(Me.MsgButton.ClientID)
        Me.WriteUTF8ResourceString(__w, 24567, 3998, True)
        parameterContainer.Controls(0).RenderControl(__w)
        __w.Write(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub FrameworkInitialize()
        MyBase.FrameworkInitialize()
        Me.SetStringResourcePointer(__stringResource, 0)
        Me.__BuildControlTree(Me)
        Me.AddWrappedFileDependencies(__fileDependencies)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Function GetTypeHashCode() As Integer
        Return 275250940
    End Function

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
        MyBase.ProcessRequest(context)
    End Sub
End Class
End Namespace
