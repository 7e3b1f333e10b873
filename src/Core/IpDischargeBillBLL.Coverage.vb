Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>How an admission's charges are covered: its scheme and covering every procedure.</summary>
    Partial Public Class IpDischargeBillBLL

        Public Function GetProcedureScheme(ipNo As String, patientId As String, hoCode As String, scCode As String, insSlno As String, moduleCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function SaveCoveredAllProcedures(ipNo As String) As Boolean
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
