Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Room rent of an admission: stays, rates, discounts, tax and the insured room category.</summary>
    Partial Public Class IpDischargeBillBLL

        Public Function GetPatientRommRentDetails(rmSlno As String, type As String, ipNo As String, hoCode As String, calDate As Date, rtCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetRMDiscount(rmSlno As String, ipNo As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetPatientRommRentAmount(rmSlno As String, occupBy As String, ipNo As String, hoCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetPatientRommRentDays(rmSlno As String, occupBy As String, ipNo As String, hoCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetIsHalfDayFromBed(bdCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetCategoryWiseDetl(rmSlno As String, ipNo As String, rtCode As String, occupBy As String, pcCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetSlabDetails(amount As Double) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetRoomtypeWiseDetails(rtCode As String, rcCode As String, scCode As String, pcCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function UpdateRoomRentDetl(rooms As List(Of RoomRentdetlDto), mode As String) As Boolean
            Throw New NotImplementedException()
        End Function

        Public Function GetProcedureInsurance(ipNo As String, patientId As String, hoCode As String, scCode As String, insSlno As String, rcCode As String, moduleCode As String) As Boolean
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
