Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Procedure (lab) bills of an admission and their correction.</summary>
    Public Class billEditBLL

        ''' <summary>
        ''' The admission's procedure bills dated up to the day of upToDate, on the discharge bill
        ''' dmcSlno or, with "", on any; DMC_SLNO of the first row is the discharge bill they are on.
        ''' </summary>
        Public Function GetBillEditLabData(ipNo As String, upToDate As Date, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT bmc_slno, bm_no, dmc_slno FROM bm_bill WHERE ip_no = @p0 AND bmc_module = 'LAB' " &
                "AND bmd_date::date <= @p1::date AND (@p2 = '' OR dmc_slno = @p2) ORDER BY bmd_date, bmc_slno", ipNo, upToDate, dmcSlno.Trim())
        End Function

        ''' <summary>
        ''' One row per procedure bill of the admission on the discharge bill dmcSlno, or not yet
        ''' billed when it is blank, with its outlet and the net amount refunded of it.
        ''' </summary>
        Public Function GetBillEditLabTopData(ipNo As String, dmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT b.bmc_slno, b.bm_no, b.bmd_date, b.bmn_groamt, b.bmn_disamt, b.bmn_netamt, b.rpn_totcopayment, " &
                "b.bmn_taxch AS taxch, b.bmn_taxcr AS taxcr, b.rpn_ptpayable, b.bmn_credit, b.cn_code, b.ou_code, o.ouc_desc, " &
                "(SELECT COALESCE(sum(r.rfn_netamt), 0.00) FROM rf_refund r WHERE r.bmc_slno = b.bmc_slno) AS bmn_refund " &
                "FROM bm_bill b LEFT JOIN ou_outlet o ON o.ou_code = b.ou_code WHERE b.ip_no = @p0 AND b.bmc_module = 'LAB' " &
                "AND COALESCE(b.dmc_slno, '') = @p1 ORDER BY b.bmd_date, b.bmc_slno", ipNo, dmcSlno.Trim())
        End Function

        ''' <summary>The lines of a procedure bill, numbered 1, 2, ... in Slno.</summary>
        Public Function GetBillEditLabDetlData(bmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT row_number() OVER (ORDER BY d.slno) AS slno, d.bmc_slno, p.pdc_desc, d.pdn_qty, d.pdn_rate, " &
                "d.bmn_disper, d.bmn_disamt, d.bmn_netamt, d.rpn_copaymentper, d.rpn_copayment, d.rpc_scheme, d.ou_code, d.cn_code " &
                "FROM bmn_bill_detail d LEFT JOIN pdc_procedure p ON p.pd_code = d.pd_code WHERE d.bmc_slno = @p0 ORDER BY d.slno", bmcSlno)
        End Function

        ''' <summary>
        ''' What the co-payment of the patient's latest insured admission is taken on: "N" the net
        ''' after discount, "G" the gross.
        ''' </summary>
        Public Function GetBillEditInsuraceCopay(patientId As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT i.ip_coperbasedon FROM ins_insurance i JOIN ipc_admission a ON a.ip_no = i.ip_no " &
                "WHERE a.pt_no = @p0 ORDER BY a.ipd_date DESC LIMIT 1", patientId))
        End Function

        ''' <summary>The net amount of a bill as stored, before an edit.</summary>
        Public Function GetBillAmount(bmcSlno As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT bmn_netamt FROM bm_bill WHERE bmc_slno = @p0", bmcSlno))
        End Function

        ''' <summary>
        ''' Stores each bill's corrected totals, the net, discount and co-payment of its lines (the
        ''' lines in billEditDtoList whose BMC_SLNO is the bill's, in line order) and an audit entry
        ''' of its amount before and after, in one transaction. True when bills were stored.
        ''' </summary>
        Public Function SaveBillEditLabBill(appLog As ApplogDto, bills As List(Of BillEditDto)) As Boolean
            If bills.Count = 0 Then Return False
            Dim sql As New List(Of String)
            Dim values As New List(Of Object)
            Dim p = Function(value As Object) As String
                        values.Add(value)
                        Return "@p" & (values.Count - 1)
                    End Function
            For Each bill In bills
                Dim slno = p(bill.BMC_SLNO)
                sql.Add("UPDATE bm_bill SET bmn_groamt = " & p(CDec(bill.BMN_GROAMT)) & ", bmn_netamt = " & p(CDec(bill.BMN_NETAMT)) &
                    ", bmn_disamt = " & p(CDec(bill.BMN_DISAMT)) & ", rpn_ptpayable = " & p(CDec(bill.RPN_PTPAYABLE)) &
                    ", rpn_totcopayment = " & p(CDec(bill.RPN_TOTCOPAYMENT)) & ", bmn_credit = " & p(CDec(bill.BMN_CREDIT)) &
                    ", bmn_collected = " & p(CDec(bill.BMN_COLLECTED)) & ", bmc_recedited = " & p(bill.BMC_RECEDITED) & " WHERE bmc_slno = " & slno)
                Dim line = 0
                For Each detl In If(bill.billEditDtoList, New List(Of BillEditDto)).Where(Function(d) d.BMC_SLNO = bill.BMC_SLNO)
                    line += 1
                    sql.Add("UPDATE bmn_bill_detail d SET bmn_netamt = " & p(CDec(detl.BMN_NETAMT)) & ", bmn_disper = " & p(CDec(detl.BMN_DISPER)) &
                        ", bmn_disamt = " & p(CDec(detl.BMN_DISAMT)) & ", rpn_copayment = " & p(CDec(detl.RPN_COPAYMENT)) &
                        " FROM (SELECT slno, row_number() OVER (ORDER BY slno) AS n FROM bmn_bill_detail WHERE bmc_slno = " & slno & ") l" &
                        " WHERE d.bmc_slno = " & slno & " AND d.slno = l.slno AND l.n = " & p(line))
                Next
                sql.Add("INSERT INTO apc_app_log (bmc_slno, us_code, mh_code, apc_before, apc_after, apc_remark) SELECT bmc_slno, " &
                    p(bill.UserCode) & ", " & p(bill.MH_CODE) & ", " & p(bill.APC_BEFORE) & ", " & p(bill.BMN_NETAMT) & ", " & p(bill.BMC_RECEDITED) &
                    " FROM bm_bill WHERE bmc_slno = " & slno)
            Next
            Return DbAccess.Execute(String.Join(";" & vbLf, sql), values.ToArray()) > 0
        End Function

    End Class

End Namespace
