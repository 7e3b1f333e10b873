Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Advances paid before a bill.</summary>
    Public Class OPBillBLL

        ''' <summary>
        ''' The patient's advances of the module with their balance: those not yet adjusted that
        ''' have a balance when dmcSlno is empty, else those adjusted on that bill; only the
        ''' admission's unless allAdvance. fromDate and toDate are unused: every caller passes Nothing.
        ''' </summary>
        Public Function GetAdvance(patientId As String, hoCode As String, moduleCode As String, dmcSlno As String, fromDate As Object, ipNo As String, allAdvance As Boolean, toDate As Object) As DataTable
            Return DbAccess.Table("SELECT ar_slno, ar_no, ard_date, arc_description, arn_amount - arn_adjusted AS balance FROM ar_advance " &
                "WHERE pt_no = @p0 AND mh_code = @p1 AND ar_module = @p2 AND COALESCE(dmc_slno, '') = @p3 AND (@p3 <> '' OR arn_amount > arn_adjusted) " &
                "AND (@p4 OR ip_no = @p5) ORDER BY ard_date", patientId, hoCode, moduleCode, If(dmcSlno, ""), allAdvance, ipNo)
        End Function

    End Class

    ''' <summary>Discount authorities of users.</summary>
    Public Class OPAdvanceBLL

        ''' <summary>The discount authorities the user may act as.</summary>
        Public Function GetDiscountAuthority(userCode As String) As DataTable
            Return DbAccess.Table("SELECT d.da_code, d.dac_desc FROM da_discount_authority d JOIN da_authority_user a ON a.da_code = d.da_code " &
                "WHERE a.us_code = @p0 ORDER BY d.dac_desc", userCode)
        End Function

    End Class

End Namespace
