Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Room-rent rules shared with the IP estimate.</summary>
    Public Class ApproximateBLL

        ''' <summary>The hospital's room-rent day rules: next-day rent, half-day rent, its minimum hours, grace hours.</summary>
        Public Function GetIPParamDetails(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT ipc_nextdayrent_inapprox, ipc_halfdayroomrent, ipn_minhrforhalfdayrent, ipn_minhrforfulldayrent, ipn_gracehour " &
                "FROM ipc_param WHERE mh_code = @p0", hoCode)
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
