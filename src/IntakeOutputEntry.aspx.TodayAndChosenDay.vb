' Handles two buttons that fill the intake/output grid. The new-entry button resets the grid and
' sets client time-picker limits for a day that runs from 06:00 AM today to 06:00 AM tomorrow. The
' load button rebuilds the grid for the day held in hidSelDate. LoadPreviousData reads the
' patient's IpNo from the query string and fetches the saved summary, its detail rows and the
' day's infusions from IntakeOutputBLL. It turns them into one DataTable whose rows carry per-row
' intake, output and balance figures. That table is bound to both rptr_InOutEntry and RptHead, and
' then CalculateRepeaterBalance runs, header fields, hidden date bounds and page state are set,
' and client scripts are queued through GenFunction.RunScript.
Imports System.Data
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports System.IO
Imports System.Web
Imports System.Globalization
Imports System.Reflection

Partial Public Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Starts a fresh entry for the current day. The grid is reset first and checkIfEntryAdded runs
    ''' next, so the item count tested below reflects whatever those two calls leave in the
    ''' repeater.
    ''' </summary>
    Protected Sub btnNew_ServerClick(sender As Object, e As System.EventArgs) Handles btnNew.ServerClick
        Dim objGen As New GenFunction
        InitializeRepeater()
        checkIfEntryAdded()
        If rptr_InOutEntry.Items.Count > 0 Then
            ' Time-picker bounds span one recording day, from 06:00 AM today to 06:00 AM tomorrow.
            ' They are written as MM/dd/yyyy with the invariant culture, so the text format does
            ' not depend on the server locale.
            hdnminDate.Value = DateTime.Now.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & " " & "06:00 AM"
            hdnmaxDate.Value = DateTime.Now.AddDays(1).ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & " " & "06:00 AM"
            objGen.RunScript(Me, "SetTimePicker();", True)
            objGen.RunScript(Me, "setMaxTime();", True)
            btnPreview.Disabled = False
        Else
            ' With no rows there is nothing to preview, so the button is disabled and only the
            ' maximum time is set on the client.
            btnPreview.Disabled = True
            objGen.RunScript(Me, "setMaxtimeonly();", True)
        End If
        ' These two scripts are queued on both paths, after the branch-specific ones.
        objGen.RunScript(Me, "Initializedatepicker();", True)
        objGen.RunScript(Me, "DivlistHeight();", False)
    End Sub
    ''' <summary>
    ''' Reloading reuses LoadPreviousData, which takes the day from hidSelDate rather than from the
    ''' button.
    ''' </summary>
    Protected Sub btnLoad_ServerClick(sender As Object, e As System.EventArgs) Handles btnLoad.ServerClick
        LoadPreviousData()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid for the day chosen in hidSelDate (dd/MM/yyyy). If a saved summary exists
    ''' for the patient and day, each saved detail row becomes one grid row, followed by one row per
    ''' infusion. With no summary, only infusion rows are shown, or the initial grid if there are
    ''' none. Any exception is logged and the method returns with whatever was bound so far.
    ''' </summary>
    Private Sub LoadPreviousData()
        Dim dtEntryRes As DataTable
        Dim xfrDTO As New IntakeOutputDto
        Dim dalEntry As New IntakeOutputBLL
        Dim objGen As New GenFunction
        Dim dtCurEntry As New DataTable()
        Dim dtInfusion As DataTable
        Dim dateSel As DateTime
        Dim dtEntry As DataTable
        Dim drEntry As DataRow
        Dim TransQty As Double = 0
        Dim DateFrom As Date
        Dim Dateto As Date

        Try
            ' A missing IpNo query value makes ToString fail; that exception is caught and logged
            ' at the end of the method.
            xfrDTO.IPNO = Request.QueryString("IpNo").ToString
            Dim TotInTake As Double
            Dim TotBlad As Double
            Dim TotOut As Double
            Dim TotBladOut As Double
            Dim TotIn As Double
            Dim TotNGTOut As Double
            Dim TotDrain As Double
            Dim TotUrine As Double
            Dim TotOutOth As Double
            Dim TotOral As Double
            Dim TotPar As Double
            Dim TotOth As Double
            Dim NGTIntake As Double
            Dim TotalBal As Double
            Dim TotalIn As Double
            Dim TotalOut As Double

            ' Without a chosen day nothing is loaded and the current grid is left as it is.
            If Not hidSelDate.Value = "" Then
                objGen.ConvertToDate(hidSelDate.Value, xfrDTO.INDATE, "dd/MM/yyyy")
            Else
                Exit Sub
            End If

            ' The same day is parsed again into dateSel, which bounds the infusion queries below
            ' to the chosen day and the next.
            objGen.ConvertToDate(hidSelDate.Value, dateSel, "dd/MM/yyyy")
            dtEntryRes = dalEntry.GetInOutSummary(xfrDTO, True)
            ' Columns added without a type are String columns, so the numeric totals stored below
            ' are held as text. The names must match the bindings used by both repeaters.
            dtEntry = New DataTable()
            dtEntry.Columns.Add("SlNo")
            dtEntry.Columns.Add("ItemSlno")
            dtEntry.Columns.Add("DbSerialNo")
            dtEntry.Columns.Add("ItemCancel")
            dtEntry.Columns.Add("ItemOrder")

            dtEntry.Columns.Add("InOutTime")

            dtEntry.Columns.Add("OralInItem")
            dtEntry.Columns.Add("OralInItemCode")
            dtEntry.Columns.Add("OralInItemVal")

            dtEntry.Columns.Add("ParentInItem")
            dtEntry.Columns.Add("ParentInItemCode")
            dtEntry.Columns.Add("ParentInItemVal")

            dtEntry.Columns.Add("OtherInItem")
            dtEntry.Columns.Add("OtherInItemCode")
            dtEntry.Columns.Add("OtherInItemVal")
            dtEntry.Columns.Add("OtherOutVal")
            dtEntry.Columns.Add("DrainOutVal1")
            dtEntry.Columns.Add("DrainOutVal2")
            dtEntry.Columns.Add("DrainOutVal3")
            dtEntry.Columns.Add("DrainOutVal4")
            dtEntry.Columns.Add("UrineOutVal")
            dtEntry.Columns.Add("OtherOutItem")
            dtEntry.Columns.Add("OtherOutItemCode")
            dtEntry.Columns.Add("OtherOutItemVal")

            dtEntry.Columns.Add("ItemInOutBal")
            dtEntry.Columns.Add("NGTOutVal")
            dtEntry.Columns.Add("InfusionCheck")
            dtEntry.Columns.Add("Remarks")
            dtEntry.Columns.Add("BladderInItem")
            dtEntry.Columns.Add("BladderInItemCode")
            dtEntry.Columns.Add("BladderInItemVal")
            dtEntry.Columns.Add("BladderOutItem")
            dtEntry.Columns.Add("BladderOutItemCode")
            dtEntry.Columns.Add("BladderOutItemVal")
            dtEntry.Columns.Add("InTotal")
            dtEntry.Columns.Add("OutTotal")
            dtEntry.Columns.Add("IntakeNGT")


            ' A summary row means a saved record exists for this day. Its SLNO becomes the key for
            ' fetching details and infusions, and it is also kept in hdnDbserialNo.
            If Not dtEntryRes Is Nothing AndAlso dtEntryRes.Rows.Count > 0 Then
                hdnDbserialNo.Value = dtEntryRes.Rows(0)("SLNO")
                xfrDTO.SLNO = dtEntryRes.Rows(0)("SLNO")
                txt_PatWeight.Value = dtEntryRes.Rows(0)("WEIGHT")
                ' Detail rows are fetched by the summary SLNO, and infusions by the window from
                ' dateSel to dateSel plus one day, the IpNo and the same SLNO.
                dtCurEntry = dalEntry.GetInoutEntryDetails(xfrDTO, False)
                dtInfusion = dalEntry.GetInfutionforIntake(dateSel, dateSel.AddDays(1), Request("IpNo"), xfrDTO.SLNO)
                ' Rows are ordered by IntakeTime. The count check matters because CopyToDataTable
                ' throws when Select returns no rows.
                If (dtCurEntry.Rows.Count > 0) Then

                    dtCurEntry = dtCurEntry.Select("", "IntakeTime").CopyToDataTable

                End If
                ' Every total is reset per row, so ItemInOutBal, InTotal and OutTotal describe
                ' that single entry, not a running sum.
                For i As Integer = 0 To dtCurEntry.Rows.Count - 1

                    TotOral = 0
                    TotIn = 0
                    TotPar = 0
                    TotOth = 0
                    TotBladOut = 0
                    TotBlad = 0
                    TotOut = 0
                    TotDrain = 0
                    TotUrine = 0
                    TotOutOth = 0
                    TotNGTOut = 0
                    TotalBal = 0
                    TotalIn = 0
                    TotalOut = 0
                    NGTIntake = 0

                    drEntry = dtEntry.NewRow()
                    ' slno and ItemSlno both take the 1-based position in the sorted order.
                    drEntry("slno") = i + 1
                    drEntry("ItemSlno") = i + 1
                    drEntry("DbSerialNo") = dtCurEntry.Rows(i)("SLNO")
                    drEntry("ItemCancel") = dtCurEntry.Rows(i)("IN_CANCEL")
                    drEntry("ItemOrder") = dtCurEntry.Rows(i)("INSLNO")
                    drEntry("InOutTime") = dtCurEntry.Rows(i)("INTIME")
                    ' NGT intake is kept as text for display and parsed with Val for the totals,
                    ' so an empty value counts as 0.
                    drEntry("IntakeNGT") = dtCurEntry.Rows(i)("ION_INTAKENGT").ToString
                    NGTIntake = Val(dtCurEntry.Rows(i)("ION_INTAKENGT").ToString)

                    ' Each item code is turned into its display name with GetInOutItem, using a
                    ' category key (FIRSTIN, SECONDIN, THIRDIN, FIRSTOUT or FOURTHOUT). A null
                    ' code leaves both name and code empty. The lookup reads Rows(0) directly, so
                    ' a code with no match raises and ends the load through the catch.
                    If Not IsDBNull(dtCurEntry.Rows(i)("ITEM_OR")) Then
                        drEntry("OralInItem") = dalEntry.GetInOutItem("", "", "FIRSTIN", "1", dtCurEntry.Rows(i)("ITEM_OR").ToString, "").Rows(0)("ITEM")
                        drEntry("OralInItemCode") = dtCurEntry.Rows(i)("ITEM_OR")
                    Else
                        drEntry("OralInItem") = ""
                        drEntry("OralInItemCode") = ""
                    End If
                    drEntry("OralInItemVal") = dtCurEntry.Rows(i)("VALUE_ORA")
                    TotOral = TotOral + Convert.ToDouble(dtCurEntry.Rows(i)("VALUE_ORA"))

                    If Not IsDBNull(dtCurEntry.Rows(i)("ITEM_PAR")) Then
                        drEntry("ParentInItem") = dalEntry.GetInOutItem("", "", "SECONDIN", "1", dtCurEntry.Rows(i)("ITEM_PAR").ToString, "").Rows(0)("ITEM")
                        drEntry("ParentInItemCode") = dtCurEntry.Rows(i)("ITEM_PAR")
                    Else
                        drEntry("ParentInItem") = ""
                        drEntry("ParentInItemCode") = ""
                    End If
                    drEntry("ParentInItemVal") = dtCurEntry.Rows(i)("VALUE_PAR")
                    TotPar = TotPar + Convert.ToDouble(dtCurEntry.Rows(i)("VALUE_PAR"))

                    If Not IsDBNull(dtCurEntry.Rows(i)("ITEM_OTH")) Then
                        drEntry("OtherInItem") = dalEntry.GetInOutItem("", "", "THIRDIN", "1", dtCurEntry.Rows(i)("ITEM_OTH").ToString, "").Rows(0)("ITEM")
                        drEntry("OtherInItemCode") = dtCurEntry.Rows(i)("ITEM_OTH")
                    Else
                        drEntry("OtherInItem") = ""
                        drEntry("OtherInItemCode") = ""
                    End If
                    drEntry("OtherInItemVal") = dtCurEntry.Rows(i)("VALUE_OTH")
                    TotOth = TotOth + Convert.ToDouble(dtCurEntry.Rows(i)("VALUE_OTH"))

                    ' Bladder intake uses the same FIRSTIN key as oral intake.
                    If Not IsDBNull(dtCurEntry.Rows(i)("BLADDERINITEM")) Then
                        drEntry("BladderInItem") = dalEntry.GetInOutItem("", "", "FIRSTIN", "1", dtCurEntry.Rows(i)("BLADDERINITEM").ToString, "").Rows(0)("ITEM")
                        drEntry("BladderInItemCode") = dtCurEntry.Rows(i)("BLADDERINITEM")
                    Else
                        drEntry("BladderInItem") = ""
                        drEntry("BladderInItemCode") = ""
                    End If
                    drEntry("BladderInItemVal") = dtCurEntry.Rows(i)("IN_BLADDERVALUE")
                    TotBlad = TotBlad + Convert.ToDouble(dtCurEntry.Rows(i)("IN_BLADDERVALUE"))

                    ' Bladder output looks up its name under FIRSTOUT and adds to TotBladOut on
                    ' the output side.
                    If Not IsDBNull(dtCurEntry.Rows(i)("BLADDEROUTITEM")) Then
                        drEntry("BladderOutItem") = dalEntry.GetInOutItem("", "", "FIRSTOUT", "1", dtCurEntry.Rows(i)("BLADDEROUTITEM").ToString, "").Rows(0)("ITEM")
                        drEntry("BladderOutItemCode") = dtCurEntry.Rows(i)("BLADDEROUTITEM")
                    Else
                        drEntry("BladderOutItem") = ""
                        drEntry("BladderOutItemCode") = ""
                    End If
                    drEntry("BladderOutItemVal") = dtCurEntry.Rows(i)("OUT_BLADDERVALUE")
                    TotBladOut = TotBladOut + Convert.ToDouble(dtCurEntry.Rows(i)("OUT_BLADDERVALUE"))

                    ' OUT_NGT is shown in the OtherOutVal column and counted in TotOut. The
                    ' separate NGTOUT column below goes into TotNGTOut instead.
                    drEntry("OtherOutVal") = dtCurEntry.Rows(i)("OUT_NGT")
                    TotOut = TotOut + Convert.ToDouble(dtCurEntry.Rows(i)("OUT_NGT"))
                    drEntry("DrainOutVal1") = dtCurEntry.Rows(i)("OUT_DRAIN1")
                    TotDrain = TotDrain + Convert.ToDouble(dtCurEntry.Rows(i)("OUT_DRAIN1"))
                    drEntry("DrainOutVal2") = dtCurEntry.Rows(i)("OUT_DRAIN2")
                    TotDrain = TotDrain + Convert.ToDouble(dtCurEntry.Rows(i)("OUT_DRAIN2"))
                    drEntry("DrainOutVal3") = dtCurEntry.Rows(i)("OUT_DRAIN3")
                    TotDrain = TotDrain + Convert.ToDouble(dtCurEntry.Rows(i)("OUT_DRAIN3"))
                    drEntry("DrainOutVal4") = dtCurEntry.Rows(i)("OUT_DRAIN4")
                    TotDrain = TotDrain + Convert.ToDouble(dtCurEntry.Rows(i)("OUT_DRAIN4"))

                    drEntry("UrineOutVal") = dtCurEntry.Rows(i)("OUT_URINE")
                    TotUrine = TotUrine + Convert.ToDouble(dtCurEntry.Rows(i)("OUT_URINE"))
                    If Not IsDBNull(dtCurEntry.Rows(i)("OUT_OTHITEM")) Then
                        drEntry("OtherOutItem") = dalEntry.GetInOutItem("", "", "FOURTHOUT", "1", dtCurEntry.Rows(i)("OUT_OTHITEM").ToString, "").Rows(0)("ITEM")
                        drEntry("OtherOutItemCode") = dtCurEntry.Rows(i)("OUT_OTHITEM")
                    Else
                        drEntry("OtherOutItem") = ""
                        drEntry("OtherOutItemCode") = ""
                    End If
                    drEntry("OtherOutItemVal") = dtCurEntry.Rows(i)("OUT_OTHVALUE")
                    TotOutOth = TotOutOth + Convert.ToDouble(dtCurEntry.Rows(i)("OUT_OTHVALUE"))

                    ' A null NGTOUT shows an empty cell and leaves TotNGTOut at 0 from the reset
                    ' above.
                    If Not IsDBNull(dtCurEntry.Rows(i)("NGTOUT")) Then
                        drEntry("NGTOutVal") = dtCurEntry.Rows(i)("NGTOUT")
                        TotNGTOut = dtCurEntry.Rows(i)("NGTOUT")
                    Else
                        drEntry("NGTOutVal") = ""
                    End If

                    ' Example: oral 100, parenteral 200, other 0, bladder in 50 and NGT intake 30
                    ' give 380 in. OUT_NGT 20, drains 10+0+0+5, urine 150, other out 0, NGTOUT 40
                    ' and bladder out 50 give 275 out. The row balance is then 105.
                    TotalBal = (TotOral + TotPar + TotOth + TotBlad + NGTIntake) - (TotOut + TotDrain + TotUrine + TotOutOth + TotNGTOut + TotBladOut)
                    drEntry("ItemInOutBal") = TotalBal
                    drEntry("InfusionCheck") = dtCurEntry.Rows(i)("ITN_SLNO")
                    drEntry("Remarks") = dtCurEntry.Rows(i)("IOC_REMARKS")

                    TotalIn = (TotOral + TotPar + TotOth + TotBlad + NGTIntake)
                    TotalOut = (TotOut + TotDrain + TotUrine + TotOutOth + TotNGTOut + TotBladOut)

                    drEntry("InTotal") = TotalIn
                    drEntry("OutTotal") = TotalOut
                    dtEntry.Rows.Add(drEntry)

                Next

                'Infusion intake to be added
                If dtInfusion.Rows.Count > 0 Then
                    Dim InfNGTOut As Double
                    'loop for all infusions
                    For i As Integer = 0 To dtInfusion.Rows.Count - 1

                        'initialise all values for the selected repeater.
                        TotOral = 0
                        TotIn = 0
                        TotPar = 0
                        TotOth = 0
                        TotBladOut = 0
                        TotBlad = 0
                        TotOut = 0
                        TotDrain = 0
                        TotUrine = 0
                        TotOutOth = 0
                        TotNGTOut = 0
                        TotalBal = 0
                        TotalIn = 0
                        TotalOut = 0
                        InfNGTOut = 0

                        'bind values to current row of corrosponding infusion column

                        drEntry = dtEntry.NewRow()
                        ' slno continues after the detail rows, while ItemSlno restarts at 1 for
                        ' infusions. For example, after three detail rows the first infusion gets
                        ' slno 4 and ItemSlno 1. DbSerialNo, ItemCancel, ItemOrder, Remarks and
                        ' IntakeNGT stay null on these rows.
                        drEntry("slno") = dtEntry.Rows.Count + 1
                        drEntry("ItemSlno") = i + 1
                        drEntry("InOutTime") = dtInfusion.Rows(i)("ITD_STARTTIME")
                        drEntry("OralInItem") = ""
                        drEntry("OralInItemCode") = ""
                        drEntry("OralInItemVal") = 0
                        TotOral = 0
                        If Not IsDBNull(dtInfusion.Rows(i)("ITEM")) Then
                            drEntry("ParentInItem") = dtInfusion.Rows(i)("ITEM")
                            drEntry("ParentInItemCode") = ""
                        Else
                            drEntry("ParentInItem") = ""
                            drEntry("ParentInItemCode") = ""
                        End If
                        ' An infusion contributes only its quantity, as parenteral intake. Its row
                        ' therefore ends with InTotal = ITN_QTY, OutTotal = 0 and balance =
                        ' ITN_QTY; for example, an ITN_QTY of 500 gives 500, 0 and 500.
                        drEntry("ParentInItemVal") = dtInfusion.Rows(i)("ITN_QTY")
                        TotPar = TotPar + Convert.ToDouble(dtInfusion.Rows(i)("ITN_QTY"))

                        drEntry("OtherInItem") = ""
                        drEntry("OtherInItemCode") = ""
                        drEntry("OtherInItemVal") = 0
                        drEntry("NGTOutVal") = 0
                        InfNGTOut = 0
                        TotIn = 0
                        drEntry("OtherOutVal") = 0
                        drEntry("DrainOutVal1") = 0
                        drEntry("DrainOutVal2") = 0
                        drEntry("DrainOutVal3") = 0
                        drEntry("DrainOutVal4") = 0
                        drEntry("UrineOutVal") = 0
                        TotUrine = 0
                        drEntry("OtherOutItem") = ""
                        drEntry("OtherOutItemCode") = ""
                        drEntry("OtherOutItemVal") = 0
                        drEntry("BladderInItem") = ""
                        drEntry("BladderInItemCode") = ""
                        drEntry("BladderInItemVal") = 0

                        drEntry("BladderOutItem") = ""
                        drEntry("BladderOutItemCode") = ""
                        drEntry("BladderOutItemVal") = 0

                        drEntry("ItemInOutBal") = TotOral + TotPar + TotIn + TotBlad - (TotOut + TotDrain + TotUrine + TotBladOut + InfNGTOut + TotOutOth)
                        ' InfusionCheck carries ITN_SLNO here, just as it does for the saved rows
                        ' above.
                        drEntry("InfusionCheck") = dtInfusion.Rows(i)("ITN_SLNO")

                        TotalIn = (TotOral + TotPar + TotIn + TotBlad)
                        TotalOut = (TotOut + TotDrain + TotUrine + TotOutOth + InfNGTOut + TotBladOut)

                        drEntry("InTotal") = TotalIn
                        drEntry("OutTotal") = TotalOut
                        dtEntry.Rows.Add(drEntry)
                    Next

                End If
                'End of Infusion change
                rptr_InOutEntry.DataSource = dtEntry
                ' Both repeaters are bound to the same table, so RptHead receives the same rows as
                ' the entry grid.
                rptr_InOutEntry.DataBind()

                RptHead.DataSource = dtEntry
                RptHead.DataBind()

                CalculateRepeaterBalance()
            Else
                ' With no saved summary there is no SLNO, so infusions are requested with an empty
                ' serial number for the same day window. Their rows are built the same way as in
                ' the branch above.
                dtInfusion = dalEntry.GetInfutionforIntake(dateSel, dateSel.AddDays(1).Date, Request("IpNo"), "")
                If dtInfusion.Rows.Count > 0 Then
                    Dim InfNGTOut As Double

                    For i As Integer = 0 To dtInfusion.Rows.Count - 1

                        'initialise all values for the selected repeater.
                        TotOral = 0
                        TotIn = 0
                        TotPar = 0
                        TotOth = 0
                        TotBladOut = 0
                        TotBlad = 0
                        TotOut = 0
                        TotDrain = 0
                        TotUrine = 0
                        TotOutOth = 0
                        TotNGTOut = 0
                        TotalBal = 0
                        TotalIn = 0
                        TotalOut = 0
                        InfNGTOut = 0

                        'bind values to current row of corrosponding infusion column

                        drEntry = dtEntry.NewRow()
                        ' Because dtEntry is empty in this branch, slno and ItemSlno end up equal
                        ' for every infusion row.
                        drEntry("slno") = dtEntry.Rows.Count + 1
                        drEntry("ItemSlno") = i + 1
                        drEntry("InOutTime") = dtInfusion.Rows(i)("ITD_STARTTIME")
                        drEntry("OralInItem") = ""
                        drEntry("OralInItemCode") = ""
                        drEntry("OralInItemVal") = 0
                        TotOral = 0
                        If Not IsDBNull(dtInfusion.Rows(i)("ITEM")) Then
                            drEntry("ParentInItem") = dtInfusion.Rows(i)("ITEM")
                            drEntry("ParentInItemCode") = ""
                        Else
                            drEntry("ParentInItem") = ""
                            drEntry("ParentInItemCode") = ""
                        End If
                        drEntry("ParentInItemVal") = dtInfusion.Rows(i)("ITN_QTY")
                        TotPar = TotPar + Convert.ToDouble(dtInfusion.Rows(i)("ITN_QTY"))

                        drEntry("OtherInItem") = ""
                        drEntry("OtherInItemCode") = ""
                        drEntry("OtherInItemVal") = 0
                        drEntry("NGTOutVal") = 0
                        InfNGTOut = 0
                        TotIn = 0
                        drEntry("OtherOutVal") = 0
                        drEntry("DrainOutVal1") = 0
                        drEntry("DrainOutVal2") = 0
                        drEntry("DrainOutVal3") = 0
                        drEntry("DrainOutVal4") = 0
                        drEntry("UrineOutVal") = 0
                        TotUrine = 0
                        drEntry("OtherOutItem") = ""
                        drEntry("OtherOutItemCode") = ""
                        drEntry("OtherOutItemVal") = 0
                        drEntry("BladderInItem") = ""
                        drEntry("BladderInItemCode") = ""
                        drEntry("BladderInItemVal") = 0

                        drEntry("BladderOutItem") = ""
                        drEntry("BladderOutItemCode") = ""
                        drEntry("BladderOutItemVal") = 0

                        drEntry("ItemInOutBal") = TotOral + TotPar + TotIn + TotBlad - (TotOut + TotDrain + TotUrine + TotBladOut + InfNGTOut + TotOutOth)
                        drEntry("InfusionCheck") = dtInfusion.Rows(i)("ITN_SLNO")
                        drEntry("InTotal") = TotOral + TotPar + TotIn + TotBlad
                        drEntry("OutTotal") = TotOut + TotDrain + TotUrine + TotOutOth + InfNGTOut + TotBladOut

                        dtEntry.Rows.Add(drEntry)
                    Next
                    rptr_InOutEntry.DataSource = dtEntry
                    rptr_InOutEntry.DataBind()

                    RptHead.DataSource = dtEntry
                    RptHead.DataBind()

                    CalculateRepeaterBalance()
                Else
                    ' No summary and no infusions, so the grid falls back to its initial state.
                    InitializeRepeater()
                End If
            End If
            If Not dtCurEntry Is Nothing AndAlso dtCurEntry.Rows.Count > 0 Then
                hdnPageState.Value = "E"
                btnPreview.Disabled = False
            Else
                hdnPageState.Value = "I"
                btnPreview.Disabled = True

            End If

            ' The infusion transfer window runs from 06:00 AM on the chosen day to 05:59 AM on the
            ' next. Both ends are built as strings and converted to Date using the current
            ' culture.
            DateFrom = CDate(xfrDTO.INDATE & " " & "06:00:00 AM")
            Dateto = (xfrDTO.INDATE).AddDays(1) & " " & "05:59:00 AM"

            ' TransQty is fetched on every load but shown only when a summary exists.
            TransQty = dalEntry.GetTotalInfusionTransQty(Request.QueryString("IpNo").ToString.Trim, DateFrom, Dateto, False)
            ' Controls(0).Controls(0) is taken as the header row of the bound repeater. This
            ' depends on every path above having bound the repeater with a header.
            Dim repHeaderRow As Control = rptr_InOutEntry.Controls(0).Controls(0)
            ' The header date reads as the selected day, a hyphen, and the next day in dd/MM/yyyy.
            DirectCast(repHeaderRow.FindControl("hddr_txtDate"), HtmlInputText).Value = hidSelDate.Value & "-" & xfrDTO.INDATE.AddDays(1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)

            ' Rows.Count is used as a Boolean here, so any nonzero count writes the transfer
            ' quantity. With no summary, the field keeps its template value.
            If Not dtEntryRes Is Nothing AndAlso dtEntryRes.Rows.Count Then
                DirectCast(repHeaderRow.FindControl("hddr_txtInsfTransBalance"), HtmlInputText).Value = TransQty
            End If

            ' The same header date and transfer quantity are written into RptHead's header row.
            repHeaderRow = RptHead.Controls(0).Controls(0)
            DirectCast(repHeaderRow.FindControl("hddr_txtDate"), HtmlInputText).Value = hidSelDate.Value & "-" & xfrDTO.INDATE.AddDays(1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            If Not dtEntryRes Is Nothing AndAlso dtEntryRes.Rows.Count Then
                DirectCast(repHeaderRow.FindControl("hddr_txtInsfTransBalance"), HtmlInputText).Value = TransQty
            End If
            ' Time-picker bounds are reset to the loaded day, from 06:00 AM to 06:00 AM on the
            ' next day, in MM/dd/yyyy, replacing any bounds set for today.
            hdnminDate.Value = xfrDTO.INDATE.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & " " & "06:00 AM"
            hdnmaxDate.Value = xfrDTO.INDATE.AddDays(1).Date.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & " " & "06:00 AM"
            objGen.RunScript(Me, "SetTimePicker();", True)
            objGen.RunScript(Me, "KeyPressOnTextcalculation();", True)
            objGen.RunScript(Me, "setMaxTime();", True)
            objGen.RunScript(Me, "Initializedatepicker();", True)
            objGen.RunScript(Me, "DivlistHeight();", False)
        Catch ex As Exception
            ' Errors are only logged, with the method name, message and request URL. The user sees
            ' no error, and the page renders with whatever state was reached.
            objGen.AddToLogFile("Method : " & MethodBase.GetCurrentMethod.Name &
            " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

End Class
