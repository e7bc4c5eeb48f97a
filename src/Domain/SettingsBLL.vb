Namespace Cylaza.Mediware.CAS.Domain
    Public Class SettingsBLL
        ' The financial year runs April to March and is named by its two years, e.g. "2627".
        Public Function GetFinancialYear(day As Date) As String
            Dim first As Integer = If(day.Month < 4, day.Year - 1, day.Year)
            Return (first Mod 100).ToString("00") & ((first + 1) Mod 100).ToString("00")
        End Function

        ' Settings of the signed-in hospital.
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim settings As New HospitalSettingsDto
            Dim table = DataAccess.GetTable("SELECT hsc_central, hsn_decimal FROM hospital_settings WHERE mh_code = @p0", HttpContext.Current.Session("HoCode"))
            If table.Rows.Count > 0 Then
                settings.CentralHospital = CBool(table.Rows(0)("hsc_central"))
                settings.HospitalDecimal = CInt(table.Rows(0)("hsn_decimal"))
            End If
            Return settings
        End Function
    End Class
End Namespace
