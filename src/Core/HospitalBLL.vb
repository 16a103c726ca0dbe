Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    Public Class HospitalBLL

        ''' <summary>The hospitals (fields HoCode, HospitalName) that meet the criteria, by code.</summary>
        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Dim hospitals As New List(Of HospitalDto)
            ' Criteria and the order work on the aliases HoCode and HospitalName, because
            ' DataAccess.Retrieve wraps this select as a subquery.
            For Each row As DataRow In DataAccess.Retrieve("SELECT ho_code AS ""HoCode"", ho_name AS ""HospitalName"" FROM hospital", criteria, "HoCode").Rows
                ' Each DTO gets only the name; HoCode is used just for the order.
                hospitals.Add(New HospitalDto() With {.HospitalName = row("HospitalName").ToString()})
            Next
            Return hospitals
        End Function

    End Class

End Namespace
