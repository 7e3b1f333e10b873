Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Procedure (lab) bills of an admission and their correction.</summary>
    Public Class billEditBLL

        Public Function GetBillEditLabData(ipNo As String, upToDate As Date, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetBillEditLabTopData(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetBillEditLabDetlData(bmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetBillEditInsuraceCopay(patientId As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetBillAmount(bmcSlno As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function SaveBillEditLabBill(appLog As ApplogDto, bills As List(Of BillEditDto)) As Boolean
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
