Imports System.Data.Common

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Conditions on a BLL's fields, read by the BLL into a WHERE clause whose values are parameters.</summary>
    Public Class Criteria

        Private Shared ReadOnly Operators As String() = {"=", "<>", "<", ">", "<=", ">=", "LIKE"}

        Private ReadOnly conditions As New List(Of String())

        Public Sub Clear()
            conditions.Clear()
        End Sub

        ''' <param name="conjunction">AND or OR before this condition; empty means AND.</param>
        Public Sub Add(ByVal field As String, ByVal comparison As String, ByVal value As String, ByVal conjunction As String)
            comparison = comparison.Trim().ToUpperInvariant()
            If Not Operators.Contains(comparison) Then Throw New ArgumentException("Unknown operator: " & comparison)
            conditions.Add(New String() {field, comparison, value, If(conjunction.Trim().ToUpperInvariant() = "OR", "OR", "AND")})
        End Sub

        ''' <summary>The WHERE clause over the fields, empty when there is no condition; adds the values to the command as parameters.</summary>
        Public Function ToWhereClause(ByVal command As DbCommand) As String
            Dim where As New System.Text.StringBuilder()
            For i As Integer = 0 To conditions.Count - 1
                Dim condition As String() = conditions(i)
                where.Append(If(i = 0, " WHERE ", " " & condition(3) & " "))
                where.Append("""" & condition(0).Replace("""", """""") & """ " & condition(1) & " @c" & i)
                Dim parameter As DbParameter = command.CreateParameter()
                parameter.ParameterName = "c" & i
                parameter.Value = condition(2)
                command.Parameters.Add(parameter)
            Next
            Return where.ToString()
        End Function

    End Class

End Namespace
