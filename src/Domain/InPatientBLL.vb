Namespace Cylaza.Sysatro.CAS.Domain

    Public Class InPatientBLL

        ''' <summary>
        ''' The banner of an inpatient: name, gender, age in years, months and days from the birth
        ''' date, admission, nursing station, room, bed and doctor. No row for an unknown number.
        ''' </summary>
        Public Function GetInPatientInfo(ByVal ipNo As String) As DataTable
            Return DataAccess.Query(
                "SELECT p.patient_name AS ""PatientName"", p.gender AS ""Gender"", " &
                "date_part('year', age(current_date, p.birth_date))::int AS ""YearAge"", " &
                "date_part('month', age(current_date, p.birth_date))::int AS ""MonthAge"", " &
                "date_part('day', age(current_date, p.birth_date))::int AS ""DayAge"", " &
                "p.admit_date AS ""AdmitDate"", s.station_name AS ""NursingStation"", p.bed_no AS ""BedNo"", " &
                "p.bed_code AS ""BedCode"", p.room_desc AS ""RMC_DESC"", p.doctor_name AS ""DoctorName"" " &
                "FROM inpatient p LEFT JOIN nurse_station s ON s.outlet_code = p.outlet_code WHERE p.ip_no = @p0", ipNo)
        End Function

    End Class

End Namespace
