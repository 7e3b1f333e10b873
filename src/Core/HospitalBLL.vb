Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Hospitals and their tax settings.</summary>
    Public Class HospitalBLL

        ''' <summary>
        ''' Builds one HospitalDto per hospital row, in mh_code order, carrying only that hospital's
        ''' decimal setting.
        ''' </summary>
        Public Function Retrieve(criteria As Criteria) As List(Of HospitalDto)
            Dim list As New List(Of HospitalDto)
            For Each row As DataRow In DbAccess.Table("SELECT mhn_decimal FROM mhc_hospital ORDER BY mh_code").Rows
                list.Add(New HospitalDto With {.HospitalDecimal = row("mhn_decimal")})
            Next
            Return list
        End Function

        ''' <summary>
        ''' Returns the hospital's GST and tax-on-net settings; a hoCode matching no hospital gives
        ''' an empty table.
        ''' </summary>
        Public Function GetTaxSettings(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT mhc_gst, mhc_taxonnet FROM mhc_hospital WHERE mh_code = @p0", hoCode)
        End Function

    End Class

    ''' <summary>Hospital-wide settings.</summary>
    Public Class SettingsBLL

        ''' <summary>The settings of the (first) hospital: where its web images are.</summary>
        Public Function GetHospitalSettings() As HospitalSettingsDto
            ' Scalar gives Nothing when there is no hospital or the path is NULL, and
            ' Convert.ToString turns that into "".
            Return New HospitalSettingsDto With {.WebImagePath = Convert.ToString(DbAccess.Scalar("SELECT mhc_webimagepath FROM mhc_hospital ORDER BY mh_code LIMIT 1"))}
        End Function

    End Class

End Namespace
