Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    Public Class DoctorBLL

        ''' <summary>The doctors (DoCode, DocName, Active) that meet the criteria, ordered by orderBy's field or else by name.</summary>
        Public Function RetrieveAsDt(ByVal criteria As Criteria, ByVal orderBy As String) As DataTable
            Dim command As Npgsql.NpgsqlCommand = OpenCommand("", New Object() {})
            command.CommandText = "SELECT * FROM (SELECT do_code AS ""DoCode"", do_name AS ""DocName"", do_active AS ""Active"" FROM doctor) d" &
                                  criteria.ToWhereClause(command) & " ORDER BY " & If(orderBy = "", """DocName""", """" & orderBy.Replace("""", """""") & """")
            Return GetTable(command)
        End Function

    End Class

End Namespace
