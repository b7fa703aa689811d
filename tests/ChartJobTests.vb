Imports System.Text.RegularExpressions

''' <summary>One test a job of the chart page, through the running site.</summary>
Public Class ChartJobTests

    ''' <summary>
    ''' A moment is moved back six hours before its date is taken, so at 03:00 the chart day is the
    ''' previous date and at 07:00 it is the same date; every expected header date below is built
    ''' from this value.
    ''' </summary>
    Private ReadOnly Today As DateTime = ChartSession.ChartDay(DateTime.Now)

    <Fact>
    Public Sub OpensChartWithBannerInfusionsAndTotals()
        Dim chart As New ChartSession("W1", "IP1001", "PT1001")
        ' The age is matched as a pattern because its months and optional days change with the
        ' current date, while gender and years stay fixed.
        Assert.Matches("Asha Menon,    <span>Female/ 46Y \d+M( \d+D)?</span>", chart.Html)
        For Each text As String In {"PT1001", "IP1001", "Dr.Ravi Kumar", "Ward 1 - Medical", "General Ward A", "A-01"}
            Assert.Contains(">" & text & "</div>", chart.Html)
        Next
        ' The header date box shows the chart day and the next date joined by a hyphen, matching
        ' the 06:00 to 06:00 span.
        Assert.Equal(ChartSession.Day(Today) & "-" & ChartSession.Day(Today.AddDays(1)), chart.Value("hddr_txtDate"))
        ' A newly opened chart lists the patient's two infusions as rows before anything is added.
        Assert.Equal({"Normal Saline 0.9%", "Dextrose 5%"}, chart.RowValues("hdn_ParentInItem"))
        Assert.Equal("750", chart.Value("hddr_txtTotalInParentral"))
        ' The balance equals the parenteral total of 750, so these rows add no other intake and no
        ' output.
        Assert.Equal("750", chart.Value("hddr_txtTotalInOutBalance"))

        Dim saved As New ChartSession("W2", "IP1003", "PT1003")
        ' Row time 08:00 today, NGT intake 40 and urine output 10, so AddRow posts footer totals
        ' of 40 in, 10 out and a balance of 30.
        saved.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddHours(8)), "txtIntakeNGTItem", "40", "txt_FooterOutUrineVal", "10"))
        saved.PostBack("btSave", Nothing, "txt_PatWeight", "60")
        ' A fresh session carries a new cookie, so the rows it finds must come from what the save
        ' stored, not from the first session's page.
        Dim reopened As New ChartSession("W2", "IP1003", "PT1003")
        Assert.Equal({"40"}, reopened.RowValues("hidInTotal"))
        ' Balance traced: 40 in minus 10 out gives 30.
        Assert.Equal({"30"}, reopened.RowValues("hdn_ItemInOutBal"))
    End Sub

    <Fact>
    Public Sub AddsRowWithItsTotals()
        Dim chart As New ChartSession("W2", "IP1002", "PT1002")
        ' Oral 200 in and urine 50 out give a row balance of 200 - 50 = 150, which the page-level
        ' total boxes repeat.
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddHours(9)), "txt_FooterInOralVal", "200", "txt_FooterInOralItem", "Milk", "txt_FooterOutUrineVal", "50"))
        ' No ShowError call means the row passed every footer check.
        Assert.Empty(chart.Messages())
        Assert.Equal({"Milk"}, chart.RowValues("hdn_OralInItem"))
        Assert.Equal({"200"}, chart.RowValues("hidInTotal"))
        Assert.Equal({"150"}, chart.RowValues("hdn_ItemInOutBal"))
        Assert.Equal("200", chart.Value("hddr_txtTotalInOral"))
        Assert.Equal("50", chart.Value("hddr_txtTotalOutUrine"))
        Assert.Equal("150", chart.Value("hddr_txtTotalInOutBalance"))
    End Sub

    <Fact>
    Public Sub EditsRowInPlace()
        Dim chart As New ChartSession("W2", "IP1002", "PT1002")
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddHours(8)), "txt_FooterInOralVal", "100", "txt_FooterInOralItem", "Milk"))
        ' ctl00 is the list's header, so ctl01 is the edit button of the first data row; the click
        ' copies that row back into the footer.
        chart.PostBack("", "ctl01$DietListingimgEdit")
        Assert.Equal("100", chart.Value("txt_FooterInOralVal"))
        Assert.Equal("Milk", chart.Value("txt_FooterInOralItem"))
        ' Only the amount is given; time and item stay from the footer loaded by the edit, because
        ' Fields posts the boxes' current values. A single value of 250 afterwards proves the row
        ' was replaced, not appended.
        chart.AddRow(ChartSession.Row("txt_FooterInOralVal", "250"))
        Assert.Equal({"250"}, chart.RowValues("hdn_OralInItemVal"))
        Assert.Equal("250", chart.Value("hddr_txtTotalInOral"))
    End Sub

    <Fact>
    Public Sub CancelsRowOutOfTotals()
        Dim chart As New ChartSession("W2", "IP1002", "PT1002")
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddHours(8)), "txt_FooterOutUrineVal", "80"))
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddHours(10)), "txt_FooterOutUrineVal", "30"))
        ' ctl01 is the first row, the 80 entry; after its cancel only the 30 entry remains in both
        ' the rows and the urine total.
        chart.PostBack("", "ctl01$DietListingimgDelete")
        Assert.Equal({"30"}, chart.RowValues("hdn_UrineOutVal"))
        Assert.Equal("30", chart.Value("hddr_txtTotalOutUrine"))
    End Sub

    <Fact>
    Public Sub ClearsFooter()
        Dim chart As New ChartSession("W2", "IP1002", "PT1002")
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(Today.AddHours(8)), "txt_FooterInOralVal", "100", "txt_FooterInOralItem", "Milk"))
        chart.PostBack("", "ctl01$DietListingimgEdit")
        ' Clear is tried on a footer filled by an edit, so it must empty the values the edit
        ' loaded as well.
        chart.PostBack("", "$ImagebtnClear")
        Assert.Equal("", chart.Value("txt_FooterTime"))
        Assert.Equal("", chart.Value("txt_FooterInOralItem"))
        ' The amount box returns to "0" rather than empty.
        Assert.Equal("0", chart.Value("txt_FooterInOralVal"))
        Assert.Equal("", chart.Value("hidFootItemSlno"))
    End Sub

    <Fact>
    Public Sub SavesNewChartThenUpdatesIt()
        Dim day As DateTime = Today.AddDays(-4)
        Dim chart As New ChartSession("W2", "IP1003", "PT1003")
        chart.LoadDay(day)
        ' Before the day has a saved chart, the Preview button is rendered disabled.
        Assert.Contains("id=""btnPreview"" type=""button"" value=""Preview"" class=""NewButton"" style=""height: 30px; width: 100px;"" disabled=""disabled""", chart.Html)
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(7)), "txt_FooterInOralVal", "300", "txt_FooterInOralItem", "Soup"))
        chart.PostBack("btSave", Nothing, "txt_PatWeight", "58")
        Assert.Equal({"Info: Data Saved"}, chart.Messages())
        Assert.DoesNotContain("disabled=""disabled"" />", Regex.Match(chart.Html, "<input[^>]*id=""btnPreview""[^>]*>").Value)
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(12)), "txt_FooterOutUrineVal", "120"))
        ' No weight is passed here; the weight box still holds 58 from the page and is posted
        ' again through Fields.
        chart.PostBack("btSave", Nothing)
        Assert.Equal({"Info: Data Updated"}, chart.Messages())

        Dim reopened As New ChartSession("W2", "IP1003", "PT1003")
        reopened.LoadDay(day)
        ' The urine row carries no oral item, so it appears as an empty value after the soup row.
        Assert.Equal({"Soup", ""}, reopened.RowValues("hdn_OralInItem"))
        Assert.Equal("58", reopened.Value("txt_PatWeight"))
        ' Balance traced: 300 oral in minus 120 urine out gives 180.
        Assert.Equal("180", reopened.Value("hddr_txtTotalInOutBalance"))
    End Sub

    <Fact>
    Public Sub OpensEarlierDayFromHistoryAndGoesBackToToday()
        Dim day As DateTime = Today.AddDays(-6)
        Dim chart As New ChartSession("W2", "IP1003", "PT1003")
        chart.LoadDay(day)
        ' Intake 500 parenteral plus 40 NGT is 540, output is 200 urine, so the balance is 540 -
        ' 200 = 340.
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(21)), "txt_FooterInParentialVal", "500", "txt_FooterInParentialItem", "RL", "txtIntakeNGTItem", "40", "txt_FooterOutUrineVal", "200"))
        chart.PostBack("btSave", Nothing, "txt_PatWeight", "61")

        Dim later As New ChartSession("W2", "IP1003", "PT1003")
        ' The history columns read chart day, weight 61, intake 540, output 200, infusion 0 and
        ' balance 340.
        Assert.Contains(ChartSession.Day(day) & " 61 540 200 0 340", later.History())
        Dim rowIndex As Integer = later.History().FindIndex(Function(h) h.StartsWith(ChartSession.Day(day)))
        ' History rows are named from ctl01 after the header at ctl00, so the zero-based index is
        ' raised by one and written with two digits.
        later.PostBack("", "ctl" & (rowIndex + 1).ToString("00") & "$DietHistoryimgEdit")
        Assert.Equal(ChartSession.Day(day) & "-" & ChartSession.Day(day.AddDays(1)), later.Value("hddr_txtDate"))
        Assert.Equal({"RL"}, later.RowValues("hdn_ParentInItem"))
        Assert.Equal({"540"}, later.RowValues("hidInTotal"))
        Assert.Equal({"200"}, later.RowValues("hidOutTotal"))
        Assert.Equal({"340"}, later.RowValues("hdn_ItemInOutBal"))
        Assert.Equal("E", later.Value("hdnPageState"))

        ' btnNew returns the page to today's chart day, in both the header box and the
        ' selected-date field.
        later.PostBack("btnNew", Nothing)
        Assert.Equal(ChartSession.Day(Today) & "-" & ChartSession.Day(Today.AddDays(1)), later.Value("hddr_txtDate"))
        Assert.Equal(ChartSession.Day(Today), later.Value("hidSelDate"))
    End Sub

    <Fact>
    Public Sub PicksItemFromMasterAndSavesItsCode()
        Dim day As DateTime = Today.AddDays(-9)
        Dim chart As New ChartSession("W2", "IP1002", "PT1002")
        ' The item-list handler filters the master's category by the typed start of a name; here
        ' exactly one item matches, with a numeric code.
        chart.Open("/NS/IntakeOutputItems.axd?category=SECONDIN&term=normal%20s")
        Dim list As String = chart.Html
        Assert.Matches("^\[\{""label"":""Normal Saline 0.9%"",""code"":\d+\}\]$", list)
        Dim code As String = Regex.Match(list, """code"":(\d+)").Groups(1).Value

        ' The page is reopened in the same signed-in session before loading the day.
        chart.Open("/NS/IntakeOutputEntry.aspx?IpNo=IP1002&Pt_No=PT1002")
        chart.LoadDay(day)
        ' The hidden code field is posted with the name, as picking from the list does, so the
        ' save can store the code with the row.
        chart.AddRow(ChartSession.Row("txt_FooterTime", ChartSession.Time(day.AddHours(10)), "txt_FooterInParentialVal", "100",
                                      "txt_FooterInParentialItem", "Normal Saline 0.9%", "hdn_FooterInParentialItemCode", code))
        chart.PostBack("btSave", Nothing, "txt_PatWeight", "64")
        Dim reopened As New ChartSession("W2", "IP1002", "PT1002")
        reopened.LoadDay(day)
        Assert.Equal({"Normal Saline 0.9%"}, reopened.RowValues("hdn_ParentInItem"))
        Assert.Equal({code}, reopened.RowValues("hdn_ParentInItemCode"))
        reopened.Open("/NS/IntakeOutputItems.axd?category=SECONDIN&term=normal%20s")
        ' The list is unchanged after the save, so saving a picked item does not alter the item
        ' master.
        Assert.Equal(list, reopened.Html)
    End Sub

End Class
