Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Admission look-ups: customers, IP parameters, outlets.</summary>
    Public Class IPAdmissionBLL

        ''' <summary>The hospital's customers, or only the one whose code is given.</summary>
        Public Function GetCustomermulti(cuCode As String, hoCode As String) As DataTable
            Return DbAccess.Table("SELECT cu_code, cuc_name FROM cu_customer WHERE mh_code = @p1 AND (@p0 = '' OR cu_code = @p0) ORDER BY cuc_name",
                If(cuCode, ""), hoCode)
        End Function

        ''' <summary>Which bill types (cash, credit, complimentary) the hospital offers.</summary>
        Public Function GetIPParamVariable(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT ipc_cashtype, ipc_credittype, ipc_complitype FROM ipc_param WHERE mh_code = @p0", hoCode)
        End Function

        ''' <summary>The hospital's outlet, or "" when it has none.</summary>
        Public Function GetOuCode(hoCode As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT ou_code FROM ou_outlet WHERE mh_code = @p0 ORDER BY ou_code LIMIT 1", hoCode))
        End Function

    End Class

End Namespace
