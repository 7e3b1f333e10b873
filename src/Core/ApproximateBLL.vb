Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Room-rent rules shared with the IP estimate.</summary>
    Public Class ApproximateBLL

        ''' <summary>The hospital's room-rent day rules: next-day rent, half-day rent, its minimum hours, grace hours.</summary>
        Public Function GetIPParamDetails(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT ipc_nextdayrent_inapprox, ipc_halfdayroomrent, ipn_minhrforhalfdayrent, ipn_minhrforfulldayrent, ipn_gracehour " &
                "FROM ipc_param WHERE mh_code = @p0", hoCode)
        End Function

        ''' <summary>
        ''' The moment room rent is counted to while a room is still occupied: today at the base hour
        ''' of the IP parameters, as text any culture reads back.
        ''' </summary>
        Public Function GetRommRentBaseHour() As String
            Return Convert.ToString(DbAccess.Scalar("SELECT to_char(current_date + COALESCE(ipn_roomrentbasehr, 0) * interval '1 hour', 'YYYY-MM-DD HH24:MI:SS') " &
                "FROM ipc_param ORDER BY mh_code LIMIT 1"))
        End Function

        ''' <summary>The hour of the day room rent is cut off at; "0" when none is set.</summary>
        Public Function GetRoomRentBaseHr() As String
            Return Convert.ToString(If(DbAccess.Scalar("SELECT COALESCE(ipn_roomrentbasehr, 0) FROM ipc_param ORDER BY mh_code LIMIT 1"), 0))
        End Function

        ''' <summary>"Y" when the bed's room type bills by the half day.</summary>
        Public Function GetRoomTypeCalc(bdCode As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT t.rtc_ratecalc FROM bd_bed b JOIN rt_room_type t ON t.rt_code = b.rt_code WHERE b.bd_code = @p0", bdCode))
        End Function

        ''' <summary>
        ''' The rate of each charge category of the room stays in rmSlno, a list of quoted serials
        ''' ('RM1','RM2'); the page passes no dates.
        ''' </summary>
        Public Function GetCategoryForRoomRentForSummary(ipNo As String, hoCode As String, rmSlno As String, occupBy As String, fromDate As Object, toDate As Object) As DataTable
            Dim slnos = rmSlno.Split(","c).Select(Function(s) s.Trim().Trim("'"c)).ToArray()
            Return DbAccess.Table("SELECT rm_slno, pc_code, rdn_amount FROM rdn_room_rent_detail WHERE ip_no = @p0 AND rmc_mhcode = @p1 AND rm_slno = ANY(@p2) AND rmc_occupby = @p3 " &
                "ORDER BY rm_slno, pc_code", ipNo, hoCode, slnos, occupBy)
        End Function

        ''' <summary>The occupy and release times (release NULL while occupied) and release type of a room stay; the page passes no useful dates.</summary>
        Public Function GetPatientRommRentDetail(rmSlno As String, occupBy As String, ipNo As String, hoCode As String, fromDate As Date, toDate As Date) As DataTable
            Return DbAccess.Table("SELECT to_char(rmd_occupdate, '" & IpDischargeBillBLL.RoomDateFormat & "') AS rmd_occupdate, " &
                "to_char(rmd_relesedate, '" & IpDischargeBillBLL.RoomDateFormat & "') AS rmd_relesedate, rmc_relesetype FROM rm_room_occupancy " &
                "WHERE rm_slno = @p0 AND rmc_occupby = @p1 AND ip_no = @p2 AND rmc_mhcode = @p3", rmSlno, occupBy, ipNo, hoCode)
        End Function

    End Class

End Namespace
