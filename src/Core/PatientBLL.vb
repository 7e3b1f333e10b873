Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Patients.</summary>
    Public Class PatientBLL

        Public Function PatientNumberConvert(patientId As String) As String
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
