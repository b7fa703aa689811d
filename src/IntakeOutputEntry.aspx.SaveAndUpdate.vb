' Collects an intake/output chart from the page and passes it to IntakeOutputBLL, either as a new
' entry (SaveData) or as a change to a stored one (UpdateData). Both methods read the same data in
' two stages. First come the chart totals, taken from hidden fields in the repeater's first item.
' Then each repeater row becomes an IntakeOuttakeItemsClass that is added to the DTO's InOutItem
' list. Both need the "IpNo" query string and the "UserCode" session value. Both return False
' after logging any exception, and set _res to "Validation" only for business-rule failures.
' ClientSideJavaScriptExecute only registers client script calls.
#Region "Namespace"
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System
Imports System.Data.SqlClient
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.HttpException
Imports System.Web.Security
Imports System.Web.Configuration
Imports System.Web.Configuration.WebConfigurationManager
Imports System.IO
Imports System.Drawing
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.UI.HtmlControls
#End Region

Partial Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

#Region "Function"

#Region "Save"

#Region "Save Intake Output Entry "

    ''' <summary>
    ''' Returns the result of InsertInOutputEntry, or False if anything throws while the DTO is
    ''' being built or inserted. _res is written only in the validation case, so callers keep
    ''' whatever value they passed in otherwise.
    ''' </summary>
    Private Function SaveData(ByRef _res As String) As Boolean
        Try
            Dim ioobj As New IntakeOutputDto
            Dim IODom As New IntakeOutputBLL
            Dim gn As New GenFunction
            If Not txt_PatWeight.Value.ToString.Trim = "" Then
                ioobj.WEIGHT = Convert.ToDouble(txt_PatWeight.Value)
            End If


            ' The totals are looked up through the first child of the repeater's first item, which
            ' is the header item when a header template exists. If the repeater has no such item,
            ' the index throws and the save fails through the Catch.
            With rptr_InOutEntry.Controls(0).Controls(0)

                ' Totals are taken as posted strings and are not recomputed from the rows here, so
                ' they must already agree with the row values.
                ioobj.ORA_SUM = CType(.FindControl("hddr_hdnTotalInOral"), HtmlInputHidden).Value 'INTAKE ORAL TOTAL
                ioobj.PAR_SUM = CType(.FindControl("hddr_hdnTotalInParentral"), HtmlInputHidden).Value 'INTAKE PARENTRAL
                ioobj.OTH_SUM = CType(.FindControl("hddr_hdnTotalInOther"), HtmlInputHidden).Value 'INTAKE OTHER

                'OUTTAKE
                ioobj.NGT_SUM = CType(.FindControl("hddr_hdnTotalOutOther"), HtmlInputHidden).Value 'OUTTAKE OTHER TOTAL
                ioobj.DRAIN_SUM = CType(.FindControl("hddr_hdnTotalOutDrainage"), HtmlInputHidden).Value 'OUTTAKE DRAIN  TOTAL
                ioobj.URI_SUM = CType(.FindControl("hddr_hdnTotalOutUrine"), HtmlInputHidden).Value 'OUTTAKE URINE TOTAL
                ioobj.OTHOP_SUM = CType(.FindControl("hddr_hdnTotalOutItemOther"), HtmlInputHidden).Value 'OUTTAKE OTHER ITEM TOTAL
                ioobj.BALANCE = CType(.FindControl("hddr_hdnTotalInOutBalance"), HtmlInputHidden).Value 'TOTAL BALANCE

                ' A missing "IpNo" query string or "UserCode" session value makes ToString throw
                ' on Nothing, so the save is logged and returns False.
                ioobj.IPNO = Request.QueryString("IpNo").ToString.Trim
                ioobj.US_CODE = Session("UserCode").ToString.Trim

                ' NGTOUT_SUM must be filled before the addition below; otherwise NGT_SUM would
                ' keep only the posted other-output total.
                ioobj.NGTOUT_SUM = CType(.FindControl("hddr_hdnTotalNGT"), HtmlInputHidden).Value

                ioobj.INBLADDER_SUM = CType(.FindControl("hddr_hdnBladderIrrgn"), HtmlInputHidden).Value
                ioobj.OUTBLADDER_SUM = CType(.FindControl("hddr_hdnBladderIrrgOut"), HtmlInputHidden).Value
                ' NGT_SUM is overwritten here with the other-output total combined with the NGT
                ' output total, so the value read into it earlier is not what gets stored.
                ioobj.NGT_SUM = ioobj.NGT_SUM + ioobj.NGTOUT_SUM

                ' Val reads the leading numeric part and never throws on text. For example,
                ' "12.5ml" gives 12.5, while "" or "abc" gives 0.
                ioobj.nIntakeNGTSUM = Val(CType(.FindControl("txtIntakeNGT"), HtmlInputText).Value)
            End With

            With rptr_InOutEntry
                ' Items holds only the data rows; header and footer items are not included.
                For iI As Integer = 0 To rptr_InOutEntry.Items.Count - 1
                    Dim inoutentryobj As New IntakeOuttakeItemsClass()
                    ' A row flagged "C" is skipped entirely, because a new entry has no stored row
                    ' to cancel.
                    If CType(.Items(iI).FindControl("hdnItemCancel"), HtmlInputHidden).Value <> "C" Then

                        Dim strTime As String = CType(.Items(iI).FindControl("hdn_InOutTime"), HtmlInputHidden).Value
                        ' The row time is converted using the day/month/year, 12-hour clock with
                        ' AM/PM pattern. The hidden field must follow that layout for INTIME to be
                        ' filled.
                        gn.ConvertToDate(strTime, inoutentryobj.INTIME, "dd/MM/yyyy hh:mm tt")

                        ' Each intake group is copied only when its item-name field is non-empty.
                        ' The code and value fields are read without their own check, so a value
                        ' posted without a name is dropped.
                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_OralInItem"), HtmlInputHidden).Value) Then
                            inoutentryobj.ITEM_ORNAME = CType(.Items(iI).FindControl("hdn_OralInItem"), HtmlInputHidden).Value
                            inoutentryobj.ITEM_OR = CType(.Items(iI).FindControl("hdn_OralInItemCode"), HtmlInputHidden).Value
                            inoutentryobj.VALUE_ORA = CType(.Items(iI).FindControl("hdn_OralInItemVal"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_ParentInItem"), HtmlInputHidden).Value) Then
                            inoutentryobj.ITEM_PARNAME = CType(.Items(iI).FindControl("hdn_ParentInItem"), HtmlInputHidden).Value
                            inoutentryobj.ITEM_PAR = CType(.Items(iI).FindControl("hdn_ParentInItemCode"), HtmlInputHidden).Value
                            inoutentryobj.VALUE_PAR = CType(.Items(iI).FindControl("hdn_ParentInItemVal"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_OtherInItem"), HtmlInputHidden).Value) Then
                            inoutentryobj.ITEM_OTHNAME = CType(.Items(iI).FindControl("hdn_OtherInItem"), HtmlInputHidden).Value
                            inoutentryobj.ITEM_OTH = CType(.Items(iI).FindControl("hdn_OtherInItemCode"), HtmlInputHidden).Value
                            inoutentryobj.VALUE_OTH = CType(.Items(iI).FindControl("hdn_OtherInItemVal"), HtmlInputHidden).Value
                        End If

                        ' Bladder irrigation input is read only when hidShowBladderIrrgn is "Y";
                        ' otherwise these fields stay unset even if values were posted.
                        If hidShowBladderIrrgn.Value = "Y" Then
                            If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_BladderInItem"), HtmlInputHidden).Value) Then
                                inoutentryobj.ION_BLADDERITEMNAME = CType(.Items(iI).FindControl("hdn_BladderInItem"), HtmlInputHidden).Value
                                inoutentryobj.ION_BLADDERITEMCODE = CType(.Items(iI).FindControl("hdn_BladderInItemCode"), HtmlInputHidden).Value
                                inoutentryobj.ION_BLADDER = CType(.Items(iI).FindControl("hdn_BladderInItemVal"), HtmlInputHidden).Value
                            End If


                        End If

                        ' Each output value is copied only when non-empty, so blank cells leave
                        ' the property at its default instead of an empty string.
                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_OtherOutVal"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_NGT = CType(.Items(iI).FindControl("hdn_OtherOutVal"), HtmlInputHidden).Value

                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_DrainOutVal1"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_DRAIN1 = CType(.Items(iI).FindControl("hdn_DrainOutVal1"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_DrainOutVal2"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_DRAIN2 = CType(.Items(iI).FindControl("hdn_DrainOutVal2"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_DrainOutVal3"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_DRAIN3 = CType(.Items(iI).FindControl("hdn_DrainOutVal3"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_DrainOutVal4"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_DRAIN4 = CType(.Items(iI).FindControl("hdn_DrainOutVal4"), HtmlInputHidden).Value
                        End If
                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_UrineOutVal"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_URINE = CType(.Items(iI).FindControl("hdn_UrineOutVal"), HtmlInputHidden).Value

                        End If

                        ' The other-output item follows the same rule as the intake groups: its
                        ' name decides whether its code and value are taken.
                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_OtherOutItem"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_OTHITEMNAME = CType(.Items(iI).FindControl("hdn_OtherOutItem"), HtmlInputHidden).Value
                            inoutentryobj.OUT_OTHITEM = CType(.Items(iI).FindControl("hdn_OtherOutItemCode"), HtmlInputHidden).Value
                            inoutentryobj.OUT_OTHVALUE = CType(.Items(iI).FindControl("hdn_OtherOutItemVal"), HtmlInputHidden).Value

                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_NGTOutVal"), HtmlInputHidden).Value) Then
                            inoutentryobj.NGT_OUT = CType(.Items(iI).FindControl("hdn_NGTOutVal"), HtmlInputHidden).Value


                        End If

                        ' Convert.ToInt32 accepts only whole-number text. For example, "3" gives
                        ' 3, but "3.5" throws, and then the whole save returns False without
                        ' calling the insert.
                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hidInfusion"), HtmlInputHidden).Value) Then
                            inoutentryobj.INFUSION_SLNO = Convert.ToInt32(CType(.Items(iI).FindControl("hidInfusion"), HtmlInputHidden).Value)
                        End If

                        ' Bladder irrigation output is gated by the same "Y" flag as the intake
                        ' side.
                        If hidShowBladderIrrgn.Value = "Y" Then
                            If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_BladderOutItem"), HtmlInputHidden).Value) Then
                                inoutentryobj.OUT_BLADDERITEMNAME = CType(.Items(iI).FindControl("hdn_BladderOutItem"), HtmlInputHidden).Value
                                inoutentryobj.OUT_BLADDERITEMCODE = CType(.Items(iI).FindControl("hdn_BladderOutItemCode"), HtmlInputHidden).Value
                                inoutentryobj.OUT_BLADDER = CType(.Items(iI).FindControl("hdn_BladderOutItemVal"), HtmlInputHidden).Value
                            End If

                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hidRemarks"), HtmlInputHidden).Value) Then
                            inoutentryobj.IOC_REMARKS = CType(.Items(iI).FindControl("hidRemarks"), HtmlInputHidden).Value
                        End If

                        ' Per-row NGT intake uses Val, so a blank hidden field gives 0 rather than
                        ' an error.
                        inoutentryobj.nIntakeNGT = Val(CType(.Items(iI).FindControl("hdnIntakeNGT"), HtmlInputHidden).Value)
                        ' Rows are appended in repeater order, so InOutItem keeps the on-screen
                        ' sequence.
                        ioobj.InOutItem.Add(inoutentryobj)

                    End If
                Next
            End With

            ' Success or failure comes from the business layer, and its result is returned as is.
            Return IODom.InsertInOutputEntry(ioobj)
        Catch ex As Exception
            Dim gn As New GenFunction
            ' An inner exception whose message is "Validation" marks a rule failure. Its outer
            ' message is shown to the user through the client ShowError function, and the caller
            ' is told through _res.
            If Not IsNothing(ex.InnerException) Then
                If ex.InnerException.Message = "Validation" Then
                    _res = "Validation"
                    gn.RunScript(Me, "ShowError('Warning','" & ex.Message & "');", True)
                End If
            End If
            ' Every exception is logged, validation failures included, with the method name and
            ' the requested URL.
            gn.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

#End Region

#End Region

#Region "Update"
#Region "Update Intake Output Entry "
    ''' <summary>
    ''' Builds the same DTO as SaveData with three differences. It carries the stored serial number,
    ''' and it uses the selected date. It also keeps rows that are cancelled but already stored, so
    ''' the update can see their cancellation.
    ''' </summary>
    Private Function UpdateData(ByRef _res As String) As Boolean
        Try
            Dim ioobj As New IntakeOutputDto
            Dim IODom As New IntakeOutputBLL
            Dim gn As New GenFunction
            If Not txt_PatWeight.Value.ToString.Trim = "" Then
                ioobj.WEIGHT = Convert.ToDouble(txt_PatWeight.Value)
            End If
            ' SLNO identifies which stored entry the update applies to; it comes from the page's
            ' hidden field, not from the query string.
            ioobj.SLNO = hdnDbserialNo.Value
            ' A missing "UserCode" session value throws here, and the update returns False.
            ioobj.US_CODE = Session("UserCode").ToString.Trim
            ' Header totals are read from the same location as in SaveData.
            With rptr_InOutEntry.Controls(0).Controls(0)
                ioobj.ORA_SUM = CType(.FindControl("hddr_hdnTotalInOral"), HtmlInputHidden).Value
                ioobj.PAR_SUM = CType(.FindControl("hddr_hdnTotalInParentral"), HtmlInputHidden).Value
                ioobj.OTH_SUM = CType(.FindControl("hddr_hdnTotalInOther"), HtmlInputHidden).Value
                ioobj.NGT_SUM = CType(.FindControl("hddr_hdnTotalOutOther"), HtmlInputHidden).Value
                ioobj.DRAIN_SUM = CType(.FindControl("hddr_hdnTotalOutDrainage"), HtmlInputHidden).Value
                ioobj.URI_SUM = CType(.FindControl("hddr_hdnTotalOutUrine"), HtmlInputHidden).Value
                ioobj.OTHOP_SUM = CType(.FindControl("hddr_hdnTotalOutItemOther"), HtmlInputHidden).Value
                ioobj.BALANCE = CType(.FindControl("hddr_hdnTotalInOutBalance"), HtmlInputHidden).Value
                ioobj.IPNO = Request.QueryString("IpNo").ToString.Trim

                ioobj.INBLADDER_SUM = CType(.FindControl("hddr_hdnBladderIrrgn"), HtmlInputHidden).Value
                ioobj.OUTBLADDER_SUM = CType(.FindControl("hddr_hdnBladderIrrgOut"), HtmlInputHidden).Value

                ' INDATE is set only on update, from the selected date in day/month/year layout. A
                ' blank selection leaves it at its default.
                If Not hidSelDate.Value = "" Then
                    gn.ConvertToDate(hidSelDate.Value, ioobj.INDATE, "dd/MM/yyyy")
                End If

                ioobj.NGTOUT_SUM = CType(.FindControl("hddr_hdnTotalNGT"), HtmlInputHidden).Value
                ' Val turns a blank or non-numeric NGT intake entry into 0.
                ioobj.nIntakeNGTSUM = Val(CType(.FindControl("txtIntakeNGT"), HtmlInputText).Value)
                ' Same combination as in SaveData: NGT_SUM becomes the other-output total combined
                ' with the NGT output total, so NGTOUT_SUM must already be set.
                ioobj.NGT_SUM = ioobj.NGT_SUM + ioobj.NGTOUT_SUM

            End With
            With rptr_InOutEntry
                For iI As Integer = 0 To rptr_InOutEntry.Items.Count - 1
                    Dim inoutentryobj As New IntakeOuttakeItemsClass()
                    ' A row is sent unless it is cancelled and has no order number. For example,
                    ' cancel "C" with order "" is dropped as an unsaved row, while cancel "C" with
                    ' order "5" is sent. Uncancelled rows are always sent.
                    If CType(.Items(iI).FindControl("hdnItemCancel"), HtmlInputHidden).Value <> "C" Or Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdnItemOrder"), HtmlInputHidden).Value) Then

                        ' The cancel flag and the order number are passed through so the business
                        ' layer can match each row to a stored row and mark it cancelled.
                        inoutentryobj.IN_CANCEL = CType(.Items(iI).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                        inoutentryobj.INSLNO = CType(.Items(iI).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                        Dim strTime As String = CType(.Items(iI).FindControl("hdn_InOutTime"), HtmlInputHidden).Value

                        ' Same time pattern as in SaveData; the time must use day/month/year with
                        ' a 12-hour clock and AM/PM.
                        gn.ConvertToDate(strTime, inoutentryobj.INTIME, "dd/MM/yyyy hh:mm tt")

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_OralInItem"), HtmlInputHidden).Value) Then
                            ' Intake item names are trimmed in this method, while SaveData passes
                            ' them as posted.
                            inoutentryobj.ITEM_ORNAME = CType(.Items(iI).FindControl("hdn_OralInItem"), HtmlInputHidden).Value.Trim
                            inoutentryobj.ITEM_OR = CType(.Items(iI).FindControl("hdn_OralInItemCode"), HtmlInputHidden).Value
                            inoutentryobj.VALUE_ORA = CType(.Items(iI).FindControl("hdn_OralInItemVal"), HtmlInputHidden).Value
                        End If


                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_ParentInItem"), HtmlInputHidden).Value) Then
                            inoutentryobj.ITEM_PARNAME = CType(.Items(iI).FindControl("hdn_ParentInItem"), HtmlInputHidden).Value.Trim
                            inoutentryobj.ITEM_PAR = CType(.Items(iI).FindControl("hdn_ParentInItemCode"), HtmlInputHidden).Value
                            inoutentryobj.VALUE_PAR = CType(.Items(iI).FindControl("hdn_ParentInItemVal"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_OtherInItem"), HtmlInputHidden).Value) Then
                            inoutentryobj.ITEM_OTHNAME = CType(.Items(iI).FindControl("hdn_OtherInItem"), HtmlInputHidden).Value.Trim
                            inoutentryobj.ITEM_OTH = CType(.Items(iI).FindControl("hdn_OtherInItemCode"), HtmlInputHidden).Value
                            inoutentryobj.VALUE_OTH = CType(.Items(iI).FindControl("hdn_OtherInItemVal"), HtmlInputHidden).Value
                        End If

                        ' As in SaveData, output values are copied only when non-empty.
                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_OtherOutVal"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_NGT = CType(.Items(iI).FindControl("hdn_OtherOutVal"), HtmlInputHidden).Value
                        End If


                        ' Bladder irrigation fields are read only when hidShowBladderIrrgn is "Y".
                        If hidShowBladderIrrgn.Value = "Y" Then
                            If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_BladderInItem"), HtmlInputHidden).Value) Then
                                inoutentryobj.ION_BLADDERITEMNAME = CType(.Items(iI).FindControl("hdn_BladderInItem"), HtmlInputHidden).Value.Trim()
                                inoutentryobj.ION_BLADDERITEMCODE = CType(.Items(iI).FindControl("hdn_BladderInItemCode"), HtmlInputHidden).Value
                                inoutentryobj.ION_BLADDER = CType(.Items(iI).FindControl("hdn_BladderInItemVal"), HtmlInputHidden).Value
                            End If
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_DrainOutVal1"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_DRAIN1 = CType(.Items(iI).FindControl("hdn_DrainOutVal1"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_DrainOutVal2"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_DRAIN2 = CType(.Items(iI).FindControl("hdn_DrainOutVal2"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_DrainOutVal3"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_DRAIN3 = CType(.Items(iI).FindControl("hdn_DrainOutVal3"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_DrainOutVal4"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_DRAIN4 = CType(.Items(iI).FindControl("hdn_DrainOutVal4"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_UrineOutVal"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_URINE = CType(.Items(iI).FindControl("hdn_UrineOutVal"), HtmlInputHidden).Value
                        End If


                        If hidShowBladderIrrgn.Value = "Y" Then
                            If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_BladderOutItem"), HtmlInputHidden).Value) Then
                                ' The output bladder item name is not trimmed, unlike the intake
                                ' item names in this method.
                                inoutentryobj.OUT_BLADDERITEMNAME = CType(.Items(iI).FindControl("hdn_BladderOutItem"), HtmlInputHidden).Value
                                inoutentryobj.OUT_BLADDERITEMCODE = CType(.Items(iI).FindControl("hdn_BladderOutItemCode"), HtmlInputHidden).Value
                                inoutentryobj.OUT_BLADDER = CType(.Items(iI).FindControl("hdn_BladderOutItemVal"), HtmlInputHidden).Value
                            End If


                        End If
                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_OtherOutItem"), HtmlInputHidden).Value) Then
                            inoutentryobj.OUT_OTHITEMNAME = CType(.Items(iI).FindControl("hdn_OtherOutItem"), HtmlInputHidden).Value
                            inoutentryobj.OUT_OTHITEM = CType(.Items(iI).FindControl("hdn_OtherOutItemCode"), HtmlInputHidden).Value
                            inoutentryobj.OUT_OTHVALUE = CType(.Items(iI).FindControl("hdn_OtherOutItemVal"), HtmlInputHidden).Value
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hdn_NGTOutVal"), HtmlInputHidden).Value) Then
                            inoutentryobj.NGT_OUT = CType(.Items(iI).FindControl("hdn_NGTOutVal"), HtmlInputHidden).Value
                        End If


                        ' Non-integer infusion text throws, and the update is abandoned with
                        ' False.
                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hidInfusion"), HtmlInputHidden).Value) Then
                            inoutentryobj.INFUSION_SLNO = Convert.ToInt32(CType(.Items(iI).FindControl("hidInfusion"), HtmlInputHidden).Value)
                        End If

                        If Not String.IsNullOrEmpty(CType(.Items(iI).FindControl("hidRemarks"), HtmlInputHidden).Value) Then
                            inoutentryobj.IOC_REMARKS = CType(.Items(iI).FindControl("hidRemarks"), HtmlInputHidden).Value
                        End If

                        ' Per-row NGT intake becomes 0 when blank, as in SaveData.
                        inoutentryobj.nIntakeNGT = Val(CType(.Items(iI).FindControl("hdnIntakeNGT"), HtmlInputHidden).Value)
                        ioobj.InOutItem.Add(inoutentryobj)
                    End If
                Next
            End With
            ' Returns the business layer's result of applying the update.
            Return IODom.UpdateIntakeOutputEntry(ioobj)
        Catch ex As Exception
            Dim gn As New GenFunction
            ' The validation handling matches SaveData; the order of showing the message and
            ' setting _res has no effect on the outcome.
            If Not IsNothing(ex.InnerException) Then
                If ex.InnerException.Message = "Validation" Then
                    gn.RunScript(Me, "ShowError('Warning','" & ex.Message & "');", True)
                    _res = "Validation"
                End If
            End If
            ' Logged for every exception before False is returned.
            gn.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

#End Region
#End Region

#Region "Enter key press focus next"
    ''' <summary>
    ''' Registers two client script calls through RunScript, the calculation key-press handler first
    ''' and then the Enter-key focus handler. Both functions must exist in the page's client script
    ''' for the calls to work.
    ''' </summary>
    Sub ClientSideJavaScriptExecute()
        Dim gn As New GenFunction
        gn.RunScript(Me, "KeyPressOnTextcalculation();", True)
        gn.RunScript(Me, "keyCodeEnterFocusNext();", True)
    End Sub

#End Region

#End Region

End Class
