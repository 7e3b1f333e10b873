Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Billing look-ups: the open admission, credit posting, FA posting dates.</summary>
    Public Class BillingBLL

        ''' <summary>The patient's latest admission not yet discharged, or "" when there is none.</summary>
        Public Function BL_FindIpNo(patientId As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT ip_no FROM ipc_admission WHERE pt_no = @p0 AND ipc_staus <> 'D' ORDER BY ipd_date DESC LIMIT 1", patientId))
        End Function

        ''' <summary>"Y" when IP bills are checked against the accounts posting dates.</summary>
        Public Function GetIPCreditPostingParam(hoCode As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT ipc_creditposting FROM ipc_param WHERE mh_code = @p0", hoCode))
        End Function

        ''' <summary>The date up to which each kind of bill is posted to the accounts, as dd/MM/yyyy text.</summary>
        Public Function GetAccountPostDetails(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT poc_flag, to_char(pod_date, 'DD/MM/YYYY') AS pod_date FROM poc_fa_posting WHERE mh_code = @p0", hoCode)
        End Function

    End Class

End Namespace
