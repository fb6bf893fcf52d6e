Namespace Cylaza.Mediware.CAS.Domain
    Public Class DiataryBLL
        ''' <summary>
        ''' Returns dpc_approvalwithoutdietgroup from every dietparameter row, unfiltered.
        ''' </summary>
        Public Function LoadParameters() As DataTable
            Return Query("SELECT dpc_approvalwithoutdietgroup FROM dietparameter")
        End Function
    End Class
End Namespace
