Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Patients.</summary>
    Public Class PatientBLL

        ''' <summary>The patient number as stored for the number typed, whatever its case and surrounding blanks; an unknown number comes back trimmed.</summary>
        Public Function PatientNumberConvert(patientId As String) As String
            Dim typed = If(patientId, "").Trim()
            Return If(DbAccess.Scalar("SELECT pt_no FROM ptc_patient WHERE upper(pt_no) = upper(@p0)", typed), typed)
        End Function

    End Class

End Namespace
