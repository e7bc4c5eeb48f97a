Namespace Cylaza.Mediware.CAS.Domain
    Public Class CAProcedureBillingBLL
        Private Const MasterColumns As String = "bl_code, rpc_cacr, rpc_type, rpc_ent, pt_no, sa_code, ptc_ptname, do_code, rpd_date, cn_code, mh_code, us_code, " &
            "rpc_finyear, rpc_patient, rpc_collprint, vsc_slno, ins_slno, sc_code, rpn_groamt, rpn_disamt, rpn_netamt, rpn_totdeduct, rpn_totcopayment, " &
            "rpn_ptpayable, rpn_credit, rpn_refund, rpn_collected, rpn_adjpaid, rpn_adjrecv, rpn_balance, rpn_outstand, rpn_cash, rpn_card, rpn_cheque"
        Private Const MasterValues As String = "@p1, @p2, @p3, @p4, @p5, @p6, @p7, NULLIF(@p8, ''), @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, " &
            "@p19, @p20, @p21, @p22, @p23, @p24, @p25, @p26, @p27, @p28, @p29, @p30, @p31, @p32, @p33, @p34"

        ' The next number of the billing code's series; it is taken only when a bill is saved.
        Public Function GetProcedurBillno(blCode As String, cacr As String, regn As String) As String
            Return Convert.ToString(DataAccess.GetValue("SELECT bln_lastno + 1 FROM billing_code WHERE bl_code = @p0", blCode))
        End Function

        Public Function Patientinfo(ptNo As String) As DataTable
            Return DataAccess.GetTable("SELECT p.pt_no, s.sa_code, s.sac_alias, p.ptc_ptname, t.pt_code, t.ptc_desc, p.ptc_crlimitptno, d.do_code, d.doc_name " &
                "FROM patient p JOIN salutation s ON s.sa_code = p.sa_code JOIN patient_type t ON t.pt_code = p.pt_code LEFT JOIN doctor d ON d.do_code = p.do_code WHERE p.pt_no = @p0", ptNo)
        End Function

        ' The scheme that insures the patient on that day.
        Public Function PatientScheme(ptNo As String, day As Date) As DataTable
            Return DataAccess.GetTable("SELECT i.ins_slno, i.sc_code, s.scc_desc FROM patient_scheme i JOIN scheme s ON s.sc_code = i.sc_code " &
                "WHERE i.pt_no = @p0 AND @p1::date BETWEEN i.insd_from AND i.insd_to ORDER BY i.ins_slno DESC LIMIT 1", ptNo, day)
        End Function

        ' Stores a new bill under the next number of its series, in one transaction; returns its serial.
        Public Function SaveProcedureBill(bill As CAProcedureBillingDto, items As List(Of CAProcedureBillDetlsDto), crLimitPtNo As String) As String
            Using conn = DataAccess.Open(), tx = conn.BeginTransaction()
                Dim values = BillValues(DataAccess.Command(conn, "UPDATE billing_code SET bln_lastno = bln_lastno + 1 WHERE bl_code = @p0 RETURNING bln_lastno", bill.BL_CODE).ExecuteScalar(), bill)
                Dim slno = DataAccess.Command(conn, "INSERT INTO bill_master (rp_no, " & MasterColumns & ") VALUES (@p0, " & MasterValues & ") RETURNING rpc_slno", values).ExecuteScalar()
                WriteItems(conn, slno, items, crLimitPtNo, 0D)
                tx.Commit()
                Return slno.ToString()
            End Using
        End Function

        ' Replaces a saved bill's amounts and rows, keeping its number and serial; returns its serial.
        Public Function UpdateProcedureBill(bill As CAProcedureBillingDto, items As List(Of CAProcedureBillDetlsDto), rpNo As String, rpSlno As String, crLimitPtNo As String) As String
            Using conn = DataAccess.Open(), tx = conn.BeginTransaction()
                Dim slno = CInt(rpSlno)
                Dim oldDiscount = CDec(DataAccess.Command(conn, "SELECT COALESCE(sum(rpn_disamt), 0) FROM bill_detail WHERE rpc_slno = @p0 AND rpc_scheme = 'N'", slno).ExecuteScalar())
                DataAccess.Command(conn, "UPDATE bill_master SET (" & MasterColumns & ") = (" & MasterValues & ") WHERE rpc_slno = @p35 AND rp_no = @p0", BillValues(rpNo, bill).Concat({slno}).ToArray()).ExecuteNonQuery()
                DataAccess.Command(conn, "DELETE FROM bill_detail WHERE rpc_slno = @p0", slno).ExecuteNonQuery()
                WriteItems(conn, slno, items, crLimitPtNo, oldDiscount)
                tx.Commit()
                Return rpSlno
            End Using
        End Function

        Private Shared Function BillValues(rpNo As Object, b As CAProcedureBillingDto) As Object()
            Return {rpNo.ToString(), b.BL_CODE, b.RPCCACR, b.RpcType, b.RPC_ENT, b.PtNo, b.SaCode, b.PtcName, b.DO_CODE, b.RPD_DATE, b.CN_CODE, b.MH_CODE,
                HttpContext.Current.Session("UserCode"), b.RPC_FINYEAR, b.RPC_PATIENT, b.RPC_COLLPRINT, b.VSC_SLNO, b.INS_SLNO, b.SC_CODE, b.RPN_GROAMT, b.RPN_DISAMT,
                b.RPN_NETAMT, b.RPN_TOTDEDUCT, b.RPN_TOTCOPAYMENT, b.RPN_PTPAYABLE, b.RPN_CREDIT, b.RPN_REFUND, b.RPN_COLLECTED, b.RPN_ADJPAID, b.RPN_ADJRECV,
                b.RPN_BALANCE, b.RPN_OUTSTAND, b.RPN_CASH, b.RPN_CARD, b.RPN_CHEQUE}
        End Function

        ' Writes the bill's rows and takes their uninsured discount, less what the bill took before, from the holder's limit.
        Private Shared Sub WriteItems(conn As NpgsqlConnection, slno As Object, items As List(Of CAProcedureBillDetlsDto), crLimitPtNo As String, oldDiscount As Decimal)
            For Each i In items
                DataAccess.Command(conn, "INSERT INTO bill_detail (rpc_slno, rpc_cnt, pd_code, do_code, da_code, rpd_date, rpc_cacr, rpc_code, bl_code, rpc_patient, rpc_scheme, mh_code, " &
                    "rpn_qty, rpn_rate, rpn_groamt, rpn_actual, rpn_disper, rpn_disamt, rpn_netamt, rpn_copaymentper, rpn_copayment, rpn_refund, rpc_cancel) " &
                    "VALUES (@p0, @p1, @p2, NULLIF(@p3, ''), NULLIF(@p4, ''), @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19, @p20, @p21, @p22)",
                    slno, i.RPC_CNT, i.PD_CODE, i.DO_CODE, i.DA_CODE, i.RPD_DATE, i.RPC_CACR, i.RPC_CODE, i.BL_CODE, i.RPC_PATIENT, i.RPC_SCHEME, i.MH_CODE,
                    i.RPN_QTY, i.RPN_RATE, i.RPN_GROAMT, i.RPN_ACTUAL, i.RPN_DISPER, i.RPN_DISAMT, i.RPN_NETAMT, i.RPN_COPAYMENTPER, i.RPN_COPAYMENT, i.RPN_REFUND, i.RPC_CANCEL).ExecuteNonQuery()
            Next
            If crLimitPtNo <> "" Then
                Dim discount = items.Where(Function(i) i.RPC_SCHEME = "N").Sum(Function(i) i.RPN_DISAMT) - oldDiscount
                DataAccess.Command(conn, "UPDATE disc_limit SET dln_used = dln_used + @p1 WHERE pt_no = @p0", crLimitPtNo, discount).ExecuteNonQuery()
            End If
        End Sub

        ' True when the visit is already billed.
        Public Function GetVisitDetail(visitNo As String) As Boolean
            Return Convert.ToString(DataAccess.GetValue("SELECT vsc_billed FROM visit WHERE vsc_slno::text = @p0", visitNo)) = "Y"
        End Function

        ' True when the counter's day of the bill is closed.
        Public Function CheckDayClose(counter As String, billSlno As String) As Boolean
            Return CBool(DataAccess.GetValue("SELECT EXISTS (SELECT 1 FROM day_close c JOIN bill_master m ON m.rpc_slno::text = @p1 WHERE c.cn_code = @p0 AND c.dcd_date = m.rpd_date::date)", counter, billSlno))
        End Function

        ' The last day posted to accounts (Date.MinValue when none).
        Public Function GetPostedDate() As Date
            Dim posted = DataAccess.GetValue("SELECT hsd_fapostdate FROM hospital_settings WHERE mh_code = @p0", HttpContext.Current.Session("HoCode"))
            Return If(posted Is Nothing OrElse IsDBNull(posted), Date.MinValue, CDate(posted))
        End Function

        ' True when bills are posted to accounts.
        Public Function GetFAParamValue() As Boolean
            Return Convert.ToString(DataAccess.GetValue("SELECT hsc_faposting FROM hospital_settings WHERE mh_code = @p0", HttpContext.Current.Session("HoCode"))) = "Y"
        End Function

        ' Marks the bill and its rows cancelled; False when it was not there or already cancelled.
        Public Function CancelBills(bill As CAProcedureBillingDto) As Boolean
            Using conn = DataAccess.Open(), tx = conn.BeginTransaction()
                If DataAccess.Command(conn, "UPDATE bill_master SET rpc_cancel = 'C', rpc_osuser = @p1 WHERE rpc_slno::text = @p0 AND rpc_cancel <> 'C'", bill.RPC_SLNO, bill.RPC_OSUSER).ExecuteNonQuery() <> 1 Then Return False
                DataAccess.Command(conn, "UPDATE bill_detail SET rpc_cancel = 'C' WHERE rpc_slno::text = @p0", bill.RPC_SLNO).ExecuteNonQuery()
                tx.Commit()
                Return True
            End Using
        End Function
    End Class
End Namespace
