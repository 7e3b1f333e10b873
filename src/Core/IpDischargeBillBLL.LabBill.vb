Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Refunds of procedure (lab) bills.</summary>
    Partial Public Class IpDischargeBillBLL

        Public Function GetLabBillRefundDetailBuBillNo(bmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
