Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Opening a saved discharge bill for editing, the checks before an edit or a cancel, and the cancel.</summary>
    Partial Public Class IpDischargeBillBLL

        Public Function GetIpNoFromDischargebill(dmcSlno As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GET_ipadvanceDATA(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetSearchData(dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetReceiptAmount(dmcSlno As String, hoCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function CheckCreditnotetatus(dmcSlno As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function CheckDuplicateIpNo(patientId As String, hoCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function CheckPostingOfIP(dmcSlno As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function CheckDuplicateBill(patientId As String, ipNo As String) As Integer
            Throw New NotImplementedException()
        End Function

        Public Function GetModuleCount(dmcSlno As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function Checksystem(dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function ChecksystemDetails(dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetUserById(userCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetRoomRentDetailsOnEdit(dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function Bl_BillCancel(dmcSlno As String, userCode As String, reason As String, patientId As String, ipNo As String, billNo As String, netAmount As String, cuCode As String, billType As String, remarks As String) As String
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
