Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>IP credit-note look-ups.</summary>
    Public Class IPcreditnoteBLL

        ''' <summary>Every discount authority.</summary>
        Public Function GetDiscountAuthority() As DataTable
            Return DbAccess.Table("SELECT da_code, dac_desc FROM da_discount_authority ORDER BY dac_desc")
        End Function

        Public Function FetchVisitcode(hoCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function FetchPharmcode(hoCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
