Imports System.Configuration
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The portal database (PostgreSQL, connection string "PortalDb" in Web.config). Values go in as parameters @p0, @p1, ...</summary>
    Friend Module DataAccess

        Friend Function OpenCommand(ByVal sql As String, ByVal values As Object()) As NpgsqlCommand
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("PortalDb").ConnectionString)
            connection.Open()
            Dim command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return command
        End Function

        Friend Function GetTable(ByVal command As NpgsqlCommand) As DataTable
            ' Disposing the connection here closes the one OpenCommand opened, even when the read
            ' throws.
            Using command.Connection
                Dim table As New DataTable()
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    table.Load(reader)
                End Using
                Return table
            End Using
        End Function

        Friend Function GetTable(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
            Return GetTable(OpenCommand(sql, values))
        End Function

        ''' <summary>The rows of the select that meet the criteria, ordered by one of its fields.</summary>
        Friend Function Retrieve(ByVal selectSql As String, ByVal criteria As Criteria, ByVal orderBy As String) As DataTable
            Dim command As NpgsqlCommand = OpenCommand("", New Object() {})
            ' ToWhereClause runs while this text is built and adds its values as @c0, @c1, ...,
            ' which keeps them apart from OpenCommand's @pN names. The filter and the order apply
            ' to the columns of the inner select, so criteria and orderBy use its aliases. orderBy
            ' is quoted as an identifier, with any quote inside it doubled.
            command.CommandText = "SELECT * FROM (" & selectSql & ") t" & criteria.ToWhereClause(command) &
                                  " ORDER BY """ & orderBy.Replace("""", """""") & """"
            Return GetTable(command)
        End Function

        Friend Function Execute(ByVal sql As String, ByVal ParamArray values As Object()) As Integer
            Dim command As NpgsqlCommand = OpenCommand(sql, values)
            Using command.Connection
                ' Gives the affected row count, which the callers compare with 1.
                Return command.ExecuteNonQuery()
            End Using
        End Function

    End Module

End Namespace
