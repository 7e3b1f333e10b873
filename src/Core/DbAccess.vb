Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Runs SQL against the hospital database named by the "CAS" connection string. Values go in
    ''' as the parameters @p0, @p1, ... in the order given; Nothing is sent as NULL.
    ''' </summary>
    Friend NotInheritable Class DbAccess

        Private Sub New()
        End Sub

        Private Shared Function Open() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            con.Open()
            Return con
        End Function

        Private Shared Function Command(con As NpgsqlConnection, sql As String, values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return cmd
        End Function

        Public Shared Function Table(sql As String, ParamArray values() As Object) As DataTable
            Using con = Open(), cmd = Command(con, sql, values)
                Dim dt As New DataTable()
                Using rd = cmd.ExecuteReader()
                    dt.Load(rd)
                End Using
                Return dt
            End Using
        End Function

        ''' <summary>The first column of the first row, or Nothing when there is no row or it is NULL.</summary>
        Public Shared Function Scalar(sql As String, ParamArray values() As Object) As Object
            Using con = Open(), cmd = Command(con, sql, values)
                Dim result = cmd.ExecuteScalar()
                Return If(IsDBNull(result), Nothing, result)
            End Using
        End Function

        ''' <summary>Runs every statement in one transaction and returns the rows they changed.</summary>
        Public Shared Function Execute(sql As String, ParamArray values() As Object) As Integer
            Using con = Open(), tx = con.BeginTransaction(), cmd = Command(con, sql, values)
                cmd.Transaction = tx
                Dim n = cmd.ExecuteNonQuery()
                tx.Commit()
                Return n
            End Using
        End Function

    End Class

End Namespace
