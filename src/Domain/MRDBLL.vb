Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' MRD patient search
    ''' </summary>
    Public Class MRDBLL

        ''' <summary>
        ''' RetrieveAsDt - patients that match the criteria; each part of the criteria ends with AND; a doctor criterion reads the doctor's name as @doctor
        ''' </summary>
        Public Function RetrieveAsDt(ByVal sCriteria As String, ByVal sUserCode As String, ByVal sDb As String, Optional ByVal sDoctor As String = "") As DataTable
            Return GetDataTable("SELECT pt_no AS ""PtNo"", ptc_mrdserno AS ""PTC_MRDSERNO"", ptc_photo AS ""PTPHOTO"", ptc_salutation AS ""Salutation""," &
                " ptc_ptname AS ""PtFullName"", ptc_sex AS ""PtGender"", date_part('year', age(ptd_dob))::int AS ""PtAge"", ptc_mobile AS ""PtMobile""," &
                " ptc_email AS ""PtEmail"", ptc_nationality AS ""PtNationality"", vsc_slno AS ""Vsc_Slno"", ptc_ipnumber AS ""ptc_ipnumber""" &
                " FROM patient WHERE " & sCriteria & " 1 = 1 ORDER BY pt_no", New NpgsqlParameter("doctor", sDoctor))
        End Function

    End Class

End Namespace
