Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.Services
Imports System.Collections.Generic
Imports System
Imports System.ComponentModel
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls.Expressions
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Web.UI.HtmlControls
Imports System.Security.AccessControl
Imports System.IO
Imports System.Web.Configuration

Partial Class Dietary_DietaryHome
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' Filled by Page_Load on every request from the diet parameters, and only its first row is
    ''' read.
    ''' </summary>
    Private _dtParm As New DataTable
    Private _dietParamBLL As New DiataryBLL
    ''' <summary>
    ''' Page_Load sets this from DPC_APPROVALWITHOUTDIETGROUP and copies "Y" or "N" into
    ''' hdnParamNoDietGroup. The client later sends that value back to LoadPendList, which uses it
    ''' to pick the detail query and whether to show a Diet group column.
    ''' </summary>
    Private ParamNoDietGroup As String = "N"
    Private _storeBLL As New PharmacyStoreBLL
    ''' <summary>
    ''' InveDecimal, ADecimal and QtyDecimal are public fields on the page, so its markup can reach
    ''' them. ADecimal and QtyDecimal both take HON_DECIMAL, and all three stay 0 when the hospital
    ''' settings return no rows.
    ''' </summary>
    Public InveDecimal As Integer
    Public ADecimal As Integer
    Public QtyDecimal As Integer
    Private _genFun As New GenFunction
    ''' <summary>
    ''' LoadApprovalPendList sets this from the row count, and it decides whether the first patient
    ''' row gets the selectedCell class.
    ''' </summary>
    Private DataExist As Boolean = False

    ''' <summary>
    ''' CheckDietSession is a page method. It returns "S" when GetMarkedOulets yields at least one
    ''' row for the session's user, outlet and HoCode with the literal "DT". It returns "N" for a
    ''' blank outlet code, for no rows, or for any exception, such as a missing session key making
    ''' ToString throw.
    ''' </summary>
    <WebMethod()>
    Public Shared Function CheckDietSession() As String
        Try
            Dim _IndentBLL As New Cylaza.Mediware.CAS.Domain.IndentBLL
            Dim HoCode, Outletcode, UserCode As String
            Dim _dtOutletMapped As New DataTable
            UserCode = HttpContext.Current.Session("UserCode").ToString()
            ' A blank outlet code answers "N" before the query is run.
            If HttpContext.Current.Session("Outletcode").ToString().Trim() <> "" Then
                Outletcode = HttpContext.Current.Session("Outletcode").ToString()
            Else
                Return "N"
            End If
            HoCode = HttpContext.Current.Session("HoCode").ToString()

            _dtOutletMapped = _IndentBLL.GetMarkedOulets(UserCode, Outletcode, HoCode, "DT", "")
            If (_dtOutletMapped.Rows.Count > 0) Then
                Return "S"
            Else
                Return "N"
            End If
        Catch ex As Exception
            Dim _genFun As New GenFunction
            ' The error is logged and the caller gets "N", the same answer as having no mapped
            ' outlet.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return "N"
        End Try
    End Function
    ''' <summary>
    ''' Runs on every request, postbacks included, so parameters, decimals and the date picker
    ''' script are set up again each time. The list is loaded here only on the first request;
    ''' postback handlers call LoadApprovalPendList themselves, after this method has run.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        _dtParm = _dietParamBLL.LoadParameters()
        If _dtParm.Rows.Count > 0 Then
            ' A DBNull becomes "", which takes the same branch as "N".
            ParamNoDietGroup = IIf(IsDBNull(_dtParm.Rows(0)("DPC_APPROVALWITHOUTDIETGROUP")), "", _dtParm.Rows(0)("DPC_APPROVALWITHOUTDIETGROUP"))
            ' With "Y" the stopped-items checkbox is unchecked and hidden, so LoadApprovalPendList
            ' sends Stopped as "". Otherwise the checkbox is set checked on every request, so
            ' Stopped is "Y".
            If ParamNoDietGroup = "Y" Then
                hdnParamNoDietGroup.Value = ParamNoDietGroup
                chkCP.Checked = False
                chkCP.Visible = False
                lblCP.Visible = False
            Else
                hdnParamNoDietGroup.Value = "N"
                chkCP.Checked = True
                chkCP.Visible = True
                lblCP.Visible = True
            End If
        End If
        Dim Dt As DataTable
        Dt = _storeBLL.GetInventorySettingsForHospital()
        If Dt.Rows.Count > 0 Then
            InveDecimal = Dt.Rows(0)("HON_INVENTORYDECIMAL")
            ADecimal = Dt.Rows(0)("HON_DECIMAL")
            QtyDecimal = Dt.Rows(0)("HON_DECIMAL")

        End If
        ' Wrapped in a document-ready handler and registered on each request, so the pickers are
        ' bound again after every postback.
        RunScript("SetDatePicker();", True)

        If Not IsPostBack Then
            ' Both dates use dd/MM/yyyy, the same format LoadApprovalPendList parses them with.
            txtFromdate.Value = _genFun.GetDateString(DateTime.Today, "dd/MM/yyyy")
            txtTodate.Value = _genFun.GetDateString(DateTime.Today, "dd/MM/yyyy")
            LoadApprovalPendList()
        End If
    End Sub

    ''' <summary>
    ''' The optional flag wraps the script in a jQuery ready handler. The block key is the current
    ''' second plus an Rnd value, so several scripts registered in one request normally get
    ''' different keys. RegisterClientScriptBlock would skip a later block that reused a key.
    ''' </summary>
    Private Sub RunScript(ByVal Script As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag = True Then
            Script = "$(document).ready(function() {   " & Script & "});"
        End If
        System.Web.UI.ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), Script, True)
    End Sub

    ''' <summary>
    ''' Checks the two date boxes, then reads the outlet list from hdnns and queries pending diet
    ''' approvals. It binds them to RptrDietApp and sends the first row's details to the client.
    ''' Each validation failure shows a warning, re-registers the date picker and returns before any
    ''' query is made.
    ''' </summary>
    Sub LoadApprovalPendList()

        Dim _dietApprovalbll As New Cylaza.Mediware.CAS.Domain.DietApprovalBLL
        Dim _dtdiet As New DataTable
        Dim _hosdto As New HospitalSettingsDto
        Dim _settingsBLL As New SettingsBLL
        Dim PhotoColumn As DataColumn
        Dim dtFrom As DateTime
        Dim dtTo As DateTime

        Try
            ' Registered first and without the ready wrapper, so it is emitted even when
            ' validation exits early.
            RunScript("NSlist();")
            If txtFromdate.Value <> "" Then
                If _genFun.ConvertToDate(txtFromdate.Value.Trim(), dtFrom, "dd/MM/yyyy") = False Then
                    RunScript("ShowError('Warning','Invalid From Date');")
                    ' A bad From date is reset to two days before today, while a bad To date is
                    ' reset to today.
                    txtFromdate.Value = _genFun.GetDateString(DateTime.Today.AddDays(-2), "dd/MM/yyyy")
                    RunScript("SetDatePicker();", True)
                    Exit Sub
                End If
            Else
                RunScript("ShowError('Warning','Enter Fromdate');")
                RunScript("SetDatePicker();", True)
                Exit Sub
            End If
            If txtTodate.Value <> "" Then
                If _genFun.ConvertToDate(txtTodate.Value.Trim(), dtTo, "dd/MM/yyyy") = False Then
                    RunScript("ShowError('Warning','Invalid To Date');")
                    txtTodate.Value = _genFun.GetDateString(DateTime.Today, "dd/MM/yyyy")
                    RunScript("SetDatePicker();", True)
                    Exit Sub
                End If
            Else
                RunScript("ShowError('Warning','Enter Todate');")
                RunScript("SetDatePicker();", True)
                Exit Sub
            End If
            ' Equal dates pass. For example, From 05/03/2024 with To 04/03/2024 warns and stops.
            If (dtFrom > dtTo) Then
                RunScript("ShowError('Warning','To date should be greater than from date ');")
                RunScript("SetDatePicker();", True)
                Exit Sub
            End If

            ' hdnns is filled on the client. All whitespace is removed, then only the outer
            ' apostrophes are trimmed, so " '12', '15' " becomes 12','15 with the inner quotes
            ' kept.
            Dim OutletNo As String = RemoveWhitespace(hdnns.Value)
            OutletNo = OutletNo.Trim("'"c)

            Dim Stopped As String = ""
            If chkCP.Checked = True Then
                Stopped = "Y"
            End If

            _hosdto = _settingsBLL.GetHospitalSettings()

            _dtdiet = _dietApprovalbll.LoadDietApprovalList(OutletNo, dtFrom, dtTo, Stopped, "")
            ' The column is added after the query. Its DefaultValue gives every row the same base
            ' folder, WebImagePath followed by "/PatientPhoto/".
            PhotoColumn = New DataColumn
            PhotoColumn.ColumnName = "Photo"
            PhotoColumn.DefaultValue = _hosdto.WebImagePath + "/PatientPhoto/"
            _dtdiet.Columns.Add(PhotoColumn)

            ' The first row's db_slno is kept in a hidden field and also passed to the client's
            ' LoadPendList below.
            If _dtdiet.Rows.Count > 0 Then
                hdnFrstDbsno.Value = _dtdiet.Rows(0)("db_slno")
                DataExist = True
            Else
                hdnFrstDbsno.Value = ""
                DataExist = False
            End If

            ' Resets the client's selected-row index to the first row after each reload.
            hdnRindex.Value = 1

            RptrDietApp.DataSource = _dtdiet
            RptrDietApp.DataBind()
            If _dtdiet IsNot Nothing Then
                If _dtdiet.Rows.Count > 0 Then
                    ' Sends the first row's ADVANCE, SETTLED, REFUND, BALANCE, pt_no and name to
                    ' the client, along with the diet-group flag. Only the name is
                    ' JavaScript-encoded before being placed inside the quoted arguments.
                    RunScript("LoadPendList('" & hdnFrstDbsno.Value & "','" & _dtdiet.Rows(0)("ADVANCE") & "','" & _dtdiet.Rows(0)("SETTLED") & "','" & _dtdiet.Rows(0)("REFUND") & "','" & _dtdiet.Rows(0)("BALANCE") & "','" & _dtdiet.Rows(0)("pt_no") & "','" & HttpUtility.JavaScriptStringEncode(_dtdiet.Rows(0)("ptc_ptname").ToString()) & "','" & hdnParamNoDietGroup.Value & "');", True)
                End If

            End If


            RunScript("scrolltbl();", True)
            If DataExist = True Then
                RunScript("$('#tblPatList tr:first-child').addClass('selectedCell');", True)

            End If


            RunScript("SetDatePicker();", True)

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' On postback Page_Load does not load the list, so this reloads it using the posted dates and
    ''' then runs NSOutlet.
    ''' </summary>
    Protected Sub btnShow_ServerClick(sender As Object, e As EventArgs) Handles btnShow.ServerClick
        LoadApprovalPendList()
        RunScript("NSOutlet();")
    End Sub

    ''' <summary>
    ''' Removes every character Char.IsWhiteSpace reports, inner ones included, so "1 2\t3" becomes
    ''' "123". A Nothing argument throws.
    ''' </summary>
    Public Function RemoveWhitespace(fullString As String) As String
        Return New String(fullString.ToCharArray().Where(Function(x) Not Char.IsWhiteSpace(x)).ToArray())
    End Function

    ''' <summary>
    ''' Builds the detail table HTML for one diet entry. A flag of "N" uses LoadDietDetl and adds a
    ''' Diet group column, while any other value uses LoadDietDetails without it. An empty Dbsno
    ''' gives a header-only table. A missing dictionary key throws, which is caught, and the method
    ''' returns "".
    ''' </summary>
    <WebMethod()>
    Public Shared Function LoadPendList(paramData As Dictionary(Of String, String)) As String

        Dim _dtDtl As New DataTable
        Dim _dietApprovalbll As New Cylaza.Mediware.CAS.Domain.DietApprovalBLL
        Dim AddFields As String
        Dim i As Integer = 0
        Try
            If paramData("Dbsno") <> "" Then
                If paramData("NoParamDietGroup") = "N" Then
                    _dtDtl = _dietApprovalbll.LoadDietDetl(paramData("Dbsno"), "")
                Else
                    _dtDtl = _dietApprovalbll.LoadDietDetails(paramData("Dbsno"), "")
                End If
            End If
            AddFields = "<table id='tblDietDtl' class='CommonTable dataTable' border='0' cellspacing='0' style='width:100%;padding:0px;margin-top:0px !important;' >"
            AddFields = AddFields & "<thead><tr><th style='width: 10%;'>Sl#</th>"
            ' Header and body cells are added under the same flag test, so the columns line up: 9
            ' columns with the diet group and 8 without.
            If paramData("NoParamDietGroup") = "N" Then
                AddFields = AddFields & " <th style='width: 20%;'>Diet group</th>"
            End If
            AddFields = AddFields & " <th style='width: 20%;'>Supply Time</th><th style='width: 20%;'>Diet Type</th>"
            AddFields = AddFields & "<th style='width: 25%;'>Items</th><th style='width: 5%;'></th><th style='width: 5%;'></th>"
            AddFields = AddFields & "<th style='width: 10%;text-align:center'>Quantity</th>"
            AddFields = AddFields & "<th style='display:none;'>HiidenFields</th></tr></thead>"

            ' With no detail rows no tbody is written, and the table holds only its header.
            If _dtDtl.Rows.Count > 0 Then
                AddFields = AddFields & "<tbody>"
                For Each row In _dtDtl.Rows
                    i = i + 1
                    AddFields = AddFields & "<tr  class='RwData'><td id='thsl' class='tblRwIndx'>" & i & "</td>"
                    If paramData("NoParamDietGroup") = "N" Then
                        ' A null diet group shows as an empty cell instead of failing the encode.
                        AddFields = AddFields & "<td>" & HttpUtility.HtmlEncode(IIf(IsDBNull(row("DGC_DESC")), "", row("DGC_DESC"))) & "</td>"
                    End If
                    AddFields = AddFields & "<td>" & HttpUtility.HtmlEncode(row("CSC_DESC")) & "</td>"
                    AddFields = AddFields & "<td>" & HttpUtility.HtmlEncode(row("DTC_DESC")) & "</td>"
                    AddFields = AddFields & "<td>" & HttpUtility.HtmlEncode(row("FIC_DESC")) & "</td>"
                    ' DBNull counts as "N", and only "Y" adds the triangle marker, which the
                    ' Extra_Item column suggests flags an extra item.
                    If IIf(IsDBNull(row("Extra_Item")), "N", row("Extra_Item")) = "Y" Then
                        AddFields = AddFields & "<td><div id='triangle-down'></div></td>"
                    Else
                        AddFields = AddFields & "<td><div></div></td>"
                    End If
                    ' Only "Y" in DBC_STOP shows the stop icon, and DBNull counts as "N".
                    If IIf(IsDBNull(row("DBC_STOP")), "N", row("DBC_STOP")) = "Y" Then
                        AddFields = AddFields & "<td><div> <img id='img3' src='../img/stopprocess.png' alt='Stop'></div></td>"
                    Else
                        AddFields = AddFields & "<td><div></div></td>"
                    End If
                    AddFields = AddFields & "<td style='text-align:center'>" & row("dcn_qty") & "</td>"
                    ' dt_code fills the last, hidden column under the HiidenFields header.
                    AddFields = AddFields & "<td style='display:none;'>" & row("dt_code") & "</td>"
                    AddFields = AddFields & "</tr>"
                Next
                AddFields = AddFields & "</tbody>"
            End If
            AddFields = AddFields & "</table>"
            Return AddFields
        Catch ex As Exception
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            ' On any error the caller gets "" instead of a partly built table.
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Does the same as btnShow: reloads the pending list from the posted dates, then runs
    ''' NSOutlet.
    ''' </summary>
    Protected Sub btnForDietCancel_ServerClick(sender As Object, e As EventArgs) Handles btnForDietCancel.ServerClick
        LoadApprovalPendList()
        RunScript("NSOutlet();")
    End Sub

    ''' <summary>
    ''' Returns "Success" only when Dbsno is non-empty and the BLL cancel call returns True. An
    ''' empty Dbsno, a False result or an exception, including a missing autorepeate or ipno key,
    ''' all give "failure".
    ''' </summary>
    <WebMethod()>
    Public Shared Function CancelDiet(paramData As Dictionary(Of String, String)) As String
        Dim msg As String = ""
        Dim _dietApprovalbll As New Cylaza.Mediware.CAS.Domain.DietApprovalBLL
        Try

            If paramData("Dbsno") <> "" Then
                If _dietApprovalbll.CancelDiet(paramData("Dbsno"), paramData("autorepeate"), paramData("ipno")) = True Then
                    Return "Success"
                Else
                    Return "failure"
                End If
            Else
                Return "failure"
            End If
        Catch ex As Exception
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return "failure"
        End Try
    End Function

    ''' <summary>
    ''' The save is followed by NSOutlet whatever the save outcome.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        SaveDietApproval()
        RunScript("NSOutlet();")
    End Sub

    ''' <summary>
    ''' Collects the db serial numbers of the repeater rows whose approve box is ticked and passes
    ''' them to SaveDietApproval with "Y". On success it reloads the list from the database.
    ''' </summary>
    Private Sub SaveDietApproval()

        Dim _dietApprovalbll As New Cylaza.Mediware.CAS.Domain.DietApprovalBLL
        Dim ApproveList As New List(Of String)
        Try
            With RptrDietApp
                Dim ChkAprv As HtmlInputCheckBox
                For i = 0 To RptrDietApp.Items.Count - 1
                    ' Each repeater item must contain chkApprove and hdndbslno. If either is
                    ' missing, FindControl returns Nothing, the next access throws, and the catch
                    ' logs it.
                    ChkAprv = CType(.Items(i).FindControl("chkApprove"), HtmlInputCheckBox)
                    If ChkAprv.Checked = True Then
                        ApproveList.Add(CType(.Items(i).FindControl("hdndbslno"), HtmlInputHidden).Value.Trim())
                    End If
                Next
            End With

            ' With no ticked rows only a warning is shown and the BLL is not called.
            If ApproveList.Count > 0 Then
                If _dietApprovalbll.SaveDietApproval(ApproveList, "Y") = True Then
                    RunScript("ShowError('Info','Data updated successfully');", True)
                    LoadApprovalPendList()
                Else
                    RunScript("ShowError('Warning','Data not saved');", True)
                End If
            Else
                RunScript("ShowError('Warning','Select any item');", True)
            End If
            RunScript("scrolltbl();", True)
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
End Class
