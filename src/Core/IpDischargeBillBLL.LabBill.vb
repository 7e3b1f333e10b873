Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Refunds of procedure (lab) bills.</summary>
    Partial Public Class IpDischargeBillBLL

        ''' <summary>The refunds of a bill, oldest first, with their outlet.</summary>
        Public Function GetLabBillRefundDetailBuBillNo(bmcSlno As String) As DataTable
            Return DbAccess.Table("SELECT r.rfc_slno, r.rf_no, r.rfd_date, r.rfn_groamt, r.rfn_disamt, r.rfn_netamt, r.rpn_rttotcopayment, " &
                "r.rfn_tottaxch, r.rfn_tottaxcr, r.rpn_rtptpayable, r.bmn_rtcredit, r.cn_code, r.ou_code, o.ouc_desc " &
                "FROM rf_refund r LEFT JOIN ou_outlet o ON o.ou_code = r.ou_code WHERE r.bmc_slno = @p0 ORDER BY r.rfd_date, r.rfc_slno", bmcSlno)
        End Function

    End Class

End Namespace
