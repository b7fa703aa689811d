Namespace Cylaza.Sysatro.CAS.Domain

    Public Class NurseStationDto
        ''' <summary>Whether the station charts bladder irrigation.</summary>
        Public Property SHOWBLADDERIRRGN As Boolean
    End Class

    Public Class NurseStationBLL

        ''' <summary>
        ''' The settings of the nursing station of an outlet; an outlet without a station gets the
        ''' defaults.
        ''' </summary>
        Public Function GetNurseParam(ByVal outletCode As String) As NurseStationDto
            Dim nurse As New NurseStationDto
            Dim value As Object = DataAccess.Scalar("SELECT show_bladder_irrgn FROM nurse_station WHERE outlet_code = @p0", If(outletCode, ""))
            nurse.SHOWBLADDERIRRGN = value IsNot Nothing AndAlso CBool(value)
            Return nurse
        End Function

    End Class

End Namespace
