Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' Reads and stores the intake/output charts. A chart covers one chart day, from 06:00 on its
    ''' date to 06:00 on the next.
    ''' </summary>
    Public Class IntakeOutputBLL

        Private Const SummarySelect As String =
            "SELECT slno AS ""SLNO"", to_char(in_date, 'DD/MM/YYYY') AS ""INDATE"", COALESCE(weight::text, '') AS ""WEIGHT"", " &
            "ora_sum + par_sum + oth_sum + inbladder_sum + intake_ngt_sum AS ""INTAKE_SUM"", " &
            "ngt_sum + drain_sum + uri_sum + othop_sum + outbladder_sum AS ""OUTPUT_SUM"", balance AS ""BALANCE"", " &
            "row_number() OVER (ORDER BY in_date DESC) AS ""RowSlno"" FROM io_chart WHERE ip_no = @p0 "

        ''' <summary>
        ''' With exact, the chart of dto.INDATE; otherwise the history, the charts on or before
        ''' dto.INDATE, newest first.
        ''' </summary>
        Public Function GetInOutSummary(ByVal dto As IntakeOutputDto, ByVal exact As Boolean) As DataTable
            Return DataAccess.Query(SummarySelect & If(exact, "AND in_date = @p1", "AND in_date <= @p1") & " ORDER BY in_date DESC", dto.IPNO, dto.INDATE.Date)
        End Function

        ''' <summary>The rows of chart dto.SLNO, cancelled ones too, in entry order.</summary>
        Public Function GetInoutEntryDetails(ByVal dto As IntakeOutputDto, ByVal cancelledOnly As Boolean) As DataTable
            Return DataAccess.Query(
                "SELECT slno AS ""SLNO"", inslno AS ""INSLNO"", in_cancel AS ""IN_CANCEL"", " &
                "to_char(in_time, 'DD/MM/YYYY HH12:MI AM') AS ""INTIME"", in_time AS ""IntakeTime"", " &
                "item_or AS ""ITEM_OR"", value_ora AS ""VALUE_ORA"", item_par AS ""ITEM_PAR"", value_par AS ""VALUE_PAR"", " &
                "item_oth AS ""ITEM_OTH"", value_oth AS ""VALUE_OTH"", out_ngt AS ""OUT_NGT"", out_drain1 AS ""OUT_DRAIN1"", " &
                "out_drain2 AS ""OUT_DRAIN2"", out_drain3 AS ""OUT_DRAIN3"", out_drain4 AS ""OUT_DRAIN4"", out_urine AS ""OUT_URINE"", " &
                "out_othitem AS ""OUT_OTHITEM"", out_othvalue AS ""OUT_OTHVALUE"", ngt_out AS ""NGTOUT"", " &
                "bladder_in_item AS ""BLADDERINITEM"", in_bladdervalue AS ""IN_BLADDERVALUE"", " &
                "bladder_out_item AS ""BLADDEROUTITEM"", out_bladdervalue AS ""OUT_BLADDERVALUE"", " &
                "intake_ngt AS ""ION_INTAKENGT"", itn_slno AS ""ITN_SLNO"", remarks AS ""IOC_REMARKS"" " &
                "FROM io_entry WHERE slno = @p0" & If(cancelledOnly, " AND in_cancel = 'C'", "") & " ORDER BY inslno",
                CInt(dto.SLNO))
        End Function

        ''' <summary>
        ''' The item master rows of a category, with the name in ITEM; narrowed to one code and to
        ''' names starting with itemName when those are given.
        ''' </summary>
        Public Function GetInOutItem(ByVal itemName As String, ByVal itemGroup As String, ByVal category As String,
                                     ByVal activeFlag As String, ByVal itemCode As String, ByVal outletCode As String) As DataTable
            Return DataAccess.Query(
                "SELECT item_code AS ""CODE"", item AS ""ITEM"" FROM io_item WHERE category = @p0 " &
                "AND (@p1 = '' OR item_code::text = @p1) AND (@p2 = '' OR item ILIKE @p2 || '%') ORDER BY item",
                category, If(itemCode, ""), If(itemName, ""))
        End Function

        ''' <summary>
        ''' The patient's infusions started from 06:00 on fromDate to 06:00 on toDate that chart
        ''' chartSlno does not hold yet.
        ''' </summary>
        Public Function GetInfutionforIntake(ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal ipNo As String, ByVal chartSlno As String) As DataTable
            Return DataAccess.Query(
                "SELECT to_char(start_time, 'DD/MM/YYYY HH12:MI AM') AS ""ITD_STARTTIME"", item AS ""ITEM"", qty AS ""ITN_QTY"", itn_slno AS ""ITN_SLNO"" " &
                "FROM infusion i WHERE ip_no = @p0 AND start_time >= @p1 AND start_time < @p2 " &
                "AND NOT EXISTS (SELECT 1 FROM io_entry e WHERE e.slno::text = @p3 AND e.itn_slno = i.itn_slno) ORDER BY start_time",
                ipNo, fromDate.Date.AddHours(6), toDate.Date.AddHours(6), If(chartSlno, ""))
        End Function

        ''' <summary>The quantity infused into the patient from fromTime to toTime.</summary>
        Public Function GetTotalInfusionTransQty(ByVal ipNo As String, ByVal fromTime As DateTime, ByVal toTime As DateTime, ByVal transfusionOnly As Boolean) As Double
            Return Convert.ToDouble(DataAccess.Scalar("SELECT COALESCE(SUM(qty), 0) FROM infusion WHERE ip_no = @p0 AND start_time BETWEEN @p1 AND @p2", ipNo, fromTime, toTime))
        End Function

        ''' <summary>
        ''' Stores a new chart with its rows. Its day comes from the first row's time by the 6 AM
        ''' rule. A second chart for the same patient and day is refused with a Validation error.
        ''' </summary>
        Public Function InsertInOutputEntry(ByVal dto As IntakeOutputDto) As Boolean
            Dim firstTime As DateTime = If(dto.InOutItem.Count > 0, dto.InOutItem(0).INTIME, DateTime.Now)
            dto.INDATE = firstTime.AddHours(-6).Date
            Using connection As NpgsqlConnection = DataAccess.Open(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                RefuseSecondChart(connection, dto)
                dto.SLNO = CStr(DataAccess.Command(connection,
                    "INSERT INTO io_chart (ip_no, in_date, weight, ora_sum, par_sum, oth_sum, ngt_sum, drain_sum, uri_sum, othop_sum, ngtout_sum, " &
                    "inbladder_sum, outbladder_sum, intake_ngt_sum, balance, us_code) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15) RETURNING slno",
                    {dto.IPNO, dto.INDATE, dto.WEIGHT, dto.ORA_SUM, dto.PAR_SUM, dto.OTH_SUM, dto.NGT_SUM, dto.DRAIN_SUM, dto.URI_SUM, dto.OTHOP_SUM,
                     dto.NGTOUT_SUM, dto.INBLADDER_SUM, dto.OUTBLADDER_SUM, dto.nIntakeNGTSUM, dto.BALANCE, dto.US_CODE}).ExecuteScalar())
                For Each row As IntakeOuttakeItemsClass In dto.InOutItem
                    SaveRow(connection, dto, row)
                Next
                transaction.Commit()
            End Using
            Return True
        End Function

        ''' <summary>
        ''' Updates chart dto.SLNO: its sums and weight, its date when dto.INDATE is set, the rows
        ''' that carry an INSLNO (cancel flag included), and inserts the rows that carry none.
        ''' </summary>
        Public Function UpdateIntakeOutputEntry(ByVal dto As IntakeOutputDto) As Boolean
            Using connection As NpgsqlConnection = DataAccess.Open(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                Dim newDate As Object = If(dto.INDATE = DateTime.MinValue, Nothing, CObj(dto.INDATE))
                If newDate IsNot Nothing Then RefuseSecondChart(connection, dto)
                Dim updated As Integer = DataAccess.Command(connection,
                    "UPDATE io_chart SET weight = @p1, ora_sum = @p2, par_sum = @p3, oth_sum = @p4, ngt_sum = @p5, drain_sum = @p6, uri_sum = @p7, " &
                    "othop_sum = @p8, ngtout_sum = @p9, inbladder_sum = @p10, outbladder_sum = @p11, intake_ngt_sum = @p12, balance = @p13, " &
                    "us_code = @p14, in_date = COALESCE(@p15, in_date) WHERE slno = @p0",
                    {CInt(dto.SLNO), dto.WEIGHT, dto.ORA_SUM, dto.PAR_SUM, dto.OTH_SUM, dto.NGT_SUM, dto.DRAIN_SUM, dto.URI_SUM, dto.OTHOP_SUM,
                     dto.NGTOUT_SUM, dto.INBLADDER_SUM, dto.OUTBLADDER_SUM, dto.nIntakeNGTSUM, dto.BALANCE, dto.US_CODE, newDate}).ExecuteNonQuery()
                If updated = 0 Then Return False
                For Each row As IntakeOuttakeItemsClass In dto.InOutItem
                    SaveRow(connection, dto, row)
                Next
                transaction.Commit()
            End Using
            Return True
        End Function

        ''' <summary>
        ''' The business rule: one chart a patient and day. Another chart than dto.SLNO on dto.INDATE
        ''' is refused with a Validation error whose message is the warning.
        ''' </summary>
        Private Shared Sub RefuseSecondChart(ByVal connection As NpgsqlConnection, ByVal dto As IntakeOutputDto)
            If DataAccess.Command(connection, "SELECT 1 FROM io_chart WHERE ip_no = @p0 AND in_date = @p1 AND slno::text IS DISTINCT FROM @p2",
                                  {dto.IPNO, dto.INDATE, dto.SLNO}).ExecuteScalar() IsNot Nothing Then
                Throw New Exception("A chart is already saved for this patient on " & dto.INDATE.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture), New Exception("Validation"))
            End If
        End Sub

        ''' <summary>Updates a row that carries an INSLNO, else inserts it into chart dto.SLNO.</summary>
        Private Sub SaveRow(ByVal connection As NpgsqlConnection, ByVal dto As IntakeOutputDto, ByVal row As IntakeOuttakeItemsClass)
            Dim values() As Object = {CInt(dto.SLNO), row.INTIME, If(String.IsNullOrEmpty(row.IN_CANCEL), "N", row.IN_CANCEL),
                ItemCode(connection, "FIRSTIN", row.ITEM_OR, row.ITEM_ORNAME), row.VALUE_ORA,
                ItemCode(connection, "SECONDIN", row.ITEM_PAR, row.ITEM_PARNAME), row.VALUE_PAR,
                ItemCode(connection, "THIRDIN", row.ITEM_OTH, row.ITEM_OTHNAME), row.VALUE_OTH,
                row.OUT_NGT, row.OUT_DRAIN1, row.OUT_DRAIN2, row.OUT_DRAIN3, row.OUT_DRAIN4, row.OUT_URINE,
                ItemCode(connection, "FOURTHOUT", row.OUT_OTHITEM, row.OUT_OTHITEMNAME), row.OUT_OTHVALUE, row.NGT_OUT,
                ItemCode(connection, "FIRSTIN", row.ION_BLADDERITEMCODE, row.ION_BLADDERITEMNAME), row.ION_BLADDER,
                ItemCode(connection, "FIRSTOUT", row.OUT_BLADDERITEMCODE, row.OUT_BLADDERITEMNAME), row.OUT_BLADDER,
                row.nIntakeNGT, row.INFUSION_SLNO, row.IOC_REMARKS, dto.US_CODE, If(String.IsNullOrEmpty(row.INSLNO), Nothing, CObj(CInt(row.INSLNO)))}
            Const columns As String = "in_time = @p1, in_cancel = @p2, item_or = @p3, value_ora = @p4, item_par = @p5, value_par = @p6, item_oth = @p7, " &
                "value_oth = @p8, out_ngt = @p9, out_drain1 = @p10, out_drain2 = @p11, out_drain3 = @p12, out_drain4 = @p13, out_urine = @p14, " &
                "out_othitem = @p15, out_othvalue = @p16, ngt_out = @p17, bladder_in_item = @p18, in_bladdervalue = @p19, bladder_out_item = @p20, " &
                "out_bladdervalue = @p21, intake_ngt = @p22, itn_slno = @p23, remarks = @p24, us_code = @p25"
            If values(26) Is Nothing Then
                DataAccess.Command(connection,
                    "INSERT INTO io_entry (slno, in_time, in_cancel, item_or, value_ora, item_par, value_par, item_oth, value_oth, out_ngt, out_drain1, " &
                    "out_drain2, out_drain3, out_drain4, out_urine, out_othitem, out_othvalue, ngt_out, bladder_in_item, in_bladdervalue, bladder_out_item, " &
                    "out_bladdervalue, intake_ngt, itn_slno, remarks, us_code) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, " &
                    "@p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22, @p23, @p24, @p25)", values).ExecuteNonQuery()
            Else
                DataAccess.Command(connection, "UPDATE io_entry SET " & columns & " WHERE inslno = @p26 AND slno = @p0", values).ExecuteNonQuery()
            End If
        End Sub

        ''' <summary>
        ''' The code of a row's item: the code given, else the code of the typed name in the
        ''' category's item master, which gets the name when it lacks it. Nothing for no item.
        ''' </summary>
        Private Function ItemCode(ByVal connection As NpgsqlConnection, ByVal category As String, ByVal code As String, ByVal name As String) As Object
            If Not String.IsNullOrEmpty(code) Then Return CInt(code)
            If String.IsNullOrWhiteSpace(name) Then Return Nothing
            Dim found As Object = DataAccess.Command(connection, "SELECT item_code FROM io_item WHERE category = @p0 AND lower(item) = lower(@p1) ORDER BY item_code LIMIT 1", {category, name.Trim()}).ExecuteScalar()
            If found IsNot Nothing Then Return found
            Return DataAccess.Command(connection, "INSERT INTO io_item (category, item) VALUES (@p0, @p1) RETURNING item_code", {category, name.Trim()}).ExecuteScalar()
        End Function

    End Class

End Namespace
