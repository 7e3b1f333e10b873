Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Billing look-ups: the open admission, credit posting, FA posting dates.</summary>
    Public Class BillingBLL

        Public Function BL_FindIpNo(patientId As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetIPCreditPostingParam(hoCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetAccountPostDetails(hoCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
