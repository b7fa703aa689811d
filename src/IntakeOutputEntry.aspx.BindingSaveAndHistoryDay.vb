' Drives the intake/output charting grid for one admission day: it shows or hides grid cells as
' rows bind, saves or updates the day's entries, and reloads a past day chosen from the history
' list. Several hidden fields carry state across postbacks and tie the handlers together.
' hidShowBladderIrrgn decides whether the bladder irrigation columns appear in the data rows, the
' header and the footer. hdnPageState ("I" or "E") chooses between insert and update on save.
' hidSelDate, hdnminDate and hdnmaxDate hold the selected day and its 6:00 AM to 6:00 AM time
' window. A history "EditRow" command builds one DataTable of entry rows followed by infusion
' rows, with per-row totals and balance, and binds it to both rptr_InOutEntry and RptHead.
Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Linq
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

Partial Public Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

#Region "Repeater Events"

    ''' <summary>
    ''' ItemDatabound for Repeater
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Sub rptr_InOutEntry_ItemDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.RepeaterItemEventArgs) Handles rptr_InOutEntry.ItemDataBound

        ' Only data rows (Item and AlternatingItem) hold the per-entry hidden field and bladder
        ' cells. The header and footer are handled by the blocks below. Each data template must
        ' contain every control looked up here, or the property access on the Nothing result
        ' fails.
        If (e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem) Then
            'show / hide canceled item
            Dim hdnItemCancel As HtmlInputHidden

            hdnItemCancel = CType(e.Item.FindControl("hdnItemCancel"), HtmlInputHidden)
            ' "C" marks a cancelled entry. Setting Visible to False keeps the item in the
            ' repeater's Items collection but stops its markup from rendering. Rows built from
            ' infusions leave ItemCancel empty, so they always show.
            If (hdnItemCancel.Value = "C") Then
                e.Item.Visible = False
            End If

            'show / hide bladder irrigation cells
            Dim tdBladderInItem, tdBladderInVal, tdBladderOutItem, tdBladderOutVal As HtmlTableCell
            tdBladderInItem = CType(e.Item.FindControl("tdBladderInItem"), HtmlTableCell)
            tdBladderInVal = CType(e.Item.FindControl("tdBladderInVal"), HtmlTableCell)
            tdBladderOutItem = CType(e.Item.FindControl("tdBladderOutItem"), HtmlTableCell)
            tdBladderOutVal = CType(e.Item.FindControl("tdBladderOutVal"), HtmlTableCell)
            ' The same flag drives the header and footer blocks, so the cells hidden here stay in
            ' step with their captions and totals. The flag must be set before DataBind runs.
            If hidShowBladderIrrgn.Value = "Y" Then

                tdBladderInItem.Visible = True
                ' Alignment styles are added only when the cells are shown. Hidden cells are not
                ' rendered, so they need no style.
                tdBladderInItem.Attributes.Add("style", "padding-left: 5px; text-align: right;")
                tdBladderInVal.Visible = True
                tdBladderInVal.Attributes.Add("style", "text-align: right")
                tdBladderOutItem.Visible = True
                tdBladderOutVal.Visible = True
                tdBladderOutItem.Attributes.Add("style", "padding-left: 5px; text-align: right;")
                tdBladderOutVal.Attributes.Add("style", "text-align: right")

            Else
                tdBladderInItem.Visible = False
                tdBladderInVal.Visible = False
                tdBladderOutItem.Visible = False
                tdBladderOutVal.Visible = False
            End If

        End If

        ' The header has a group caption per bladder direction, item and quantity sub-headers, and
        ' the overall intake and output captions whose spans depend on the same flag.
        If (e.Item.ItemType = ListItemType.Header) Then
            Dim thBladderIn As HtmlTableCell

            thBladderIn = CType(e.Item.FindControl("thBladderIn"), HtmlTableCell)
            Dim thBladderOut As HtmlTableCell
            thBladderOut = CType(e.Item.FindControl("thBladderOut"), HtmlTableCell)
            Dim thrtBladderInItem As HtmlTableCell
            Dim thrtBladderOutItem As HtmlTableCell
            thrtBladderInItem = CType(e.Item.FindControl("thrtBladderInItem"), HtmlTableCell)
            thrtBladderOutItem = CType(e.Item.FindControl("thrtBladderOutItem"), HtmlTableCell)
            Dim hdrBladderItemIn, hdrBladdermlIn, hdrBladderItemOut, hdrBladdermlOut As HtmlTableCell
            hdrBladderItemIn = CType(e.Item.FindControl("hdrBladderirrItemIn"), HtmlTableCell)
            hdrBladdermlIn = CType(e.Item.FindControl("hdrBladdermlIn"), HtmlTableCell)
            hdrBladderItemOut = CType(e.Item.FindControl("hdrBladderItemOut"), HtmlTableCell)
            hdrBladdermlOut = CType(e.Item.FindControl("hdrBladdermlOut"), HtmlTableCell)
            Dim thCapIntake As HtmlTableCell
            thCapIntake = CType(e.Item.FindControl("thCapIntake"), HtmlTableCell)
            Dim thCapOutput As HtmlTableCell
            thCapOutput = CType(e.Item.FindControl("thCapOutput"), HtmlTableCell)
            If hidShowBladderIrrgn.Value = "Y" Then
                thBladderIn.Visible = True
                ' Each bladder group covers two sub-columns, the item and its ml value, so its
                ' caption spans 2.
                thBladderIn.ColSpan = 2
                thBladderOut.Visible = True
                thBladderOut.ColSpan = 2

                thrtBladderInItem.Visible = True
                thrtBladderOutItem.Visible = True

                hdrBladderItemIn.Visible = True
                hdrBladdermlIn.Visible = True
                hdrBladderItemOut.Visible = True
                hdrBladdermlOut.Visible = True

                ' The caption spans must equal the number of columns under each caption: 11 intake
                ' and 11 output with bladder irrigation shown, against 9 and 9 without.
                thCapIntake.ColSpan = 11
                thCapOutput.ColSpan = 11


            Else
                thBladderIn.Visible = False
                thBladderOut.Visible = False

                thrtBladderInItem.Visible = False
                thrtBladderOutItem.Visible = False

                hdrBladderItemIn.Visible = False
                hdrBladdermlIn.Visible = False
                hdrBladderItemOut.Visible = False
                hdrBladdermlOut.Visible = False
                thCapIntake.ColSpan = 9
                thCapOutput.ColSpan = 9
            End If
        End If

        ' The footer bladder cells mirror the four data-row cells, so the totals line up under
        ' their columns whichever way the flag is set.
        If (e.Item.ItemType = ListItemType.Footer) Then
            Dim thFooterBladderItem As HtmlTableCell
            thFooterBladderItem = CType(e.Item.FindControl("thFooterBladderItem"), HtmlTableCell)
            Dim thFooterBladderVal As HtmlTableCell
            thFooterBladderVal = CType(e.Item.FindControl("thFooterBladderVal"), HtmlTableCell)

            Dim thFooterBladderItemout As HtmlTableCell
            thFooterBladderItemout = CType(e.Item.FindControl("thFooterBladderItemOut"), HtmlTableCell)
            Dim thFooterBladderValOut As HtmlTableCell
            thFooterBladderValOut = CType(e.Item.FindControl("thFooterBladderValOut"), HtmlTableCell)

            If hidShowBladderIrrgn.Value = "Y" Then
                thFooterBladderVal.Visible = True
                thFooterBladderItem.Visible = True

                thFooterBladderItemout.Visible = True
                thFooterBladderValOut.Visible = True
            Else
                thFooterBladderItem.Visible = False
                thFooterBladderVal.Visible = False

                thFooterBladderItemout.Visible = False
                thFooterBladderValOut.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only when validatePage passes, then inserts or updates according to hdnPageState. Any
    ''' other state value does neither but still refreshes the page. A generic warning appears only
    ''' when the save or update fails with errortxt still empty, so an error text filled in by
    ''' SaveData or UpdateData suppresses it.
    ''' </summary>
    Protected Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSave.Click
        Dim objFn As New GenFunction
        'Save function
        If (Me.validatePage) Then
            Dim errortxt As String = ""
            ' "I" means the day has no saved entries yet and "E" means it does. The history
            ' handler sets this flag, and a successful insert here sets it too.
            If hdnPageState.Value = "I" Then
                If (SaveData(errortxt) = True) Then
                    btSave.Enabled = True
                    objFn.RunScript(Me, "ShowError('Info','Data Saved')", False)
                    btnPreview.Disabled = False
                    ' The page moves to edit mode only when the grid actually has rows. A save
                    ' with an empty grid stays in insert mode, so the next click inserts again.
                    If rptr_InOutEntry.Items.Count > 0 Then
                        hdnPageState.Value = "E"
                    End If
                ElseIf errortxt = "" Then
                    objFn.RunScript(Me, "ShowError('Warning','Error, cannot Save')", False)
                End If
            ElseIf hdnPageState.Value = "E" Then
                If UpdateData(errortxt) = True Then
                    objFn.RunScript(Me, "ShowError('Info','Data Updated')", False)
                    btnPreview.Disabled = False
                Else
                    If errortxt = "" Then
                        objFn.RunScript(Me, "ShowError('Warning','Error, Cannot Update')", False)

                    End If
                End If
            End If
            ' Client script setup and the history list are refreshed after either outcome, before
            ' the header date is restamped below.
            ClientSideJavaScriptExecute()
            InitializeHistoryRepeater()
            Dim outdate As DateTime
            ' hidSelDate is filled only when a day was opened from history. Without it, the header
            ' date fields keep whatever binding gave them.
            If hidSelDate.Value <> "" Then
                objFn.ConvertToDate(hidSelDate.Value, outdate, "dd/MM/yyyy")
                ' Reaches into the first item of the entry repeater, its header, to find
                ' hddr_txtDate. The repeater must have been bound with a header template, or
                ' Controls(0) does not exist.
                With rptr_InOutEntry.Controls(0).Controls(0)
                    Dim txtDate As HtmlInputText = CType(.FindControl("hddr_txtDate"), HtmlInputText)
                    ' The text is the selected day in dd/MM/yyyy, a hyphen, then the following day
                    ' in the same format. Invariant culture keeps the slashes fixed whatever the
                    ' server culture.
                    txtDate.Value = hidSelDate.Value & "-" & outdate.AddDays(1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                End With
                ' RptHead is bound to the same table, and its header carries its own copy of the
                ' date field, so both copies are set.
                With RptHead.Controls(0).Controls(0)
                    Dim txtDate As HtmlInputText = DirectCast(.FindControl("hddr_txtDate"), HtmlInputText)
                    txtDate.Value = hidSelDate.Value & "-" & outdate.AddDays(1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                    ' The picker window runs from 6:00 AM of the selected day to 6:00 AM of the
                    ' next. It is written in MM/dd/yyyy, not the dd/MM/yyyy used for display, and
                    ' the history handler writes the same pair.
                    hdnminDate.Value = outdate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " 06:00 " & "AM"
                    hdnmaxDate.Value = outdate.AddDays(1).Date.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " 06:00 " & "AM"
                End With
            End If
            LoadPreviousData()

        End If
        ' These scripts are registered on every click, even when validation fails, so the client
        ' time and date pickers are set up again after the postback.
        objFn.RunScript(Me, "SetTimePicker();", True)
        objFn.RunScript(Me, "setMaxTime();", True)
        objFn.RunScript(Me, "Initializedatepicker();", True)
        objFn.RunScript(Me, "DivlistHeight();", False)
    End Sub

#End Region

#Region "From History"
    ''' <summary>
    ''' Only the "EditRow" command is handled, and other command names fall through. Any exception
    ''' is logged and swallowed, so the page renders with whatever state was set before the failure
    ''' and the user sees no message.
    ''' </summary>
    Protected Sub rptr_History_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptr_History.ItemCommand
        Try
            Dim itemSlCount As Integer = 0
            Dim objFn As New GenFunction
            Dim dtInout As DataTable
            Dim dtEntryDetailrepeat As DataTable
            Dim objdto As New IntakeOutputDto
            Dim objBLL As New IntakeOutputBLL
            Dim strSelDate As String = ""
            Dim dblInfusionTotal As Double = 0

            Dim dtInfusion As DataTable
            Select Case e.CommandName
                Case "EditRow"
                    ' Request's default indexer searches the query string, form, cookies and
                    ' server variables, and its keys are case-insensitive. "IPNo" here and "IpNo"
                    ' below reach the same value.
                    objdto.IPNO = Request("IPNo")
                    ' The command argument is the history row's day in dd/MM/yyyy. It is parsed
                    ' into the DTO date and also kept in hidSelDate.
                    strSelDate = e.CommandArgument.ToString

                    objFn.ConvertToDate(strSelDate, objdto.INDATE, "dd/MM/yyyy")
                    ' Kept so SaveButton_Click can rebuild the header date range and picker window
                    ' on later postbacks.
                    hidSelDate.Value = strSelDate
                    ' If no summary row comes back for this admission and day, the whole rebuild
                    ' below is skipped. The grid, page state and client scripts then stay as they
                    ' were.
                    dtInout = objBLL.GetInOutSummary(objdto, True)

                    ' Column names must match the bindings in both repeater templates. Columns.Add
                    ' with only a name creates String columns, so every number assigned below is
                    ' stored as text. Lookups such as "slno" match "SlNo" because DataTable column
                    ' names are found case-insensitively when no exact-case match exists.
                    Dim tblEntryRepeat As New DataTable
                    tblEntryRepeat.Columns.Add("SlNo")
                    tblEntryRepeat.Columns.Add("ItemSlno")
                    tblEntryRepeat.Columns.Add("DbSerialNo")
                    tblEntryRepeat.Columns.Add("ItemCancel")
                    tblEntryRepeat.Columns.Add("ItemOrder")
                    tblEntryRepeat.Columns.Add("InOutTime")
                    tblEntryRepeat.Columns.Add("OralInItem")
                    tblEntryRepeat.Columns.Add("IntakeNGT")
                    tblEntryRepeat.Columns.Add("OralInItemCode")
                    tblEntryRepeat.Columns.Add("OralInItemVal")

                    tblEntryRepeat.Columns.Add("ParentInItem")
                    tblEntryRepeat.Columns.Add("ParentInItemCode")
                    tblEntryRepeat.Columns.Add("ParentInItemVal")


                    tblEntryRepeat.Columns.Add("OtherInItem")
                    tblEntryRepeat.Columns.Add("OtherInItemCode")
                    tblEntryRepeat.Columns.Add("OtherInItemVal")
                    tblEntryRepeat.Columns.Add("OtherOutVal")
                    tblEntryRepeat.Columns.Add("DrainOutVal1")
                    tblEntryRepeat.Columns.Add("DrainOutVal2")
                    tblEntryRepeat.Columns.Add("DrainOutVal3")
                    tblEntryRepeat.Columns.Add("DrainOutVal4")
                    tblEntryRepeat.Columns.Add("UrineOutVal")
                    tblEntryRepeat.Columns.Add("OtherOutItem")
                    tblEntryRepeat.Columns.Add("OtherOutItemCode")
                    tblEntryRepeat.Columns.Add("OtherOutItemVal")
                    tblEntryRepeat.Columns.Add("ItemInOutBal")
                    tblEntryRepeat.Columns.Add("NGTOutVal")
                    tblEntryRepeat.Columns.Add("InfusionCheck")
                    tblEntryRepeat.Columns.Add("Remarks")
                    tblEntryRepeat.Columns.Add("InTotal")
                    tblEntryRepeat.Columns.Add("OutTotal")

                    tblEntryRepeat.Columns.Add("BladderInItem")
                    tblEntryRepeat.Columns.Add("BladderInItemCode")
                    tblEntryRepeat.Columns.Add("BladderInItemVal")

                    tblEntryRepeat.Columns.Add("BladderOutItem")
                    tblEntryRepeat.Columns.Add("BladderOutItemCode")
                    tblEntryRepeat.Columns.Add("BladderOutItemVal")
                    If Not dtInout Is Nothing AndAlso dtInout.Rows.Count > 0 Then
                        ' The first summary row's SLNO is the key for the day's record. It is
                        ' reused for the detail and infusion queries and kept in hdnDbserialNo for
                        ' later saves.
                        hdnDbserialNo.Value = dtInout.Rows(0)("SLNO")
                        objdto.SLNO = dtInout.Rows(0)("SLNO")
                        txt_PatWeight.Value = dtInout.Rows(0)("WEIGHT")
                        dtEntryDetailrepeat = objBLL.GetInoutEntryDetails(objdto, False)
                        '----for entry grid , below code to display the result based on time----'
                        If dtEntryDetailrepeat.Rows.Count > 0 Then
                            ' Sorts the entries by IntakeTime so row numbers follow the clock.
                            ' CopyToDataTable throws on an empty row set, which is why the count
                            ' check guards this call.
                            dtEntryDetailrepeat = dtEntryDetailrepeat.Select("", "IntakeTime").CopyToDataTable()
                        End If

                        ' Infusions for this admission between the selected day and the next. They
                        ' are appended after the charted entries as read-only parenteral rows.
                        dtInfusion = objBLL.GetInfutionforIntake(objdto.INDATE, objdto.INDATE.AddDays(1), Request("IpNo"), objdto.SLNO)
                        Dim dblInOralItem, dbltotforparent, dbltotforOther, dbltotOutDrain As Double
                        Dim dblUrineOut, dbltotOtherOut, dblTotOtherOutItem, dblNGTOutTot As Double
                        Dim dblBladderIn, dblBladderOut As Double
                        Dim dblItemBal As Double

                        Dim drEntrytbl As DataRow
                        Dim entryIndex As Integer
                        ' Every accumulator is reset at the top of each pass. The totals and
                        ' balance written to each row therefore cover that row alone, not a
                        ' running sum.
                        For entryIndex = 0 To dtEntryDetailrepeat.Rows.Count - 1
                            dblInOralItem = 0
                            dbltotforparent = 0
                            dbltotforOther = 0
                            dbltotOtherOut = 0
                            dbltotOutDrain = 0
                            dblUrineOut = 0
                            dblTotOtherOutItem = 0
                            dblItemBal = 0
                            dblNGTOutTot = 0
                            dblBladderIn = 0
                            dblBladderOut = 0

                            drEntrytbl = tblEntryRepeat.NewRow()

                            ' SlNo and ItemSlno both take the 1-based position in the sorted
                            ' order. ItemOrder keeps the stored INSLNO, so display numbering and
                            ' stored order can differ.
                            drEntrytbl.Item("slno") = entryIndex + 1
                            drEntrytbl.Item("ItemSlno") = entryIndex + 1
                            drEntrytbl.Item("DbSerialNo") = dtEntryDetailrepeat.Rows(entryIndex).Item("SLNO")
                            drEntrytbl.Item("ItemCancel") = dtEntryDetailrepeat.Rows(entryIndex).Item("IN_CANCEL")
                            drEntrytbl.Item("ItemOrder") = dtEntryDetailrepeat.Rows(entryIndex).Item("INSLNO")
                            drEntrytbl.Item("InOutTime") = dtEntryDetailrepeat.Rows(entryIndex).Item("INTIME")
                            ' A stored item code is turned into a display name by looking it up in
                            ' the item list for its category ("FIRSTIN" here). A DBNull code
                            ' leaves both the name and the code blank.
                            If Not IsDBNull(dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_OR")) Then
                                drEntrytbl.Item("OralInItem") = objBLL.GetInOutItem("", "", "FIRSTIN", "1", dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_OR").ToString, "").Rows(0).Item("ITEM")
                                drEntrytbl.Item("OralInItemCode") = dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_OR")
                            Else
                                drEntrytbl.Item("OralInItem") = ""
                                drEntrytbl.Item("OralInItemCode") = ""

                            End If
                            drEntrytbl.Item("IntakeNGT") = dtEntryDetailrepeat.Rows(entryIndex).Item("ION_INTAKENGT").ToString
                            drEntrytbl.Item("OralInItemVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("VALUE_ORA")
                            dblInOralItem = dblInOralItem + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("VALUE_ORA"))
                            If Not IsDBNull(dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_PAR")) Then

                                Dim dttemp As DataTable
                                ' The parenteral lookup tolerates a code with no match and shows a
                                ' blank name. The oral, other and bladder lookups read the first
                                ' row directly.
                                dttemp = objBLL.GetInOutItem("", "", "SECONDIN", "1", dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_PAR").ToString, "")
                                If dttemp.Rows.Count > 0 Then
                                    drEntrytbl.Item("ParentInItem") = dttemp.Rows(0).Item("ITEM")
                                Else
                                    drEntrytbl.Item("ParentInItem") = ""
                                End If

                                drEntrytbl.Item("ParentInItemCode") = dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_PAR")
                            Else
                                drEntrytbl.Item("ParentInItem") = ""
                                drEntrytbl.Item("ParentInItemCode") = ""
                            End If

                            drEntrytbl.Item("ParentInItemVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("VALUE_PAR")
                            dbltotforparent = dbltotforparent + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("VALUE_PAR"))
                            If Not IsDBNull(dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_OTH")) Then
                                drEntrytbl.Item("OtherInItem") = objBLL.GetInOutItem("", "", "THIRDIN", "1", dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_OTH").ToString, "").Rows(0).Item("ITEM")
                                drEntrytbl.Item("OtherInItemCode") = dtEntryDetailrepeat.Rows(entryIndex).Item("ITEM_OTH")
                            Else
                                drEntrytbl.Item("OtherInItem") = ""
                                drEntrytbl.Item("OtherInItemCode") = ""
                            End If
                            drEntrytbl.Item("OtherInItemVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("VALUE_OTH")
                            dbltotforOther = dbltotforOther + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("VALUE_OTH"))
                            ' The OUT_NGT value fills the OtherOutVal column and counts toward
                            ' output. NGTOUT below is a separate column.
                            drEntrytbl.Item("OtherOutVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_NGT")
                            dbltotOtherOut = dbltotOtherOut + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_NGT"))
                            ' The four drain columns are shown separately but summed into one
                            ' drain total. For example, 10, 20, 0 and 5 give 35.
                            drEntrytbl.Item("DrainOutVal1") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_DRAIN1")
                            dbltotOutDrain = dbltotOutDrain + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_DRAIN1"))
                            drEntrytbl.Item("DrainOutVal2") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_DRAIN2")
                            dbltotOutDrain = dbltotOutDrain + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_DRAIN2"))
                            drEntrytbl.Item("DrainOutVal3") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_DRAIN3")
                            dbltotOutDrain = dbltotOutDrain + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_DRAIN3"))
                            drEntrytbl.Item("DrainOutVal4") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_DRAIN4")
                            dbltotOutDrain = dbltotOutDrain + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_DRAIN4"))
                            drEntrytbl.Item("UrineOutVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_URINE")
                            dblUrineOut = dblUrineOut + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_URINE"))

                            If Not IsDBNull(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_OTHITEM")) Then
                                drEntrytbl.Item("OtherOutItem") = objBLL.GetInOutItem("", "", "FOURTHOUT", "1", dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_OTHITEM").ToString, "").Rows(0).Item("ITEM")
                                drEntrytbl.Item("OtherOutItemCode") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_OTHITEM")
                            Else
                                drEntrytbl.Item("OtherOutItem") = ""
                                drEntrytbl.Item("OtherOutItemCode") = ""
                            End If
                            drEntrytbl.Item("OtherOutItemVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_OTHVALUE")
                            dblTotOtherOutItem = dblTotOtherOutItem + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_OTHVALUE"))

                            ' NGTOUT may be null. It then shows as blank and counts as 0 in the
                            ' totals.
                            If Not IsDBNull(dtEntryDetailrepeat.Rows(entryIndex).Item("NGTOUT")) Then
                                drEntrytbl.Item("NGTOutVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("NGTOUT")
                            Else
                                drEntrytbl.Item("NGTOutVal") = ""
                            End If

                            dblNGTOutTot = CDbl(If(IsDBNull(dtEntryDetailrepeat.Rows(entryIndex).Item("NGTOUT")), 0, dtEntryDetailrepeat.Rows(entryIndex).Item("NGTOUT")))
                            ' Bladder intake names are looked up in the "FIRSTIN" category, the
                            ' same one used for oral intake. Bladder output names use "FIRSTOUT".
                            If Not IsDBNull(dtEntryDetailrepeat.Rows(entryIndex).Item("BLADDERINITEM")) Then
                                drEntrytbl.Item("BladderInItem") = objBLL.GetInOutItem("", "", "FIRSTIN", "1", dtEntryDetailrepeat.Rows(entryIndex).Item("BLADDERINITEM").ToString, "").Rows(0).Item("ITEM")
                                drEntrytbl.Item("BladderInItemCode") = dtEntryDetailrepeat.Rows(entryIndex).Item("BLADDERINITEM")
                            Else
                                drEntrytbl.Item("BladderInItem") = ""
                                drEntrytbl.Item("BladderInItemCode") = ""
                            End If
                            drEntrytbl.Item("BladderInItemVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("IN_BLADDERVALUE")
                            dblBladderIn = dblBladderIn + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("IN_BLADDERVALUE"))

                            If Not IsDBNull(dtEntryDetailrepeat.Rows(entryIndex).Item("BLADDEROUTITEM")) Then
                                drEntrytbl.Item("BladderOutItem") = objBLL.GetInOutItem("", "", "FIRSTOUT", "1", dtEntryDetailrepeat.Rows(entryIndex).Item("BLADDEROUTITEM").ToString, "").Rows(0).Item("ITEM")
                                drEntrytbl.Item("BladderOutItemCode") = dtEntryDetailrepeat.Rows(entryIndex).Item("BLADDEROUTITEM")
                            Else
                                drEntrytbl.Item("BladderOutItem") = ""
                                drEntrytbl.Item("BladderOutItemCode") = ""
                            End If
                            drEntrytbl.Item("BladderOutItemVal") = dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_BLADDERVALUE")
                            dblBladderOut = dblBladderOut + Convert.ToDouble(dtEntryDetailrepeat.Rows(entryIndex).Item("OUT_BLADDERVALUE"))


                            ' ITN_SLNO from the entry row fills InfusionCheck. Infusion rows below
                            ' fill the same column from the infusion record.
                            drEntrytbl.Item("InfusionCheck") = dtEntryDetailrepeat.Rows(entryIndex).Item("ITN_SLNO")

                            ' Val reads the leading numeric part of the text and returns 0 for
                            ' blank or non-numeric text. For example, "150" gives 150, "" gives 0
                            ' and "12ml" gives 12, so NGT intake never throws.
                            Dim dblNGTIntake As Double = Val(dtEntryDetailrepeat.Rows(entryIndex).Item("ION_INTAKENGT").ToString)
                            ' Intake (oral, parenteral, other, bladder in, NGT) minus output (the
                            ' remaining amounts). For example, 200 + 100 + 0 + 0 + 0 − (0 + 50 +
                            ' 150 + 0 + 0 + 0) = 100.
                            dblItemBal = dblInOralItem + dbltotforparent + dbltotforOther + dblBladderIn + dblNGTIntake - (dbltotOtherOut + dbltotOutDrain + dblUrineOut + dblTotOtherOutItem + dblNGTOutTot + dblBladderOut)

                            drEntrytbl.Item("ItemInOutBal") = dblItemBal
                            ' InTotal and OutTotal are the two halves of the balance above, so
                            ' ItemInOutBal always equals InTotal minus OutTotal for the row.
                            drEntrytbl.Item("InTotal") = dblInOralItem + dbltotforparent + dbltotforOther + dblBladderIn + dblNGTIntake
                            drEntrytbl.Item("OutTotal") = dbltotOtherOut + dbltotOutDrain + dblUrineOut + dblTotOtherOutItem + dblNGTOutTot + dblBladderOut
                            drEntrytbl.Item("Remarks") = dtEntryDetailrepeat.Rows(entryIndex).Item("IOC_REMARKS")
                            tblEntryRepeat.Rows.Add(drEntrytbl)
                        Next
                        ' Each infusion becomes a grid row whose only non-zero amount is the
                        ' parenteral quantity ITN_QTY. For example, an infusion of 500 gives
                        ' InTotal 500, OutTotal 0 and balance 500.
                        If dtInfusion.Rows.Count > 0 Then
                            For itemSlCount = 0 To dtInfusion.Rows.Count - 1
                                Dim parentVal, OralItemVal As Double
                                Dim othOut, othItemOut, ngtOut, drainOutVal, othIn, urineOut, bladderOut As Double
                                Dim itemBal, bladderIn As Double

                                OralItemVal = 0
                                parentVal = 0
                                othIn = 0
                                othOut = 0
                                drainOutVal = 0
                                urineOut = 0
                                othItemOut = 0
                                itemBal = 0
                                ngtOut = 0
                                bladderIn = 0
                                bladderOut = 0
                                drEntrytbl = tblEntryRepeat.NewRow()
                                ' SlNo continues after the entry rows, while ItemSlno restarts at
                                ' 1 for infusions. With three entry rows, the first infusion gets
                                ' SlNo 4 and ItemSlno 1.
                                drEntrytbl.Item("slno") = tblEntryRepeat.Rows.Count + 1

                                drEntrytbl.Item("ItemSlno") = itemSlCount + 1
                                ' DbSerialNo, ItemCancel, ItemOrder, IntakeNGT and Remarks are
                                ' never set for infusion rows and stay DBNull. The hidden cancel
                                ' field is therefore not "C" and the row stays visible.
                                drEntrytbl.Item("InOutTime") = dtInfusion.Rows(itemSlCount).Item("ITD_STARTTIME")
                                drEntrytbl.Item("OralInItem") = ""
                                drEntrytbl.Item("OralInItemCode") = ""
                                drEntrytbl.Item("OralInItemVal") = 0
                                OralItemVal = 0
                                If Not IsDBNull(dtInfusion.Rows(itemSlCount).Item("ITEM")) Then

                                    drEntrytbl.Item("ParentInItem") = dtInfusion.Rows(itemSlCount).Item("ITEM")
                                    ' Infusion records supply the item name only, so the code is
                                    ' left blank.
                                    drEntrytbl.Item("ParentInItemCode") = ""
                                Else
                                    drEntrytbl.Item("ParentInItem") = ""
                                    drEntrytbl.Item("ParentInItemCode") = ""
                                End If

                                drEntrytbl.Item("ParentInItemVal") = dtInfusion.Rows(itemSlCount).Item("ITN_QTY")
                                parentVal = parentVal + Convert.ToDouble(dtInfusion.Rows(itemSlCount).Item("ITN_QTY"))
                                drEntrytbl.Item("OtherInItem") = ""
                                drEntrytbl.Item("OtherInItemCode") = ""
                                drEntrytbl.Item("OtherInItemVal") = 0
                                drEntrytbl.Item("NGTOutVal") = 0
                                ngtOut = 0
                                othIn = 0
                                drEntrytbl.Item("OtherOutVal") = 0
                                drEntrytbl.Item("DrainOutVal1") = 0

                                drEntrytbl.Item("DrainOutVal2") = 0
                                drEntrytbl.Item("DrainOutVal3") = 0
                                drEntrytbl.Item("DrainOutVal4") = 0
                                drEntrytbl.Item("UrineOutVal") = 0
                                urineOut = 0
                                drEntrytbl.Item("BladderInItem") = ""
                                drEntrytbl.Item("BladderInItemCode") = ""
                                drEntrytbl.Item("BladderInItemVal") = 0

                                drEntrytbl.Item("BladderOutItem") = ""
                                drEntrytbl.Item("BladderOutItemCode") = ""
                                drEntrytbl.Item("BladderOutItemVal") = 0

                                drEntrytbl.Item("OtherOutItem") = ""
                                drEntrytbl.Item("OtherOutItemCode") = ""

                                drEntrytbl.Item("OtherOutItemVal") = 0
                                ' The terms other than parentVal are all zero here. The formula
                                ' mirrors the entry-row balance, without the NGT intake term.
                                itemBal = OralItemVal + parentVal + othIn + bladderIn - (othOut + drainOutVal + urineOut + othItemOut + ngtOut + bladderOut)
                                drEntrytbl.Item("ItemInOutBal") = itemBal
                                drEntrytbl.Item("InTotal") = OralItemVal + parentVal + othIn + bladderIn
                                drEntrytbl.Item("OutTotal") = othOut + drainOutVal + urineOut + othItemOut + ngtOut + bladderOut
                                drEntrytbl.Item("InfusionCheck") = dtInfusion.Rows(itemSlCount).Item("ITN_SLNO")

                                tblEntryRepeat.Rows.Add(drEntrytbl)


                            Next
                        End If
                        ' Both repeaters bind to the same table. rptr_InOutEntry renders the rows,
                        ' and RptHead is read below for its header date field.
                        rptr_InOutEntry.DataSource = tblEntryRepeat
                        rptr_InOutEntry.DataBind()

                        RptHead.DataSource = tblEntryRepeat
                        RptHead.DataBind()

                        ' Runs after both bindings, so it works on the items just created from
                        ' this table.
                        CalculateRepeaterBalance()
                        ' The window is 6:00:00 AM of the day to 5:59:00 AM of the next. It is
                        ' built by joining the date's current-culture text with a time string and
                        ' converting the result implicitly to DateTime, so the conversion depends
                        ' on the server culture reading back its own date format.
                        Dim dtBeginDateTime As DateTime = CStr(objdto.INDATE) & " 06:00:00 " & "AM"
                        Dim dtEndDateTime As DateTime = CStr(objdto.INDATE.AddDays(1)) & " 05:59:00 " & "AM"
                        ' The total infused quantity for that window fills the
                        ' hddr_txtInsfTransBalance field in both headers.
                        dblInfusionTotal = objBLL.GetTotalInfusionTransQty(Request.QueryString("IpNo").ToString().Trim(), dtBeginDateTime, dtEndDateTime, False)
                        With rptr_InOutEntry.Controls(0).Controls(0)
                            ' Same day-range text as SaveButton_Click writes, built from the
                            ' parsed day rather than by reparsing hidSelDate.
                            CType(.FindControl("hddr_txtDate"), HtmlInputText).Value = hidSelDate.Value & "-" & objdto.INDATE.AddDays(1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                            If Not dtInout Is Nothing AndAlso dtInout.Rows.Count <> 0 Then
                                CType(.FindControl("hddr_txtInsfTransBalance"), HtmlInputText).Value = dblInfusionTotal
                            End If
                        End With
                        With RptHead.Controls(0).Controls(0)
                            CType(.FindControl("hddr_txtDate"), HtmlInputText).Value = hidSelDate.Value & "-" & objdto.INDATE.AddDays(1).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                            If Not dtInout Is Nothing AndAlso dtInout.Rows.Count <> 0 Then
                                CType(.FindControl("hddr_txtInsfTransBalance"), HtmlInputText).Value = dblInfusionTotal
                            End If
                        End With
                        ' Edit mode and preview follow whether the day has charted entries. A day
                        ' with only infusions stays in insert mode with preview disabled.
                        If Not dtEntryDetailrepeat Is Nothing AndAlso dtEntryDetailrepeat.Rows.Count > 0 Then
                            hdnPageState.Value = "E"
                            btnPreview.Disabled = False
                        Else
                            hdnPageState.Value = "I"
                            btnPreview.Disabled = True
                        End If
                        ' Switches the client view from the history list to the entry grid and its
                        ' heading.
                        objFn.RunScript(Me, "$('#ListHistory').hide();", True)
                        objFn.RunScript(Me, "$('#EntryList,#DivHead').show();", True)
                        ' The same 6:00 AM to 6:00 AM picker window that SaveButton_Click restores
                        ' on later postbacks.
                        hdnminDate.Value = objdto.INDATE.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " 06:00 " & "AM"
                        hdnmaxDate.Value = objdto.INDATE.AddDays(1).Date.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & " 06:00 " & "AM"
                        objFn.RunScript(Me, "SetTimePicker();", True)
                        ' KeyPressOnTextcalculation is registered only on this path, not in
                        ' SaveButton_Click.
                        objFn.RunScript(Me, "KeyPressOnTextcalculation();", True)
                        objFn.RunScript(Me, "setMaxTime();", True)
                        objFn.RunScript(Me, "Initializedatepicker();", True)
                        objFn.RunScript(Me, "DivlistHeight();", False)
                    End If


            End Select
        Catch ex As Exception
            ' The log line carries the handler's name, the exception message and the raw request
            ' URL. The exception object is passed along with them.
            Dim objFn As New GenFunction
            objFn.AddToLogFile("Method : " & Reflection.MethodBase.GetCurrentMethod.Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try

    End Sub

#End Region

End Class
