Namespace Cylaza.Mediware.CAS.Domain
    Public Class CAProceduresBLL
        ' "Y" when the number is a registered patient, else "N".
        Public Function GetRPCPatient(ptNo As String) As String
            Return If(New RegistrationBLL().CheckValidOpNumber(ptNo) <> "0", "Y", "N")
        End Function

        ' The counter's billing code.
        Public Function GetCollPrint(counter As String) As DataTable
            Return DataAccess.GetTable("SELECT b.bl_code, b.blc_desc, b.blc_collbill AS CollBill FROM counter c JOIN billing_code b ON b.bl_code = c.bl_code WHERE c.cn_code = @p0", counter)
        End Function

        ' The hospital's procedures whose name holds the text, at the scheme's rate where it has one.
        Public Function CA_GetProcedure(hoCode As String, scheme As String, name As String) As DataTable
            Return DataAccess.GetTable("SELECT p.pd_code, p.pdc_desc, COALESCE(s.pdn_rate, p.pdn_rate) AS pdn_rate FROM procedure p " &
                "LEFT JOIN scheme_rate s ON s.pd_code = p.pd_code AND s.sc_code = @p1 WHERE p.mh_code = @p0 AND p.pdc_desc ILIKE '%' || @p2 || '%' ORDER BY p.pdc_desc", hoCode, scheme, name)
        End Function

        Public Function GetDiscAuthorityList(name As String) As DataTable
            Return DataAccess.GetTable("SELECT da_code, dac_desc FROM disc_authority WHERE dac_desc ILIKE '%' || @p0 || '%' ORDER BY dac_desc", name)
        End Function

        ' The patient's visit of that day, "N" when none.
        Public Function CA_GetVisitNo(ptNo As String, day As Date) As String
            Dim visit = DataAccess.GetValue("SELECT vsc_slno FROM visit WHERE pt_no = @p0 AND vsd_date = @p1::date ORDER BY vsc_slno DESC LIMIT 1", ptNo, day)
            Return If(visit Is Nothing, "N", visit.ToString())
        End Function

        ' The counter's bills of a day, optionally of one patient and one bill number.
        Public Function GetPatientsBills(counter As String, ptNo As String, day As Date, billNo As String) As DataTable
            Return DataAccess.GetTable("SELECT m.rpc_slno, m.rp_no, m.rpd_date, m.pt_no, m.ptc_ptname, m.rpn_netamt, m.rpc_cacr, m.rpc_cancel, b.blc_alias, u.usc_name " &
                "FROM bill_master m JOIN billing_code b ON b.bl_code = m.bl_code LEFT JOIN users u ON u.us_code = m.us_code " &
                "WHERE m.cn_code = @p0 AND m.rpd_date::date = @p1::date AND (@p2 = '' OR m.pt_no = @p2) AND (@p3 = '' OR m.rp_no = @p3) ORDER BY m.rpc_slno",
                counter, day, If(ptNo, "").Trim(), If(billNo, "").Trim())
        End Function

        Public Function GetPatientBillMaster(slno As String) As DataTable
            Return DataAccess.GetTable("SELECT m.*, d.doc_name FROM bill_master m LEFT JOIN doctor d ON d.do_code = m.do_code WHERE m.rpc_slno::text = @p0", slno)
        End Function

        Public Function GetPatientBillDetails(slno As String) As DataTable
            Return DataAccess.GetTable("SELECT t.*, p.pdc_desc, d.doc_name, a.dac_desc FROM bill_detail t JOIN procedure p ON p.pd_code = t.pd_code " &
                "LEFT JOIN doctor d ON d.do_code = t.do_code LEFT JOIN disc_authority a ON a.da_code = t.da_code WHERE t.rpc_slno::text = @p0 ORDER BY t.rpc_cnt", slno)
        End Function
    End Class
End Namespace
