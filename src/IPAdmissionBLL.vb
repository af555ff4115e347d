Namespace Cylaza.Mediware.CAS.Domain

    ' In-patient admission queries, on the database of web.config's DBConnection.
    Public Class IPAdmissionBLL

        ' The in-patient receipts with their discount vouchers that match filter, a WHERE clause.
        Public Function getadvsearch(ByVal filter As String) As DataTable
            ' filter goes in verbatim after WHERE, so it must be a complete, non-empty condition.
            ' The inner joins keep only receipts that have a patient, a discount master row and a
            ' user. PostgreSQL folds unquoted names to lowercase, but DataTable lookups by name
            ' ignore case when no exact match exists.
            Dim sql As String = "SELECT IPRECEIPT.IR_NO, IPRECEIPT.IRD_DATE, IPRECEIPT.IRC_CANCEL, IPRECEIPT.IRC_SLNO, IPRECEIPT.PT_NO," &
                " PATIENT.PTC_PTNAME, IPRECEIPT.IRN_DISCOUNT, IPRECEIPT.IRC_DESC, DISCOUNTMASTER.DM_NO, DISCOUNTMASTER.DMC_SLNO," &
                " DISCOUNTMASTER.DMN_NETAMT, DISCOUNTMASTER.DMC_CACR, USERS.USC_NAME" &
                " FROM IPRECEIPT INNER JOIN PATIENT ON PATIENT.PT_NO = IPRECEIPT.PT_NO" &
                " INNER JOIN DISCOUNTMASTER ON DISCOUNTMASTER.DMC_SLNO = IPRECEIPT.DMC_SLNO" &
                " INNER JOIN USERS ON USERS.USC_CODE = IPRECEIPT.USC_CODE" &
                " WHERE " & filter & " ORDER BY IPRECEIPT.IRD_DATE, IPRECEIPT.IR_NO"
            Dim dt As New DataTable
            ' Fill opens the closed connection and closes it again. Using disposes both objects
            ' even if the query throws.
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("DBConnection").ConnectionString),
                  adapter As New NpgsqlDataAdapter(sql, connection)
                adapter.Fill(dt)
            End Using
            ' No match gives an empty DataTable, not Nothing.
            Return dt
        End Function

    End Class

End Namespace
