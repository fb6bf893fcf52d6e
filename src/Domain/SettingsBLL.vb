Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalSettingsDto
        Public Property WebImagePath As String
    End Class

    Public Class SettingsBLL
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim dt = Query("SELECT hoc_webimagepath FROM hospitalsettings")
            ' Only the first row is read. An empty table makes Rows(0) throw, and a NULL path
            ' fails the conversion to String.
            Return New HospitalSettingsDto With {.WebImagePath = dt.Rows(0)("hoc_webimagepath")}
        End Function
    End Class
End Namespace
