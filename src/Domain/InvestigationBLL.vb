Imports Cylaza.Mediware.CAS.Core
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    Public Class InvestigationBLL

        'Saves the consent, a new one when its code is empty or 0, and replaces its procedures:
        'the code and the name at the same index are one procedure. Returns the consent's code.
        Public Function SaveConsent(ByVal consent As ConsentDto, ByVal surgeryCodes() As String, ByVal surgeryNames() As String) As String
            ' All statements below run inside this transaction. If the Using ends without the
            ' Commit, for example when a shorter surgeryNames makes the loop throw, the
            ' transaction is rolled back and the consent already inserted is undone.
            Using connection As NpgsqlConnection = OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                ' Val turns "12" into 12, and turns "" or "0" into 0, which selects the INSERT
                ' branch.
                Dim consentCode As Integer = Val(consent.ConsentCode)
                ' The order fixes @p0 to @p10; only the UPDATE refers to @p10, the consent's code.
                Dim values() As Object = {consent.Ptno, consent.Visitno, consent.Docode, consent.SurgeonCode, consent.OPIP, consent.Treatment,
                                          consent.DpCode, consent.SurgeryType, consent.LocalAnaesthesia, consent.ConsentDate, consentCode}
                If consentCode = 0 Then
                    ' RETURNING makes ExecuteScalar give back the consentcode the database
                    ' assigned to the new row. It becomes the code that the procedures and the
                    ' return value use.
                    consentCode = CreateCommand(connection, "INSERT INTO consents (pt_no, visitno, docode, surgeon_code, opip, treatment, dp_code, selection_type, anaesconsentyesno, surgery_date) " &
                                                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9) RETURNING consentcode", values).ExecuteScalar()
                Else
                    CreateCommand(connection, "UPDATE consents SET pt_no = @p0, visitno = @p1, docode = @p2, surgeon_code = @p3, opip = @p4, treatment = @p5, " &
                                  "dp_code = @p6, selection_type = @p7, anaesconsentyesno = @p8, surgery_date = @p9 WHERE consentcode = @p10", values).ExecuteNonQuery()
                    ' The old procedures are cleared so the loop writes the full new list; without
                    ' this, saving again would add to the old rows instead of replacing them.
                    CreateCommand(connection, "DELETE FROM consent_procedures WHERE consentcode = @p0", consentCode).ExecuteNonQuery()
                End If
                ' Each code is paired with the name at the same index. A shorter surgeryNames
                ' throws before the Commit, extra names are ignored, and empty arrays save a
                ' consent with no procedures.
                For i As Integer = 0 To surgeryCodes.Length - 1
                    CreateCommand(connection, "INSERT INTO consent_procedures (consentcode, surgcode, description) VALUES (@p0, @p1, @p2)",
                                  consentCode, surgeryCodes(i), surgeryNames(i)).ExecuteNonQuery()
                Next
                ' Committed only after the consent and every procedure are written, so a save is
                ' stored whole or not at all.
                transaction.Commit()
                ' Returns the new code after an insert, or the same code it was given after an
                ' update.
                Return consentCode.ToString()
            End Using
        End Function

        'The consents of the patient's visit with the doctor: all of them when the code is 0, else that one.
        Public Function LoadConsent(ByVal ptNo As String, ByVal visitNo As String, ByVal doctorCode As String, ByVal consentCode As Integer) As DataTable
            ' When @p3 is 0, the code filter is switched off. The LEFT JOIN keeps a consent whose
            ' surgeon has no doctors row, with doc_name null. The newest codes come first.
            Return GetDataTable("SELECT c.consentcode, c.treatment, d.do_name AS doc_name, c.surgeon_code, c.surgery_date, c.anaesconsentyesno, c.selection_type " &
                                "FROM consents c LEFT JOIN doctors d ON d.do_code = c.surgeon_code " &
                                "WHERE c.pt_no = @p0 AND c.visitno = @p1 AND c.docode = @p2 AND (@p3 = 0 OR c.consentcode = @p3) ORDER BY c.consentcode DESC",
                                ptNo, visitNo, doctorCode, consentCode)
        End Function

        Public Function LoadConsentProcedures(ByVal consentCode As Integer, ByVal type As String) As DataTable
            ' The join keeps procedures only when the consent's selection_type equals type, so a
            ' wrong type gives an empty table; rows come in p.id order.
            Return GetDataTable("SELECT p.description, p.surgcode FROM consent_procedures p JOIN consents c ON c.consentcode = p.consentcode " &
                                "WHERE p.consentcode = @p0 AND c.selection_type = @p1 ORDER BY p.id", consentCode, type)
        End Function

    End Class

End Namespace
