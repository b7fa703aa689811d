
''' <summary>The rules, checks and error paths that the chart's jobs rest on.</summary>
Public Class ChartRuleTests

    Private ReadOnly Today As DateTime = ChartSession.ChartDay(DateTime.Now)

    <Fact>
    Public Sub AddRowRefusesMissingOrOutOfDayTimeAndAmountWithoutItem()
        Dim chart As New ChartSession("W2", "IP1002", "PT1002")
        chart.AddRow(ChartSession.Row("txt_FooterTime", ""))
        Assert.Equal({"Warning: Time Not selected"}, chart.Messages())
        ' A 24-hour time without AM/PM does not fit the "dd/MM/yyyy hh:mm tt" form that Time
        ' produces.
        chart.AddRow(ChartSession.Row("txt_FooterTime", "14/12/2026 14:30"))
        Assert.Equal({"Warning: Time Format Mismatch"}, chart.Messages())
        ' A time two days after the chart day falls outside its 06:00 to 06:00 window.
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddDays(2).AddHours(9))))
        Assert.Equal({"Warning: Select Time In Selected Date"}, chart.Messages())
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddHours(9)), "txt_FooterInParentialVal", "100"))
        Assert.Equal({"Warning: Select or enter parenteral items !."}, chart.Messages())
        ' A parenteral amount of 0 needs no item, so the check moves on and refuses the
        ' other-output amount of 40, which has none.
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddHours(9)), "txt_FooterInParentialVal", "0", "txt_FooterOutItemOtherVal", "40"))
        Assert.Equal({"Warning: Select or enter other output items !."}, chart.Messages())
        ' No row was added by any of the refused attempts.
        Assert.Empty(chart.RowValues("hdnItemId"))
    End Sub

    <Fact>
    Public Sub SaveNeedsRowsAndWeightUnlessWeightIsNotRequired()
        Dim chart As New ChartSession("W2", "IP1002", "PT1002")
        ' Saving with no rows is refused before the weight is looked at.
        chart.PostBack("btSave", Nothing)
        Assert.Equal({"Warning: Enter Items"}, chart.Messages())
        Dim day As DateTime = Today.AddDays(-2)
        chart.LoadDay(day)
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(10)), "txt_FooterOutUrineVal", "90"))
        chart.PostBack("btSave", Nothing, "txt_PatWeight", "")
        Assert.Equal({"Warning: Enter Weight"}, chart.Messages())

        ' WTMANDNOTREQ=Y on the page address lifts the weight rule; the row is added again on the
        ' reopened page.
        chart.Open("/NS/IntakeOutputEntry.aspx?IpNo=IP1002&Pt_No=PT1002&WTMANDNOTREQ=Y")
        chart.LoadDay(day)
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(10)), "txt_FooterOutUrineVal", "90"))
        chart.PostBack("btSave", Nothing, "txt_PatWeight", "")
        ' "Saved" rather than "Updated" shows the refused attempt stored nothing.
        Assert.Equal({"Info: Data Saved"}, chart.Messages())
    End Sub

    <Fact>
    Public Sub SecondChartForSameDayIsRefusedWithWarning()
        Dim day As DateTime = Today.AddDays(-5)
        Dim first As New ChartSession("W2", "IP1002", "PT1002")
        ' Both sessions load the same day before either one saves, so the second only learns of
        ' the first chart when it saves.
        Dim second As New ChartSession("W2", "IP1002", "PT1002")
        For Each chart As ChartSession In {first, second}
            chart.LoadDay(day)
            chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(11)), "txt_FooterInOralVal", "50", "txt_FooterInOralItem", "Tea"))
        Next
        first.PostBack("btSave", Nothing, "txt_PatWeight", "70")
        second.PostBack("btSave", Nothing, "txt_PatWeight", "70")
        Assert.Equal({"Warning: A chart is already saved for this patient on " & ChartSession.Day(day)}, second.Messages())
        ' The refused session keeps its unsaved row on the page.
        Assert.Equal({"Tea"}, second.RowValues("hdn_OralInItem"))
    End Sub

    <Fact>
    Public Sub ChartDayRunsFromSixToSix()
        Dim day As DateTime = Today.AddDays(-8)
        Dim chart As New ChartSession("W2", "IP1003", "PT1003")
        chart.LoadDay(day)
        ' The earliest allowed time is 06:00 AM on the chart day, written in month/day/year form.
        Assert.Equal(day.ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & " 06:00 AM", chart.Value("hdnminDate"))
        ' 03:00 on the next date is still inside this chart day, so the row is accepted and listed
        ' under the day in history with weight 59, intake 75 and balance 75.
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddDays(1).AddHours(3)), "txt_FooterInOralVal", "75", "txt_FooterInOralItem", "Milk"))
        chart.PostBack("btSave", Nothing, "txt_PatWeight", "59")
        Assert.Equal({"Info: Data Saved"}, chart.Messages())
        Assert.Contains(ChartSession.Day(day) & " 59 75 0 0 75", New ChartSession("W2", "IP1003", "PT1003").History())
    End Sub

    <Fact>
    Public Sub CancelledRowStaysOutOfChartAndHistory()
        Dim day As DateTime = Today.AddDays(-3)
        Dim chart As New ChartSession("W2", "IP1003", "PT1003")
        chart.LoadDay(day)
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(8)), "txt_FooterInOralVal", "200", "txt_FooterInOralItem", "Milk"))
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(9)), "txt_FooterInOralVal", "100", "txt_FooterInOralItem", "Milk"))
        chart.PostBack("btSave", Nothing, "txt_PatWeight", "60")
        ' Cancels the first row, the 200 entry at 08:00, after the chart was saved with both rows.
        chart.PostBack("", "ctl01$DietListingimgDelete")
        chart.PostBack("btSave", Nothing)
        Assert.Equal({"Info: Data Updated"}, chart.Messages())

        Dim reopened As New ChartSession("W2", "IP1003", "PT1003")
        ' History counts only the remaining 100 intake.
        Assert.Contains(ChartSession.Day(day) & " 60 100 0 0 100", reopened.History())
        reopened.LoadDay(day)
        Assert.Equal({"100"}, reopened.RowValues("hdn_OralInItemVal"))
        ' Saving again without changes must not bring the cancelled row back.
        reopened.PostBack("btSave", Nothing)
        reopened.LoadDay(day)
        Assert.Equal({"100"}, reopened.RowValues("hdn_OralInItemVal"))
        Assert.Equal("100", reopened.Value("hddr_txtTotalInOutBalance"))
    End Sub

    <Fact>
    Public Sub BladderIrrigationFollowsStationSetting()
        Dim day As DateTime = Today.AddDays(-7)
        Dim shown As New ChartSession("W1", "IP1002", "PT1002")
        ' At W1 the intake heading spans 11 columns because the bladder irrigation columns are
        ' shown; at W2 it spans 9 and has no bladder heading.
        Assert.Matches("id=""rptr_InOutEntry_ctl00_thCapIntake""[^>]*colspan=""11""", shown.Html)
        shown.LoadDay(day)
        ' AddRow's footer sums cover only NGT, oral, parenteral and other intake and NGT, drain,
        ' urine and other output, so these bladder amounts are not in the posted footer totals.
        shown.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(9)), "txt_FooterInBladderVal", "400", "txt_FooterInBladderItem", "NSI",
                         "txt_FooterBladderOutVal", "350", "txt_FooterBladderOutItem", "Ret"))
        ' The bladder intake has its own total box, here 400.
        Assert.Equal("400", shown.Value("hddr_txtBladderIrrgIn"))
        shown.PostBack("btSave", Nothing, "txt_PatWeight", "64")
        shown.LoadDay(day)
        Assert.Equal({"NSI"}, shown.RowValues("hdn_BladderInItem"))
        Assert.Equal({"350"}, shown.RowValues("hdn_BladderOutItemVal"))

        Dim hidden As New ChartSession("W2", "IP1002", "PT1002")
        Assert.Matches("id=""rptr_InOutEntry_ctl00_thCapIntake""[^>]*colspan=""9""", hidden.Html)
        Assert.DoesNotContain("rptr_InOutEntry_ctl00_thBladderIn", hidden.Html)
    End Sub

    <Fact>
    Public Sub SavedInfusionsAreNotOfferedAgain()
        Dim chart As New ChartSession("W1", "IP1001", "PT1001")
        ' No rows are added; the two infusion rows shown on opening are enough for the save to
        ' pass.
        chart.PostBack("btSave", Nothing, "txt_PatWeight", "66")
        Assert.Equal({"Info: Data Saved"}, chart.Messages())
        Dim reopened As New ChartSession("W1", "IP1001", "PT1001")
        ' The reopened chart still shows exactly two infusion rows with a 750 total, so the saved
        ' infusions are not listed a second time.
        Assert.Equal({"Normal Saline 0.9%", "Dextrose 5%"}, reopened.RowValues("hdn_ParentInItem"))
        Assert.Equal("750", reopened.Value("hddr_txtTotalInParentral"))
    End Sub

    <Fact>
    Public Sub DayWithoutChartShowsItsInfusionsWithTheirTotals()
        Dim chart As New ChartSession("W2", "IP1003", "PT1003")
        ' The previous day has no saved chart, yet its infusion appears as a row with 400 in and 0
        ' out.
        chart.LoadDay(Today.AddDays(-1))
        Assert.Equal({"Ringer Lactate"}, chart.RowValues("hdn_ParentInItem"))
        Assert.Equal({"400"}, chart.RowValues("hidInTotal"))
        Assert.Equal({"0"}, chart.RowValues("hidOutTotal"))
    End Sub

End Class
