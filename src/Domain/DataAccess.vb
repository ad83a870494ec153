Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Reads tables from the MRD database named in web.config
    ''' </summary>
    Friend Module DataAccess

        ''' <summary>
        ''' Each call opens its own connection from the "MRD" connection string, so calls share no
        ''' connection; the given parameters bind by name to the @ markers in sSql.
        ''' </summary>
        Friend Function GetDataTable(ByVal sSql As String, ByVal ParamArray params() As NpgsqlParameter) As DataTable
            Dim dt As New DataTable
            Using con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("MRD").ConnectionString)
                Using da As New NpgsqlDataAdapter(sSql, con)
                    da.SelectCommand.Parameters.AddRange(params)
                    ' Fill opens the closed connection and closes it again, and the Using blocks
                    ' dispose it even when the query throws.
                    da.Fill(dt)
                End Using
            End Using
            Return dt
        End Function

    End Module

End Namespace
