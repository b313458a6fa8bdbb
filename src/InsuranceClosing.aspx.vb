' Lets a user search insurance records by patient number, patient name, policy number and insurer
' code, list them in a grid, and mark chosen records as closed. Page_Load checks the session on
' every request and runs the search once on first load. LoadPageContent does all searching: it
' reshapes the patient number, asks InsuranceBLL for rows, numbers them and disables the checkbox
' of each already closed row. btSave_Click collects the checked rows by fixed cell positions,
' saves them as one batch, then clears the text filters and reruns the search so the grid shows
' the new status.
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Partial Class InsuranceClosing
    Inherits System.Web.UI.Page
    Private InsuranceSlNo As String
    Dim objGenFun As New GenFunction
    ''' <summary>
    ''' Registers the script under a key made of the current second plus a random number, so two
    ''' blocks added in one request are unlikely to share a key and have one dropped. With
    ''' addScriptTag the script is wrapped to run once the document is ready.
    ''' </summary>
    Private Sub RunScript(Script As String, Optional addScriptTag As Boolean = False)
        If addScriptTag Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub
    ''' <summary>
    ''' An empty message clears and hides divMessage. Otherwise the text is placed as HTML inside a
    ''' single-quoted script string, then faded out after four seconds unless bAutoHide is False.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim sScript As String
        If sMessage = "" Then
            sScript = "$('#divMessage').html('').hide();"
        Else
            sScript = "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"
            If bAutoHide Then sScript = sScript & "$('#divMessage').delay(4000).fadeOut('slow');"
        End If
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(500), sScript, True)
    End Sub
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs before any other page work, on postbacks as well as first loads.
        objGenFun.CheckSession()
        ' On first load, Save starts disabled and an initial search runs with whatever filters are
        ' empty, which is normally all of them.
        If Not IsPostBack Then
            btSave.Enabled = False
            Me.divGrid.Visible = True
            Me.txtptno.Focus()
            Me.txtPolicyNo.Enabled = True
            Me.hdnReason.Value = "Insurance Closing"
            LoadPageContent()
        End If
        ' Client script blocks are not kept across postbacks, so the date picker setup is
        ' registered again on every request.
        RunScript("DatePicker();", False)
    End Sub
    Protected Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            LoadPageContent()
        Catch ex As Exception
            ' LoadPageContent tells the user when loading the list fails. Anything else is logged
            ' and not rethrown.
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    Private Sub LoadPageContent()
        Dim objInsMstBLL As New InsuranceBLL
        Dim strPatName, strRefNo, strInsCode, strPolicyNo As String
        Dim objPatientBLL As New PatientBLL
        Dim dtRes As DataTable = New DataTable
        strRefNo = ""
        strPatName = ""
        strPolicyNo = ""
        strInsCode = ""
        Try
            If txtptno.Text.Trim() <> "" Then
                ' Trims leading characters by length: "1234567890" (ten characters) becomes
                ' "34567890", and nine characters lose only the first. Other lengths pass through
                ' unchanged. The converted number is written back to the text box, so the user
                ' sees the normalised value.
                If txtptno.Text.Trim().Length() = 9 Then
                    txtptno.Text = txtptno.Text.Remove(0, 1)
                ElseIf txtptno.Text.Trim().Length = 10 Then
                    txtptno.Text = txtptno.Text.Remove(0, 2)
                End If
                txtptno.Text = objPatientBLL.PatientNumberConvert(txtptno.Text.Trim())
            End If
            ' Filters left blank are passed on as empty strings.
            If txtptno.Text.Trim <> "" Then strRefNo = txtptno.Text.Trim
            ' The name filter is sent in upper case.
            If txtPatName.Text.Trim <> "" Then strPatName = StrConv(txtPatName.Text.Trim(), VbStrConv.Uppercase)
            If txtPolicyNo.Text.Trim <> "" Then strPolicyNo = txtPolicyNo.Text.Trim
            If hiddenInsCode.Value.Trim <> "" Then strInsCode = hiddenInsCode.Value.Trim

            dtRes = objInsMstBLL.GetInsuranceClosingList(strInsCode, strRefNo, strPatName, strPolicyNo)
            If dtRes.Rows.Count > 0 Then
                'Create Serial Number
                dtRes.Columns.Add("SLNO").SetOrdinal(0)
                For iRowCount As Integer = 0 To dtRes.Rows.Count - 1
                    dtRes.Rows(iRowCount).Item("SLNO") = iRowCount + 1
                Next
                grdBatch.DataSource = dtRes
                grdBatch.DataBind()
                Me.divGrid.Visible = True
                Me.infodiv.Visible = True
                Me.DivNocontent.Visible = False
                ' A "CL" status disables the row's checkbox so closed records cannot be picked
                ' again, and "NCL" enables it. Any other status leaves the checkbox as the markup
                ' set it.
                For grdCount As Integer = 0 To grdBatch.Rows.Count - 1
                    Dim statusLabel As Label = CType(grdBatch.Rows(grdCount).FindControl("Label4"), Label)
                    If statusLabel.Text = "CL" Then
                        Dim checkBoxControl As HtmlInputCheckBox = CType(grdBatch.Rows(grdCount).FindControl("ChkStatusIns"), HtmlInputCheckBox)
                        checkBoxControl.Disabled = True
                    ElseIf statusLabel.Text = "NCL" Then
                        Dim checkBoxControl As HtmlInputCheckBox = CType(grdBatch.Rows(grdCount).FindControl("ChkStatusIns"), HtmlInputCheckBox)
                        checkBoxControl.Disabled = False
                    End If
                Next
            Else
                ' Binding an empty string clears the rows from the previous search.
                grdBatch.DataSource = ""
                grdBatch.DataBind()
                Me.divGrid.Visible = False
                Me.infodiv.Visible = False
                btSave.Enabled = True
                DivNocontent.Visible = True
                DivNocontent.InnerHtml = "<br /><div style='margin-top:50px' class='cssNoContent'>No data found.</div>"
            End If
            ' Save ends disabled whichever branch ran.
            btSave.Enabled = False
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ' Failures are logged and the user sees a generic message. The exception is not
            ' rethrown.
            RunScript("ShowError('Error','Cannot load data.');", False)
        End Try
    End Sub
    ''' <summary>
    ''' Clears only the three text filters.
    ''' </summary>
    Public Sub ClearControls()
        txtPatName.Text = ""
        txtPolicyNo.Text = ""
        txtptno.Text = ""
    End Sub
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Try
            Dim objInsMstBLL As New InsuranceBLL
            Dim objInsMstDto As New InsuranceClosingDto
            Dim arrAuditLog As New List(Of ApplogDto)

            ' Reads the insurance serial number from cell 9, the valid-until date from cell 7 and
            ' the patient number from cell 1. These positions must match the grid's column order,
            ' including the serial column inserted first.
            For iCount As Integer = 0 To grdBatch.Rows.Count - 1
                Dim objInsDto As New InsDto
                Dim objApplogDto As New ApplogDto
                Dim ChkStatusIns As HtmlInputCheckBox = CType(grdBatch.Rows(iCount).FindControl("ChkStatusIns"), HtmlInputCheckBox)
                If ChkStatusIns.Checked = True Then
                    objInsDto.Ins_Slno = grdBatch.Rows(iCount).Cells(9).Text
                    ' A missing session value throws here. The outer catch logs it and tells the
                    ' user that the save failed.
                    objInsDto.MH_CODE = Session("HoCode").ToString()
                    objInsDto.US_CODE = Session("UserCode").ToString()
                    objInsDto.Ins_Valid_Upto = grdBatch.Rows(iCount).Cells(7).Text
                    objInsDto.PT_NO = grdBatch.Rows(iCount).Cells(1).Text
                    objInsMstDto.InsClosing.Add(objInsDto)
                    arrAuditLog.Add(objApplogDto)
                End If
            Next
            ' If no box is checked, an empty batch is still sent to SaveInsuranceClosing.
            If objInsMstBLL.SaveInsuranceClosing(objInsMstDto) Then
                objGenFun.RunScript(Me, "ShowError('Info','Data saved successfully ');", False)
                ClearControls()
                ' ClearControls leaves hiddenInsCode alone, so the refreshed list is still
                ' filtered by the chosen insurer.
                btnSearch_Click(Nothing, Nothing)
            Else
                RunScript("ShowError('Error','Cannot save.');", False)
            End If
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            RunScript("ShowError('Error','Cannot save.');", False)
        End Try
    End Sub
    Protected Sub grdBatch_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles grdBatch.RowDataBound
        Try
            If e.Row.RowType = DataControlRowType.Header Then
                ' Moves the header row into a thead section of the rendered table.
                e.Row.TableSection = TableRowSection.TableHeader
            End If
        Catch ex As Exception
            objGenFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
