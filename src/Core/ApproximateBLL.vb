Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Room-rent rules shared with the IP estimate.</summary>
    Public Class ApproximateBLL

        Public Function GetIPParamDetails(hoCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetRommRentBaseHour() As String
            Throw New NotImplementedException()
        End Function

        Public Function GetRoomRentBaseHr() As String
            Throw New NotImplementedException()
        End Function

        Public Function GetRoomTypeCalc(bdCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetCategoryForRoomRentForSummary(ipNo As String, hoCode As String, rmSlno As String, occupBy As String, fromDate As Object, toDate As Object) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetCategoryForRoomRentAmount(ipNo As String, hoCode As String, rmSlno As String, occupBy As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetPatientRommRentDetail(rmSlno As String, occupBy As String, ipNo As String, hoCode As String, fromDate As Date, toDate As Date) As DataTable
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
