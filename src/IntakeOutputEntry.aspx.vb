' Fills a patient header from one inpatient record and prepares an empty intake/output grid whose
' header shows a shift date range. LoadInPatientInfo reads IpNo and Pt_No from the query string,
' fetches the record through InPatientBLL, and writes it into the label divs and the hidden bed
' code. InitializeRepeater binds an empty table with the grid's column layout to two repeaters,
' then writes the same date range into each header's date box; the range rolls over at 06:00. Both
' methods log any exception through GenFunction and do not rethrow, so output already written
' stays on the page.
Imports System
Imports System.Data
Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Reflection
Imports System.Web
Imports Cylaza.Sysatro.CAS.Core.Utility

Imports Cylaza.Sysatro.CAS.Domain

Partial Public Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Designer-style control fields; WithEvents lets Handles clauses elsewhere in the partial
    ''' class bind to their events, and each name must match a server control id in the markup.
    ''' </summary>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents hdnBedCode As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnInpatNo As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents divLbl_pId As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divLbl_PatientName As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents div_Doctor As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divLbl_IpNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divLbl_AdmitDate As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divLbl_NursingStation As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents Div_Room As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents divLbl_BedNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents txt_PatWeight As Global.System.Web.UI.HtmlControls.HtmlInputText
    Protected WithEvents hdnPageState As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnDbserialNo As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents RptHead As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents rptr_InOutEntry As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents hdnminDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hdnmaxDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidSelDate As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents rptr_History As Global.System.Web.UI.WebControls.Repeater
    Protected WithEvents btnNew As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents ViewButton As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btnPreview As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button
    Protected WithEvents btnLoad As Global.System.Web.UI.HtmlControls.HtmlInputButton
    Protected WithEvents hidShowBladderIrrgn As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents UpdatePanelIntakeOutputEntry As Global.System.Web.UI.UpdatePanel
    Protected WithEvents IntakeOutputEvtryForm As Global.System.Web.UI.HtmlControls.HtmlForm

    Public Sub New()
    End Sub

    ''' <summary>
    ''' DirectCast gives no conversion, so this throws InvalidCastException if the context profile
    ''' is not a DefaultProfile.
    ''' </summary>
    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return DirectCast(Me.Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    ''' <summary>
    ''' Exposes the running HttpApplication typed as the site's global class; CType throws if the
    ''' instance is of another type.
    ''' </summary>
    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Me.Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    'Patient Information -START
    Private Sub LoadInPatientInfo()
        Try
            Dim objInpatientDomain As New Cylaza.Sysatro.CAS.Domain.InPatientBLL
            Dim dt As DataTable
            Dim strAge As String = ""
            ' A missing IpNo or Pt_No key yields Nothing, and ToString then throws; the Catch
            ' below logs it and the header stays blank.
            dt = objInpatientDomain.GetInPatientInfo(Request.QueryString("IpNo").ToString())
            divLbl_pId.InnerText = Request.QueryString("Pt_No").ToString()
            divLbl_IpNo.InnerText = Request.QueryString("IpNo").ToString()
            Dim objGeneral As New GenFunction

            ' Only the first row is read; an empty result throws on Rows(0), is logged, and leaves
            ' every label after this point unset.
            divLbl_AdmitDate.InnerText = objGeneral.GetDateString(dt.Rows(0).Item("AdmitDate"), "dd/MM/yyyy hh:mm:ss tt")
            strAge = "<span>"
            ' Gender and name are HTML-encoded because they go out through InnerHtml, unlike the
            ' InnerText labels, which ASP.NET encodes itself.
            strAge = strAge & HttpUtility.HtmlEncode(Convert.ToString(dt.Rows(0).Item("Gender"))) & "/ "
            ' Each age part is added only when non-null and above zero, so Gender M with YearAge
            ' 3, MonthAge 0, DayAge 5 renders "M/ 3Y 5D". The > 0 test on an Object column relies
            ' on late binding.
            If Not IsDBNull(dt.Rows(0).Item("YearAge")) AndAlso dt.Rows(0).Item("YearAge") > 0 Then
                strAge = strAge & dt.Rows(0).Item("YearAge").ToString() & "Y "
            End If
            If Not IsDBNull(dt.Rows(0).Item("MonthAge")) AndAlso dt.Rows(0).Item("MonthAge") > 0 Then
                strAge = strAge & dt.Rows(0).Item("MonthAge").ToString() & "M "
            End If
            If Not IsDBNull(dt.Rows(0).Item("DayAge")) AndAlso dt.Rows(0).Item("DayAge") > 0 Then
                strAge = strAge & dt.Rows(0).Item("DayAge").ToString() & "D"
            End If
            strAge = strAge & "</span>"
            ' The name and the age span are joined with a comma and spaces and set as markup, so
            ' the span stays a real element.
            divLbl_PatientName.InnerHtml = HttpUtility.HtmlEncode(Convert.ToString(dt.Rows(0).Item("PatientName"))) & ",    " & strAge
            If Not IsDBNull(dt.Rows(0).Item("NursingStation")) Then
                divLbl_NursingStation.InnerText = dt.Rows(0).Item("NursingStation")
            End If

            If Not IsDBNull(dt.Rows(0).Item("BedNo")) Then
                divLbl_BedNo.InnerText = dt.Rows(0).Item("BedNo")
            End If

            ' Room is the only field cleared when null; the other labels keep whatever the markup
            ' held.
            If Not IsDBNull(dt.Rows(0).Item("RMC_DESC")) Then
                Div_Room.InnerText = dt.Rows(0).Item("RMC_DESC")
            Else
                Div_Room.InnerText = ""
            End If

            If Not IsDBNull(dt.Rows(0).Item("BedCode")) Then
                hdnBedCode.Value = dt.Rows(0).Item("BedCode")
            End If
            If Not IsDBNull(dt.Rows(0).Item("DoctorName")) Then
                ' "Dr." is joined to the name with no space between them.
                div_Doctor.InnerText = "Dr." + dt.Rows(0).Item("DoctorName")
            End If

        Catch ex As Exception
            Dim objGen As New GenFunction
            ' Logs the method name, message and raw URL along with the exception itself.
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    'Patient Information - END

    Private Sub InitializeRepeater()
        'grdFluid Blance
        Dim dt As New DataTable
        Dim objGen As New GenFunction
        Try
            ' Columns are untyped and the table gets no rows; it only gives the repeaters a
            ' schema, and the numbered markers count the columns in fives.
            dt.Columns.Add("SlNo")
            dt.Columns.Add("ItemSlno")
            dt.Columns.Add("DbSerialNo")
            dt.Columns.Add("ItemCancel")
            dt.Columns.Add("ItemOrder") '05
            dt.Columns.Add("InOutTime")
            dt.Columns.Add("OralInItem")
            dt.Columns.Add("OralInItemCode")
            dt.Columns.Add("OralInItemVal")
            dt.Columns.Add("ParentInItem") '10
            dt.Columns.Add("ParentInItemCode")
            dt.Columns.Add("ParentInItemVal")
            dt.Columns.Add("OtherInItem")
            dt.Columns.Add("OtherInItemCode")
            dt.Columns.Add("OtherInItemVal") '15
            dt.Columns.Add("BladderInItem")
            dt.Columns.Add("BladderInItemCode")
            dt.Columns.Add("BladderInItemVal")
            dt.Columns.Add("OtherOutVal")
            dt.Columns.Add("DrainOutVal1") '20
            dt.Columns.Add("DrainOutVal2")
            dt.Columns.Add("DrainOutVal3")
            dt.Columns.Add("DrainOutVal4")
            dt.Columns.Add("UrineOutVal")
            dt.Columns.Add("OtherOutItem") '25
            dt.Columns.Add("OtherOutItemCode")
            dt.Columns.Add("OtherOutItemVal")
            dt.Columns.Add("ItemInOutBal")
            dt.Columns.Add("InfusionCheck")
            dt.Columns.Add("Remarks") '30
            dt.Columns.Add("BladderOutItem")
            dt.Columns.Add("BladderOutItemCode")
            dt.Columns.Add("BladderOutItemVal")
            dt.Columns.Add("IntakeNGT")


            ' With zero rows each repeater still builds its header item, which is the only child
            ' read below through Controls(0).
            rptr_InOutEntry.DataSource = dt
            rptr_InOutEntry.DataBind()
            RptHead.DataSource = dt
            RptHead.DataBind()
            ' The current time is formatted and then reparsed at minute precision so it compares
            ' on the same terms as the two 06:00 boundaries.
            Dim StartDtStr As String = DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture)
            ' Boundaries are 06:00 today and 06:00 tomorrow, built in dd/MM/yyyy so ConvertToDate
            ' can parse them with the given pattern.
            Dim StartNextEndStr As String = DateTime.Now.AddDays(1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + " " + "06:00 AM"
            Dim StartTodayEndStr As String = DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + " " + "06:00 AM"


            Dim StartDtNextEnd As DateTime
            Dim StartDtTodayEnd As DateTime


            objGen.ConvertToDate(StartNextEndStr, StartDtNextEnd, "dd/MM/yyyy hh:mm tt")
            objGen.ConvertToDate(StartTodayEndStr, StartDtTodayEnd, "dd/MM/yyyy hh:mm tt")

            Dim StartDtNow As DateTime
            objGen.ConvertToDate(StartDtStr, StartDtNow, "dd/MM/yyyy hh:mm tt")
            'Header Item Date.
            Dim ctl As Control = rptr_InOutEntry.Controls(0).Controls(0)
            ' At 09:30 on day D, 06:00 D <= now < 06:00 D+1, so the header reads D-D+1. At 02:00
            ' on day D, now falls before 06:00 D, so it reads D-1-D, keeping early-morning entries
            ' in the shift that began the day before. FindControl on the header's first child
            ' searches the header item's naming container.
            If StartDtTodayEnd <= StartDtNow And StartDtNow < StartDtNextEnd Then
                CType(ctl.FindControl("hddr_txtDate"), HtmlInputText).Value = DateTime.Now.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + "-" + DateTime.Now.AddDays(1).Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            Else
                CType(ctl.FindControl("hddr_txtDate"), HtmlInputText).Value = DateTime.Now.AddDays(-1).Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + "-" + DateTime.Now.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            End If
            'grid header Control
            ctl = RptHead.Controls(0).Controls(0)
            ' Same rule as above, applied to the separate header repeater so both date boxes show
            ' the same range.
            If StartDtTodayEnd <= StartDtNow And StartDtNow < StartDtNextEnd Then
                CType(ctl.FindControl("hddr_txtDate"), HtmlInputText).Value = DateTime.Now.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + "-" + DateTime.Now.AddDays(1).Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            Else
                CType(ctl.FindControl("hddr_txtDate"), HtmlInputText).Value = DateTime.Now.AddDays(-1).Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture) + "-" + DateTime.Now.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            End If
            'End Grid Header Control
        Catch ex As Exception
            ' Logged failures here, such as a header template without hddr_txtDate, leave the grid
            ' bound but its date box empty.
            objGen.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

End Class
