Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>IP credit-note look-ups.</summary>
    Public Class IPcreditnoteBLL

        ''' <summary>Every discount authority.</summary>
        Public Function GetDiscountAuthority() As DataTable
            Return DbAccess.Table("SELECT da_code, dac_desc FROM da_discount_authority ORDER BY dac_desc")
        End Function

        ''' <summary>The charge category doctor visits are billed under, with its description.</summary>
        Public Function FetchVisitcode(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT p.ipc_vscode, c.pcc_desc AS vsdesc FROM ipc_param p LEFT JOIN pcc_category c ON c.pc_code = p.ipc_vscode WHERE p.mh_code = @p0", hoCode)
        End Function

        ''' <summary>The charge category pharmacy bills are billed under, with its description.</summary>
        Public Function FetchPharmcode(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT p.ipc_phcode, c.pcc_desc AS phdesc FROM ipc_param p LEFT JOIN pcc_category c ON c.pc_code = p.ipc_phcode WHERE p.mh_code = @p0", hoCode)
        End Function

    End Class

End Namespace
