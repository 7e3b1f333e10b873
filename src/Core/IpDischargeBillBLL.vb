Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Discharge-bill data of an admission: parameters, masters and the charges the bill summary is built from.</summary>
    Partial Public Class IpDischargeBillBLL

        ''' <summary>IP parameters of the hospital, with the descriptions of the operation and theatre categories.</summary>
        Public Function GET_IPPARAMDATA(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT p.*, o.pcc_desc AS operdesc, t.pcc_desc AS therdesc FROM ipc_param p " &
                "LEFT JOIN pcc_category o ON o.pc_code = p.ipc_oper LEFT JOIN pcc_category t ON t.pc_code = p.ipc_ther WHERE p.mh_code = @p0", hoCode)
        End Function

        ''' <summary>The OP parameters, whose OPC_PAYROLL is the staff-credit customer.</summary>
        Public Function GetStaffcreditcustomer() As DataTable
            Return DbAccess.Table("SELECT opc_payroll FROM opc_param ORDER BY mh_code")
        End Function

        ''' <summary>Every scheme, by name.</summary>
        Public Function GetScheme() As DataTable
            Return DbAccess.Table("SELECT sc_code AS schemecode, scc_desc AS schemename FROM sc_scheme ORDER BY scc_desc")
        End Function

        ''' <summary>Patient category, medico-legal flag and VIP type of a patient.</summary>
        Public Function GET_PATIENTDATA(patientId As String) As DataTable
            Return DbAccess.Table("SELECT ptc_patient, mlc, ptc_pttype FROM ptc_patient WHERE pt_no = @p0", patientId)
        End Function

        ''' <summary>The room categories the admission's category may be changed to.</summary>
        Public Function GetRoomCategoryList(ipNo As String) As DataTable
            Return DbAccess.Table("SELECT rc_code, rcc_desc FROM rc_room_category WHERE rc_code IS DISTINCT FROM " &
                "(SELECT rc_code FROM ipc_admission WHERE ip_no = @p0) ORDER BY rcc_desc", ipNo)
        End Function

        ''' <summary>The admission in the hospital, with its patient, doctor, room category and bed.</summary>
        Public Function GET_IPADMISDATA(ipNo As String, hoCode As String) As DataTable
            Return DbAccess.Table("SELECT a.*, p.salutn, p.ptc_ptname, p.ptc_type, p.ptphoto, p.ptc_loadd1, p.ptc_loadd2, p.ptc_loadd3, p.ptc_loadd4, " &
                "date_part('year', age(p.ptc_dob))::int AS age, d.doc_name AS docname, r.rcc_desc AS rmcatg, b.bdc_no AS bedno " &
                "FROM ipc_admission a JOIN ptc_patient p ON p.pt_no = a.pt_no LEFT JOIN do_doctor d ON d.do_code = a.do_code " &
                "LEFT JOIN rc_room_category r ON r.rc_code = a.rc_code LEFT JOIN bd_bed b ON b.bd_code = a.bd_code " &
                "WHERE a.ip_no = @p0 AND a.mh_code = @p1", ipNo, hoCode)
        End Function

        ''' <summary>The serial the hospital's next discharge bill will take.</summary>
        Public Function GET_DMCSLNO(hoCode As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT count(*) + 1 FROM dmc_discharge_bill WHERE mh_code = @p0", hoCode))
        End Function

        ''' <summary>The insurance the admission carries, with company, policy and the patient's recalculation flag.</summary>
        Public Function GetPatientInsurance(ipNo As String, hoCode As String) As DataTable
            Return DbAccess.Table("SELECT c.inc_desc, p.poc_name, i.ins_policyno, i.ins_slno, i.ip_coperbasedon, i.sc_code, t.ptc_iprecalcrequired, i.cu_code " &
                "FROM ipc_admission a JOIN ins_insurance i ON i.ins_slno = a.ins_slno JOIN ptc_patient t ON t.pt_no = a.pt_no " &
                "LEFT JOIN inc_insurance_company c ON c.inc_code = i.inc_code LEFT JOIN poc_policy p ON p.poc_code = i.poc_code " &
                "WHERE a.ip_no = @p0 AND a.mh_code = @p1", ipNo, hoCode)
        End Function

        ''' <summary>The scheme of the admission.</summary>
        Public Function GetPatientScheme(ipNo As String, hoCode As String) As DataTable
            Return DbAccess.Table("SELECT s.sc_code, c.scc_desc FROM sc_ip_scheme s JOIN sc_scheme c ON c.sc_code = s.sc_code " &
                "WHERE s.ip_no = @p0 AND s.mh_code = @p1", ipNo, hoCode)
        End Function

        ' Each GET_…DATA(ipNo, dmcSlno) below reads the charges not yet billed when dmcSlno is
        ' empty, and those on that discharge bill when it is given.

        ''' <summary>Service charges, one row per line.</summary>
        Public Function GET_SERVICEDATA(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT c.pcc_desc AS pccdesc, s.pc_code, s.gross, s.discount, s.netamount, s.taxch, s.taxcr, s.ptpay, s.copay, s.noninsurd " &
                "FROM svc_ip_service s JOIN pcc_category c ON c.pc_code = s.pc_code WHERE s.ip_no = @p0 AND COALESCE(s.dmc_slno, '') = @p1 ORDER BY s.svc_slno",
                ipNo, If(dmcSlno, ""))
        End Function

        ''' <summary>Doctor visit charges, one row per visit.</summary>
        Public Function GET_VISITDATA(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT gross, discount, netamount, taxch, taxcr, ptpay, copay, noninsurd FROM vst_ip_visit " &
                "WHERE ip_no = @p0 AND COALESCE(dmc_slno, '') = @p1 ORDER BY vst_slno", ipNo, If(dmcSlno, ""))
        End Function

        ''' <summary>The refunds of the ancillary bill b, summed (joined as r).</summary>
        Private Const Refunds As String = " CROSS JOIN LATERAL (SELECT COALESCE(sum(rfn_groamt), 0) AS groamt, COALESCE(sum(rfn_disamt), 0) AS disamt, " &
            "COALESCE(sum(rfn_netamt), 0) AS netamt, COALESCE(sum(rfn_tottaxch), 0) AS taxch, COALESCE(sum(rfn_tottaxcr), 0) AS taxcr, " &
            "COALESCE(sum(rpn_rttotcopayment), 0) AS copay, COALESCE(sum(rpn_rtptpayable), 0) AS ptpay, COALESCE(sum(bmn_rtcredit), 0) AS credit " &
            "FROM rf_refund f WHERE f.bmc_slno = b.bmc_slno) r "

        ''' <summary>
        ''' Procedure (lab) bills, one row per bill, net of refunds but for the patient share, whose
        ''' refund is a column of its own. The patient share is co-payment plus the part not insured.
        ''' </summary>
        Public Function GET_LABBILLDATA(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT c.pcc_desc AS pccdesc, b.pc_code, b.bmn_groamt - r.groamt AS gross, b.bmn_disamt - r.disamt AS discount, " &
                "b.bmn_netamt - r.netamt AS netamount, b.bmn_taxch - r.taxch AS taxch, b.bmn_taxcr - r.taxcr AS taxcr, b.rpn_ptpayable AS ptpay, " &
                "r.ptpay AS refundptpay, b.rpn_totcopayment - r.copay AS copayment, b.rpn_ptpayable - r.ptpay - b.rpn_totcopayment + r.copay AS noninsurd " &
                "FROM bm_bill b JOIN pcc_category c ON c.pc_code = b.pc_code" & Refunds &
                "WHERE b.ip_no = @p0 AND b.bmc_module = 'LAB' AND COALESCE(b.dmc_slno, '') = @p1 ORDER BY b.bmd_date", ipNo, If(dmcSlno, ""))
        End Function

        ''' <summary>
        ''' Pharmacy bills, one row per bill, with their returns beside them. Cash tax and cess are
        ''' NONINSTAX and NONINSCESS, credit tax and cess INSTAX and INSCESS.
        ''' </summary>
        Public Function GET_PHARMACYDATA(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT b.bmn_groamt AS gross, b.bmn_disamt AS discount, r.disamt AS retdiscount, r.groamt AS retgross, " &
                "b.rpn_ptpayable - b.rpn_totcopayment AS noninsured, r.ptpay - r.copay AS retnoninsured, b.noninstax AS taxch, r.taxch AS rettaxch, " &
                "b.noninscess AS cessch, 0 AS retcessch, b.instax AS taxcr, r.taxcr AS rettaxcr, b.inscess AS cesscr, 0 AS retcesscr, " &
                "b.rpn_ptpayable AS ptpay, r.ptpay AS retptpay, b.rpn_totcopayment AS copay, r.copay AS retcopay FROM bm_bill b" & Refunds &
                "WHERE b.ip_no = @p0 AND b.bmc_module = 'PHY' AND COALESCE(b.dmc_slno, '') = @p1 ORDER BY b.bmd_date", ipNo, If(dmcSlno, ""))
        End Function

        ''' <summary>Other charges of the surgeries, one row per charge; PDN_AMOUNT is net of discount.</summary>
        Public Function GET_surgeryotherDATA(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT c.pcc_desc, o.* FROM srn_surgery_other o JOIN sr_surgery s ON s.sr_slno = o.sr_slno " &
                "JOIN pcc_category c ON c.pc_code = o.pc_code WHERE s.ip_no = @p0 AND COALESCE(o.dmc_slno, '') = @p1 ORDER BY o.sr_slno, o.pc_code",
                ipNo, If(dmcSlno, ""))
        End Function

        ''' <summary>Procedures of the surgeries, one row per procedure; SRN_AMOUNT is gross.</summary>
        Public Function GET_patsurdetldata(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT c.pcc_desc, o.* FROM srn_surgery_procedure o JOIN sr_surgery s ON s.sr_slno = o.sr_slno " &
                "JOIN pcc_category c ON c.pc_code = o.pc_code WHERE s.ip_no = @p0 AND COALESCE(o.dmc_slno, '') = @p1 ORDER BY o.sr_slno, o.pc_code",
                ipNo, If(dmcSlno, ""))
        End Function

        ''' <summary>Surgeries with their operation and theatre charges.</summary>
        Public Function GET_patsurgDATA(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT * FROM sr_surgery WHERE ip_no = @p0 AND COALESCE(dmc_slno, '') = @p1 ORDER BY srd_date, sr_slno", ipNo, If(dmcSlno, ""))
        End Function

        ''' <summary>Room rent per charge category of the admission's room stays; an empty room type, stay or occupant takes them all.</summary>
        Public Function GET_ROOMRENTDATA(ipNo As String, rtCode As String, rmSlno As String, occupBy As String) As DataTable
            Return DbAccess.Table("SELECT c.pcc_desc, d.*, d.rmn_taxper AS taxper, m.bd_code FROM rdn_room_rent_detail d " &
                "JOIN pcc_category c ON c.pc_code = d.pc_code JOIN rm_room_occupancy m ON m.rm_slno = d.rm_slno WHERE d.ip_no = @p0 " &
                "AND (@p1 = '' OR d.rt_code = @p1) AND (@p2 = '' OR d.rm_slno = @p2) AND (@p3 = '' OR d.rmc_occupby = @p3) ORDER BY m.rmd_occupdate, d.pc_code",
                ipNo, If(rtCode, ""), If(rmSlno, ""), If(occupBy, ""))
        End Function

        ''' <summary>Pharmacy bills for the pharmacy grid, one row per bill with its returns, patient pay and credit.</summary>
        Public Function GET_PBILLDATA(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT b.bmc_slno, b.bm_no, b.bmd_date, b.cn_code AS pc_cntrcode, b.ou_code, o.ouc_desc AS phc_name, d.doc_name, " &
                "b.bmn_groamt AS bmn_gramt, b.bmn_disamt, b.bmn_netamt, b.rpn_totcopayment, b.noninstax, b.noninscess, b.instax, b.inscess, " &
                "r.taxch AS noninstaxret, 0 AS noninscessret, r.taxcr AS instaxret, 0 AS inscessret, b.rpn_ptpayable - r.ptpay AS finalpay, " &
                "b.bmn_credit - r.credit AS totalcredit, r.netamt AS bmn_mretamtip FROM bm_bill b LEFT JOIN ou_outlet o ON o.ou_code = b.ou_code " &
                "LEFT JOIN do_doctor d ON d.do_code = b.do_code" & Refunds &
                "WHERE b.ip_no = @p0 AND b.bmc_module = 'PHY' AND COALESCE(b.dmc_slno, '') = @p1 ORDER BY b.bmd_date", ipNo, If(dmcSlno, ""))
        End Function

        ''' <summary>
        ''' The admission's surgeries done by calDate, for the surgery panel: AMOUNT is the operation
        ''' and theatre charges net of discount, TOTTAX their tax.
        ''' </summary>
        Public Function GetMainSurgeryDetails(ipNo As String, hoCode As String, calDate As Date, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT s.*, s.srn_operation - s.srn_operdis + s.srn_theater - s.srn_theardis AS amount, " &
                "s.opertaxch + s.opertaxcr + s.theattaxch + s.theattaxcr AS tottax FROM sr_surgery s JOIN ipc_admission a ON a.ip_no = s.ip_no " &
                "WHERE s.ip_no = @p0 AND a.mh_code = @p1 AND (s.srd_date IS NULL OR s.srd_date::date <= @p2::date) AND COALESCE(s.dmc_slno, '') = @p3 " &
                "ORDER BY s.srd_date, s.sr_slno", ipNo, hoCode, calDate, If(dmcSlno, ""))
        End Function

        ''' <summary>The other charges of one surgery: AMOUNT net of discount, TOTTAX.</summary>
        Public Function GetOtherSurgery(ipNo As String, hoCode As String, srSlno As String) As DataTable
            Return DbAccess.Table("SELECT o.pdn_amount AS amount, o.taxch + o.taxcr AS tottax FROM srn_surgery_other o" & OfSurgery, ipNo, hoCode, srSlno)
        End Function

        ''' <summary>The procedures of one surgery: AMOUNT net of discount, TOTTAX.</summary>
        Public Function GetSurgeryProcedureDetails(ipNo As String, hoCode As String, srSlno As String) As DataTable
            Return DbAccess.Table("SELECT o.srn_amount - o.srn_discount AS amount, o.taxch + o.taxcr AS tottax FROM srn_surgery_procedure o" & OfSurgery, ipNo, hoCode, srSlno)
        End Function

        ''' <summary>Limits the lines o to surgery @p2 of admission @p0 in hospital @p1.</summary>
        Private Const OfSurgery As String = " JOIN sr_surgery s ON s.sr_slno = o.sr_slno JOIN ipc_admission a ON a.ip_no = s.ip_no " &
            "WHERE s.ip_no = @p0 AND a.mh_code = @p1 AND o.sr_slno = @p2"

    End Class

End Namespace
