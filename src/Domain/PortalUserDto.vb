Namespace Cylaza.Mediware.CAS.Domain

    Public Class PortalUserDto
        Public Property PunCode As String
        Public Property IsNewPatient As Boolean
        Public Property PatientNo As String
        Public Property Mobile As String
        Public Property EMail As String
        Public Property DisplayName As String
        Public Property FamilyName As String
        Public Property civilcardno As String
        ''' <summary>
        ''' An empty string is saved as a NULL puc_docode.
        ''' </summary>
        Public Property Doctor As String
        ''' <summary>
        ''' Written to puc_mobilenoverified; the tests use Y and N.
        ''' </summary>
        Public Property mobileverification As String
        ''' <summary>
        ''' Only UpdatePassword reads it.
        ''' </summary>
        Public Property Password As String
    End Class

End Namespace
