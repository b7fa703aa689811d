' Handles the commands raised by the intake/output charting repeater. The repeater's items keep
' their data in hidden inputs, and its footer is the entry form. AddRow validates the footer,
' rebuilds a DataTable from every item's hidden fields, then either updates the row being edited
' or appends a new one, rebinds both repeaters and recalculates the balance. EditRow copies one
' item into the footer, so a later AddRow updates that row in place. DeleteRow marks a row
' cancelled, and ClearTxt resets the footer. Every command that does not exit early then
' re-registers the client scripts and refreshes the header date range and the min/max time window
' from hidSelDate.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Globalization
Partial Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Shared handler for the four command names. Nothing outside the page's controls is read or
    ''' written. The repeater is the only store for rows, so each postback rebuilds its DataTable
    ''' from the controls and does not carry one over from an earlier request.
    ''' </summary>
    Protected Sub rptr_InOutEntry_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptr_InOutEntry.ItemCommand
        ' Scratch table with one untyped (string) column per value kept on a repeater item. Column
        ' names must match the binding expressions used by rptr_InOutEntry and RptHead, because
        ' both repeaters are bound to this table.
        Dim dtFixedInOutCharting As New DataTable
        Dim dateval As String
        Dim dRow As DataRow
        ' Slno numbers the rebuilt rows from 1 in display order. returnslno ends up holding the
        ' ItemSlno of the last item, which is used to number a new row.
        Dim Slno, returnslno As Integer
        Slno = 0
        returnslno = 0
        Dim objval As New GenFunction
        dtFixedInOutCharting.Columns.Add("slno")
        dtFixedInOutCharting.Columns.Add("ItemSlno")
        dtFixedInOutCharting.Columns.Add("DbSerialNo")
        dtFixedInOutCharting.Columns.Add("ItemOrder")
        dtFixedInOutCharting.Columns.Add("ItemCancel")
        dtFixedInOutCharting.Columns.Add("InOutTime")
        dtFixedInOutCharting.Columns.Add("OralInItem")
        dtFixedInOutCharting.Columns.Add("IntakeNGT")
        dtFixedInOutCharting.Columns.Add("OralInItemCode")
        dtFixedInOutCharting.Columns.Add("OralInItemVal")
        dtFixedInOutCharting.Columns.Add("ParentInItem")
        dtFixedInOutCharting.Columns.Add("ParentInItemCode")
        dtFixedInOutCharting.Columns.Add("ParentInItemVal")
        dtFixedInOutCharting.Columns.Add("OtherInItem")
        dtFixedInOutCharting.Columns.Add("OtherInItemCode")
        dtFixedInOutCharting.Columns.Add("OtherInItemVal")
        dtFixedInOutCharting.Columns.Add("OtherOutVal")
        dtFixedInOutCharting.Columns.Add("DrainOutVal1")
        dtFixedInOutCharting.Columns.Add("DrainOutVal2")
        dtFixedInOutCharting.Columns.Add("DrainOutVal3")
        dtFixedInOutCharting.Columns.Add("DrainOutVal4")
        dtFixedInOutCharting.Columns.Add("UrineOutVal")
        dtFixedInOutCharting.Columns.Add("OtherOutItem")
        dtFixedInOutCharting.Columns.Add("OtherOutItemCode")
        dtFixedInOutCharting.Columns.Add("OtherOutItemVal")
        dtFixedInOutCharting.Columns.Add("ItemInOutBal")
        dtFixedInOutCharting.Columns.Add("NGTOutVal")
        dtFixedInOutCharting.Columns.Add("InfusionCheck")
        dtFixedInOutCharting.Columns.Add("Remarks")
        dtFixedInOutCharting.Columns.Add("InTotal")
        dtFixedInOutCharting.Columns.Add("OutTotal")
        dtFixedInOutCharting.Columns.Add("BladderInItem")
        dtFixedInOutCharting.Columns.Add("BladderInItemCode")
        dtFixedInOutCharting.Columns.Add("BladderInItemVal")
        dtFixedInOutCharting.Columns.Add("BladderOutItem")
        dtFixedInOutCharting.Columns.Add("BladderOutItemCode")
        dtFixedInOutCharting.Columns.Add("BladderOutItemVal")

        ' Only AddRow and DeleteRow rebind the repeaters. EditRow and ClearTxt change only the
        ' footer's input values.
        Select Case e.CommandName
            Case "AddRow"
                Dim dt As DateTime
                Dim seltimeval As DateTime
                Dim selecteddateto As DateTime
                Dim lvitem As Control
                ' The footer is the last child of the repeater's Controls collection, and its
                ' Controls(0) is the container that FindControl searches for the footer inputs.
                lvitem = rptr_InOutEntry.Controls(rptr_InOutEntry.Controls.Count - 1).Controls(0)

                ' An empty time aborts the add before anything is rebuilt. The client scripts are
                ' registered again because the early Exit Sub skips the common script calls at the
                ' end of the handler.
                If DirectCast(lvitem.FindControl("txt_FooterTime"), HtmlInputText).Value.Length = 0 Then
                    objval.RunScript(Me, "ShowError('Warning','Time Not selected');", False)
                    DirectCast(lvitem.FindControl("txt_FooterTime"), HtmlInputText).Focus()
                    objval.RunScript(Me, "ResetRepeater()", False)
                    objval.RunScript(Me, "Initializedatepicker();", True)
                    objval.RunScript(Me, "DivlistHeight();", False)
                    Exit Sub
                Else
                    Try
                        dateval = DirectCast(lvitem.FindControl("txt_FooterTime"), HtmlInputText).Value
                        ' ConvertToDate returns False when the text does not match the "dd/MM/yyyy
                        ' hh:mm tt" pattern and otherwise fills dt. A False result takes the
                        ' format-mismatch branch below.
                        If objval.ConvertToDate(dateval, dt, "dd/MM/yyyy hh:mm tt") Then

                            ' When a chart date is selected, the entry must fall on that date or
                            ' the day after it. For selected day D, a time on D or D+1 passes, and
                            ' a time on D-1 or D+2 is rejected. The check compares dates only, so
                            ' any hour on D+1 is accepted here.
                            If hidSelDate.Value <> "" Then
                                objval.ConvertToDate(hidSelDate.Value, selecteddateto, "dd/MM/yyyy")
                                If dt.Date > selecteddateto.Date.AddDays(1) Or dt.Date < selecteddateto.Date Then
                                    objval.RunScript(Me, "ShowError('Warning','Select Time In Selected Date');", False)
                                    objval.RunScript(Me, "ResetRepeater()", False)
                                    objval.RunScript(Me, "Initializedatepicker();", True)
                                    objval.RunScript(Me, "DivlistHeight();", False)
                                    DirectCast(lvitem.FindControl("txt_FooterTime"), HtmlInputText).Focus()
                                    Exit Sub
                                End If

                            End If


                        Else
                            objval.RunScript(Me, "ShowError('Warning','Time Format Mismatch');", False)
                            DirectCast(lvitem.FindControl("txt_FooterTime"), HtmlInputText).Focus()
                            objval.RunScript(Me, "ResetRepeater()", False)
                            objval.RunScript(Me, "Initializedatepicker();", True)
                            objval.RunScript(Me, "DivlistHeight();", False)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        objval.RunScript(Me, "ShowError('Warning','Time Format Mismatch');", False)
                        DirectCast(lvitem.FindControl("txt_FooterTime"), HtmlInputText).Focus()
                        objval.RunScript(Me, "ResetRepeater()", False)
                        objval.RunScript(Me, "Initializedatepicker();", True)
                        objval.RunScript(Me, "DivlistHeight();", False)
                        Exit Sub
                    End Try
                End If


                ' An empty quantity is set to 0 (the Integer becomes the string "0"), so the saved
                ' row never holds an empty value. A non-zero quantity needs an item: either a
                ' typed name or a picked code is enough, and only both being empty is rejected.
                If DirectCast(lvitem.FindControl("txt_FooterInOralVal"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterInOralVal"), HtmlInputText).Value = 0

                ElseIf DirectCast(lvitem.FindControl("txt_FooterInOralVal"), HtmlInputText).Value <> "0" AndAlso (DirectCast(lvitem.FindControl("txt_FooterInOralItem"), HtmlInputText).Value = "" And DirectCast(lvitem.FindControl("hdn_FooterInOralItemCode"), HtmlInputHidden).Value = "") Then
                    objval.RunScript(Me, "ShowError('Warning','Select or enter oral items !.');", False)

                    objval.RunScript(Me, "Initializedatepicker();", True)
                    objval.RunScript(Me, "DivlistHeight();", False)
                    Exit Sub
                End If
                ' The parenteral intake uses the same rule: empty becomes 0, and a non-zero value
                ' needs an item name or a code.
                If DirectCast(lvitem.FindControl("txt_FooterInParentialVal"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterInParentialVal"), HtmlInputText).Value = 0
                ElseIf DirectCast(lvitem.FindControl("txt_FooterInParentialVal"), HtmlInputText).Value <> "0" AndAlso (DirectCast(lvitem.FindControl("txt_FooterInParentialItem"), HtmlInputText).Value = "" And DirectCast(lvitem.FindControl("hdn_FooterInParentialItemCode"), HtmlInputHidden).Value = "") Then
                    objval.RunScript(Me, "ShowError('Warning','Select or enter parenteral items !.');", False)

                    objval.RunScript(Me, "Initializedatepicker();", True)
                    objval.RunScript(Me, "DivlistHeight();", False)
                    Exit Sub
                End If
                ' The other intake uses the same rule: empty becomes 0, and a non-zero value needs
                ' an item name or a code.
                If DirectCast(lvitem.FindControl("txt_FooterInOtherVal"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterInOtherVal"), HtmlInputText).Value = 0
                ElseIf DirectCast(lvitem.FindControl("txt_FooterInOtherVal"), HtmlInputText).Value <> "0" AndAlso (DirectCast(lvitem.FindControl("txt_FooterInOtherItem"), HtmlInputText).Value = "" And DirectCast(lvitem.FindControl("hdn_FooterInOtherItemCode"), HtmlInputHidden).Value = "") Then
                    objval.RunScript(Me, "ShowError('Warning','Select or enter other intake items!.');", False)

                    objval.RunScript(Me, "Initializedatepicker();", True)
                    objval.RunScript(Me, "DivlistHeight();", False)
                    Exit Sub
                End If

                'hidShowBladderIrrgn
                If hidShowBladderIrrgn.Value = "Y" Then
                    If DirectCast(lvitem.FindControl("txt_FooterInBladderVal"), HtmlInputText).Value.Length = 0 Then
                        DirectCast(lvitem.FindControl("txt_FooterInBladderVal"), HtmlInputText).Value = 0
                    ElseIf DirectCast(lvitem.FindControl("txt_FooterInBladderVal"), HtmlInputText).Value <> "0" AndAlso (DirectCast(lvitem.FindControl("txt_FooterInBladderItem"), HtmlInputText).Value = "" And DirectCast(lvitem.FindControl("hdn_FooterInBladder"), HtmlInputHidden).Value = "") Then
                        objval.RunScript(Me, "ShowError('Warning','Select or enter  bladder irrigation!.');", False)
                        objval.RunScript(Me, "Initializedatepicker();", True)
                        objval.RunScript(Me, "DivlistHeight();", False)
                        Exit Sub
                    End If
                End If
                ' Bladder irrigation output follows the same rule and is also gated by
                ' hidShowBladderIrrgn.
                If hidShowBladderIrrgn.Value = "Y" Then
                    If DirectCast(lvitem.FindControl("txt_FooterBladderOutVal"), HtmlInputText).Value.Length = 0 Then
                        DirectCast(lvitem.FindControl("txt_FooterBladderOutVal"), HtmlInputText).Value = 0
                    ElseIf DirectCast(lvitem.FindControl("txt_FooterBladderOutVal"), HtmlInputText).Value <> "0" AndAlso (DirectCast(lvitem.FindControl("txt_FooterBladderOutItem"), HtmlInputText).Value = "" And DirectCast(lvitem.FindControl("hdn_FooterBladderOutItemCode"), HtmlInputHidden).Value = "") Then
                        objval.RunScript(Me, "ShowError('Warning','Select or enter out bladder irrigation!.');", False)
                        objval.RunScript(Me, "Initializedatepicker();", True)
                        objval.RunScript(Me, "DivlistHeight();", False)
                        Exit Sub
                    End If
                End If


                ' NGT, other, drain and urine outputs have no item to pair with. Each one is only
                ' defaulted from empty to 0.
                If DirectCast(lvitem.FindControl("txt_footerNGTOutVal"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_footerNGTOutVal"), HtmlInputText).Value = 0
                End If

                If DirectCast(lvitem.FindControl("txt_FooterOutOtherVal"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterOutOtherVal"), HtmlInputText).Value = 0
                End If
                If DirectCast(lvitem.FindControl("txt_FooterOutDrainVal1"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterOutDrainVal1"), HtmlInputText).Value = 0
                End If
                If DirectCast(lvitem.FindControl("txt_FooterOutDrainVal2"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterOutDrainVal2"), HtmlInputText).Value = 0
                End If
                If DirectCast(lvitem.FindControl("txt_FooterOutDrainVal3"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterOutDrainVal3"), HtmlInputText).Value = 0
                End If
                If DirectCast(lvitem.FindControl("txt_FooterOutDrainVal4"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterOutDrainVal4"), HtmlInputText).Value = 0
                End If
                If DirectCast(lvitem.FindControl("txt_FooterOutUrineVal"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterOutUrineVal"), HtmlInputText).Value = 0
                End If
                ' The itemised other output is the only output that requires an item name or a
                ' code when its value is non-zero.
                If DirectCast(lvitem.FindControl("txt_FooterOutItemOtherVal"), HtmlInputText).Value.Length = 0 Then
                    DirectCast(lvitem.FindControl("txt_FooterOutItemOtherVal"), HtmlInputText).Value = 0

                ElseIf DirectCast(lvitem.FindControl("txt_FooterOutItemOtherVal"), HtmlInputText).Value <> "0" AndAlso (DirectCast(lvitem.FindControl("txt_FooterOutItemOtherItem"), HtmlInputText).Value = "" And DirectCast(lvitem.FindControl("hdn_FooterOutItemOtherItemCode"), HtmlInputHidden).Value = "") Then
                    objval.RunScript(Me, "ShowError('Warning','Select or enter other output items !.');", False)

                    objval.RunScript(Me, "Initializedatepicker();", True)
                    objval.RunScript(Me, "DivlistHeight();", False)
                    Exit Sub
                End If

                ' Validation has passed at this point. The table is emptied and rebuilt from the
                ' repeater, so its rows match the items currently on the page in the same order.
                dtFixedInOutCharting.Clear()

                ' Each repeater item carries its saved values in hidden inputs. They are copied
                ' column by column, so the rebuilt table keeps every existing row, including rows
                ' already marked cancelled.
                For fxcnt As Integer = 0 To rptr_InOutEntry.Items.Count - 1
                    dRow = dtFixedInOutCharting.NewRow()
                    Slno = Slno + 1
                    dRow("slno") = Slno
                    dRow("ItemSlno") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemId"), HtmlInputHidden).Value
                    dRow("DbSerialNo") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnDBSerialNo"), HtmlInputHidden).Value
                    dRow("ItemCancel") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                    dRow("ItemOrder") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemOrder"), HtmlInputHidden).Value

                    dRow("InOutTime") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_InOutTime"), HtmlInputHidden).Value
                    dRow("OralInItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItem"), HtmlInputHidden).Value
                    dRow("IntakeNGT") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnIntakeNGT"), HtmlInputHidden).Value
                    dRow("OralInItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItemCode"), HtmlInputHidden).Value
                    dRow("OralInItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItemVal"), HtmlInputHidden).Value
                    dRow("ParentInItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItem"), HtmlInputHidden).Value
                    dRow("ParentInItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItemCode"), HtmlInputHidden).Value
                    dRow("ParentInItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItemVal"), HtmlInputHidden).Value
                    dRow("OtherInItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItem"), HtmlInputHidden).Value
                    dRow("OtherInItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItemCode"), HtmlInputHidden).Value
                    dRow("OtherInItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItemVal"), HtmlInputHidden).Value
                    dRow("OtherOutVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutVal"), HtmlInputHidden).Value
                    dRow("DrainOutVal1") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal1"), HtmlInputHidden).Value
                    dRow("DrainOutVal2") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal2"), HtmlInputHidden).Value
                    dRow("DrainOutVal3") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal3"), HtmlInputHidden).Value
                    dRow("DrainOutVal4") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal4"), HtmlInputHidden).Value
                    dRow("UrineOutVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_UrineOutVal"), HtmlInputHidden).Value
                    dRow("OtherOutItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItem"), HtmlInputHidden).Value
                    dRow("OtherOutItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItemCode"), HtmlInputHidden).Value
                    dRow("OtherOutItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItemVal"), HtmlInputHidden).Value
                    dRow("ItemInOutBal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ItemInOutBal"), HtmlInputHidden).Value
                    dRow("NGTOutVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_NGTOutVal"), HtmlInputHidden).Value
                    dRow("InfusionCheck") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidInfusion"), HtmlInputHidden).Value
                    dRow("Remarks") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidRemarks"), HtmlInputHidden).Value
                    dRow("InTotal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidInTotal"), HtmlInputHidden).Value
                    dRow("OutTotal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidOutTotal"), HtmlInputHidden).Value

                    dRow("BladderInItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItem"), HtmlInputHidden).Value
                    dRow("BladderInItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItemCode"), HtmlInputHidden).Value
                    dRow("BladderInItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItemVal"), HtmlInputHidden).Value
                    dRow("BladderOutItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItem"), HtmlInputHidden).Value
                    dRow("BladderOutItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItemCode"), HtmlInputHidden).Value
                    dRow("BladderOutItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItemVal"), HtmlInputHidden).Value


                    ' The loop leaves returnslno holding the last item's ItemSlno, converted from
                    ' its string value. With items numbered 1, 2 and 5, it ends as 5.
                    returnslno = dRow("ItemSlno")
                    dtFixedInOutCharting.Rows.Add(dRow)
                Next
                ' The footer is looked up again to read the values entered for the new or edited
                ' row.
                Dim lvitem1 As Control
                lvitem1 = rptr_InOutEntry.Controls(rptr_InOutEntry.Controls.Count - 1).Controls(0)
                ' hidFootItemSlno is set by EditRow. If it matches a rebuilt row, that row is
                ' updated in place. Otherwise a new row is created.
                If dtFixedInOutCharting.Select("ItemSlno='" & DirectCast(lvitem1.FindControl("hidFootItemSlno"), HtmlInputHidden).Value & "'").Count <> 0 Then
                    dRow = dtFixedInOutCharting.Select("ItemSlno='" & DirectCast(lvitem1.FindControl("hidFootItemSlno"), HtmlInputHidden).Value & "'").FirstOrDefault()
                Else
                    ' A new row gets the next display number and ItemSlno = last item's ItemSlno +
                    ' 1. With items 1, 2 and 5, the new row becomes 6. With no items, returnslno
                    ' is still 0, so the first row gets 1.
                    dRow = dtFixedInOutCharting.NewRow()
                    Slno = Slno + 1
                    ' Column lookup falls back to a case-insensitive match, so "SlNo" resolves to
                    ' the "slno" column.
                    dRow("SlNo") = Slno
                    dRow("ItemSlno") = returnslno + 1
                End If

                ' Identity and status fields come from the footer's hidden inputs. For an edited
                ' row they still hold the values EditRow copied, so the database serial and the
                ' cancel flag are kept.
                dRow("DbSerialNo") = DirectCast(lvitem1.FindControl("hidFooterDbSerialNo"), HtmlInputHidden).Value
                dRow("ItemOrder") = DirectCast(lvitem1.FindControl("hidFooterItemOrder"), HtmlInputHidden).Value
                dRow("ItemCancel") = DirectCast(lvitem1.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value
                ' The visible footer inputs fill the remaining columns, so an edit replaces every
                ' value of the chosen row with what is now in the footer.
                dRow("InOutTime") = DirectCast(lvitem1.FindControl("txt_FooterTime"), HtmlInputText).Value
                dRow("OralInItem") = DirectCast(lvitem1.FindControl("txt_FooterInOralItem"), HtmlInputText).Value
                dRow("IntakeNGT") = DirectCast(lvitem1.FindControl("txtIntakeNGTItem"), HtmlInputText).Value
                dRow("OralInItemCode") = DirectCast(lvitem1.FindControl("hdn_FooterInOralItemCode"), HtmlInputHidden).Value
                dRow("OralInItemVal") = DirectCast(lvitem1.FindControl("txt_FooterInOralVal"), HtmlInputText).Value
                dRow("ParentInItem") = DirectCast(lvitem1.FindControl("txt_FooterInParentialItem"), HtmlInputText).Value
                dRow("ParentInItemCode") = DirectCast(lvitem1.FindControl("hdn_FooterInParentialItemCode"), HtmlInputHidden).Value
                dRow("ParentInItemVal") = DirectCast(lvitem1.FindControl("txt_FooterInParentialVal"), HtmlInputText).Value
                dRow("OtherInItem") = DirectCast(lvitem1.FindControl("txt_FooterInOtherItem"), HtmlInputText).Value
                dRow("OtherInItemCode") = DirectCast(lvitem1.FindControl("hdn_FooterInOtherItemCode"), HtmlInputHidden).Value
                dRow("OtherInItemVal") = DirectCast(lvitem1.FindControl("txt_FooterInOtherVal"), HtmlInputText).Value
                dRow("OtherOutVal") = DirectCast(lvitem1.FindControl("txt_FooterOutOtherVal"), HtmlInputText).Value
                dRow("DrainOutVal1") = DirectCast(lvitem1.FindControl("txt_FooterOutDrainVal1"), HtmlInputText).Value
                dRow("DrainOutVal2") = DirectCast(lvitem1.FindControl("txt_FooterOutDrainVal2"), HtmlInputText).Value
                dRow("DrainOutVal3") = DirectCast(lvitem1.FindControl("txt_FooterOutDrainVal3"), HtmlInputText).Value
                dRow("DrainOutVal4") = DirectCast(lvitem1.FindControl("txt_FooterOutDrainVal4"), HtmlInputText).Value
                dRow("UrineOutVal") = DirectCast(lvitem1.FindControl("txt_FooterOutUrineVal"), HtmlInputText).Value
                dRow("OtherOutItem") = DirectCast(lvitem1.FindControl("txt_FooterOutItemOtherItem"), HtmlInputText).Value
                dRow("OtherOutItemCode") = DirectCast(lvitem1.FindControl("hdn_FooterOutItemOtherItemCode"), HtmlInputHidden).Value
                dRow("OtherOutItemVal") = DirectCast(lvitem1.FindControl("txt_FooterOutItemOtherVal"), HtmlInputText).Value
                dRow("ItemInOutBal") = DirectCast(lvitem1.FindControl("txt_FooterInOutBal"), HtmlInputText).Value
                dRow("NGTOutVal") = DirectCast(lvitem1.FindControl("txt_footerNGTOutVal"), HtmlInputText).Value

                dRow("Remarks") = DirectCast(lvitem1.FindControl("txt_FooterRemarks"), HtmlInputText).Value
                dRow("InTotal") = DirectCast(lvitem1.FindControl("txt_FooterInTakeTotal"), HtmlInputText).Value
                dRow("OutTotal") = DirectCast(lvitem1.FindControl("txt_FooterOutTakeTotal"), HtmlInputText).Value
                ' Rows entered through the footer always get InfusionCheck 0, including rows being
                ' edited, even if their rebuilt value was different.
                dRow("InfusionCheck") = 0

                dRow("BladderInItem") = DirectCast(lvitem1.FindControl("txt_FooterInBladderItem"), HtmlInputText).Value
                dRow("BladderInItemCode") = DirectCast(lvitem1.FindControl("hdn_FooterInBladder"), HtmlInputHidden).Value
                dRow("BladderInItemVal") = DirectCast(lvitem1.FindControl("txt_FooterInBladderVal"), HtmlInputText).Value
                dRow("BladderOutItem") = DirectCast(lvitem1.FindControl("txt_FooterBladderOutItem"), HtmlInputText).Value
                dRow("BladderOutItemCode") = DirectCast(lvitem1.FindControl("hdn_FooterBladderOutItemCode"), HtmlInputHidden).Value
                dRow("BladderOutItemVal") = DirectCast(lvitem1.FindControl("txt_FooterBladderOutVal"), HtmlInputText).Value


                ' The same filter is re-evaluated, so only a row created by NewRow is added. An
                ' edited row is already in the table, and adding it a second time would raise an
                ' error.
                If dtFixedInOutCharting.Select("ItemSlno='" & DirectCast(lvitem1.FindControl("hidFootItemSlno"), HtmlInputHidden).Value & "'").Count = 0 Then
                    dtFixedInOutCharting.Rows.Add(dRow)
                End If
                ' The time of the entered row sets a window from 06:00 AM on that day to 06:00 AM
                ' on the next day, written as MM/dd/yyyy. For an entry on day D, min is D 06:00 AM
                ' and max is D+1 06:00 AM. The block after the Select overwrites both when
                ' hidSelDate is set.
                Dim selectedtime As String = DirectCast(lvitem1.FindControl("txt_FooterTime"), HtmlInputText).Value

                objval.ConvertToDate(selectedtime, seltimeval, "dd/MM/yyyy hh:mm tt")
                hdnmaxDate.Value = seltimeval.AddDays(1).ToString("MM/dd/yyyy") & " 06:00 AM"

                hdnminDate.Value = seltimeval.ToString("MM/dd/yyyy") & " 06:00 AM"


                ' Marks every row unchanged before binding, so the table carries no pending added
                ' or modified state.
                dtFixedInOutCharting.AcceptChanges()

                ' Both repeaters are bound to the same table, so the entry rows and the header
                ' stay in step.
                rptr_InOutEntry.DataSource = dtFixedInOutCharting
                rptr_InOutEntry.DataBind()

                RptHead.DataSource = dtFixedInOutCharting
                RptHead.DataBind()

                ' DataBind recreates the footer, so it is found again through the repeater before
                ' focus is set.
                rptr_InOutEntry.Controls(rptr_InOutEntry.Controls.Count - 1).Controls(0).FindControl("txt_FooterTime").Focus()
                ' Totals and the balance depend on the rows just bound, so this call must come
                ' after both DataBind calls.
                CalculateRepeaterBalance()

                objval.RunScript(Me, "SetTimePicker();", True)
                objval.RunScript(Me, "setMaxTime();", True)

            ' EditRow does not rebind. It finds the item whose hdnItemId equals the command
            ' argument and loads its hidden values into the footer inputs.
            Case "EditRow"
                dtFixedInOutCharting.Clear()
                Dim ctlIO As Control
                For fxcnt As Integer = 0 To rptr_InOutEntry.Items.Count - 1
                    If e.CommandArgument = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemId"), HtmlInputHidden).Value Then
                        ctlIO = rptr_InOutEntry.Controls(rptr_InOutEntry.Controls.Count - 1).Controls(0)

                        ' Storing the item's ItemSlno in hidFootItemSlno is what lets the next
                        ' AddRow find and update this row instead of appending a new one.
                        DirectCast(ctlIO.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemId"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hidFooterDbSerialNo"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnDBSerialNo"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hidFooterItemOrder"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                        ' Each footer input receives the matching hidden value from the chosen
                        ' item. This is the reverse of the mapping AddRow uses when it builds the
                        ' row from the footer.
                        DirectCast(ctlIO.FindControl("txt_FooterTime"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_InOutTime"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInOralItem"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItem"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hdn_FooterInOralItemCode"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItemCode"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInOralVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItemVal"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInParentialItem"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItem"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hdn_FooterInParentialItemCode"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItemCode"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInParentialVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItemVal"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInOtherItem"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItem"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hdn_FooterInOtherItemCode"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItemCode"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInOtherVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItemVal"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutOtherVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutVal"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutDrainVal1"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal1"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutDrainVal2"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal2"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutDrainVal3"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal3"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutDrainVal4"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal4"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutUrineVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_UrineOutVal"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutItemOtherItem"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItem"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hdn_FooterOutItemOtherItemCode"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItemCode"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutItemOtherVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItemVal"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInOutBal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ItemInOutBal"), HtmlInputHidden).Value

                        DirectCast(ctlIO.FindControl("txt_footerNGTOutVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_NGTOutVal"), HtmlInputHidden).Value

                        DirectCast(ctlIO.FindControl("txt_FooterRemarks"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidRemarks"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInTakeTotal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidInTotal"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterOutTakeTotal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidOutTotal"), HtmlInputHidden).Value

                        DirectCast(ctlIO.FindControl("txt_FooterInBladderItem"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItem"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hdn_FooterInBladder"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItemCode"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterInBladderVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItemVal"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterBladderOutItem"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItem"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("hdn_FooterBladderOutItemCode"), HtmlInputHidden).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItemCode"), HtmlInputHidden).Value
                        DirectCast(ctlIO.FindControl("txt_FooterBladderOutVal"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItemVal"), HtmlInputHidden).Value

                        ' The NGT intake item is copied last. It mirrors the IntakeNGT column that
                        ' AddRow fills from txtIntakeNGTItem.
                        DirectCast(ctlIO.FindControl("txtIntakeNGTItem"), HtmlInputText).Value = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnIntakeNGT"), HtmlInputHidden).Value


                    End If
                Next


            ' DeleteRow rebuilds the table from the repeater the same way AddRow does, then
            ' cancels one row instead of removing it.
            Case "DeleteRow"
                dtFixedInOutCharting.Clear()
                For fxcnt As Integer = 0 To rptr_InOutEntry.Items.Count - 1
                    dRow = dtFixedInOutCharting.NewRow()
                    Slno = Slno + 1
                    dRow("slno") = Slno
                    dRow("ItemSlno") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemId"), HtmlInputHidden).Value
                    dRow("DbSerialNo") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnDBSerialNo"), HtmlInputHidden).Value
                    dRow("ItemCancel") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                    dRow("ItemOrder") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                    dRow("InOutTime") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_InOutTime"), HtmlInputHidden).Value
                    dRow("OralInItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItem"), HtmlInputHidden).Value
                    dRow("IntakeNGT") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdnIntakeNGT"), HtmlInputHidden).Value
                    dRow("OralInItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItemCode"), HtmlInputHidden).Value
                    dRow("OralInItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OralInItemVal"), HtmlInputHidden).Value
                    dRow("ParentInItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItem"), HtmlInputHidden).Value
                    dRow("ParentInItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItemCode"), HtmlInputHidden).Value
                    dRow("ParentInItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ParentInItemVal"), HtmlInputHidden).Value
                    dRow("OtherInItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItem"), HtmlInputHidden).Value
                    dRow("OtherInItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItemCode"), HtmlInputHidden).Value
                    dRow("OtherInItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherInItemVal"), HtmlInputHidden).Value
                    dRow("OtherOutVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutVal"), HtmlInputHidden).Value
                    dRow("DrainOutVal1") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal1"), HtmlInputHidden).Value
                    dRow("DrainOutVal2") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal2"), HtmlInputHidden).Value
                    dRow("DrainOutVal3") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal3"), HtmlInputHidden).Value
                    dRow("DrainOutVal4") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_DrainOutVal4"), HtmlInputHidden).Value
                    dRow("UrineOutVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_UrineOutVal"), HtmlInputHidden).Value
                    dRow("OtherOutItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItem"), HtmlInputHidden).Value
                    dRow("OtherOutItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItemCode"), HtmlInputHidden).Value
                    dRow("OtherOutItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_OtherOutItemVal"), HtmlInputHidden).Value
                    dRow("ItemInOutBal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_ItemInOutBal"), HtmlInputHidden).Value
                    dRow("NGTOutVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_NGTOutVal"), HtmlInputHidden).Value
                    dRow("InfusionCheck") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidInfusion"), HtmlInputHidden).Value
                    dRow("Remarks") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidRemarks"), HtmlInputHidden).Value
                    dRow("InTotal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidInTotal"), HtmlInputHidden).Value
                    dRow("OutTotal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hidOutTotal"), HtmlInputHidden).Value
                    dRow("BladderInItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItem"), HtmlInputHidden).Value
                    dRow("BladderInItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItemCode"), HtmlInputHidden).Value
                    dRow("BladderInItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderInItemVal"), HtmlInputHidden).Value
                    dRow("BladderOutItem") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItem"), HtmlInputHidden).Value
                    dRow("BladderOutItemCode") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItemCode"), HtmlInputHidden).Value
                    dRow("BladderOutItemVal") = DirectCast(rptr_InOutEntry.Items(fxcnt).FindControl("hdn_BladderOutItemVal"), HtmlInputHidden).Value
                    dtFixedInOutCharting.Rows.Add(dRow)
                Next
                ' The row is found by ItemSlno from the command argument. Setting ItemCancel to
                ' "C" keeps the row in the table and on the page, with only its cancel flag
                ' changed.
                dRow = dtFixedInOutCharting.Select("ItemSlno='" & e.CommandArgument.ToString & "'").FirstOrDefault()

                dRow("ItemCancel") = "C"

                ' The changed flag is accepted and the table is rebound to both repeaters, so the
                ' cancelled state is written back into the items' hidden inputs for later
                ' postbacks.
                dtFixedInOutCharting.AcceptChanges()

                rptr_InOutEntry.DataSource = dtFixedInOutCharting
                rptr_InOutEntry.DataBind()

                RptHead.DataSource = dtFixedInOutCharting
                RptHead.DataBind()
                ' The balance is recalculated after the rebind, so the totals reflect the row's
                ' new cancel flag.
                CalculateRepeaterBalance()

            ' ClearTxt resets the footer to a blank new entry. Names, codes and identity fields
            ' become empty, quantities and the balance become "0", and the cancel flag becomes
            ' "N".
            Case "ClearTxt"
                Dim ctlFooter As Control
                ctlFooter = rptr_InOutEntry.Controls(rptr_InOutEntry.Controls.Count - 1).Controls(0)

                ' Emptying hidFootItemSlno ends any edit in progress, so the next AddRow appends a
                ' new row.
                DirectCast(ctlFooter.FindControl("hidFootItemSlno"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("hidFooterDbSerialNo"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("hidFooterItemCancel"), HtmlInputHidden).Value = "N"
                DirectCast(ctlFooter.FindControl("HidFooterItemOrder"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterTime"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterInOralItem"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("hdn_FooterInOralItemCode"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterInOralVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterInParentialItem"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("hdn_FooterInParentialItemCode"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterInParentialVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterInOtherItem"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("hdn_FooterInOtherItemCode"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterInOtherVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterOutOtherVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterOutDrainVal1"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterOutDrainVal2"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterOutDrainVal3"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterOutDrainVal4"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterOutUrineVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterOutItemOtherItem"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("hdn_FooterOutItemOtherItemCode"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterOutItemOtherVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterInOutBal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_footerNGTOutVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterRemarks"), HtmlInputText).Value = ""
                ' The intake and output totals are cleared to empty, not to "0" like the
                ' quantities.
                DirectCast(ctlFooter.FindControl("txt_FooterInTakeTotal"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterOutTakeTotal"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterInBladderItem"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("hdn_FooterInBladder"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterInBladderVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txt_FooterBladderOutItem"), HtmlInputText).Value = ""
                DirectCast(ctlFooter.FindControl("hdn_FooterBladderOutItemCode"), HtmlInputHidden).Value = ""
                DirectCast(ctlFooter.FindControl("txt_FooterBladderOutVal"), HtmlInputText).Value = "0"
                DirectCast(ctlFooter.FindControl("txtIntakeNGTItem"), HtmlInputText).Value = ""
        End Select
        ' These script registrations run for every command that reaches this point, after the
        ' repeater has been rebound or the footer changed. The validation exits above register
        ' their own subset.
        objval.RunScript(Me, "ResetRepeater()", False)

        objval.RunScript(Me, "$('#rptr_InOutEntry_txt_FooterTime').focus();", False)

        objval.RunScript(Me, "DivlistHeight();", False)
        objval.RunScript(Me, "Initializedatepicker();", True)
        Dim currdate, currdateSal As DateTime


        ' With a chart date selected, both repeaters' header inputs show the range "D-D+1" in
        ' dd/MM/yyyy. The time window is set again from D 06:00 AM to D+1 06:00 AM in MM/dd/yyyy
        ' with the invariant culture, replacing the values AddRow derived from the entered time.
        If hidSelDate.Value <> "" Then
            Dim ctlIO As Control
            objval.ConvertToDate(hidSelDate.Value, currdate, "dd/MM/yyyy")
            ' The header is the first child of the repeater's Controls collection, and its
            ' Controls(0) is searched for hddr_txtDate. The same lookup is repeated for RptHead.
            ctlIO = rptr_InOutEntry.Controls(0).Controls(0)
            DirectCast(ctlIO.FindControl("hddr_txtDate"), HtmlInputText).Value = hidSelDate.Value & "-" & currdate.AddDays(1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)

            ctlIO = RptHead.Controls(0).Controls(0)
            DirectCast(ctlIO.FindControl("hddr_txtDate"), HtmlInputText).Value = hidSelDate.Value & "-" & currdate.AddDays(1).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            hdnminDate.Value = currdate.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & " " & "06:00 AM"
            currdateSal = currdate.AddDays(1).Date
            hdnmaxDate.Value = currdateSal.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) & " " & "06:00 AM"

        End If


    End Sub

End Class
