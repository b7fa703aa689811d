Imports System.Web.UI
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Public Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Builds the intake/output grid for the chart day that holds the current time, with days
    ''' running from 06:00 to 06:00. It loads the day's summary and entry rows, adds rows from
    ''' infusion transactions, binds the result to both repeaters, and fills the header date range.
    ''' Any exception is logged by the Catch at the end. Whatever was bound before the failure stays
    ''' on the page.
    ''' </summary>
    Private Sub checkIfEntryAdded()
        Dim ION_DT As DataTable
        Dim oObjDto As New IntakeOutputDto
        Dim oObjBll As New IntakeOutputBLL
        Dim oGenFn As New GenFunction
        Dim oInfusionTransDt As DataTable
        Try

            ' If IpNo is missing from the query string, ToString on Nothing throws here. The Catch
            ' then logs the error and nothing is bound.
            oObjDto.IPNO = Request.QueryString("IpNo").ToString
            Dim infusiontransQty As Double = 0

            Dim dCurDate As DateTime
            ' The current time is formatted to the minute and parsed back below. As a result,
            ' dCurDate carries no seconds and is compared with the 06:00 bounds at minute
            ' precision.
            Dim sCurdate As String = DateTime.Now.ToString("dd/MM/yyyy hh:mm tt", Globalization.CultureInfo.InvariantCulture)
            ' Both bounds are built as text with a fixed " 06:00 AM" suffix. They must use the
            ' same pattern as sCurdate so that all three parse with "dd/MM/yyyy hh:mm tt".
            Dim sMaxdate As String = DateTime.Now.AddDays(1).ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00 AM"
            Dim sMindate As String = DateTime.Now.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00 AM"




            Dim dMaxDate As DateTime
            Dim dMinDate As DateTime
            ' Each call parses the string with the given pattern into the DateTime passed as the
            ' second argument. dMinDate, dMaxDate and dCurDate are only set by these calls.
            oGenFn.ConvertToDate(sMaxdate, dMaxDate, "dd/MM/yyyy hh:mm tt")
            oGenFn.ConvertToDate(sMindate, dMinDate, "dd/MM/yyyy hh:mm tt")
            oGenFn.ConvertToDate(sCurdate, dCurDate, "dd/MM/yyyy hh:mm tt")

            ' Decides whether the chart day started today or yesterday. At 14:00, today 06:00 <=
            ' 14:00 < tomorrow 06:00, so INDATE is today. At 03:00 the current time is before
            ' today 06:00, so the Else branch makes INDATE yesterday, with the window running from
            ' yesterday 06:00 to today 06:00. The same test is repeated further down, and it must
            ' stay the same as this one.
            If dMinDate <= dCurDate And dMaxDate > dCurDate Then
                oObjDto.INDATE = DateTime.Now.Date
                ' The hidden bounds use MM/dd/yyyy, while the other strings in this method use
                ' dd/MM/yyyy. Code that reads hdnminDate and hdnmaxDate must parse them month
                ' first.
                hdnminDate.Value = DateTime.Now.Date.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00 AM"
                hdnmaxDate.Value = DateTime.Now.AddDays(1).Date.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00 AM"
            Else
                oObjDto.INDATE = DateTime.Now.AddDays(-1).Date
                hdnminDate.Value = DateTime.Now.AddDays(-1).Date.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00 AM"
                hdnmaxDate.Value = DateTime.Now.Date.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00 AM"
            End If
            ' The selected date is the day the current shift began.
            hidSelDate.Value = oObjDto.INDATE.ToString("dd/MM/yyyy")

            ' The summary lookup is keyed by IPNO and INDATE, both set above. An empty or Nothing
            ' result sends control to the Else branch, which works from infusion data only.
            ION_DT = oObjBll.GetInOutSummary(oObjDto, True)

            ' Columns added without a type are String columns. Every number written into this
            ' table, including the totals and balances, is stored as text.
            Dim dt As New DataTable
            dt.Columns.Add("SlNo")
            dt.Columns.Add("ItemSlno")
            dt.Columns.Add("DbSerialNo")
            dt.Columns.Add("ItemCancel")
            dt.Columns.Add("ItemOrder")
            dt.Columns.Add("InOutTime")
            dt.Columns.Add("OralInItem")
            dt.Columns.Add("IntakeNGT")
            dt.Columns.Add("OralInItemCode")
            dt.Columns.Add("OralInItemVal")
            dt.Columns.Add("ParentInItem")
            dt.Columns.Add("ParentInItemCode")
            dt.Columns.Add("ParentInItemVal")
            dt.Columns.Add("OtherInItem")
            dt.Columns.Add("OtherInItemCode")
            dt.Columns.Add("OtherInItemVal")
            dt.Columns.Add("OtherOutVal")
            dt.Columns.Add("DrainOutVal1")
            dt.Columns.Add("DrainOutVal2")
            dt.Columns.Add("DrainOutVal3")
            dt.Columns.Add("DrainOutVal4")
            dt.Columns.Add("UrineOutVal")
            dt.Columns.Add("OtherOutItem")
            dt.Columns.Add("OtherOutItemCode")
            dt.Columns.Add("OtherOutItemVal")
            dt.Columns.Add("ItemInOutBal")
            dt.Columns.Add("NGTOutVal")
            dt.Columns.Add("InfusionCheck")
            dt.Columns.Add("Remarks")
            dt.Columns.Add("InTotal")
            dt.Columns.Add("OutTotal")

            dt.Columns.Add("BladderInItem")
            dt.Columns.Add("BladderInItemCode")
            dt.Columns.Add("BladderInItemVal")

            dt.Columns.Add("BladderOutItem")
            dt.Columns.Add("BladderOutItemCode")
            dt.Columns.Add("BladderOutItemVal")

            Dim dr As DataRow

            If ION_DT IsNot Nothing AndAlso ION_DT.Rows.Count > 0 Then
                Dim DtInOutEntryDetails As DataTable

                Dim i As Integer
                ' Only the first summary row is used. Its SLNO goes to the page, into the DTO and
                ' into the infusion lookup, and the weight goes to the weight box.
                hdnDbserialNo.Value = ION_DT.Rows(0).Item("SLNO")
                ' SLNO has to be on the DTO before GetInoutEntryDetails, so the details come from
                ' this summary.
                oObjDto.SLNO = ION_DT.Rows(0).Item("SLNO")
                txt_PatWeight.Value = ION_DT.Rows(0).Item("WEIGHT")

                DtInOutEntryDetails = oObjBll.GetInoutEntryDetails(oObjDto, False)
                ' The infusion query takes the chart day chosen above and is keyed to the
                ' summary's SLNO.
                oInfusionTransDt = oObjBll.GetInfutionforIntake(oObjDto.INDATE, oObjDto.INDATE.AddDays(1), Request("IpNo"), oObjDto.SLNO)
                ' Produces one grid row per detail row, in the order returned. The subtotals are
                ' redeclared on each pass, so nothing carries over from the previous row.
                For i = 0 To DtInOutEntryDetails.Rows.Count - 1
                    Dim oralIntakeSubTotal As Double = 0
                    Dim ParentalInSubTot As Double = 0
                    Dim OthInSubTot As Double = 0
                    Dim OtherOutSubTot As Double = 0
                    Dim DrainOutSubTot As Double = 0
                    Dim UrineOutSubTot As Double = 0
                    Dim OtherOutItemSubTot As Double = 0
                    Dim ItemBalance As Double = 0
                    Dim NGTOutSubTot As Double = 0
                    Dim ItemInTotal As Double = 0
                    Dim ItemOutTotal As Double = 0
                    Dim BladderInSubTot As Double = 0
                    Dim BladderOutSubTot As Double = 0

                    Dim NGTIntake As Double = 0

                    dr = dt.NewRow
                    ' The column was added as "SlNo". DataRow lookup falls back to a
                    ' case-insensitive match, so "slno" reaches the same column. For detail rows,
                    ' SlNo and ItemSlno are both the 1-based position.
                    dr("slno") = i + 1
                    dr("ItemSlno") = i + 1
                    ' DbSerialNo, ItemCancel, ItemOrder, IntakeNGT and Remarks are set only for
                    ' detail rows. Infusion rows added later leave them DBNull.
                    dr("DbSerialNo") = DtInOutEntryDetails.Rows(i).Item("SLNO")
                    dr("ItemCancel") = DtInOutEntryDetails.Rows(i).Item("IN_CANCEL")
                    dr("ItemOrder") = DtInOutEntryDetails.Rows(i).Item("INSLNO")
                    dr("InOutTime") = DtInOutEntryDetails.Rows(i).Item("INTIME")
                    dr("IntakeNGT") = DtInOutEntryDetails.Rows(i).Item("ION_INTAKENGT").ToString
                    ' Val turns an empty or non-numeric NGT intake into 0. NGT intake is added to
                    ' InTotal and to ItemInOutBal.
                    NGTIntake = Val(DtInOutEntryDetails.Rows(i).Item("ION_INTAKENGT").ToString)
                    ' A non-null item code is turned into its display name through GetInOutItem,
                    ' using the category string passed. Row 0 is read without a count check, so a
                    ' code with no match throws. The outer Catch then stops the whole load.
                    If IsDBNull(DtInOutEntryDetails.Rows(i).Item("ITEM_OR")) = False Then
                        dr("OralInItem") = oObjBll.GetInOutItem("", "", "FIRSTIN", "1", DtInOutEntryDetails.Rows(i).Item("ITEM_OR").ToString, "").Rows.Item(0).Item("ITEM")
                        dr("OralInItemCode") = DtInOutEntryDetails.Rows(i).Item("ITEM_OR")
                    Else
                        dr("OralInItem") = ""
                        dr("OralInItemCode") = ""
                    End If
                    dr("OralInItemVal") = DtInOutEntryDetails.Rows(i).Item("VALUE_ORA")
                    oralIntakeSubTotal += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("VALUE_ORA"))

                    If IsDBNull(DtInOutEntryDetails.Rows(i).Item("ITEM_PAR")) = False Then
                        dr("ParentInItem") = oObjBll.GetInOutItem("", "", "SECONDIN", "1", DtInOutEntryDetails.Rows(i).Item("ITEM_PAR").ToString, "").Rows.Item(0).Item("ITEM")
                        dr("ParentInItemCode") = DtInOutEntryDetails.Rows(i).Item("ITEM_PAR")
                    Else
                        dr("ParentInItem") = ""
                        dr("ParentInItemCode") = ""
                    End If
                    dr("ParentInItemVal") = DtInOutEntryDetails.Rows(i).Item("VALUE_PAR")
                    ' Parenteral values from entry rows add to the same In totals as the infusion
                    ' quantities added to infusion rows later.
                    ParentalInSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("VALUE_PAR"))


                    If IsDBNull(DtInOutEntryDetails.Rows(i).Item("ITEM_OTH")) = False Then
                        dr("OtherInItem") = oObjBll.GetInOutItem("", "", "THIRDIN", "1", DtInOutEntryDetails.Rows(i).Item("ITEM_OTH").ToString, "").Rows.Item(0).Item("ITEM")
                        dr("OtherInItemCode") = DtInOutEntryDetails.Rows(i).Item("ITEM_OTH")
                    Else
                        dr("OtherInItem") = ""
                        dr("OtherInItemCode") = ""
                    End If
                    dr("OtherInItemVal") = DtInOutEntryDetails.Rows(i).Item("VALUE_OTH")

                    ' A null NGTOUT is shown as an empty cell. The next line counts it as 0 in the
                    ' Out totals.
                    If IsDBNull(DtInOutEntryDetails.Rows(i).Item("NGTOUT")) = False Then
                        dr("NGTOutVal") = DtInOutEntryDetails.Rows(i).Item("NGTOUT")
                    Else
                        dr("NGTOutVal") = ""
                    End If
                    ' When NGTOUT is not null, the boxed database value is stored straight into
                    ' the Double. It is assigned, not added, which is enough because each row
                    ' starts again from 0.
                    NGTOutSubTot = If(IsDBNull(DtInOutEntryDetails.Rows(i).Item("NGTOUT")), 0, DtInOutEntryDetails.Rows(i).Item("NGTOUT"))


                    OthInSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("VALUE_OTH"))

                    ' OUT_NGT feeds the OtherOutVal column and OtherOutSubTot. NGTOUT, by
                    ' contrast, feeds NGTOutVal and NGTOutSubTot, so both count toward OutTotal.
                    dr("OtherOutVal") = DtInOutEntryDetails.Rows(i).Item("OUT_NGT")
                    OtherOutSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("OUT_NGT"))
                    dr("DrainOutVal1") = DtInOutEntryDetails.Rows(i).Item("OUT_DRAIN1")
                    ' The four drain columns go into a single DrainOutSubTot. Drains 10, 20, 0 and
                    ' 5 add 35 to OutTotal.
                    DrainOutSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("OUT_DRAIN1"))
                    dr("DrainOutVal2") = DtInOutEntryDetails.Rows(i).Item("OUT_DRAIN2")
                    DrainOutSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("OUT_DRAIN2"))
                    dr("DrainOutVal3") = DtInOutEntryDetails.Rows(i).Item("OUT_DRAIN3")
                    DrainOutSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("OUT_DRAIN3"))
                    dr("DrainOutVal4") = DtInOutEntryDetails.Rows(i).Item("OUT_DRAIN4")
                    DrainOutSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("OUT_DRAIN4"))
                    dr("UrineOutVal") = DtInOutEntryDetails.Rows(i).Item("OUT_URINE")
                    UrineOutSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("OUT_URINE"))

                    If IsDBNull(DtInOutEntryDetails.Rows(i).Item("OUT_OTHITEM")) = False Then
                        dr("OtherOutItem") = oObjBll.GetInOutItem("", "", "FOURTHOUT", "1", DtInOutEntryDetails.Rows(i).Item("OUT_OTHITEM").ToString, "").Rows.Item(0).Item("ITEM")
                        dr("OtherOutItemCode") = DtInOutEntryDetails.Rows(i).Item("OUT_OTHITEM")
                    Else
                        dr("OtherOutItem") = ""
                        dr("OtherOutItemCode") = ""
                    End If
                    dr("OtherOutItemVal") = DtInOutEntryDetails.Rows(i).Item("OUT_OTHVALUE")

                    OtherOutItemSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("OUT_OTHVALUE"))

                    If IsDBNull(DtInOutEntryDetails.Rows(i).Item("BLADDERINITEM")) = False Then
                        ' Bladder-in codes are looked up under the FIRSTIN category, the same one
                        ' the oral item uses.
                        dr("BladderInItem") = oObjBll.GetInOutItem("", "", "FIRSTIN", "1", DtInOutEntryDetails.Rows(i).Item("BLADDERINITEM").ToString, "").Rows.Item(0).Item("ITEM")
                        dr("BladderInItemCode") = DtInOutEntryDetails.Rows(i).Item("BLADDERINITEM")
                    Else
                        dr("BladderInItem") = ""
                        dr("BladderInItemCode") = ""
                    End If
                    dr("BladderInItemVal") = DtInOutEntryDetails.Rows(i).Item("IN_BLADDERVALUE")
                    BladderInSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("IN_BLADDERVALUE"))

                    If IsDBNull(DtInOutEntryDetails.Rows(i).Item("BLADDEROUTITEM")) = False Then
                        ' Bladder-out codes are looked up under FIRSTOUT.
                        dr("BladderOutItem") = oObjBll.GetInOutItem("", "", "FIRSTOUT", "1", DtInOutEntryDetails.Rows(i).Item("BLADDEROUTITEM").ToString, "").Rows.Item(0).Item("ITEM")
                        dr("BladderOutItemCode") = DtInOutEntryDetails.Rows(i).Item("BLADDEROUTITEM")
                    Else
                        dr("BladderOutItem") = ""
                        dr("BladderOutItemCode") = ""
                    End If
                    dr("BladderOutItemVal") = DtInOutEntryDetails.Rows(i).Item("OUT_BLADDERVALUE")
                    BladderOutSubTot += Convert.ToDouble(DtInOutEntryDetails.Rows(i).Item("OUT_BLADDERVALUE"))

                    ' The subtotals are declared inside the loop, so this balance covers this row
                    ' only. For example, oral 100 and parenteral 200 in, with urine 150 and
                    ' everything else 0 out, gives 150. With an NGT intake of 50 as well, InTotal
                    ' is 350, OutTotal is 150 and the balance 200.
                    ItemBalance = (oralIntakeSubTotal + ParentalInSubTot + OthInSubTot + BladderInSubTot + NGTIntake) - (OtherOutSubTot + DrainOutSubTot + UrineOutSubTot + OtherOutItemSubTot + NGTOutSubTot + BladderOutSubTot)
                    dr("ItemInOutBal") = ItemBalance


                    ' InfusionCheck holds ITN_SLNO for both entry rows and infusion rows. It is
                    ' the value that ties a grid row to an infusion transaction.
                    dr("InfusionCheck") = DtInOutEntryDetails.Rows(i).Item("ITN_SLNO")
                    dr("Remarks") = DtInOutEntryDetails.Rows(i).Item("IOC_REMARKS")

                    'start of item total intake and output
                    ItemInTotal = (oralIntakeSubTotal + ParentalInSubTot + OthInSubTot + BladderInSubTot + NGTIntake)
                    ' This is the same sum as the subtracted part of ItemBalance. InTotal minus
                    ' OutTotal therefore always equals ItemInOutBal for the row.
                    ItemOutTotal = (OtherOutSubTot + DrainOutSubTot + UrineOutSubTot + OtherOutItemSubTot + NGTOutSubTot + BladderOutSubTot)
                    dr("InTotal") = ItemInTotal
                    dr("OutTotal") = ItemOutTotal
                    dt.Rows.Add(dr)
                Next
                ' Infusion transactions are added after all entry rows. SlNo keeps counting from
                ' the table size, while ItemSlno starts again at 1. With 3 entry rows and 2
                ' infusions, SlNo is 4 and 5 and ItemSlno is 1 and 2.
                If oInfusionTransDt.Rows.Count > 0 Then
                    For i = 0 To oInfusionTransDt.Rows.Count - 1
                        Dim oralIntakeSubTotal As Double = 0
                        Dim ParentalInSubTot As Double = 0
                        Dim OthInSubTot As Double = 0
                        Dim OtherOutSubTot As Double = 0
                        Dim DrainOutSubTot As Double = 0
                        Dim UrineOutSubTot As Double = 0
                        Dim OtherOutItemSubTot As Double = 0
                        Dim ItemBalance As Double = 0
                        Dim NGTOutSubTot As Double = 0
                        Dim BladderInSubTot As Double = 0
                        Dim BladderOutSubTot As Double = 0
                        Dim itemInTot As Double = 0
                        Dim itemOutTot As Double = 0

                        dr = dt.NewRow
                        ' The row count is read before this row is added, so the first infusion
                        ' row after three entry rows gets 4.
                        dr("slno") = dt.Rows.Count + 1
                        dr("ItemSlno") = i + 1
                        dr("InOutTime") = oInfusionTransDt.Rows(i).Item("ITD_STARTTIME")
                        dr("OralInItem") = ""
                        dr("OralInItemCode") = ""
                        dr("OralInItemVal") = 0
                        ' On an infusion row only ITN_QTY counts. Every other subtotal stays 0, so
                        ' an ITN_QTY of 500 gives InTotal 500, OutTotal 0 and balance 500.
                        oralIntakeSubTotal = 0

                        If IsDBNull(oInfusionTransDt.Rows(i).Item("ITEM")) = False Then
                            ' The infusion row shows ITEM as the parenteral name but leaves the
                            ' code blank. No GetInOutItem lookup is done for it.
                            dr("ParentInItem") = oInfusionTransDt.Rows(i).Item("ITEM")
                            dr("ParentInItemCode") = ""
                        Else
                            dr("ParentInItem") = ""
                            dr("ParentInItemCode") = ""
                        End If
                        dr("ParentInItemVal") = oInfusionTransDt.Rows(i).Item("ITN_QTY")
                        ParentalInSubTot += Convert.ToDouble(oInfusionTransDt.Rows(i).Item("ITN_QTY"))

                        dr("OtherInItem") = ""
                        dr("OtherInItemCode") = ""
                        dr("OtherInItemVal") = 0
                        dr("NGTOutVal") = 0
                        NGTOutSubTot = 0
                        OthInSubTot = 0

                        dr("OtherOutVal") = 0
                        dr("DrainOutVal1") = 0
                        dr("DrainOutVal2") = 0
                        dr("DrainOutVal3") = 0
                        dr("DrainOutVal4") = 0
                        dr("UrineOutVal") = 0
                        UrineOutSubTot = 0


                        dr("OtherOutItem") = ""
                        dr("OtherOutItemCode") = ""
                        dr("OtherOutItemVal") = 0

                        dr("BladderInItem") = ""
                        dr("BladderInItemCode") = ""
                        dr("BladderInItemVal") = 0

                        dr("BladderOutItem") = ""
                        dr("BladderOutItemCode") = ""
                        dr("BladderOutItemVal") = 0

                        ' This formula has no NGT intake term. That makes no difference here,
                        ' since infusion rows carry none.
                        ItemBalance = (oralIntakeSubTotal + ParentalInSubTot + OthInSubTot + BladderInSubTot) - (OtherOutSubTot + DrainOutSubTot + UrineOutSubTot + OtherOutItemSubTot + NGTOutSubTot + BladderOutSubTot)
                        dr("ItemInOutBal") = ItemBalance
                        dr("InfusionCheck") = oInfusionTransDt.Rows(i).Item("ITN_SLNO")

                        itemInTot = (oralIntakeSubTotal + ParentalInSubTot + OthInSubTot + BladderInSubTot)
                        itemOutTot = (OtherOutSubTot + DrainOutSubTot + UrineOutSubTot + OtherOutItemSubTot + NGTOutSubTot + BladderOutSubTot)
                        dr("InTotal") = itemInTot
                        dr("OutTotal") = itemOutTot
                        dt.Rows.Add(dr)
                    Next
                End If

                ' The same table is bound to both repeaters. Row count and order are therefore
                ' identical in the entry grid and the head grid.
                rptr_InOutEntry.DataSource = dt
                rptr_InOutEntry.DataBind()
                RptHead.DataSource = dt
                RptHead.DataBind()


                ' The page state is set to "E" only when a summary exists. The Else branch leaves
                ' hdnPageState unchanged.
                hdnPageState.Value = "E"

                ' It is called only after both repeaters are bound. The same call is made in the
                ' Else branch.
                CalculateRepeaterBalance()
            Else
                ' With no summary there is no SLNO, so the infusion lookup is keyed by an empty
                ' string over the same chart-day window.
                oInfusionTransDt = oObjBll.GetInfutionforIntake(oObjDto.INDATE, oObjDto.INDATE.AddDays(1), Request("IpNo"), "")
                If oInfusionTransDt.Rows.Count > 0 Then

                    For i As Integer = 0 To oInfusionTransDt.Rows.Count - 1
                        Dim oralIntakeSubTotal As Double = 0
                        Dim ParentalInSubTot As Double = 0
                        Dim OthInSubTot As Double = 0
                        Dim OtherOutSubTot As Double = 0
                        Dim DrainOutSubTot As Double = 0
                        Dim UrineOutSubTot As Double = 0
                        Dim OtherOutItemSubTot As Double = 0
                        Dim ItemBalance As Double = 0
                        Dim NGTOutSubTot As Double = 0
                        Dim BladderInSubTot As Double = 0
                        Dim BladderOutSubTot As Double = 0
                        Dim itemInTot As Double = 0
                        Dim itemOutTot As Double = 0

                        dr = dt.NewRow
                        dr("slno") = dt.Rows.Count + 1
                        dr("ItemSlno") = i + 1
                        dr("InOutTime") = oInfusionTransDt.Rows(i).Item("ITD_STARTTIME")
                        dr("OralInItem") = ""
                        dr("OralInItemCode") = ""
                        dr("OralInItemVal") = 0
                        oralIntakeSubTotal = 0

                        If IsDBNull(oInfusionTransDt.Rows(i).Item("ITEM")) = False Then
                            dr("ParentInItem") = oInfusionTransDt.Rows(i).Item("ITEM")
                            dr("ParentInItemCode") = ""
                        Else
                            dr("ParentInItem") = ""
                            dr("ParentInItemCode") = ""
                        End If
                        dr("ParentInItemVal") = oInfusionTransDt.Rows(i).Item("ITN_QTY")
                        ParentalInSubTot += Convert.ToDouble(oInfusionTransDt.Rows(i).Item("ITN_QTY"))

                        dr("OtherInItem") = ""
                        dr("OtherInItemCode") = ""
                        dr("OtherInItemVal") = 0
                        dr("NGTOutVal") = 0
                        NGTOutSubTot = 0
                        OthInSubTot = 0


                        dr("OtherOutVal") = 0
                        dr("DrainOutVal1") = 0
                        dr("DrainOutVal2") = 0
                        dr("DrainOutVal3") = 0
                        dr("DrainOutVal4") = 0
                        dr("UrineOutVal") = 0
                        UrineOutSubTot = 0


                        dr("OtherOutItem") = ""
                        dr("OtherOutItemCode") = ""
                        dr("OtherOutItemVal") = 0

                        dr("BladderInItem") = ""
                        dr("BladderInItemCode") = ""
                        dr("BladderInItemVal") = 0

                        dr("BladderOutItem") = ""
                        dr("BladderOutItemCode") = ""
                        dr("BladderOutItemVal") = 0

                        ItemBalance = (oralIntakeSubTotal + ParentalInSubTot + OthInSubTot + BladderInSubTot) - (OtherOutSubTot + DrainOutSubTot + UrineOutSubTot + OtherOutItemSubTot + NGTOutSubTot + BladderOutSubTot)
                        dr("ItemInOutBal") = ItemBalance
                        dr("InfusionCheck") = oInfusionTransDt.Rows(i).Item("ITN_SLNO")

                        itemInTot = (oralIntakeSubTotal + ParentalInSubTot + OthInSubTot + BladderInSubTot)
                        itemOutTot = (OtherOutSubTot + DrainOutSubTot + UrineOutSubTot + OtherOutItemSubTot + NGTOutSubTot + BladderOutSubTot)
                        dr("InTotal") = itemInTot
                        dr("OutTotal") = itemOutTot
                        dt.Rows.Add(dr)
                    Next

                End If
                ' The table is bound even when it has no rows. This keeps the repeater headers,
                ' read further down, present.
                rptr_InOutEntry.DataSource = dt
                rptr_InOutEntry.DataBind()
                RptHead.DataSource = dt
                RptHead.DataBind()
                'FOR CALCULATING THE ITEM BALANCE
                CalculateRepeaterBalance()
                'end FOR CALCULATING THE ITEM BALANCE
                Dim dShiftEnd As DateTime
                Dim dShiftStart As DateTime




                ' The shift bounds are rebuilt here with seconds in the pattern. They follow the
                ' same branch test as the window set near the top, so they cover the same
                ' 06:00-to-06:00 day.
                Dim sShiftEnd As String
                Dim sShiftStart As String
                ' This pattern carries seconds, unlike the one used above.
                If dMinDate <= dCurDate And dMaxDate > dCurDate Then
                    sShiftStart = DateTime.Now.Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00:00 AM"
                    oGenFn.ConvertToDate(sShiftStart, dShiftStart, "dd/MM/yyyy hh:mm:ss tt")

                    sShiftEnd = DateTime.Now.AddDays(1).Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00:00 AM"
                    oGenFn.ConvertToDate(sShiftEnd, dShiftEnd, "dd/MM/yyyy hh:mm:ss tt")
                Else
                    sShiftStart = DateTime.Now.AddDays(-1).Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00:00 AM"
                    oGenFn.ConvertToDate(sShiftStart, dShiftStart, "dd/MM/yyyy hh:mm:ss tt")

                    sShiftEnd = DateTime.Now.Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + " 06:00:00 AM"
                    oGenFn.ConvertToDate(sShiftEnd, dShiftEnd, "dd/MM/yyyy hh:mm:ss tt")
                End If


                ' infusiontransQty is assigned only here, from the infusion quantity total between
                ' shift start and shift end. Otherwise it keeps its starting value of 0.
                infusiontransQty = oObjBll.GetTotalInfusionTransQty(Request.QueryString("IpNo").ToString.Trim, dShiftStart, dShiftEnd, False)

                ' Preview is turned off when the chart day has no summary.
                btnPreview.Disabled = True
            End If

            ' The first child of the repeater's first control is used as the header container for
            ' FindControl. If hddr_txtDate is not found, FindControl returns Nothing, the
            ' assignment below throws, and the error is logged.
            Dim rptDateControl As System.Web.UI.Control = rptr_InOutEntry.Controls.Item(0).Controls.Item(0)
            Dim txtbDate As HtmlControls.HtmlInputText
            If dMinDate <= dCurDate And dMaxDate > dCurDate Then
                txtbDate = rptDateControl.FindControl("hddr_txtDate")
                ' The header date text is the chart day's start and end dates in dd/MM/yyyy,
                ' joined by a hyphen. For a chart day that began yesterday, the Else branch shows
                ' yesterday-today.
                txtbDate.Value = DateTime.Now.Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + "-" + DateTime.Now.AddDays(1).Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            Else
                txtbDate = rptDateControl.FindControl("hddr_txtDate")
                txtbDate.Value = DateTime.Now.AddDays(-1).Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + "-" + DateTime.Now.Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            End If
            ' The infusion transaction total is written to the header balance box only when a
            ' summary row exists and the Val test passes.
            If ION_DT IsNot Nothing AndAlso ION_DT.Rows.Count <> 0 AndAlso Val(infusiontransQty <> 0) Then
                Dim txtbalance As HtmlControls.HtmlInputText = rptDateControl.FindControl("hddr_txtInsfTransBalance")
                txtbalance.Value = infusiontransQty
            End If


            ' The same header date text and balance go into RptHead's first item, so both grids
            ' show the same range.
            Dim RptHDateControl As System.Web.UI.Control = RptHead.Controls.Item(0).Controls.Item(0)
            If dMinDate <= dCurDate And dMaxDate > dCurDate Then
                txtbDate = RptHDateControl.FindControl("hddr_txtDate")
                txtbDate.Value = DateTime.Now.Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + "-" + DateTime.Now.AddDays(1).Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            Else
                txtbDate = RptHDateControl.FindControl("hddr_txtDate")
                txtbDate.Value = DateTime.Now.AddDays(-1).Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) + "-" + DateTime.Now.Date.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture)
            End If
            If ION_DT IsNot Nothing AndAlso ION_DT.Rows.Count <> 0 AndAlso Val(infusiontransQty <> 0) Then
                Dim txtbalance As HtmlControls.HtmlInputText = RptHDateControl.FindControl("hddr_txtInsfTransBalance")
                txtbalance.Value = infusiontransQty
            End If


        Catch ex As Exception
            ' The log entry records the method name, the exception message and the raw request
            ' URL. The exception is not rethrown, so the page still renders.
            oGenFn.AddToLogFile("Method : " + System.Reflection.MethodInfo.GetCurrentMethod.Name + " , Exception: " + ex.Message + " Exception Path : " + System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub


End Class
