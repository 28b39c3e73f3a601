Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The hospital-wide settings.</summary>
    Public Class SettingsBLL

        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim settings As New HospitalSettingsDto
            ' Only one row is read; with LIMIT 1 and no ORDER BY, any one row of the table may
            ' come back.
            Dim dt As DataTable = New ClassDbFunctions().GetDataTable("SELECT multi_hosp FROM hospital_settings LIMIT 1")
            ' With no row, MultiHospital keeps the DTO's default "N".
            If dt.Rows.Count > 0 Then settings.MultiHospital = CStr(dt.Rows(0)("multi_hosp"))
            Return settings
        End Function

    End Class

    ''' <summary>The hospitals.</summary>
    Public Class HospitalBLL

        Public Function Retrieve(ByVal criteria As Criteria) As List(Of HospitalDto)
            Dim list As New List(Of HospitalDto)
            ' One DTO per hospital, in ho_code order, with only the decimal count filled.
            For Each row As DataRow In New ClassDbFunctions().GetDataTable("SELECT ho_decimal FROM hospital ORDER BY ho_code").Rows
                list.Add(New HospitalDto With {.HospitalDecimal = CInt(row("ho_decimal"))})
            Next
            Return list
        End Function

    End Class

    ''' <summary>Amount formats of the insurance pages.</summary>
    Public Class InsuranceBLL

        ''' <summary>The amount format with the hospital's decimals, e.g. "#,##0.00".</summary>
        Public Function FormatDecimal() As String
            ' Uses the hospital with the lowest ho_code, so at least one hospital row must exist.
            Dim decimals As Integer = New HospitalBLL().Retrieve(New Criteria)(0).HospitalDecimal
            ' For example, 2 decimals gives "#,##0.00" and 0 gives "#,##0".
            Return "#,##0" & If(decimals > 0, "." & New String("0"c, decimals), "")
        End Function

    End Class

End Namespace
