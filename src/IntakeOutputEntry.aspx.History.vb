' Builds the intake and output history summary for the inpatient named by the "IpNo" query string
' and binds it to the history repeater. It picks a query date from where the current time falls
' against a 6 AM day boundary, then fetches a summary table. For each dated row, it adds the
' infusion quantity recorded between 6:00 AM that day and 5:59 AM the next, plus a total balance.
' Any exception is logged, and the repeater is not bound.
Imports System.Web.UI.WebControls
Imports System.Web.UI

Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

Partial Public Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

    Private Sub InitializeHistoryRepeater()
        Dim objIOCommon As New IntakeOutputDto
        Dim objIoBLL As New IntakeOutputBLL
        Dim objGenFunction As New GenFunction
        Dim dtResult, dtResultData As DataTable

        Dim dtmCurrentDate, dtmFromDate, dtmToDate As DateTime
        Dim strCurrentDate As String
        Dim dblInfusionTotal As Double

        Try
            objIOCommon.IPNO = Request.QueryString("IpNo").ToString.Trim
            dblInfusionTotal = 0
            dtResultData = New DataTable

            strCurrentDate = Date.Now().ToString("dd/MM/yyyy hh:mm tt", Globalization.CultureInfo.InvariantCulture)

            'For History Summary Repeater Binding
            Dim nextDtmDate As String = Date.Now.AddDays(1).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & " 06:00 AM"
            Dim currDtm As String = Date.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & " 06:00 AM"

            objGenFunction.ConvertToDate(nextDtmDate, dtmToDate, "dd/MM/yyyy hh:mm tt")
            objGenFunction.ConvertToDate(currDtm, dtmFromDate, "dd/MM/yyyy hh:mm tt")
            objGenFunction.ConvertToDate(strCurrentDate, dtmCurrentDate, "dd/MM/yyyy hh:mm tt")

            ' The window runs from 06:00 today to 06:00 tomorrow. At 09:00 on the 10th, now is
            ' inside it, so the query date is the 9th; at 03:00 on the 10th, it is outside, so the
            ' date is the 8th.
            If ((dtmFromDate <= dtmCurrentDate) And (dtmCurrentDate < dtmToDate)) Then
                Dim strDateQuery As String = Date.Now.AddDays(-1).Date.ToString("dd/MM/yyyy")
                objGenFunction.ConvertToDate(strDateQuery, objIOCommon.INDATE, "dd/MM/yyyy")
            Else
                Dim strDateQuery As String = Date.Now.AddDays(-2).Date.ToString("dd/MM/yyyy")
                objGenFunction.ConvertToDate(strDateQuery, objIOCommon.INDATE, "dd/MM/yyyy")
            End If

            dtResult = objIoBLL.GetInOutSummary(objIOCommon, False)
            If dtResult IsNot Nothing AndAlso dtResult.Rows.Count > 0 Then
                ' If no rows come back, dtResultData stays an empty table, so the columns below
                ' are still added and the repeater binds to nothing.
                dtResultData = dtResult.Copy()
            End If

            ' Columns added without a type default to String, so these numeric results are stored
            ' as text.
            dtResultData.Columns.Add("INFTRANSQTY")
            dtResultData.Columns.Add("TOTALBALANCE")

            If dtResultData IsNot Nothing AndAlso dtResultData.Rows.Count > 0 Then
                For Each dr As DataRow In dtResultData.Rows

                    dblInfusionTotal = 0
                    If Not (IsDBNull(dr("INDATE"))) Then
                        Dim dtmInDate As DateTime

                        ' INDATE is expected as dd/MM/yyyy text, giving a window from 06:00:00 AM
                        ' that day to 05:59:00 AM the next day.
                        currDtm = dr("INDATE") & " 06:00:00 AM"
                        objGenFunction.ConvertToDate((dr("INDATE")), dtmInDate, "dd/MM/yyyy")

                        nextDtmDate = dtmInDate.AddDays(1).ToString("dd/MM/yyyy") & " 05:59:00 AM"

                        objGenFunction.ConvertToDate(currDtm, dtmFromDate, "dd/MM/yyyy hh:mm:ss tt")
                        objGenFunction.ConvertToDate(nextDtmDate, dtmToDate, "dd/MM/yyyy hh:mm:ss tt")

                        dblInfusionTotal = objIoBLL.GetTotalInfusionTransQty(Request.QueryString("IpNo").ToString.Trim, _
                                                                                dtmFromDate, dtmToDate, False)
                        dr("INFTRANSQTY") = dblInfusionTotal
                        ' Example: intake 1200, output 800 and infusion 500 give a total balance
                        ' of 900.
                        dr("TOTALBALANCE") = (dr("INTAKE_SUM") - dr("OUTPUT_SUM")) + dblInfusionTotal

                    Else
                        ' Rows without a date get no infusion lookup and keep the stored BALANCE
                        ' unchanged.
                        dr("INFTRANSQTY") = 0
                        dr("TOTALBALANCE") = dr("BALANCE")
                    End If
                Next
            End If

            rptr_History.DataSource = dtResultData
            rptr_History.DataBind()

        Catch ex As Exception
            ' The log entry records the method name, the exception message and the requested URL.
            objGenFunction.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & _
                                            " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

End Class
