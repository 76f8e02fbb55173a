Namespace Cylaza.Mediware.CAS.Domain

    Public Class DischargeSummaryBLL

        Public Function GetDepartmentCode(ByVal doctorCode As String) As DataTable
            ' Gives one dp_code column, with no rows when no doctor has the code; a Nothing code
            ' goes as NULL and matches no row.
            Return GetDataTable("SELECT dp_code FROM doctors WHERE do_code = @p0", doctorCode)
        End Function

    End Class

End Namespace
