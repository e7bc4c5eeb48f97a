Namespace Cylaza.Mediware.CAS.SqlDataLayer
    ' Runs SQL on the billing database (connection string "Billing"); values go in as @p0, @p1, ...
    Public Class DataAccess
        Public Shared Function Open() As NpgsqlConnection
            Dim conn As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Billing").ConnectionString)
            conn.Open()
            Return conn
        End Function

        Public Shared Function Command(conn As NpgsqlConnection, sql As String, ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, conn)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Public Shared Function GetTable(sql As String, ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using conn = Open(), reader = Command(conn, sql, values).ExecuteReader()
                table.Load(reader)
            End Using
            Return table
        End Function

        Public Shared Function GetValue(sql As String, ParamArray values() As Object) As Object
            Using conn = Open()
                Return Command(conn, sql, values).ExecuteScalar()
            End Using
        End Function
    End Class
End Namespace
