Imports System.Web
Imports System.Web.Services
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.UI.WebControls

Partial Public Class IP_PackageSelection
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Lets staff look up an admitted patient by number, show the admission details and build a
    ''' list of packages for that stay, each with a start date, a duration and an end date, and then
    ''' save the list. A search converts and validates the number, then LoadPatientInfo fills the
    ''' form and BindPackage loads the stored package rows into the repeater. Between postbacks, the
    ''' repeater's hidden inputs are the only server copy of the list, so adding, editing and
    ''' deleting all rebuild a DataTable from those inputs and rebind it. Hidden fields carry shared
    ''' state: the admission number (hidIpno), the package being entered (hidPkcode), the edit flag
    ''' (hidEdit, "Y" while a listed row is being changed), the discharge date (hidDisdate) and the
    ''' decimal places (hidDecimal). Most handlers log exceptions through the one GenFunction
    ''' instance and carry on instead of failing the page.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' On the first request only, this reads the decimal-place setting from the first hospital
    ''' record. The value is kept in a hidden field so that it survives postbacks for every later
    ''' FormatNumber call. If no record comes back, indexing (0) throws, and the error is logged.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            If Not IsPostBack Then
                txtPatientID.Focus()
                'Decimal places in Hospital Master
                Dim hosdec_dto As HospitalDto
                Dim hosdec_bll As New HospitalBLL
                Dim hosdeccri As New Criteria()
                hosdec_dto = hosdec_bll.Retrieve(hosdeccri)(0)
                hidDecimal.Value = Convert.ToInt32(hosdec_dto.HospitalDecimal)
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub
    ''' <summary>
    ''' Needs no try block for the empty case. Otherwise the typed number is normalised by
    ''' PatientNumberConvert and written back, because LoadPatientInfo reads txtPatientID and must
    ''' see the converted form.
    ''' </summary>
    Protected Sub btnPatientSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPatientSearch.Click
        Dim valid As String
        Dim reg As New RegistrationBLL
        If txtPatientID.Value = "" Then
            _genFun.RunScript(Me, "ShowError('Warning','Please enter Patient ID');", False)
            txtPatientID.Focus()
            txtPatientID.Value = ""
        Else
            Dim patientId = txtPatientID.Value
            Dim patientbl As New PatientBLL()
            txtPatientID.Value = patientbl.PatientNumberConvert(patientId.Trim())
            valid = reg.CheckValidOpNumber(txtPatientID.Value)
            ' CheckValidOpNumber answers with a string, and both "False" and "0" count as an
            ' unknown patient. Any other value goes on to load the patient.
            If valid = "False" Or valid = "0" Then
                _genFun.RunScript(Me, "ShowError('Warning','No such patient is available');", False)
                txtPatientID.Focus()
                txtPatientID.Value = ""
                ClearData()
            Else
                LoadPatientInfo()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs a chain of gates before any data is shown: the block message check, then the admission
    ''' row, then "not yet billed" (DMC_SLNO is null), then "marked for package" (Pkc_Status is not
    ''' "N"). Each failure shows a warning, clears the form and stops. After the gates pass, the
    ''' form is filled, a default package is proposed when none is stored yet, and the existing
    ''' packages are bound.
    ''' </summary>
    Public Sub LoadPatientInfo()
        Try
            Dim IpDiscBLL As New IpDischargeBillBLL
            Dim billBll As New BillingBLL
            Dim _patientDS As DataTable
            Dim msg As String
            Dim blockStatus As Boolean
            Dim patientId As String
            patientId = txtPatientID.Value
            ' CheckBlockPatient has already shown its message and cleared the form when it returns
            ' False, so this only needs to stop.
            blockStatus = CheckBlockPatient(patientId)
            If blockStatus = False Then Exit Sub
            msg = billBll.CheckPatientAdmittedStatus(patientId)
            If Not msg = "N" Then
            End If

            ' hidIpno is the key that BindPackage, the delete-time billing check and the save all
            ' use. txtIpno only displays it.
            hidIpno.Value = IpDiscBLL.GET_IPNO(patientId)
            txtIpno.Value = hidIpno.Value
            ' Depends on Session("HoCode") having been set. If it is missing, ToString on Nothing
            ' throws, the error is logged and the form stays empty.
            _patientDS = IpDiscBLL.GET_IPADMISDATA(hidIpno.Value, Session("HoCode").ToString)
            If _patientDS.Rows.Count > 0 Then
                ' A non-null DMC_SLNO leads to the "already billed" branch below, so packages can
                ' only be changed before billing.
                If IsDBNull(_patientDS.Rows(0)("DMC_SLNO")) = True Then
                    If _patientDS.Rows(0)("Pkc_Status") = "N" Then
                        _genFun.RunScript(Me, "ShowError('Warning','Patient is not marked for Package');", False)
                        ClearData()
                        txtPatientID.Focus()
                        Exit Sub
                    End If
                    ' A DBNull column converts to an empty string through ToString, so missing
                    ' values simply show blank.
                    txtSalutation.Value = IIf(IsDBNull(_patientDS.Rows(0)("Salutn").ToString()), "", _patientDS.Rows(0)("Salutn").ToString())
                    ' vbProperCase capitalises each word, so "ABC DEF" becomes "Abc Def".
                    txtName.Value = StrConv(_patientDS.Rows(0)("Ptc_Ptname").ToString(), vbProperCase)
                    txtAddress1.Value = IIf(IsDBNull(_patientDS.Rows(0)("Ptc_Loadd1").ToString()), "", _patientDS.Rows(0)("Ptc_Loadd1").ToString())
                    txtAddress2.Value = IIf(IsDBNull(_patientDS.Rows(0)("Ptc_Loadd2").ToString()), "", _patientDS.Rows(0)("Ptc_Loadd2").ToString())
                    txtAddress3.Value = IIf(IsDBNull(_patientDS.Rows(0)("Ptc_Loadd3").ToString()), "", _patientDS.Rows(0)("Ptc_Loadd3").ToString())
                    txtAddress4.Value = IIf(IsDBNull(_patientDS.Rows(0)("Ptc_Loadd4").ToString()), "", _patientDS.Rows(0)("Ptc_Loadd4").ToString())
                    txtAge.Value = IIf(IsDBNull(_patientDS.Rows(0)("Age").ToString()), "", _patientDS.Rows(0)("Age").ToString())
                    txtBed.Value = IIf(IsDBNull(_patientDS.Rows(0)("Bedno").ToString()), "", _patientDS.Rows(0)("Bedno").ToString())
                    txtDocAdmitted.Value = IIf(IsDBNull(_patientDS.Rows(0)("Docname").ToString()), "", _patientDS.Rows(0)("Docname").ToString())
                    txtRoomCategory.Value = IIf(IsDBNull(_patientDS.Rows(0)("Rmcatg").ToString()), "", _patientDS.Rows(0)("Rmcatg").ToString())
                    If _patientDS.Rows(0)("Ipd_Date").ToString() = "" Then
                        txtAdmissionDate.Value = ""
                    Else
                        txtAdmissionDate.Value = _genFun.GetDateString(CDate(_patientDS.Rows(0)("Ipd_Date")), "dd/MM/yyyy")
                    End If
                    ' hidDisdate is not shown on screen. btAddPack reads it later to reject
                    ' package end dates after discharge.
                    If _patientDS.Rows(0)("Ipd_Disc").ToString() = "" Then
                        hidDisdate.Value = ""
                    Else
                        hidDisdate.Value = _genFun.GetDateString(CDate(_patientDS.Rows(0)("Ipd_Disc")), "dd/MM/yyyy")
                    End If

                    Dim disBll As New IpDischargeBillBLL()
                    Dim ipAdmisBll As New IPAdmissionBLL()
                    Dim ippkdt As DataTable
                    ippkdt = disBll.GetPatientPackageDetails(hidIpno.Value, "", _patientDS.Rows(0)("Pk_Code").ToString(), "") 'Pk_Code
                    ' When nothing is stored for this admission but the admission names a package
                    ' code, that package is read from the master list and placed in the entry
                    ' fields as a proposal. Clearing hidEdit means the next Add appends it rather
                    ' than replacing a row. Rows(0) assumes the master lookup returned a row; if
                    ' it did not, the error is logged.
                    If ippkdt.Rows.Count = 0 And Not _patientDS.Rows(0)("Pk_Code").ToString() = "" Then
                        ippkdt = ipAdmisBll.GetDatatableForPackage("", _patientDS.Rows(0)("Pk_Code").ToString()) 'Pk_Code
                        txtPackName.Value = IIf(IsDBNull(ippkdt.Rows(0)("Pkc_Desc").ToString()), "", ippkdt.Rows(0)("Pkc_Desc").ToString())
                        hidPkcode.Value = IIf(IsDBNull(ippkdt.Rows(0)("Pk_Code").ToString()), "", ippkdt.Rows(0)("Pk_Code").ToString())
                        ' Val turns non-numeric text into 0.
                        txtAmount.Value = IIf(IsDBNull(ippkdt.Rows(0)("Amount").ToString()), 0, Val(ippkdt.Rows(0)("Amount").ToString()))
                        hidEdit.Value = ""
                    End If
                    ' A proposed package defaults to the whole stay, counted inclusively. For
                    ' example, admission on day 1 and discharge on day 5 gives DateDiff 4, plus 1,
                    ' which is 5 days.
                    If Not hidPkcode.Value.Trim() = "" Then
                        txtStdate.Value = _genFun.GetDateString(CDate(_patientDS.Rows(0)("Ipd_Date")), "dd/MM/yyyy")
                        txtEndDate.Value = _genFun.GetDateString(CDate(_patientDS.Rows(0)("ipd_disc")), "dd/MM/yyyy")
                        Dim DStartdate As Date, DEndDate As Date
                        ' The dates are parsed back from the dd/MM/yyyy text so that any time part
                        ' is dropped and DateDiff counts whole days only.
                        _genFun.ConvertToDate(txtStdate.Value, DStartdate, "dd/MM/yyyy")
                        _genFun.ConvertToDate(txtEndDate.Value, DEndDate, "dd/MM/yyyy")
                        txtDuration.Value = DateDiff(DateInterval.Day, DStartdate, DEndDate) + 1
                    End If
                    BindPackage()
                Else
                    _genFun.RunScript(Me, "ShowError('Warning','Patient already billed');", False)
                    ClearData()
                    txtPatientID.Focus()
                    Exit Sub
                End If
            Else
                _genFun.RunScript(Me, "ShowError('Warning','Patient not discharged');", False)
                ClearData()
                txtPatientID.Focus()
                Exit Sub
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub
    ''' <summary>
    ''' Loads every stored package row for the admission in hidIpno and binds them. The item
    ''' template must expose the hidden inputs (hidPkcode, hidPkcDesc, hidAmount, hidStdate,
    ''' hidDuration, hidEnddate) that the other handlers read through FindControl.
    ''' </summary>
    Public Sub BindPackage()
        Try
            Dim _dtTemp As DataTable
            Dim IpDiscBLL As New IpDischargeBillBLL
            _dtTemp = IpDiscBLL.GetPatientPackageDetails(hidIpno.Value, "", "", "")
            rptPackage.DataSource = _dtTemp
            rptPackage.DataBind()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the lookup may go on, which is when there is no message row or the first
    ''' row's DESCR is empty. A non-empty message is shown, the form is cleared and False is
    ''' returned. An exception also returns False, so a failed check blocks the lookup.
    ''' </summary>
    Private Function CheckBlockPatient(ByVal PatientNo As String) As Boolean
        Dim mrdLinkBll As New MRDPatientLinkingBLL
        Dim dtblock As DataTable
        Dim msg As String = ""
        Try
            dtblock = mrdLinkBll.CheckPatientMessage(PatientNo)

            If dtblock.Rows.Count > 0 Then
                msg = dtblock.Rows(0).Item("DESCR").ToString
                If Not msg = "" Then
                    ' JavaScriptStringEncode escapes quotes and line breaks in the stored message
                    ' so that the text cannot break out of the quoted script argument.
                    _genFun.RunScript(Me, "ShowError('Warning() ','" & HttpUtility.JavaScriptStringEncode(msg) & "');", False)
                    txtPatientID.Value = ""
                    txtPatientID.Focus()
                    ClearData()
                    Return False
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Resets every patient and package field and empties the repeater by binding an empty table,
    ''' which drops the working list. hidDecimal is kept because it comes from the hospital record,
    ''' which is read only once.
    ''' </summary>
    Public Sub ClearData()
        Try
            txtPatientID.Value = ""
            txtPackName.Value = ""
            txtAddress1.Value = ""
            txtAddress2.Value = ""
            txtAddress3.Value = ""
            txtAddress4.Value = ""
            txtName.Value = ""
            txtAdmissionDate.Value = ""
            txtAge.Value = ""
            txtBed.Value = ""
            txtDocAdmitted.Value = ""
            txtStdate.Value = ""
            txtEndDate.Value = ""
            txtDuration.Value = ""
            txtIpno.Value = ""
            txtAmount.Value = ""
            txtRoomCategory.Value = ""
            txtSalutation.Value = ""
            hidIpno.Value = ""
            hidPkcode.Value = ""
            hidEdit.Value = ""
            rptPackage.DataSource = New DataTable()
            rptPackage.DataBind()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Page method for client script. It reads the keys "StDate" (dd/MM/yyyy) and "Duration" and
    ''' returns "Enddate" as start plus duration minus 1 day, for example start on day 10 with
    ''' duration 3 ends on day 12. A start date that cannot be parsed gives "N". A missing key
    ''' throws, and the method then returns Nothing after logging. Because it is Shared, it creates
    ''' its own GenFunction.
    ''' </summary>
    <WebMethod()> _
    Public Shared Function GetEndDate(ByVal paramData As Dictionary(Of String, String)) As System.Collections.Generic.Dictionary(Of String, String)
        Dim retData As New Dictionary(Of String, String)
        Dim _genFun As New GenFunction
        Dim stDt As Date, Enddt As Date
        Try
            Dim stdate1 As String = paramData("StDate")
            ' Val makes non-numeric text 0, which gives an end date one day before the start.
            Dim Duration As Integer = Val(paramData("Duration"))
            If _genFun.ConvertToDate(stdate1, stDt, "dd/MM/yyyy") Then

                Enddt = stDt.AddDays(Duration - 1)
                retData.Add("Enddate", _genFun.GetDateString(Enddt, "dd/MM/yyyy"))
            Else
                retData.Add("Enddate", "N")
            End If
            Return retData
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Optionally wraps the script in a jQuery document-ready call before registering it.
    ''' </summary>
    Private Sub RunScript(ByVal [Script] As String, Optional ByVal addScriptTag As Boolean = False)
        If addScriptTag Then
            [Script] = "$(document).ready(function() {   " + [Script] + "});"
        End If
        ' RegisterClientScriptBlock ignores a second block with the same type and key. The
        ' timestamp plus a Rnd value therefore gives each call its own key, so several scripts in
        ' one response all run.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & Rnd(1500), [Script], True)
    End Sub
    Protected Sub btClear_Click(sender As Object, e As EventArgs) Handles btClear.Click
        Try
            ClearData()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Validates the entry fields, recomputes the end date, checks the date limits, rebuilds the
    ''' list with the new or edited row, rejects overlapping periods and then rebinds. On every
    ''' rejection it exits before rebinding, so the list is unchanged and the entry fields keep
    ''' their values for correction.
    ''' </summary>
    Protected Sub btAddPack_ServerClick(sender As Object, e As EventArgs) Handles btAddPack.ServerClick
        Try
            Dim admissionDate As DateTime
            Dim dischargeDate As DateTime
            Dim stdate As DateTime
            If txtPackName.Value.Trim() = "" Or hidPkcode.Value.Trim() = "" Then
                setalert("Enter package details.")
                txtPackName.Focus()
                Exit Sub
            End If
            _genFun.ConvertToDate(txtAdmissionDate.Value, admissionDate, "dd/MM/yyyy")
            _genFun.ConvertToDate(hidDisdate.Value, dischargeDate, "dd/MM/yyyy")
            If txtStdate.Value = "" Then
                setalert("Enter package start date.")
                txtStdate.Focus()
                Exit Sub
            End If
            If txtEndDate.Value = "" Or txtDuration.Value = "" Then
                setalert("Enter package duration.")
                txtDuration.Focus()
                Exit Sub
            End If
            Dim edate As DateTime
            _genFun.ConvertToDate(txtStdate.Value, stdate, "dd/MM/yyyy")
            Dim duration As Integer = Val(txtDuration.Value)
            ' The end date is always recomputed on the server from start and duration, replacing
            ' whatever the client sent. For example, start on day 3 with duration 4 ends on day 6.
            edate = stdate.AddDays(duration - 1)
            txtEndDate.Value = _genFun.GetDateString(edate, "dd/MM/yyyy")
            _genFun.ConvertToDate(txtEndDate.Value, edate, "dd/MM/yyyy")
            ' Only the date parts are compared, so times never cause a rejection on the boundary
            ' day.
            If stdate.Date < admissionDate.Date Then
                setalert("Package start date cannot be less than admission date.")
                txtStdate.Focus()
                Exit Sub
            End If

            ' A package may not run past today, nor past the discharge date read from hidDisdate.
            If edate.Date > DateTime.Now.Date Then
                setalert("Package end date cannot be greater than current date.")
                txtDuration.Focus()
                Exit Sub
            End If

            If edate.Date > dischargeDate.Date Then
                setalert("Package end date cannot be greater than discharge date.")
                txtDuration.Focus()
                Exit Sub
            End If
            Dim tbl As New DataTable
            tbl.Columns.Add("Slno")
            tbl.Columns.Add("Pk_Code")
            tbl.Columns.Add("Pkc_Desc")
            tbl.Columns.Add("Amount")
            tbl.Columns.Add("Stdate")
            tbl.Columns.Add("Duration")
            tbl.Columns.Add("EndDate")
            ' Making Pk_Code the primary key makes Rows.Add throw when the same package code
            ' appears twice. The catch below turns that into the "Package duplicated" alert.
            tbl.PrimaryKey = New DataColumn() {tbl.Columns("Pk_Code")}
            Dim rtmp As DataRow
            For i As Integer = 0 To rptPackage.Items.Count - 1
                Dim ritem As RepeaterItem = rptPackage.Items(i)
                ' In edit mode, the row whose code matches hidPkcode takes the form values but
                ' keeps its position and Slno, and every other row is copied unchanged.
                If hidEdit.Value = "Y" Then
                    If CType(ritem.FindControl("hidPkcode"), HtmlInputHidden).Value = hidPkcode.Value Then
                        rtmp = tbl.NewRow
                        rtmp("Slno") = i + 1
                        rtmp("Pk_Code") = hidPkcode.Value
                        rtmp("Pkc_Desc") = txtPackName.Value
                        ' GroupDigits is False, so 12345.6 with 2 decimals becomes "12345.60" with
                        ' no comma. This matters because Val later stops at a comma:
                        ' Val("12,345.60") would give 12.
                        rtmp("Amount") = FormatNumber(Val(txtAmount.Value), hidDecimal.Value, , , TriState.False)
                        rtmp("Stdate") = txtStdate.Value
                        rtmp("Duration") = txtDuration.Value
                        rtmp("EndDate") = txtEndDate.Value
                        tbl.Rows.Add(rtmp)
                    Else
                        rtmp = tbl.NewRow
                        rtmp("Slno") = i + 1
                        rtmp("Pk_Code") = CType(ritem.FindControl("hidPkcode"), HtmlInputHidden).Value
                        rtmp("Pkc_Desc") = CType(ritem.FindControl("hidPkcDesc"), HtmlInputHidden).Value
                        rtmp("Amount") = FormatNumber(Val(CType(ritem.FindControl("hidAmount"), HtmlInputHidden).Value), hidDecimal.Value, , , TriState.False)
                        rtmp("Stdate") = CType(ritem.FindControl("hidStdate"), HtmlInputHidden).Value
                        rtmp("Duration") = CType(ritem.FindControl("hidDuration"), HtmlInputHidden).Value
                        rtmp("EndDate") = CType(ritem.FindControl("hidEnddate"), HtmlInputHidden).Value
                        tbl.Rows.Add(rtmp)
                    End If
                Else
                    rtmp = tbl.NewRow
                    rtmp("Slno") = i + 1
                    rtmp("Pk_Code") = CType(ritem.FindControl("hidPkcode"), HtmlInputHidden).Value
                    rtmp("Pkc_Desc") = CType(ritem.FindControl("hidPkcDesc"), HtmlInputHidden).Value
                    rtmp("Amount") = FormatNumber(Val(CType(ritem.FindControl("hidAmount"), HtmlInputHidden).Value), hidDecimal.Value, , , TriState.False)
                    rtmp("Stdate") = CType(ritem.FindControl("hidStdate"), HtmlInputHidden).Value
                    rtmp("Duration") = CType(ritem.FindControl("hidDuration"), HtmlInputHidden).Value
                    rtmp("EndDate") = CType(ritem.FindControl("hidEnddate"), HtmlInputHidden).Value
                    tbl.Rows.Add(rtmp)
                End If

            Next
            ' A new package is appended only when no row is being edited, and its Slno follows the
            ' existing count.
            If hidEdit.Value = "" Then
                rtmp = tbl.NewRow
                rtmp("Slno") = rptPackage.Items.Count + 1
                rtmp("Pk_Code") = hidPkcode.Value
                rtmp("Pkc_Desc") = txtPackName.Value
                rtmp("Amount") = FormatNumber(Val(txtAmount.Value), hidDecimal.Value, , , TriState.False)
                rtmp("Stdate") = txtStdate.Value
                rtmp("Duration") = txtDuration.Value
                rtmp("EndDate") = txtEndDate.Value
                tbl.Rows.Add(rtmp)
            End If

            'Code to check package overlap
            Dim rTmpSD As Date, rTmpED As Date
            ' Compares every ordered pair of rows and flags a clash when the other row's start or
            ' end falls inside this row's inclusive range. Checking both orders also catches one
            ' period lying wholly inside another. Rows for days 1–5 and 5–8 clash on day 5, while
            ' rows for days 1–5 and 6–8 pass.
            For i As Integer = 0 To tbl.Rows.Count - 1
                _genFun.ConvertToDate(tbl.Rows(i)("Stdate"), stdate, "dd/MM/yyyy")
                _genFun.ConvertToDate(tbl.Rows(i)("EndDate"), edate, "dd/MM/yyyy")
                For j As Integer = 0 To tbl.Rows.Count - 1
                    If i = j Then Continue For
                    _genFun.ConvertToDate(tbl.Rows(j)("Stdate"), rTmpSD, "dd/MM/yyyy")
                    _genFun.ConvertToDate(tbl.Rows(j)("EndDate"), rTmpED, "dd/MM/yyyy")
                    If (rTmpSD >= stdate And rTmpSD <= edate) Or (rTmpED >= stdate And rTmpED <= edate) Then
                        setalert("Another package exist for same period.")
                        txtDuration.Focus()
                        Exit Sub
                    End If
                Next
            Next
            ' Once the list is accepted, the entry fields and the edit flag are reset so that the
            ' next Add starts a new package.
            rptPackage.DataSource = tbl
            rptPackage.DataBind()
            txtPackName.Value = ""
            hidPkcode.Value = ""
            txtAmount.Value = ""
            txtStdate.Value = ""
            txtEndDate.Value = ""
            txtDuration.Value = ""
            hidEdit.Value = ""
        Catch ex As Exception
            Dim exMsg As String
            exMsg = ex.Message
            ' CompareMethod.Text makes InStr ignore case, so the upper-cased message still matches
            ' the mixed-case text. Any other exception is logged.
            If InStr(UCase(exMsg), "Column 'Pk_Code' is constrained to be unique", CompareMethod.Text) > 0 Then
                If InStr(UCase(exMsg), "Pk_Code", CompareMethod.Text) > 0 Then
                    setalert("Package duplicated... ")
                    Exit Sub
                End If
            Else
                _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Edit copies the clicked row's hidden values into the entry fields and sets hidEdit to "Y",
    ''' so the next Add replaces that row. Delete rebuilds the list without the row whose code
    ''' equals the command argument and renumbers Slno from 1. It refuses, leaving the list
    ''' unchanged, when billing rows for this admission already use that package code.
    ''' </summary>
    Protected Sub rptPackage_ItemCommand(source As Object, e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptPackage.ItemCommand
        Try
            Select Case e.CommandName
                Case "Edit"
                    For i As Integer = 0 To rptPackage.Items.Count - 1
                        With rptPackage
                            If e.CommandArgument = CType(.Items(i).FindControl("hidPkcode"), HtmlInputHidden).Value Then
                                hidPkcode.Value = CType(.Items(i).FindControl("hidPkcode"), HtmlInputHidden).Value
                                txtPackName.Value = CType(.Items(i).FindControl("hidPkcdesc"), HtmlInputHidden).Value
                                ' The amount is reformatted with the hospital's decimal places and
                                ' no digit grouping, so Val can read it back in full.
                                txtAmount.Value = FormatNumber(Val(CType(.Items(i).FindControl("hidAmount"), HtmlInputHidden).Value), hidDecimal.Value, , , TriState.False)
                                txtStdate.Value = CType(.Items(i).FindControl("hidStdate"), HtmlInputHidden).Value
                                txtDuration.Value = CType(.Items(i).FindControl("hidDuration"), HtmlInputHidden).Value
                                txtEndDate.Value = CType(.Items(i).FindControl("hidEndDate"), HtmlInputHidden).Value
                                hidEdit.Value = "Y"
                            End If
                        End With
                    Next
                Case "Delete"
                    Dim iTmp As Integer = 0
                    Dim dtTmp As New DataTable
                    dtTmp.Columns.Add("Slno")
                    dtTmp.Columns.Add("Pk_Code")
                    dtTmp.Columns.Add("Pkc_Desc")
                    dtTmp.Columns.Add("Amount")
                    dtTmp.Columns.Add("Stdate")
                    dtTmp.Columns.Add("Duration")
                    dtTmp.Columns.Add("EndDate")
                    For i As Integer = 0 To rptPackage.Items.Count - 1
                        Dim ritem As RepeaterItem = rptPackage.Items(i)
                        If e.CommandArgument <> CType(ritem.FindControl("hidPkcode"), HtmlInputHidden).Value Then
                            Dim dr As DataRow
                            dr = dtTmp.NewRow
                            dr("Slno") = iTmp + 1
                            dr("Pk_Code") = CType(ritem.FindControl("hidPkcode"), HtmlInputHidden).Value
                            dr("Pkc_Desc") = CType(ritem.FindControl("hidPkcDesc"), HtmlInputHidden).Value
                            dr("Amount") = FormatNumber(Val(CType(ritem.FindControl("hidAmount"), HtmlInputHidden).Value), hidDecimal.Value, , , TriState.False)
                            dr("Stdate") = CType(ritem.FindControl("hidStdate"), HtmlInputHidden).Value
                            dr("Duration") = CType(ritem.FindControl("hidDuration"), HtmlInputHidden).Value
                            dr("EndDate") = CType(ritem.FindControl("hidEnddate"), HtmlInputHidden).Value
                            dtTmp.Rows.Add(dr)
                            iTmp = iTmp + 1
                        Else
                            'Does not permit user to delete item after billing
                            Dim disBll As New IpDischargeBillBLL()
                            Dim prodbilldt As DataTable
                            ' This billing lookup runs only for the row being deleted, and its
                            ' result is checked before the rebuilt table replaces the list.
                            prodbilldt = disBll.GetPackageBillingAmountDetails(hidIpno.Value, "")
                            If prodbilldt.Rows.Count > 0 Then
                                Dim billpkcode As String
                                For billloop As Integer = 0 To prodbilldt.Rows.Count - 1
                                    ' A null package code in the billing data counts as an empty
                                    ' string, so it never matches a real code.
                                    billpkcode = IIf(IsDBNull(prodbilldt.Rows(billloop)("Pk_Code")) = True, "", prodbilldt.Rows(billloop)("Pk_Code"))
                                    If billpkcode = e.CommandArgument Then
                                        setalert("Cannot remove,Already items are mapped with this package ... ")
                                        Exit Sub
                                    End If
                                Next

                            End If
                        End If

                    Next
                    rptPackage.DataSource = dtTmp
                    rptPackage.DataBind()
                    ' If the deleted package was the one being edited, the edit flag is cleared so
                    ' the next Add appends instead of looking for a row that no longer exists.
                    If e.CommandArgument = hidPkcode.Value Then hidEdit.Value = ""
            End Select
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Shows a warning through GenFunction.RunScript and always returns True. msg is placed inside
    ''' single quotes in the script exactly as given, so the fixed messages passed here contain no
    ''' single quote.
    ''' </summary>
    Public Function setalert(ByVal msg As String) As Boolean
        _genFun.RunScript(Me, "ShowError('Warning','" & msg & "')", True)
        setalert = True
    End Function
    ''' <summary>
    ''' Clears only the package entry fields, leaving the patient details and the listed packages as
    ''' they are.
    ''' </summary>
    Protected Sub btClearPack_ServerClick(sender As Object, e As EventArgs) Handles btClearPack.ServerClick
        hidPkcode.Value = ""
        txtPackName.Value = ""
        txtAmount.Value = ""
        txtStdate.Value = ""
        txtDuration.Value = ""
        txtEndDate.Value = ""
    End Sub
    ''' <summary>
    ''' Turns each repeater row into a PatientPackageDto, using the row's hidden inputs plus the
    ''' current patient number and hidIpno, and passes the whole list to SavePatientPackageDetails.
    ''' An empty list is refused before saving. Success is signalled by the string "True", after
    ''' which the list is reloaded from the database. Every outcome removes the disabled attribute
    ''' from btSave so that it can be pressed again.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Try
            Dim dtsd As DateTime, dted As DateTime
            Dim _dis As New IpDischargeBillBLL()
            Dim packbo As List(Of PatientPackageDto)
            packbo = New List(Of PatientPackageDto)
            If rptPackage.Items.Count > 0 Then
                For i As Integer = 0 To rptPackage.Items.Count - 1
                    Dim ritem As RepeaterItem = rptPackage.Items(i)
                    Dim pack As New PatientPackageDto
                    pack.Pkcode = CType(ritem.FindControl("hidPkcode"), HtmlInputHidden).Value
                    pack.Ptno = txtPatientID.Value
                    pack.Ipno = hidIpno.Value
                    _genFun.ConvertToDate(CType(ritem.FindControl("hidStdate"), HtmlInputHidden).Value, dtsd, "dd/MM/yyyy")
                    pack.StartDate = dtsd
                    pack.Duration = CType(ritem.FindControl("hidDuration"), HtmlInputHidden).Value
                    _genFun.ConvertToDate(CType(ritem.FindControl("hidEnddate"), HtmlInputHidden).Value, dted, "dd/MM/yyyy")
                    pack.EndDate = dted
                    ' Val reads the ungrouped amount text in full. Non-numeric text saves as 0.
                    pack.PknAmount = Val(CType(ritem.FindControl("hidAmount"), HtmlInputHidden).Value)
                    packbo.Add(pack)
                Next
            Else
                _genFun.RunScript(Me, "ShowError('Warning','Select any package');$('#btSave').removeAttr('disabled')", True)
                Exit Sub
            End If

            If _dis.SavePatientPackageDetails(packbo) = "True" Then
                _genFun.RunScript(Me, "ShowError('Info','Data saved successfully.');$('#btSave').removeAttr('disabled')", True)
                BindPackage()
            Else
                _genFun.RunScript(Me, "ShowError('Warning','Failed to Save');$('#btSave').removeAttr('disabled')", True)
                Exit Sub
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub


End Class
