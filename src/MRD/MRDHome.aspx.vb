Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core


Partial Class MRD_MRDHome
    Inherits System.Web.UI.Page


    'Page Change
    Dim _genFun As New GenFunction


    ''' <summary>
    ''' Page load
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' CheckSession runs before the Try, so anything it throws is not caught by this handler.
        ' Len of a missing session value is 0, so both an absent and an empty UserCode lead to the
        ' session-expired redirect.
        _genFun.CheckSession()
        Try
            If Len(Session("UserCode")) <= 0 Then
                Response.Redirect("../ErrorForm.aspx?Message=Session Expired.")
            End If

            ' Searching from the query string happens only on the first request. Later postbacks
            ' reach SearchPatient through the button and grid handlers.
            If IsPostBack = False Then
                ' With addScriptTag True, RunScript wraps this in a document-ready callback, so
                ' the OP/IP block, app image and title are changed only after the page's elements
                ' exist.
                If Request("DModule") = "GS" Then
                    RunScript("$('#DivOPIP').show();$('#imgApp').hide();$('#lblModuleTitle').html('DIALYSIS');", True)
                End If

                Dim _doctorbll As New DoctorBLL

                Dim dtTimeSlot As New DataTable
                Dim dtSetup As New DataTable
                Dim dtDoctors As New DataTable

                ' DirectCast throws if a master control has another type, and a Nothing result
                ' fails at Visible. Either exception lands in the outer Catch, which only logs it.
                DirectCast(Master.FindControl("lblDocName"), HtmlGenericControl).Visible = False
                DirectCast(Master.FindControl("divspacer"), HtmlGenericControl).Visible = False
                DirectCast(Master.FindControl("btnDocSelect"), HtmlImage).Visible = False
                DirectCast(Master.FindControl("divDocSel"), HtmlGenericControl).Visible = False

                dtDoctors = _doctorbll.GetUserWiseDoctors(Session("UserCode"), "", Session("HoCode"))

                Try
                    ' A missing SearchBy compares equal to "" in VB, so it takes the Else branch.
                    ' Otherwise the trimmed, lower-cased SearchBy picks the box that gets
                    ' SearchValue upper-cased. For example, " Mobile " fills txtSearchMobile, and
                    ' an unknown value only focuses the patient ID box.
                    If Not Request("SearchBy") = "" Then
                        Dim sCriteria As String = Request("SearchBy").ToLower.Trim
                        If sCriteria = "patient id" Then
                            txtSearchPatientID.Focus()
                            ' A missing SearchValue makes ToUpper throw, which sends the request
                            ' to the inner Catch and its error redirect.
                            txtSearchPatientID.Value = Request("SearchValue").ToUpper
                        ElseIf sCriteria = "mobile" Then
                            txtSearchMobile.Focus()
                            txtSearchMobile.Value = Request("SearchValue").ToUpper
                        ElseIf sCriteria = "patient name" Then
                            txtSearchFullName.Focus()
                            txtSearchFullName.Value = Request("SearchValue").ToUpper
                        ElseIf sCriteria = "dob" Then
                            txtSearchDOB.Focus()
                            txtSearchDOB.Value = Request("SearchValue").ToUpper
                        ElseIf sCriteria = "email" Then
                            txtSearchEmail.Focus()
                            txtSearchEmail.Value = Request("SearchValue").ToUpper
                        ElseIf sCriteria = "nationality" Then
                            txtSearchNationality.Focus()
                            txtSearchNationality.Value = Request("SearchValue").ToUpper
                        ElseIf sCriteria = "gender" Then
                            txtSearchGender.Focus()
                            txtSearchGender.Value = Request("SearchValue").ToUpper
                        Else
                            txtSearchPatientID.Focus()
                        End If

                        ShowMessage("")
                        SearchPatient()
                    Else
                        txtSearchPatientID.Focus()
                    End If
                    ' This search runs whether or not SearchBy was given. With every box empty,
                    ' SearchPatient shows the "at least one criteria" warning, because from is
                    ' empty here.
                    AppSearch.Visible = True
                    SearchPatient()
                Catch ex As Exception
                    _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
                    Response.Redirect("../ErrorForm.aspx?Message=Failed to Load Search Appointment Details.")
                Finally
                    ' The two tables are disposed on both the success and the failure path of the
                    ' inner block.
                    dtTimeSlot.Dispose()
                    dtSetup.Dispose()
                End Try

            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

    ''' <summary>
    ''' Btn search server click function
    ''' </summary>
    Protected Sub btnSearch_ServerClick(sender As Object, e As EventArgs) Handles btnSearch.ServerClick
        _genFun.RunScript(Me, " $('#divDictionary').hide();", True)
        ShowMessage("")
        SearchPatient()
        ' For the GS module, the app and menu-selector images are hidden again on each search
        ' postback, because the first-request script in Page_Load does not run again.
        If Request("DModule") = "GS" Then
            RunScript("$('#imgApp,#imgMenuSelector').hide();", True)
        End If

    End Sub

    ''' <summary>
    ''' Btn clear server click function
    ''' </summary>
    Protected Sub btnClear_ServerClick(sender As Object, e As EventArgs) Handles btnClear.ServerClick
        ' Every criterion box is emptied, including MRD number and doctor. As a result,
        ' SearchPatient finds no criteria and binds the placeholder row, and the non-empty "CLEAR"
        ' argument suppresses the missing-criteria warning.
        txtSearchDOB.Value = ""
        txtSearchEmail.Value = ""
        txtSearchFullName.Value = ""
        txtSearchGender.Value = ""
        txtSearchMobile.Value = ""
        txtSearchNationality.Value = ""
        txtSearchPatientID.Value = ""
        txtMRDNo.Value = ""
        txtDoctor.Value = ""
        grdPatients.DataSource = Nothing
        grdPatients.DataBind()
        SearchPatient("CLEAR")
        txtSearchPatientID.Focus()
        RunScript(" $('#DivPatInfo').fadeOut(1000);", False)
        If Request("DModule") = "GS" Then
            RunScript("$('#imgApp,#imgMenuSelector').hide();", True)
        End If
    End Sub

    ''' <summary>
    ''' Grid View Page changing
    ''' </summary>
    Protected Sub grdPatients_PageIndexChanging(sender As Object, e As GridViewPageEventArgs) Handles grdPatients.PageIndexChanging
        ' The new page is shown by running the query again from the current box values, not from a
        ' stored table.
        grdPatients.PageIndex = e.NewPageIndex
        SearchPatient()
    End Sub

    ''' <summary>
    ''' ShowMessage - use to show the Messagebox and show the given message in the divbox
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim strScript As String
        ' An empty message clears and hides the box. Otherwise the text is placed inside a
        ' single-quoted script string as given, and it fades after 6000 ms unless bAutoHide is
        ' False.
        If sMessage = "" Then
            strScript = "$('#divMessage').html('').hide();"
        Else
            strScript = "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"
            If bAutoHide Then
                strScript += "$('#divMessage').delay(6000).fadeOut('slow');"
            End If
        End If
        ' RegisterClientScriptBlock ignores a repeated type/key pair. The key joins a
        ' seconds-resolution timestamp with Rnd, so several messages in the same second still get
        ' separate keys.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(500)), strScript, True)
    End Sub

    ''' <summary>
    ''' Search Patient
    ''' </summary>
    Private Sub SearchPatient(Optional ByVal from As String = "")
        Dim oBLLPatient As New MRDBLL
        Dim objSettingsBLL As New SettingsBLL
        Dim objHospitalSettingsDto As New HospitalSettingsDto
        Dim dt As New DataTable
        Dim dr As DataRow = Nothing
        Dim sDb As String = ""
        Dim mrdsettings As New MRDSettingsDto
        Dim objmrdsetting As New MRDSettingsBLL
        Try
            objHospitalSettingsDto = objSettingsBLL.GetHospitalSettings()

            Dim dtDt As New DateTime
            Dim sCrit As String = ""
            mrdsettings = objmrdsetting.GetMRDSettngs()
            ' Page size follows hidHeight only when its numeric value exceeds 1. For example,
            ' "12.7" gives Val 12.7, and CInt makes it 13. Non-numeric text gives 0, which keeps
            ' the grid's existing page size.
            If Val(hidHeight.Value) > 1 Then
                grdPatients.PageSize = CInt(Val(hidHeight.Value))
            End If
            ' Each filled box appends a condition ending in AND, so sCrit reads like " pt_no = 'X'
            ' AND  ptc_sex = 'M' AND " and is passed to RetrieveAsDt in that shape. The
            ' placeholder query below uses the same trailing-AND form.
            If txtSearchPatientID.Value.Trim.Length > 0 Then
                Dim _obj As New PatientBLL
                ' The client box gets back the ID exactly as typed, escaped by
                ' JavaScriptStringEncode. The server-side value is replaced by
                ' PatientNumberConvert's result, and that result is what the filter uses.
                RunScript("$('#txtSearchPatientID').val('" + System.Web.HttpUtility.JavaScriptStringEncode(txtSearchPatientID.Value) + "')", False)
                txtSearchPatientID.Value = _obj.PatientNumberConvert(txtSearchPatientID.Value.Trim)

                sCrit &= " pt_no = '" & txtSearchPatientID.Value.Trim.Replace("'", "''") & "' AND "
            End If
            If txtSearchMobile.Value.Trim.Length > 0 Then
                ' For mobile, name, nationality and MRD number, quotes are removed and the
                ' stripped text is written back into the box. ID, gender and email instead keep
                ' their quotes, doubled.
                txtSearchMobile.Value = txtSearchMobile.Value.Replace("'", "")
                sCrit &= " ptc_mobile like '%" & txtSearchMobile.Value.Trim & "%' AND "
            End If
            If txtSearchFullName.Value.Trim.Length > 0 Then
                txtSearchFullName.Value = txtSearchFullName.Value.Replace("'", "")
                sCrit &= " ptc_ptname like '%" & txtSearchFullName.Value.Trim & "%' AND "
            End If
            If txtSearchGender.Value.Trim.Length > 0 Then
                sCrit &= " ptc_sex = '" & txtSearchGender.Value.Trim.Replace("'", "''") & "' AND "
            End If
            If txtSearchDOB.Value.Trim.Length > 0 Then
                ' The DOB must parse as dd/MM/yyyy, and it is re-emitted with the invariant
                ' culture for to_date. For example, "05/03/1990" yields
                ' to_date('05/03/1990','dd/mm/yyyy'). This clause ends in "AND" without a space,
                ' but every later clause begins with one.
                If _genFun.ConvertToDate(txtSearchDOB.Value, dtDt, "dd/MM/yyyy") Then
                    sCrit &= " PTD_DOB = to_date('" & dtDt.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "','dd/mm/yyyy') " & "AND"
                Else
                    ' An unparseable date clears the grid, restores column 1's visibility rule and
                    ' warns, then leaves before any query runs.
                    grdPatients.DataSource = Nothing
                    grdPatients.DataBind()
                    grdPatients.Columns(1).Visible = mrdsettings.MrdNoRights
                    txtSearchDOB.Focus()
                    _genFun.RunScript(Me, "ShowError('Warning','Invalid date format'); ", False)
                    Exit Sub
                End If
            End If
            If txtSearchEmail.Value.Trim.Length > 0 Then
                sCrit &= " UPPER(PTC_EMAIL) like '%" & txtSearchEmail.Value.Trim.ToUpper.Replace("'", "''") & "%' AND "
            End If
            If txtSearchNationality.Value.Trim.Length > 0 Then
                txtSearchNationality.Value = txtSearchNationality.Value.Replace("'", "")
                sCrit &= " PTC_NATIONALITY like '%" & txtSearchNationality.Value.Trim & "%' AND "
            End If
            If txtMRDNo.Value.Trim.Length > 0 Then
                txtMRDNo.Value = txtMRDNo.Value.Replace("'", "")
                sCrit &= " PTC_MRDSERNO like '%" & txtMRDNo.Value.Trim & "%' AND "
            End If
            If txtDoctor.Value.Trim.Length > 0 Then
                ' The doctor name is not written into sCrit. The clause refers to @doctor, and the
                ' trimmed, upper-cased box value goes to RetrieveAsDt as its fourth argument.
                sCrit &= " ptc_docode IN (SELECT doc_code FROM doctor WHERE doc_name like '%' || @doctor || '%') AND "
            End If

            ' With no criteria, the query for the fixed number '0000000000' is still run. An
            ' empty-default Photo column and a blank row are then added so the grid renders, and
            ' the table is kept in ViewState.
            If sCrit.Trim.Length = 0 And txtDoctor.Value = "" Then
                ' A missing UserCode makes ToString throw here. That exception is caught below and
                ' only logged.
                dt = oBLLPatient.RetrieveAsDt("PT_no='0000000000' AND ", Session("UserCode").ToString.Trim, sDb)
                Dim clmn As New DataColumn
                clmn.ColumnName = "Photo"
                clmn.DefaultValue = ""
                dt.Columns.Add(clmn)
                dr = dt.NewRow()
                dr("PtNo") = String.Empty
                dr("PtGender") = String.Empty
                dr("PtEmail") = String.Empty
                dr("PtNationality") = String.Empty
                dt.Rows.Add(dr)
                ViewState("CurrentTable") = dt
                grdPatients.DataSource = dt
                grdPatients.DataBind()
                grdPatients.Columns(1).Visible = mrdsettings.MrdNoRights
                SearchListDiv.Visible = True
                If from = "" Then
                    _genFun.RunScript(Me, "ShowError('Warning','Give atleast one search criteria'); $('#DoctorContentPlaceHolder_txtSearchPatientID').focus(); ", False)
                End If
                SearchListDiv.Style("Display") = "flex"
                grdPatients.Style("Display") = "block"

                txtSearchPatientID.Focus()
                RunScript(" $('#DivPatInfo').fadeOut(1000);", False)
                hdnPtno.Value = ""
                RunScript("$('#imgPatient').addClass('DispNone');", True)
                RunScript("$('#btnOP').click();", True)
                Exit Sub
            End If
            dt = oBLLPatient.RetrieveAsDt(sCrit, Session("UserCode").ToString.Trim, sDb, txtDoctor.Value.Trim.ToUpper)

            Dim clmn1 As New DataColumn
            clmn1.ColumnName = "Photo"
            ' Every row's Photo value starts as the hospital's web image path plus
            ' "/PatientPhoto/". For example, a path of "/img" gives "/img/PatientPhoto/".
            clmn1.DefaultValue = objHospitalSettingsDto.WebImagePath & "/PatientPhoto/"
            dt.Columns.Add(clmn1)

            ' An empty result is padded with one blank row so the grid and its columns still
            ' render. The "No patient found" warning appears only when the call did not pass a
            ' from value.
            If dt.Rows.Count = 0 Then
                dr = dt.NewRow()
                dr("PtNo") = String.Empty
                dr("PtGender") = String.Empty
                dr("PtEmail") = String.Empty
                dr("PtNationality") = String.Empty
                dt.Rows.Add(dr)

                ViewState("CurrentTable") = dt
                grdPatients.DataSource = dt
                grdPatients.DataBind()
                grdPatients.Columns(1).Visible = mrdsettings.MrdNoRights
                SearchListDiv.Visible = True
                If from = "" Then
                    _genFun.RunScript(Me, "ShowError('Warning','No patient found in given criteria'); $('#txtDoctor').focus(); ", False)
                End If
                grdPatients.Style("Display") = "block"
                SearchListDiv.Style("Display") = "flex"
                hdnPtno.Value = ""
                RunScript("$('#imgPatient').addClass('DispNone');", True)
            Else
                ' Column 4 is hidden for doctor searches. RowDataBound hides the matching cell in
                ' each data row as well.
                If txtDoctor.Value <> "" Then
                    grdPatients.Columns(4).Visible = False
                Else
                    grdPatients.Columns(4).Visible = True
                End If
                grdPatients.DataSource = dt
                grdPatients.DataBind()
                ' Column 1 visibility is reapplied from MrdNoRights after every bind on each path
                ' that binds.
                grdPatients.Columns(1).Visible = mrdsettings.MrdNoRights
                grdPatients.Style("Display") = "block"
                SearchListDiv.Visible = True
                SearchListDiv.Style("Display") = "flex"
                RunScript("$('#imgPatient').removeClass('DispNone');", True)
                RunScript("$('#DivPatInfo').fadeOut(1000);", False)
                hdnPtno.Value = ""
                ' hdnPtno ends up holding the first row's PtNo from the current result.
                hdnPtno.Value = Convert.ToString(dt.Rows(0).Item("PtNo"))

            End If
            ' The client-side btnOP click is triggered after each search that returns rows or
            ' none. It is not triggered after a bad date or an exception.
            RunScript("$('#btnOP').click();", True)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        Finally
            ' Finally also runs when Exit Sub leaves the Try, so the table is disposed on every
            ' path after the grid has been bound.
            dt.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' RunScript - to run the script into the page
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        ' When addScriptTag is True, the script is wrapped in a document-ready callback. The
        ' registration key uses the same timestamp-plus-Rnd scheme as ShowMessage, so blocks
        ' registered in the same second are not dropped.
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " + Script + "});"
        End If
        ScriptManager.RegisterClientScriptBlock(Page, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") + CStr(Rnd(1500)), Script, True)
    End Sub

    ''' <summary>
    ''' Grid View Row Data Bound
    ''' </summary>
    Protected Sub grdPatients_RowDataBound(sender As Object, e As GridViewRowEventArgs) Handles grdPatients.RowDataBound
        ' Only data rows are touched; header and footer rows are left as they are. Column 8 is
        ' hidden whenever DModule is not GS, and it stays hidden until other code shows it again.
        If e.Row.RowType = DataControlRowType.DataRow Then
            'hiding doctor column if doctor search
            If txtDoctor.Value <> "" Then
                e.Row.Cells(4).Visible = False
            End If
            If Request("DModule") <> "GS" Then
                grdPatients.Columns(8).Visible = False
            End If
        End If
    End Sub


End Class
