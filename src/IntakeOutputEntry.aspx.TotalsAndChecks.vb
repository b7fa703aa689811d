' Shows transient messages on the client, totals the intake and output figures of the entry grid,
' and checks the page before saving. CalculateRepeaterBalance reads per-row hidden fields from
' rptr_InOutEntry, skips cancelled rows, and sums each category into intake, output and balance
' figures. It adds an infusion quantity from IntakeOutputBLL for a 06:00-to-05:59 window of the
' selected day. It then writes the same figures into the header of rptr_InOutEntry and of RptHead,
' so both repeaters must already be bound. validatePage stops at the first failed check and shows
' a client-side warning.
#Region "Imports"
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.IO

Imports System.Drawing
Imports System.Web.UI.DataVisualization.Charting
Imports System.Web
Imports System.Web.Services
Imports System.Data.SqlClient
Imports System.Math
Imports System.Web.UI.HtmlControls
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
#End Region
Partial Class NS_IntakeOutputEntry
    Inherits System.Web.UI.Page

#Region "Function"
    ''' <summary>
    ''' Builds a jQuery snippet for the divMessage element. An empty message clears and hides the
    ''' box. Any other text is inserted as the box's HTML and shown, then faded out after 4000 ms
    ''' unless bAutoHide is False.
    ''' </summary>
    Private Sub ShowMessage(ByVal sMessage As String, Optional ByVal bAutoHide As Boolean = True)
        Dim sScript As String
        If sMessage = "" Then
            sScript = "$('#divMessage').html('').hide();"
        Else
            sScript = "$('#divMessage').html('" & sMessage & "');$('#divMessage').show();"
            If bAutoHide = True Then
                sScript += "$('#divMessage').delay(4000).fadeOut('slow');"
            End If
        End If

        ' The key joins the current time to the second with a random number. Two messages raised
        ' in the same second are therefore unlikely to share a key, which would make ScriptManager
        ' drop the later block.
        ScriptManager.RegisterClientScriptBlock(Me, Me.GetType(), DateTime.Now.ToString("yyyyMMddHHmmss") & CStr(Rnd(500)), sScript, True)
    End Sub

    ''' <summary>
    ''' Recomputes every header total from the rows currently in rptr_InOutEntry. It has no return
    ''' value; its only effect is on the header text and hidden inputs of both repeaters.
    ''' </summary>
    Private Sub CalculateRepeaterBalance()
        Dim dTotalInOral As Double = 0
        Dim dTotalInParental As Double = 0
        Dim dTotalInOther As Double = 0
        Dim dTotalInBladderIrrigation As Double = 0
        Dim dTotalOutOther As Double = 0
        Dim dTotalOutDrainage As Double = 0
        Dim dTotalOutUrine As Double = 0
        Dim dTotalOutItemOther As Double = 0
        Dim dTotalIntake As Double = 0
        Dim dTotalOutputs As Double = 0
        Dim dTotalOutBladderIrrigation As Double = 0
        Dim dBalance As Double = 0
        Dim dInfusionTotal As Double = 0
        Dim dNGTOut As Double = 0
        Dim gf As New GenFunction
        Dim objIO As New IntakeOutputBLL
        Dim dIntakeNGT As Double = 0
        Dim dDateTime As Date
        Try
            With rptr_InOutEntry
                For intCount As Integer = 0 To rptr_InOutEntry.Items.Count - 1

                    If CType(.Items(intCount).FindControl("hdnItemCancel"), HtmlInputHidden).Value <> "C" Then
                        dTotalInOral = dTotalInOral + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_OralInItemVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalInParental = dTotalInParental + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_ParentInItemVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalInOther = dTotalInOther + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_OtherInItemVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalOutOther = dTotalOutOther + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_OtherOutVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        ' A row can carry up to four drainage readings, and all four roll into the
                        ' single drainage total.
                        dTotalOutDrainage = dTotalOutDrainage + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_DrainOutVal1"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalOutDrainage = dTotalOutDrainage + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_DrainOutVal2"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalOutDrainage = dTotalOutDrainage + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_DrainOutVal3"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalOutDrainage = dTotalOutDrainage + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_DrainOutVal4"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalOutUrine = dTotalOutUrine + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_UrineOutVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalOutItemOther = dTotalOutItemOther + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_OtherOutItemVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dNGTOut = dNGTOut + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_NGTOutVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalInBladderIrrigation = dTotalInBladderIrrigation + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_BladderInItemVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        dTotalOutBladderIrrigation = dTotalOutBladderIrrigation + Convert.ToDouble(CType(.Items(intCount).FindControl("hdn_BladderOutItemVal"), System.Web.UI.HtmlControls.HtmlInputHidden).Value)
                        ' Val is used here, so an empty or non-numeric NGT intake counts as 0
                        ' instead of throwing.
                        dIntakeNGT = dIntakeNGT + Val(CType(.Items(intCount).FindControl("hdnIntakeNGT"), HtmlInputHidden).Value)
                    End If

                Next
                ' Total intake adds oral, parenteral, other, bladder-irrigation and NGT intake.
                ' For example, oral 500 plus parenteral 1000 gives 1500.
                dTotalIntake = dTotalInOral + dTotalInParental + dTotalInOther + dTotalInBladderIrrigation + dIntakeNGT
                dTotalOutputs = dTotalOutOther + dTotalOutDrainage + dTotalOutUrine + dTotalOutItemOther + dNGTOut + dTotalOutBladderIrrigation
                ' Balance equals total intake minus total outputs. With intake 1500 and urine 800
                ' plus drainage 200, outputs are 1000 and the balance is 500.
                dBalance = dTotalInOral + dTotalInParental + dTotalInOther + dTotalInBladderIrrigation + dIntakeNGT - (dTotalOutOther + dTotalOutDrainage + dTotalOutUrine + dTotalOutItemOther + dNGTOut + dTotalOutBladderIrrigation)

                ' Without a selected date the infusion total stays 0. The window then runs from
                ' 06:00 on the selected day to 05:59 on the next day.
                If hidSelDate.Value <> "" Then
                    gf.ConvertToDate(hidSelDate.Value, dDateTime, "dd/MM/yyyy")
                    ' Joining a Date to a time string and assigning it to a DateTime relies on
                    ' implicit string-to-date conversion under the current culture.
                    Dim dtBeginDateTime As DateTime = dDateTime & " 06:00:00 AM"
                    Dim dtEndDateTime As DateTime = dDateTime.AddDays(1) & " 05:59:00 AM"
                    ' IpNo must be present in the query string; if it is missing, ToString throws
                    ' and no header field is updated.
                    dInfusionTotal = objIO.GetTotalInfusionTransQty(Request.QueryString("IpNo").ToString.Trim, dtBeginDateTime, dtEndDateTime, False)
                End If
                ' Controls(0) is taken to be the header item, which exists only when the repeater
                ' has a header template and has been bound. FindControl then looks up the named
                ' header inputs within it.
                With rptr_InOutEntry.Controls(0).Controls(0)

                    CType(.FindControl("hddr_txtTotalInOral"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalInOral
                    CType(.FindControl("hddr_hdnTotalInOral"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalInOral
                    CType(.FindControl("hddr_txtTotalInParentral"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalInParental
                    CType(.FindControl("hddr_hdnTotalInParentral"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalInParental
                    CType(.FindControl("hddr_txtTotalInOther"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalInOther
                    CType(.FindControl("hddr_hdnTotalInOther"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalInOther
                    CType(.FindControl("hddr_txtTotalOutOther"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutOther
                    CType(.FindControl("hddr_hdnTotalOutOther"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutOther
                    CType(.FindControl("hddr_txtTotalOutDrainage"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutDrainage
                    CType(.FindControl("hddr_hdnTotalOutDrainage"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutDrainage
                    CType(.FindControl("hddr_txtTotalOutUrine"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutUrine
                    CType(.FindControl("hddr_hdnTotalOutUrine"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutUrine
                    CType(.FindControl("hddr_txtTotalOutItemOther"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutItemOther
                    CType(.FindControl("hddr_hdnTotalOutItemOther"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutItemOther
                    CType(.FindControl("hddr_txtTotalNGT"), System.Web.UI.HtmlControls.HtmlInputText).Value = dNGTOut
                    CType(.FindControl("hddr_hdnTotalNGT"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dNGTOut
                    ' Balance goes to both a hidden input and, further down, the
                    ' hddr_txtTotalInOutBalance text box.
                    CType(.FindControl("hddr_hdnTotalInOutBalance"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dBalance
                    ' Going by the value assigned, the box named IOBalance shows total intake, not
                    ' the balance.
                    CType(.FindControl("hddr_txtIOBalance"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalIntake
                    CType(.FindControl("hddr_txtOutTotal"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutputs
                    CType(.FindControl("hddr_txtBladderIrrgIn"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalInBladderIrrigation
                    CType(.FindControl("hddr_hdnBladderIrrgn"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalInBladderIrrigation
                    CType(.FindControl("hddr_txtBladderIrrgOut"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutBladderIrrigation
                    CType(.FindControl("hddr_hdnBladderIrrgOut"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutBladderIrrigation
                    ' The infusion total is shown on its own and is not part of intake or balance.
                    CType(.FindControl("hddr_txtInsfTransBalance"), System.Web.UI.HtmlControls.HtmlInputText).Value = dInfusionTotal
                    CType(.FindControl("hddr_txtTotalInOutBalance"), System.Web.UI.HtmlControls.HtmlInputText).Value = dBalance
                    CType(.FindControl("txtIntakeNGT"), System.Web.UI.HtmlControls.HtmlInputText).Value = dIntakeNGT

                End With
                ' RptHead receives exactly the same values as the grid header. Any new or renamed
                ' total must be changed in both blocks, or the two headers will disagree.
                With RptHead.Controls(0).Controls(0)
                    CType(.FindControl("hddr_txtTotalInOral"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalInOral
                    CType(.FindControl("hddr_hdnTotalInOral"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalInOral
                    CType(.FindControl("hddr_txtTotalInParentral"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalInParental
                    CType(.FindControl("hddr_hdnTotalInParentral"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalInParental
                    CType(.FindControl("hddr_txtTotalInOther"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalInOther
                    CType(.FindControl("hddr_hdnTotalInOther"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalInOther
                    CType(.FindControl("hddr_txtTotalOutOther"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutOther
                    CType(.FindControl("hddr_hdnTotalOutOther"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutOther
                    CType(.FindControl("hddr_txtTotalOutDrainage"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutDrainage
                    CType(.FindControl("hddr_hdnTotalOutDrainage"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutDrainage
                    CType(.FindControl("hddr_txtTotalOutUrine"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutUrine
                    CType(.FindControl("hddr_hdnTotalOutUrine"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutUrine
                    CType(.FindControl("hddr_txtTotalOutItemOther"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutItemOther
                    CType(.FindControl("hddr_hdnTotalOutItemOther"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutItemOther
                    CType(.FindControl("hddr_txtTotalNGT"), System.Web.UI.HtmlControls.HtmlInputText).Value = dNGTOut
                    CType(.FindControl("hddr_hdnTotalNGT"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dNGTOut
                    CType(.FindControl("hddr_hdnTotalInOutBalance"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dBalance
                    CType(.FindControl("hddr_txtIOBalance"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalIntake
                    CType(.FindControl("hddr_txtOutTotal"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutputs
                    CType(.FindControl("hddr_txtBladderIrrgIn"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalInBladderIrrigation
                    CType(.FindControl("hddr_hdnBladderIrrgn"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalInBladderIrrigation
                    CType(.FindControl("hddr_txtBladderIrrgOut"), System.Web.UI.HtmlControls.HtmlInputText).Value = dTotalOutBladderIrrigation
                    CType(.FindControl("hddr_hdnBladderIrrgOut"), System.Web.UI.HtmlControls.HtmlInputHidden).Value = dTotalOutBladderIrrigation
                    CType(.FindControl("hddr_txtInsfTransBalance"), System.Web.UI.HtmlControls.HtmlInputText).Value = dInfusionTotal
                    CType(.FindControl("hddr_txtTotalInOutBalance"), System.Web.UI.HtmlControls.HtmlInputText).Value = dBalance
                    CType(.FindControl("txtIntakeNGT"), System.Web.UI.HtmlControls.HtmlInputText).Value = dIntakeNGT

                End With
            End With
        Catch ex As Exception
            ' The error is logged with the method name, message and raw URL and is not rethrown.
            ' The caller cannot tell that the totals were not refreshed.
            gf.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. On the first failure it shows a warning through
    ''' RunScript and returns False.
    ''' </summary>
    Private Function validatePage() As Boolean

        Try
            Dim objGen As New GenFunction
            ' A grid with no rows cannot be saved.
            If rptr_InOutEntry.Items.Count <= 0 Then
                objGen.RunScript(Me, "ShowError('Warning','Enter Items');", False)
                Return False
            End If


            ' Weight is required unless the request value WTMANDNOTREQ is exactly "Y". A missing
            ' value compares as empty, so weight stays mandatory.
            If Request("WTMANDNOTREQ") <> "Y" Then
                ' Only null or empty fails this check; a value made only of spaces passes.
                If String.IsNullOrEmpty(txt_PatWeight.Value) Then
                    objGen.RunScript(Me, "ShowError('Warning','Enter Weight');", False)
                    ' The field is cleared and focused so the user lands on the missing weight.
                    txt_PatWeight.Value = ""
                    txt_PatWeight.Focus()
                    Return False
                End If
            End If

            Return True
        Catch ex As Exception
            Dim objGen As New GenFunction
            ' Any exception is logged and treated as a failed validation, so the save does not
            ' proceed.
            objGen.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try

    End Function
#End Region
End Class
