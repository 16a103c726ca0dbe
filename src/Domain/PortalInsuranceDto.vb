Namespace Cylaza.Mediware.CAS.Domain

    Public Class PortalInsuranceDto
        ''' <summary>
        ''' Holds the portal user code written to pi_puncode.
        ''' </summary>
        Public Property punslno As String
        Public Property US_CODE As String
        Public Property PIC_CODE As String
        Public Property PPC_CODE As String
        ''' <summary>
        ''' Empty means a new insurance; otherwise it holds the pic_slno of the row to change, as
        ''' digits.
        ''' </summary>
        Public Property Slno As String
    End Class

End Namespace
