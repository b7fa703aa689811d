Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>A patient's chart for one chart day, with its sums and its rows.</summary>
    Public Class IntakeOutputDto
        ''' <summary>
        ''' Chart key as text; Nothing before InsertInOutputEntry fills it from RETURNING, and CInt
        ''' in updates needs it numeric.
        ''' </summary>
        Public Property SLNO As String
        Public Property IPNO As String
        ''' <summary>
        ''' InsertInOutputEntry replaces it with the first row's time minus six hours, so 03:00 on a
        ''' day gives the day before; DateTime.MinValue in an update keeps the stored date.
        ''' </summary>
        Public Property INDATE As DateTime
        ''' <summary>
        ''' Nothing stores NULL, which the summary shows as an empty WEIGHT.
        ''' </summary>
        Public Property WEIGHT As Double?
        Public Property US_CODE As String
        Public Property ORA_SUM As Double
        Public Property PAR_SUM As Double
        Public Property OTH_SUM As Double
        Public Property NGT_SUM As Double
        Public Property DRAIN_SUM As Double
        Public Property URI_SUM As Double
        Public Property OTHOP_SUM As Double
        Public Property NGTOUT_SUM As Double
        Public Property INBLADDER_SUM As Double
        Public Property OUTBLADDER_SUM As Double
        Public Property nIntakeNGTSUM As Double
        Public Property BALANCE As Double
        ''' <summary>
        ''' Starts as an empty list; its first row decides the chart day on insert.
        ''' </summary>
        Public Property InOutItem As New List(Of IntakeOuttakeItemsClass)
    End Class

    ''' <summary>One row of a chart. A name without a code is a typed item.</summary>
    Public Class IntakeOuttakeItemsClass
        ''' <summary>
        ''' Empty makes SaveRow insert the row; otherwise it must be numeric and names the row to
        ''' update.
        ''' </summary>
        Public Property INSLNO As String
        ''' <summary>
        ''' Empty is stored as "N"; "C" hides the row in the entry repeater.
        ''' </summary>
        Public Property IN_CANCEL As String
        Public Property INTIME As DateTime
        ''' <summary>
        ''' With no code, ITEM_ORNAME is looked up in category FIRSTIN and added there when missing.
        ''' </summary>
        Public Property ITEM_OR As String
        Public Property ITEM_ORNAME As String
        Public Property VALUE_ORA As Double
        Public Property ITEM_PAR As String
        Public Property ITEM_PARNAME As String
        Public Property VALUE_PAR As Double
        Public Property ITEM_OTH As String
        Public Property ITEM_OTHNAME As String
        Public Property VALUE_OTH As Double
        Public Property OUT_NGT As Double
        Public Property OUT_DRAIN1 As Double
        Public Property OUT_DRAIN2 As Double
        Public Property OUT_DRAIN3 As Double
        Public Property OUT_DRAIN4 As Double
        Public Property OUT_URINE As Double
        Public Property OUT_OTHITEM As String
        Public Property OUT_OTHITEMNAME As String
        Public Property OUT_OTHVALUE As Double
        Public Property NGT_OUT As Double
        Public Property ION_BLADDERITEMCODE As String
        Public Property ION_BLADDERITEMNAME As String
        Public Property ION_BLADDER As Double
        Public Property OUT_BLADDERITEMCODE As String
        Public Property OUT_BLADDERITEMNAME As String
        Public Property OUT_BLADDER As Double
        Public Property nIntakeNGT As Double
        ''' <summary>
        ''' Links the row to an infusion, which GetInfutionforIntake then leaves out for this chart.
        ''' </summary>
        Public Property INFUSION_SLNO As Integer?
        Public Property IOC_REMARKS As String
    End Class

End Namespace
