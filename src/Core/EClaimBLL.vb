Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Receipts, settled e-claim remittances and insurer write-offs: what the Automatic Payment
    ''' Allocation page lists and saves.
    ''' </summary>
    Public Class EClaimBLL

        ''' <summary>
        ''' Every query and save in this class goes through this one instance; the two save methods
        ''' also open a connection and transaction through it and pass both to each call, so all
        ''' their statements run inside that single transaction.
        ''' </summary>
        Private ReadOnly _db As New ClassDbFunctions

        ' The data keeps one set of module codes: IPC, OPC, OPR, PBL, BIL. The page's bill-type check
        ' boxes send IP and OPD for two of them.
        Private Shared Function ModuleCodes(ByVal billTypes As String) As String()
            ' Collects the module codes that the queries below pass as one array parameter and
            ' match with "module = ANY(...)".
            Dim codes As New List(Of String)
            ' The check-box values arrive as one comma-separated string; for example "IP, OPD
            ' ,BIL" becomes IPC, OPR and BIL once each part is trimmed and mapped.
            For Each code As String In billTypes.Split(","c)
                Select Case code.Trim()
                    ' Blank parts, as from a trailing comma, are skipped; an all-blank string
                    ' gives an empty array, and ANY over an empty array matches no row.
                    Case "" : Continue For
                    Case "IP" : codes.Add("IPC")
                    Case "OPD" : codes.Add("OPR")
                    ' Every other code passes through trimmed and unchanged (OPC, PBL, BIL and any
                    ' unknown code), so it matches only rows that carry exactly that module.
                    Case Else : codes.Add(code.Trim())
                End Select
            Next
            ' The array is bound as a single parameter, so the number of ticked bill types never
            ' changes the SQL text.
            Return codes.ToArray()
        End Function

        ' A save that failed: logged as the page logs its errors; the error's text is the answer.
        Private Shared Function Failed(ByVal method As String, ByVal ex As Exception) As String
            ' The log line reads "Method : SavePayment , Exception: <message>", and the user and
            ' location are passed empty.
            Call New GenFunction().AddToLogFile("Method : " & method & " , Exception: " & ex.Message, ex, "", "")
            ' Callers get the exception's message in place of "1" (or "Balance 0"), so any other
            ' answer is the error text.
            Return ex.Message
        End Function

        Private Const HospitalFilter As String = "(@p0 <> 'Y' OR {0}mh_code = @p1)"

        Public Function GetUserRights(ByVal moduleName As String, ByVal submenuId As String, ByVal groupId As String) As DataTable
            ' The arguments bind in a different order from the signature: groupId is @p0,
            ' moduleName @p1 and submenuId @p2. An empty table means the group lacks the right.
            Return _db.GetDataTable("SELECT grp_id, module, submenu_id FROM user_rights WHERE grp_id = @p0 AND module = @p1 AND submenu_id = @p2",
                                    groupId, moduleName, submenuId)
        End Function

        ''' <summary>"Y" where each hospital sees only its own rows.</summary>
        Public Function GetMultihosp() As String
            ' Reads the settings row on each call; when the table has no row, the DTO's default
            ' "N" comes back.
            Return New SettingsBLL().GetHospitalSettings().MultiHospital
        End Function

        Public Function GetprocColl() As String
            ' Returns the same flag as GetMultihosp.
            Return GetMultihosp()
        End Function

        Public Function GetLicenceval(ByVal hosMulti As String, ByVal mhCode As String) As String
            ' With the flag not "Y", this takes the licence of the hospital with the lowest
            ' ho_code; with "Y", that of mhCode. When the scalar is Nothing, the answer is an
            ' empty string.
            Return If(_db.GetScalar("SELECT ho_licence FROM hospital WHERE (@p0 <> 'Y' OR ho_code = @p1) ORDER BY ho_code LIMIT 1",
                                    hosMulti, mhCode), "").ToString()
        End Function

        ''' <summary>
        ''' The receipts that the page's own WHERE fragments pick: customerClause ("RECPCOLLECTIONMAST.CU_CODE = '…' and ")
        ''' followed by whereClause (the receipt-date range).
        ''' </summary>
        Public Function GetPaymentdetails(ByVal whereClause As String, ByVal customerClause As String, ByVal hosMulti As String, ByVal mhCode As String) As DataTable
            ' Only hosMulti and mhCode are parameters; both clauses are pasted into the text in
            ' this order. customerClause must therefore end in "and ", and whereClause must be a
            ' whole condition, because " AND " and the hospital filter follow it. Balance is the
            ' four tender amounts less rcn_allocated: cash 1000 with 750 allocated gives totamt
            ' 1000 and Balance 250. SI# numbers the rows in the same order as the ORDER BY.
            Return _db.GetDataTable(
                "SELECT RECPCOLLECTIONMAST.rcc_slno AS ""RCC_SLNO"", ROW_NUMBER() OVER (ORDER BY rcd_date, rcc_slno) AS ""SI#"", " &
                "rc_no AS ""RC_NO"", rcd_date AS ""RCD_DATE"", rcc_chqddno AS ""RCC_CHQDDNO"", rcn_chk AS ""RCN_CHK"", " &
                "rcn_cash AS ""RCN_CASH"", rcn_dd AS ""RCN_DD"", rcn_neft AS ""RCN_NEFT"", " &
                "rcn_chk + rcn_cash + rcn_dd + rcn_neft AS ""totamt"", rcn_allocated AS ""allocatedamt"", " &
                "rcn_chk + rcn_cash + rcn_dd + rcn_neft - rcn_allocated AS ""Balance"", rcn_extra AS ""extraamt"" " &
                "FROM RECPCOLLECTIONMAST WHERE " & customerClause & whereClause &
                " AND " & String.Format(HospitalFilter, "RECPCOLLECTIONMAST.") & " ORDER BY rcd_date, rcc_slno",
                hosMulti, mhCode)
        End Function

        ''' <summary>The customer's settled remittances paid in the date range, one row per remittance.</summary>
        Public Function GetPaymentAmt(ByVal billTypes As String, ByVal customer As String, ByVal onlyRejected As Boolean, ByVal withAllocated As Boolean,
                                      ByVal hosMulti As String, ByVal mhCode As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal excludeNegative As Boolean) As DataTable
            ' The date range is half-open, from fromDate's midnight to the midnight after toDate,
            ' so a remittance paid at any hour of toDate is included. (actualamt = 0) = @p6 makes
            ' onlyRejected list only zero-paid remittances and otherwise only paid ones, never
            ' both. @p7 adds the fully allocated ones, and @p8 drops the negative ones. balamt is
            ' actualamt + extraamt - settledamt; for example 450 + 0 - 200 = 250.
            Return _db.GetDataTable(
                "SELECT referenceno AS ""ReferenceNo"", to_char(paydate, 'DD/MM/YYYY HH12:MI:SS AM') AS ""PayDate"", " &
                "ROW_NUMBER() OVER (ORDER BY paydate, rem_no) AS ""Slno"", module AS ""Module"", rem_no AS ""REM_NO"", " &
                "filename AS ""FILENAME"", transdate AS ""TransDate"", actualamt AS ""ACTUALAMT"", settledamt AS ""totsettleamt"", " &
                "actualamt + extraamt - settledamt AS ""balamt"", extraamt AS ""Extraamt"", copay AS ""copay"" " &
                "FROM remittance WHERE " & String.Format(HospitalFilter, "") &
                " AND cu_code = @p2 AND module = ANY(@p3) AND paydate >= @p4 AND paydate < @p5" &
                " AND (actualamt = 0) = @p6 AND (@p7 OR allocated = 'N') AND NOT (@p8 AND actualamt < 0)" &
                " ORDER BY paydate, rem_no",
                hosMulti, mhCode, customer, ModuleCodes(billTypes), fromDate.Date, toDate.Date.AddDays(1), onlyRejected, withAllocated, excludeNegative)
        End Function

        ''' <summary>The bills that one remittance settled.</summary>
        Public Function LoadClaims(ByVal referenceNo As String, ByVal customer As String, ByVal moduleCode As String, ByVal remNo As String, ByVal rejected As Boolean,
                                   ByVal hosMulti As String, ByVal mhCode As String, ByVal payDate As Date) As DataTable
            ' Each claim row is joined to its remittance so the hospital, reference, customer and
            ' module can be checked. When rejected is True, (@p6 OR ...) skips the pay-date match;
            ' otherwise payDate must equal the stored paydate exactly, time included.
            Return _db.GetDataTable(
                "SELECT c.billno AS ""BILLNO"", c.rem_no AS ""REM_NO"", c.bmcslno AS ""BMCSLNO"", to_char(c.billdate, 'DD/MM/YYYY') AS ""BILLDATE"", " &
                "c.pt_no AS ""PT_NO"", c.sac_alias AS ""SAC_ALIAS"", c.ptc_ptname AS ""PTC_PTNAME"", c.netamt AS ""Netamt"" " &
                "FROM remittance_claim c JOIN remittance r ON r.rem_no = c.rem_no WHERE " & String.Format(HospitalFilter, "r.") &
                " AND c.rem_no = @p2 AND r.referenceno = @p3 AND r.cu_code = @p4 AND r.module = @p5 AND (@p6 OR r.paydate = @p7)" &
                " ORDER BY c.bmcslno",
                hosMulti, mhCode, remNo, referenceNo, customer, moduleCode, rejected, payDate)
        End Function

        ''' <summary>The activities of one bill of a remittance.</summary>
        Public Function LoadDetails(ByVal remNo As String, ByVal referenceNo As String, ByVal billNo As String, ByVal rejected As Boolean) As DataTable
            ' Finds the activities by remittance, reference and bill number alone. The claim join
            ' supplies only the bill date. paidamt is returned as "Copay" and rejamt as "Rej".
            Return _db.GetDataTable(
                "SELECT a.cpt_code AS ""Cpt_Code"", a.denialcode AS ""DenialCode"", a.activityid AS ""ACTIVITYID"", a.netamount AS ""Netamount"", " &
                "a.paidamt AS ""Copay"", a.rejamt AS ""Rej"", to_char(c.billdate, 'DD/MM/YYYY') AS ""BillDATE"" " &
                "FROM remittance_activity a JOIN remittance_claim c ON c.rem_no = a.rem_no AND c.billno = a.billno " &
                "JOIN remittance r ON r.rem_no = a.rem_no WHERE a.rem_no = @p0 AND r.referenceno = @p1 AND a.billno = @p2 ORDER BY a.activityid",
                remNo, referenceNo, billNo)
        End Function

        Public Function GetRecpcollectionmastdetl(ByVal rccSlno As String) As DataTable
            ' rcc_slno is compared as text, so the string serial binds without conversion; an
            ' unknown serial gives an empty table.
            Return _db.GetDataTable("SELECT rcc_slno AS ""Rcc_Slno"", rc_no AS ""Rc_No"", cu_code AS ""cu_code"" FROM recpcollectionmast WHERE rcc_slno::text = @p0", rccSlno)
        End Function

        Private Const ReceiptBalanceSql As String = "SELECT rcn_chk + rcn_cash + rcn_dd + rcn_neft - rcn_allocated FROM recpcollectionmast WHERE rcc_slno::text = @p0"

        ''' <summary>The receipt's balance after its allocations.</summary>
        Public Function GetRcnBalAmt(ByVal rccSlno As String, ByVal batchNo As String) As Double
            ' The batch number must match rc_no as well; when no row matches, the scalar is
            ' Nothing and the balance is 0.
            Return CDbl(If(_db.GetScalar(ReceiptBalanceSql & " AND rc_no = @p1", rccSlno, batchNo), 0))
        End Function

        ''' <summary>
        ''' Allocates the receipt's balance to the ticked remittances in turn, each up to its own balance.
        ''' Returns "1", "Balance 0" where the receipt had no balance left, or the error's text.
        ''' </summary>
        Public Function SavePayment(ByVal payment As RecpcollectionDto, ByVal excludeNegative As Boolean) As String
            ' Any exception goes to Failed; the transaction is then disposed uncommitted, so none
            ' of this save's allocations remain.
            Try
                ' One transaction covers every ticked row, so the receipt and remittance totals
                ' move together or not at all.
                Using con As NpgsqlConnection = _db.OpenConnection(), tran As NpgsqlTransaction = con.BeginTransaction()
                    For Each row As RecpcollectionDetlDto In payment.RequestedComponents
                        ' The balance is read again for each row inside the transaction, so it
                        ' reflects the rcn_allocated raised by earlier rows. FOR UPDATE keeps the
                        ' receipt row locked until commit. For a receipt of 500 and remittances of
                        ' 300 and 450, the first row reads 500 and the second reads 200.
                        Dim receiptBalance As Decimal = CDec(If(_db.GetScalar(con, tran, ReceiptBalanceSql & " FOR UPDATE", row.rccslno), 0D))
                        If receiptBalance <= 0 Then
                            ' Only an empty balance on the first ticked row answers "Balance 0".
                            ' On a later row the loop stops, and what earlier rows allocated is
                            ' committed, with the answer "1".
                            If row Is payment.RequestedComponents(0) Then Return "Balance 0"
                            Exit For
                        End If
                        Dim remittance As DataTable = _db.GetDataTable(con, tran,
                            "SELECT actualamt, actualamt + extraamt - settledamt AS balamt FROM remittance WHERE rem_no = @p0 AND referenceno = @p1 FOR UPDATE",
                            row.remno, row.strferenceno)
                        ' A remittance and reference pair that matches no row is skipped without
                        ' any message.
                        If remittance.Rows.Count = 0 Then Continue For
                        ' With excludeNegative set, a ticked remittance with a negative actual
                        ' amount gets nothing.
                        If excludeNegative AndAlso CDec(remittance.Rows(0)("actualamt")) < 0 Then Continue For
                        ' The amount is the lesser of the two balances: a balance of 200 against a
                        ' remittance balance of 450 allocates 200.
                        Dim amount As Decimal = Math.Min(receiptBalance, CDec(remittance.Rows(0)("balamt")))
                        ' rc_no and cu_code are copied from the receipt row; the remittance,
                        ' module, pay date and hospital come from the ticked row.
                        _db.Execute(con, tran,
                            "INSERT INTO receipt_allocation (rcc_slno, rc_no, rem_no, referenceno, module, cu_code, paydate, alloc_amt, mh_code) " &
                            "SELECT rcc_slno, rc_no, @p1, @p2, @p3, cu_code, @p4, @p5, @p6 FROM recpcollectionmast WHERE rcc_slno::text = @p0",
                            row.rccslno, row.remno, row.strferenceno, row.Modules, row.PayDate1, amount, row.MHcode)
                        ' Raising rcn_allocated here is what lowers the balance that the next row
                        ' reads.
                        _db.Execute(con, tran, "UPDATE recpcollectionmast SET rcn_allocated = rcn_allocated + @p1 WHERE rcc_slno::text = @p0", row.rccslno, amount)
                        ' Within the UPDATE, settledamt on the right still holds the old value, so
                        ' the CASE tests the balance after this amount: 300 - 0 - 300 = 0 sets
                        ' 'Y', while 450 - 0 - 200 = 250 leaves 'N'. This statement matches on
                        ' rem_no only.
                        _db.Execute(con, tran,
                            "UPDATE remittance SET settledamt = settledamt + @p1, " &
                            "allocated = CASE WHEN actualamt + extraamt - settledamt - @p1 <= 0 THEN 'Y' ELSE 'N' END WHERE rem_no = @p0",
                            row.remno, amount)
                    Next
                    tran.Commit()
                End Using
                Return "1"
            Catch ex As Exception
                ' Reflection gives "SavePayment" here as the method name for the log line.
                Return Failed(Reflection.MethodBase.GetCurrentMethod().Name, ex)
            End Try
        End Function

        ''' <summary>The pending write-offs paid in the date range, one row per customer, pay date and module.</summary>
        Public Function Getwriteoffdetails(ByVal billTypes As String, ByVal hosMulti As String, ByVal mhCode As String, ByVal fromDate As Date, ByVal toDate As Date) As DataTable
            ' Write-offs are grouped per pay date, customer and module, and the rest of the SQL
            ' groups by the customer name as well. The inner join with customermast drops
            ' write-offs whose customer has no row there. Only unposted ones (posted = 'N') are
            ' summed, over the same half-open date range as GetPaymentAmt.
            Return _db.GetDataTable(
                "SELECT ROW_NUMBER() OVER (ORDER BY w.paydate, w.cu_code, w.module) AS ""Slno"", w.module AS ""MODULE"", w.cu_code AS ""CU_CODE"", " &
                "c.cu_name AS ""custname"", to_char(w.paydate, 'DD/MM/YYYY HH12:MI:SS AM') AS ""PayDate"", SUM(w.writeoffamt) AS ""Writeoffamt"" " &
                "FROM writeoff w JOIN customermast c ON c.cu_code = w.cu_code WHERE " & String.Format(HospitalFilter, "w.") &
                " AND w.posted = 'N' AND w.module = ANY(@p2) AND w.paydate >= @p3 AND w.paydate < @p4" &
                " GROUP BY w.paydate, w.cu_code, c.cu_name, w.module ORDER BY w.paydate, w.cu_code, w.module",
                hosMulti, mhCode, ModuleCodes(billTypes), fromDate.Date, toDate.Date.AddDays(1))
        End Function

        ''' <summary>The pending write-off bills of one customer, module and pay date.</summary>
        Public Function Getwriteoffdetails(ByVal moduleCode As String, ByVal customer As String, ByVal payDate As Date, ByVal hosMulti As String, ByVal mhCode As String) As DataTable
            ' The pay date must match exactly, so the value passed must keep the time of the
            ' summary row.
            Return _db.GetDataTable(
                "SELECT rem_no AS ""REM_NO"", referenceno AS ""REFERENCENO"", billno AS ""BillNo"", pt_no AS ""PT_NO"", sac_alias AS ""SAC_ALIAS"", " &
                "ptc_name AS ""PTC_NAME"", billdate AS ""BILLDATE"", writeoffamt AS ""Writeoffamt"" FROM writeoff WHERE " & String.Format(HospitalFilter, "") &
                " AND posted = 'N' AND module = @p2 AND cu_code = @p3 AND paydate = @p4 ORDER BY billno",
                hosMulti, mhCode, moduleCode, customer, payDate)
        End Function

        ''' <summary>Posts the ticked customers' pending write-offs of each module and pay date to collection. Returns "1" or the error's text.</summary>
        Public Function SaveWriteoff(ByVal writeoff As RecpcollectionDto) As String
            Try
                ' The flag is read once, before the transaction; each row supplies its own
                ' hospital code.
                Dim hosMulti As String = GetMultihosp()
                Using con As NpgsqlConnection = _db.OpenConnection(), tran As NpgsqlTransaction = con.BeginTransaction()
                    For Each row As RecpcollectionDetlDto In writeoff.RequestedComponents
                        ' Every unposted write-off of that customer, module and pay date is posted
                        ' with the current time. Rows already posted fail posted = 'N', so saving
                        ' the same rows again changes nothing.
                        _db.Execute(con, tran,
                            "UPDATE writeoff SET posted = 'Y', posted_date = now() WHERE " & String.Format(HospitalFilter, "") &
                            " AND posted = 'N' AND cu_code = @p2 AND module = @p3 AND paydate = @p4",
                            hosMulti, row.MHcode, row.cuscode, row.Modules, row.PayDate1)
                    Next
                    tran.Commit()
                End Using
                Return "1"
            Catch ex As Exception
                Return Failed(Reflection.MethodBase.GetCurrentMethod().Name, ex)
            End Try
        End Function

    End Class

End Namespace
