Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>How an admission's charges are covered: its scheme and covering every procedure.</summary>
    Partial Public Class IpDischargeBillBLL

        ''' <summary>
        ''' Gives the admission the scheme (none when scCode is "") and applies it to the charge
        ''' lines not yet billed: under a scheme every line is covered and the patient pays the
        ''' scheme's co-payment percentage of it; without one the patient pays it all. Answers "1"
        ''' when it did, "" when the admission is not one of the hospital's.
        ''' </summary>
        Public Function GetProcedureScheme(ipNo As String, patientId As String, hoCode As String, scCode As String, insSlno As String, moduleCode As String) As String
            If DbAccess.Scalar("SELECT 1 FROM ipc_admission WHERE ip_no = @p0 AND mh_code = @p1", ipNo, hoCode) Is Nothing Then Return ""
            scCode = If(scCode, "")
            Dim covered = If(scCode = "", "N", "Y")
            Dim share As Decimal = If(DbAccess.Scalar("SELECT scn_copayper / 100 FROM sc_scheme WHERE sc_code = @p0", scCode), 0D)
            DbAccess.Execute(
                "DELETE FROM sc_ip_scheme WHERE ip_no = @p0;" &
                "INSERT INTO sc_ip_scheme (ip_no, sc_code, mh_code) SELECT @p0, @p2, @p1 WHERE @p2 <> '';" &
                "UPDATE svc_ip_service SET rpc_scheme = @p3, copay = round(netamount * @p4, 2), ptpay = CASE @p3 WHEN 'Y' THEN round(netamount * @p4, 2) ELSE netamount END, " &
                "noninsurd = CASE @p3 WHEN 'Y' THEN 0 ELSE netamount END WHERE ip_no = @p0 AND dmc_slno IS NULL;" &
                "UPDATE vst_ip_visit SET rpc_scheme = @p3, copay = round(netamount * @p4, 2), ptpay = CASE @p3 WHEN 'Y' THEN round(netamount * @p4, 2) ELSE netamount END, " &
                "noninsurd = CASE @p3 WHEN 'Y' THEN 0 ELSE netamount END WHERE ip_no = @p0 AND dmc_slno IS NULL;" &
                "UPDATE bm_bill SET rpn_totcopayment = round(bmn_netamt * @p4, 2), rpn_ptpayable = CASE @p3 WHEN 'Y' THEN round(bmn_netamt * @p4, 2) ELSE bmn_netamt END, " &
                "bmn_credit = CASE @p3 WHEN 'Y' THEN bmn_netamt - round(bmn_netamt * @p4, 2) ELSE 0 END WHERE ip_no = @p0 AND dmc_slno IS NULL;" &
                "UPDATE bmn_bill_detail d SET rpc_scheme = @p3, rpn_copaymentper = @p4 * 100, rpn_copayment = round(d.bmn_netamt * @p4, 2) FROM bm_bill b " &
                "WHERE b.bmc_slno = d.bmc_slno AND b.ip_no = @p0 AND b.dmc_slno IS NULL;" &
                "UPDATE sr_surgery SET srn_operscheme = @p3, srn_therscheme = @p3, srn_opercopayamt = round((srn_operation - srn_operdis) * @p4, 2), " &
                "srn_thercopayamt = round((srn_theater - srn_theardis) * @p4, 2) WHERE ip_no = @p0 AND dmc_slno IS NULL;" &
                "UPDATE srn_surgery_other o SET rpc_scheme = @p3, rpn_copayment = round(o.pdn_amount * @p4, 2) FROM sr_surgery s " &
                "WHERE s.sr_slno = o.sr_slno AND s.ip_no = @p0 AND o.dmc_slno IS NULL;" &
                "UPDATE srn_surgery_procedure o SET rpc_scheme = @p3, rpn_copayment = round((o.srn_amount - o.srn_discount) * @p4, 2) FROM sr_surgery s " &
                "WHERE s.sr_slno = o.sr_slno AND s.ip_no = @p0 AND o.dmc_slno IS NULL;" &
                "UPDATE rdn_room_rent_detail SET rpc_scheme = @p3, ip_copaymentoer = @p4 * 100 WHERE ip_no = @p0",
                ipNo, hoCode, scCode, covered, share)
            Return "1"
        End Function

        ''' <summary>
        ''' Marks every procedure of the admission not yet billed as covered: the surgeries'
        ''' operation, theatre, procedure and other charges, and the procedure bills' lines, whose
        ''' bills then leave the patient only the co-payment. Answers whether the admission has any.
        ''' </summary>
        Public Function SaveCoveredAllProcedures(ipNo As String) As Boolean
            Return DbAccess.Execute(
                "UPDATE sr_surgery SET srn_operscheme = 'Y', srn_therscheme = 'Y' WHERE ip_no = @p0 AND dmc_slno IS NULL;" &
                "UPDATE srn_surgery_other o SET rpc_scheme = 'Y' FROM sr_surgery s WHERE s.sr_slno = o.sr_slno AND s.ip_no = @p0 AND o.dmc_slno IS NULL;" &
                "UPDATE srn_surgery_procedure o SET rpc_scheme = 'Y' FROM sr_surgery s WHERE s.sr_slno = o.sr_slno AND s.ip_no = @p0 AND o.dmc_slno IS NULL;" &
                "UPDATE bmn_bill_detail d SET rpc_scheme = 'Y' FROM bm_bill b WHERE b.bmc_slno = d.bmc_slno AND b.ip_no = @p0 AND b.bmc_module = 'LAB' AND b.dmc_slno IS NULL;" &
                "UPDATE bm_bill SET rpn_ptpayable = rpn_totcopayment, bmn_credit = bmn_netamt - rpn_totcopayment WHERE ip_no = @p0 AND bmc_module = 'LAB' AND dmc_slno IS NULL",
                ipNo) > 0
        End Function

    End Class

End Namespace
