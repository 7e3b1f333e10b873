Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Opening a saved discharge bill for editing, the checks before an edit or a cancel, and the cancel.</summary>
    Partial Public Class IpDischargeBillBLL

        ''' <summary>The admission the discharge bill is for, or "" when there is no such bill.</summary>
        Public Function GetIpNoFromDischargebill(dmcSlno As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT ip_no FROM dmc_discharge_bill WHERE dmc_slno = @p0", dmcSlno))
        End Function

        ''' <summary>
        ''' The admission's advances adjusted on this bill, with their whole amount, and those still
        ''' holding a balance.
        ''' </summary>
        Public Function GET_ipadvanceDATA(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT ar_slno, ar_no, ard_date, arc_description, " &
                "CASE WHEN dmc_slno = @p1 THEN arn_amount ELSE arn_amount - arn_adjusted END AS balance FROM ar_advance " &
                "WHERE ip_no = @p0 AND (dmc_slno = @p1 OR arn_amount > arn_adjusted) ORDER BY ard_date, ar_slno", ipNo, dmcSlno)
        End Function

        ''' <summary>The bill's totals per charge category, each row with the bill's own fields.</summary>
        Public Function GetSearchData(dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT d.dmc_cancel, d.dmc_desc, d.cu_code, d.do_code, o.doc_name, d.dmc_cacr, c.pcc_desc, s.pc_code, " &
                "s.gross, s.dsn_retgross, s.dsn_discount, s.dsn_retdis, s.dsn_ptpayable, s.dsn_notinsured, s.rpn_copayment, " &
                "d.rpn_totcopayment, d.dmn_cessch, d.dmn_salestaxch, d.dmn_cesscr, d.dmn_salestaxcr, d.dmn_credit, d.dmn_advancecr, d.dmn_advancech " &
                "FROM dmc_discharge_bill d JOIN dsn_discharge_bill_category s ON s.dmc_slno = d.dmc_slno " &
                "JOIN pcc_category c ON c.pc_code = s.pc_code LEFT JOIN do_doctor o ON o.do_code = d.do_code " &
                "WHERE d.dmc_slno = @p0 ORDER BY s.pc_code", dmcSlno)
        End Function

        ''' <summary>The amount received against the bill in the hospital, "0" when nothing was.</summary>
        Public Function GetReceiptAmount(dmcSlno As String, hoCode As String) As String
            Return DbAccess.Scalar("SELECT COALESCE(sum(rcn_amount), 0) FROM rcp_receipt WHERE dmc_slno = @p0 AND mh_code = @p1", dmcSlno, hoCode).ToString()
        End Function

        ''' <summary>How many credit notes were given on the bill.</summary>
        Public Function CheckCreditnotetatus(dmcSlno As String) As String
            Return DbAccess.Scalar("SELECT count(*) FROM crn_credit_note WHERE dmc_slno = @p0", dmcSlno).ToString()
        End Function

        ''' <summary>"N" when the patient has been admitted again (an admission with no discharge bill yet), else "Y".</summary>
        Public Function CheckDuplicateIpNo(patientId As String, hoCode As String) As String
            Return DbAccess.Scalar("SELECT CASE WHEN EXISTS (SELECT 1 FROM ipc_admission a WHERE a.pt_no = @p0 AND a.mh_code = @p1 " &
                "AND NOT EXISTS (SELECT 1 FROM dmc_discharge_bill d WHERE d.ip_no = a.ip_no)) THEN 'N' ELSE 'Y' END", patientId, hoCode).ToString()
        End Function

        ''' <summary>"1" when the bill has been posted to the accounts.</summary>
        Public Function CheckPostingOfIP(dmcSlno As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT dmc_faposted FROM dmc_discharge_bill WHERE dmc_slno = @p0", dmcSlno))
        End Function

        ''' <summary>How many bills, not cancelled, were raised for the patient on another admission after this admission's bill.</summary>
        Public Function CheckDuplicateBill(patientId As String, ipNo As String) As Integer
            Return Convert.ToInt32(DbAccess.Scalar("SELECT count(*) FROM dmc_discharge_bill d WHERE d.pt_no = @p0 AND d.ip_no <> @p1 " &
                "AND COALESCE(d.dmc_cancel, '') <> 'C' AND d.dmd_date > (SELECT max(b.dmd_date) FROM dmc_discharge_bill b WHERE b.ip_no = @p1)", patientId, ipNo))
        End Function

        ''' <summary>How many pending transactions of other screens hold the bill.</summary>
        Public Function GetModuleCount(dmcSlno As String) As String
            Return DbAccess.Scalar("SELECT count(*) FROM trc_trans_lock WHERE trc_moduleslno = @p0 AND trc_pending = 'Y'", dmcSlno).ToString()
        End Function

        ''' <summary>The pending transactions that hold the bill: machine, OS user and user.</summary>
        Public Function Checksystem(dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT trc_machine, trc_osuser, trc_eduscode FROM trc_trans_lock WHERE trc_moduleslno = @p0 AND trc_pending = 'Y'", dmcSlno)
        End Function

        ''' <summary>Every lock held on the bill, such as an edit not yet saved: machine, OS user and user.</summary>
        Public Function ChecksystemDetails(dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT trc_machine, trc_osuser, trc_eduscode FROM trc_trans_lock WHERE trc_moduleslno = @p0", dmcSlno)
        End Function

        ''' <summary>The user's name, or "" for an unknown user.</summary>
        Public Function GetUserById(userCode As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT usc_name FROM us_user WHERE us_code = @p0", userCode))
        End Function

        ''' <summary>The room rent stored on the bill, one row per room stay, dates as text "dd/MM/yyyy hh:mm:ss AM".</summary>
        Public Function GetRoomRentDetailsOnEdit(dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT r.drn_slno, r.rm_slno, r.rt_code, r.occupby, r.rent, r.days, r.discount, r.totaltax, r.totalnet, " &
                "b.bdc_no, t.rtc_desc, m.patienttype, to_char(m.rmd_occupdate, 'DD/MM/YYYY HH12:MI:SS AM') AS rmd_occupdate, " &
                "to_char(m.rmd_relesedate, 'DD/MM/YYYY HH12:MI:SS AM') AS rmd_relesedate " &
                "FROM drn_discharge_room_rent r JOIN rm_room_occupancy m ON m.rm_slno = r.rm_slno JOIN bd_bed b ON b.bd_code = m.bd_code " &
                "LEFT JOIN rt_room_type t ON t.rt_code = r.rt_code WHERE r.dmc_slno = @p0 ORDER BY m.rmd_occupdate, r.drn_slno", dmcSlno)
        End Function

        ''' <summary>Marks the bill cancelled by the user for the reason, now; "1" when it did, "0" when the bill is missing or already cancelled.</summary>
        Public Function Bl_BillCancel(dmcSlno As String, userCode As String, reason As String, patientId As String, ipNo As String, billNo As String, netAmount As String, cuCode As String, billType As String, remarks As String) As String
            Dim n = DbAccess.Execute("UPDATE dmc_discharge_bill SET dmc_cancel = 'C', dmc_cancel_uscode = @p1, dmc_cancel_reason = @p2, dmc_cancel_date = now() " &
                "WHERE dmc_slno = @p0 AND COALESCE(dmc_cancel, '') <> 'C'", dmcSlno, userCode, reason)
            Return If(n > 0, "1", "0")
        End Function

    End Class

End Namespace
