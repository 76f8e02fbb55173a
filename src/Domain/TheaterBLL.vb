Imports System.Configuration

Namespace Cylaza.Mediware.CAS.Domain

    Public Class TheaterBLL

        Public Function GetAssessmentEnabled() As String
            Return ConfigurationManager.AppSettings("AssessmentEnabled")
        End Function

        'An in-patient's surgery requests by admission number, else the patient's of that visit.
        'No caller fills the last two arguments, and they filter nothing.
        Public Function GetMasterData(ByVal ipNo As String, ByVal ptNo As String, ByVal visitNo As String, ByVal filter1 As String, ByVal filter2 As String) As DataTable
            If ipNo & "" <> "" Then
                Return GetDataTable("SELECT * FROM surgery_requests WHERE ipno = @p0 ORDER BY reqno", ipNo)
            End If
            Return GetDataTable("SELECT * FROM surgery_requests WHERE pt_no = @p0 AND visitno = @p1 ORDER BY reqno", ptNo, visitNo)
        End Function

    End Class

End Namespace
