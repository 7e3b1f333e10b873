Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Advances paid before a bill.</summary>
    Public Class OPBillBLL

        Public Function GetAdvance(patientId As String, hoCode As String, moduleCode As String, dmcSlno As String, fromDate As Object, ipNo As String, allAdvance As Boolean, toDate As Object) As DataTable
            Throw New NotImplementedException()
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
