Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    Public Class DoctorBLL

        ''' <summary>
        ''' GetUserWiseDoctors - the doctors of the hospital that the user works with; all of them when no doctor code is given
        ''' </summary>
        Public Function GetUserWiseDoctors(ByVal sUserCode As String, ByVal sDoCode As String, ByVal sHoCode As String) As DataTable
            Return GetDataTable("SELECT doc_code, doc_name FROM doctor WHERE user_code = @user AND ho_code = @ho AND (@doc = '' OR doc_code = @doc) ORDER BY doc_name",
                                New NpgsqlParameter("user", sUserCode), New NpgsqlParameter("ho", sHoCode), New NpgsqlParameter("doc", sDoCode))
        End Function

    End Class

End Namespace
