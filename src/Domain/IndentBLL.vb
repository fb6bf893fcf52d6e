Namespace Cylaza.Mediware.CAS.Domain
    Public Class IndentBLL
        ' The outlets of OutletType marked for the user that match the outlet and hospital code.
        Public Function GetMarkedOulets(UserCode As String, OutletCode As String, HoCode As String, OutletType As String, x As String) As DataTable
            Return Query("SELECT outlet_code FROM useroutlet WHERE user_code = @p0 AND outlet_code = @p1 AND ho_code = @p2 AND outlet_type = @p3",
                         UserCode, OutletCode, HoCode, OutletType)
        End Function
    End Class
End Namespace
