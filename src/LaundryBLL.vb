Imports System.Configuration
Imports System.Data
Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Domain

    ' Laundry data access, on PostgreSQL (schema.sql); the connection string is "Laundry" in web.config.
    Public Class LaundryBLL

        ' The hospital's washing requests still waiting to be accepted or rejected, oldest first.
        Public Function GetWahingListforAcceptReject(ByVal hoCode As String) As DataTable
            Dim table As New DataTable
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Laundry").ConnectionString)
                Dim command As New NpgsqlCommand("SELECT wrc_slno AS ""WRC_SLNO"", request_date AS ""RequestDate"", frm_name AS ""FrmName"", frm_type AS ""FrmType"", requested_by AS ""RequestedBy"", wash_items AS ""WashItems"", iron_items AS ""IronItems"", user_name AS ""UserName"" FROM washing_request WHERE ho_code = @hoCode AND status = 'Pending' ORDER BY request_date, wrc_slno", connection)
                command.Parameters.AddWithValue("hoCode", hoCode)
                Using adapter As New NpgsqlDataAdapter(command)
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        ' Accepts or rejects a pending request; returns the number of rows updated.
        Public Function UpdateWashingRequestStatus(ByVal wrcSlno As Integer, ByVal status As String) As Integer
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Laundry").ConnectionString)
                Dim command As New NpgsqlCommand("UPDATE washing_request SET status = @status WHERE wrc_slno = @wrcSlno AND status = 'Pending'", connection)
                command.Parameters.AddWithValue("status", status)
                command.Parameters.AddWithValue("wrcSlno", wrcSlno)
                connection.Open()
                Return command.ExecuteNonQuery()
            End Using
        End Function

    End Class

End Namespace
