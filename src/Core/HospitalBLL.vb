Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    Public Class HospitalBLL

        ''' <summary>The hospitals (fields HoCode, HospitalName) that meet the criteria, by code.</summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Dim command As Npgsql.NpgsqlCommand = OpenCommand("", New Object() {})
            command.CommandText = "SELECT * FROM (SELECT ho_code AS ""HoCode"", ho_name AS ""HospitalName"" FROM hospital) h" &
                                  criteria.ToWhereClause(command) & " ORDER BY ""HoCode"""
            Dim hospitals As New List(Of HospitalDto)
            For Each row As DataRow In GetTable(command).Rows
                hospitals.Add(New HospitalDto() With {.HospitalName = row("HospitalName").ToString()})
            Next
            Return hospitals
        End Function

    End Class

End Namespace
