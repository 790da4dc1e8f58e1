Namespace Cylaza.Mediware.CAS.Core

    Public Class SettingsBLL

        ' The code of the financial year that holds the date; "" where none does.
        Public Function GetFinancialYear(ByVal onDate As Date) As String
            Dim years As DataTable = GetDataTable("SELECT fy_code FROM financial_year WHERE @day BETWEEN fy_from AND fy_to ORDER BY fy_from DESC LIMIT 1", New NpgsqlParameter("day", onDate.Date))
            Return If(years.Rows.Count > 0, CStr(years.Rows(0)("fy_code")), "")
        End Function

    End Class

End Namespace
