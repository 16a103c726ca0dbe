Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    Public Class DoctorBLL

        ''' <summary>The doctors (DoCode, DocName, Active) that meet the criteria, ordered by orderBy's field or else by name.</summary>
        Public Function RetrieveAsDt(ByVal criteria As Criteria, ByVal orderBy As String) As DataTable
            Return Retrieve("SELECT do_code AS ""DoCode"", do_name AS ""DocName"", do_active AS ""Active"" FROM doctor",
                            criteria, If(orderBy = "", "DocName", orderBy))
        End Function

    End Class

End Namespace
