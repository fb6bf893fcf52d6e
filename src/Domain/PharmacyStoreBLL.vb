Namespace Cylaza.Mediware.CAS.Domain
    Public Class PharmacyStoreBLL
        ''' <summary>
        ''' Returns both decimal settings from every hospitalsettings row, with no filter by
        ''' hospital.
        ''' </summary>
        Public Function GetInventorySettingsForHospital() As DataTable
            Return Query("SELECT hon_inventorydecimal, hon_decimal FROM hospitalsettings")
        End Function
    End Class
End Namespace
