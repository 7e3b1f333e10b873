Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Room rent of an admission: stays, rates, discounts, tax and the insured room category.</summary>
    Partial Public Class IpDischargeBillBLL

        ''' <summary>Occupy and release times go out as text in the form the page parses them.</summary>
        Friend Const RoomDateFormat As String = "DD/MM/YYYY HH12:MI:SS AM"

        ''' <summary>
        ''' The rooms the admission occupied by the calculation date, in order: bed, room type, times
        ''' (release NULL while occupied), occupant, release type. Every room is listed, whichever
        ''' room (rmSlno, rtCode) was picked in the room-rent panel: the bill bills them all.
        ''' </summary>
        Public Function GetPatientRommRentDetails(rmSlno As String, type As String, ipNo As String, hoCode As String, calDate As Date, rtCode As String) As DataTable
            Return DbAccess.Table("SELECT r.rm_slno, b.bdc_no, t.rtc_desc, to_char(r.rmd_occupdate, '" & RoomDateFormat & "') AS rmd_occupdate, " &
                "to_char(r.rmd_relesedate, '" & RoomDateFormat & "') AS rmd_relesedate, r.patienttype, r.rmc_rtcode, r.rmc_occupby, r.bd_code, r.rmc_relesetype " &
                "FROM rm_room_occupancy r JOIN bd_bed b ON b.bd_code = r.bd_code JOIN rt_room_type t ON t.rt_code = r.rmc_rtcode " &
                "WHERE r.ip_no = @p0 AND r.rmc_mhcode = @p1 AND r.rmd_occupdate < @p2::date + 1 ORDER BY r.rmd_occupdate", ipNo, hoCode, calDate)
        End Function

        ''' <summary>The daily rent of a room stay, the sum of its categories' rates; "" when it has none.</summary>
        Public Function GetPatientRommRentAmount(rmSlno As String, occupBy As String, ipNo As String, hoCode As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT sum(rdn_amount) FROM rdn_room_rent_detail " &
                "WHERE rm_slno = @p0 AND rmc_occupby = @p1 AND ip_no = @p2 AND rmc_mhcode = @p3", rmSlno, occupBy, ipNo, hoCode))
        End Function

        ''' <summary>
        ''' The days of a room stay: the dates passed from occupying to release, or to today while the
        ''' room is occupied. The page adds the grace-hour day and the same-day day to it.
        ''' </summary>
        Public Function GetPatientRommRentDays(rmSlno As String, occupBy As String, ipNo As String, hoCode As String) As String
            Return Convert.ToString(If(DbAccess.Scalar("SELECT COALESCE(rmd_relesedate::date, current_date) - rmd_occupdate::date FROM rm_room_occupancy " &
                "WHERE rm_slno = @p0 AND rmc_occupby = @p1 AND ip_no = @p2 AND rmc_mhcode = @p3", rmSlno, occupBy, ipNo, hoCode), 0))
        End Function

        ''' <summary>"N" when the bed bills no half day, so the grace-hour day applies.</summary>
        Public Function GetIsHalfDayFromBed(bdCode As String) As String
            Return Convert.ToString(DbAccess.Scalar("SELECT COALESCE(bdc_halfday, 'N') FROM bd_bed WHERE bd_code = @p0", bdCode))
        End Function

        ''' <summary>The charge-category lines of a room stay with their rate, discount, copay, cover and tax; pcCode "" means all.</summary>
        Public Function GetCategoryWiseDetl(rmSlno As String, ipNo As String, rtCode As String, occupBy As String, pcCode As String) As DataTable
            Return DbAccess.Table("SELECT d.rm_slno, d.ip_no, d.rmc_mhcode, d.rpc_scheme, d.pc_code, d.rc_code, d.rt_code, d.rdn_amount, d.rdn_discountper, " &
                "d.ip_copaymentoer, d.rmc_occupby, d.rmc_taxcode, d.rmn_taxper, d.rmn_taxsplitper, d.rmc_taxonnet, d.rmc_taxneeded, r.bd_code " &
                "FROM rdn_room_rent_detail d JOIN rm_room_occupancy r ON r.rm_slno = d.rm_slno " &
                "WHERE d.rm_slno = @p0 AND d.ip_no = @p1 AND d.rt_code = @p2 AND d.rmc_occupby = @p3 AND (@p4 = '' OR d.pc_code = @p4) ORDER BY d.pc_code",
                rmSlno, ipNo, rtCode, occupBy, If(pcCode, ""))
        End Function

        ''' <summary>The room tax slab the daily rate falls in: its tax code, split percent and tax percent.</summary>
        Public Function GetSlabDetails(amount As Double) As DataTable
            Return DbAccess.Table("SELECT s.rsc_txcode, s.rsn_taxsplitper, t.txn_salper FROM rsc_room_tax_slab s JOIN txn_tax t ON t.tx_code = s.rsc_txcode " &
                "WHERE @p0 BETWEEN s.rsn_fromamt AND s.rsn_toamt ORDER BY s.rsn_fromamt LIMIT 1", amount)
        End Function

        ''' <summary>The tariff rate and discount of a room type, room category, scheme and charge category.</summary>
        Public Function GetRoomtypeWiseDetails(rtCode As String, rcCode As String, scCode As String, pcCode As String) As DataTable
            Return DbAccess.Table("SELECT rdn_amount, discountper FROM rdn_room_tariff WHERE rt_code = @p0 AND rc_code = @p1 AND sc_code = @p2 AND pc_code = @p3",
                rtCode, rcCode, scCode, pcCode)
        End Function

        ''' <summary>
        ''' Stores room-rent lines, each found by admission, room stay, charge category and occupant:
        ''' mode "R" the rate, discount percent and insured flag, mode "T" the tax. True when every line was stored.
        ''' </summary>
        Public Function UpdateRoomRentDetl(rooms As List(Of RoomRentdetlDto), mode As String) As Boolean
            Dim stored = 0
            For Each room In rooms
                If mode = "R" Then
                    stored += DbAccess.Execute("UPDATE rdn_room_rent_detail SET rdn_amount = @p4, rdn_discountper = @p5, rpc_scheme = @p6 " &
                        "WHERE ip_no = @p0 AND rm_slno = @p1 AND pc_code = @p2 AND rmc_occupby = @p3",
                        room.ipno, room.rmslno, room.pccode, room.rmcoccupby, Amount(room.rdnamount), Amount(room.discountperc), room.rpcscheme)
                Else
                    stored += DbAccess.Execute("UPDATE rdn_room_rent_detail SET rmc_taxcode = @p4, rmn_taxper = @p5, rmn_taxsplitper = @p6, tottax = @p7, " &
                        "tottaxch = @p8, tottaxcr = @p9, taxsplit1 = @p10, taxsplit2 = @p11, taxsplit1ch = @p12, taxsplit2ch = @p13, taxsplit1cr = @p14, taxsplit2cr = @p15 " &
                        "WHERE ip_no = @p0 AND rm_slno = @p1 AND pc_code = @p2 AND rmc_occupby = @p3",
                        room.ipno, room.rmslno, room.pccode, room.rmcoccupby, room.Taxcode, Amount(room.Taxper), Amount(room.Taxsplitper), Amount(room.Tottax),
                        Amount(room.Tottaxch), Amount(room.Tottaxcr), Amount(room.Taxsplit1), Amount(room.Taxsplit2), Amount(room.Taxsplit1ch),
                        Amount(room.Taxsplit2ch), Amount(room.Taxsplit1cr), Amount(room.Taxsplit2cr))
                End If
            Next
            Return stored = rooms.Count
        End Function

        ''' <summary>An amount as the page formats it, or Nothing when blank.</summary>
        Private Shared Function Amount(value As String) As Object
            If String.IsNullOrEmpty(value) Then Return Nothing
            Return CDec(value)
        End Function

        ''' <summary>
        ''' Puts the insured admission in the chosen room category and rates its room-rent lines at
        ''' that category's tariff for the insurance's scheme. True when the admission was changed:
        ''' it is insured under insSlno and the category exists. The page calls it for rooms ("ROM").
        ''' </summary>
        Public Function GetProcedureInsurance(ipNo As String, patientId As String, hoCode As String, scCode As String, insSlno As String, rcCode As String, moduleCode As String) As Boolean
            Return CLng(DbAccess.Scalar("WITH a AS (UPDATE ipc_admission SET rc_code = @p5 WHERE ip_no = @p0 AND pt_no = @p1 AND mh_code = @p2 AND ins_slno = @p4 " &
                "AND EXISTS (SELECT 1 FROM rc_room_category c WHERE c.rc_code = @p5) RETURNING ip_no), " &
                "r AS (UPDATE rdn_room_rent_detail d SET rc_code = t.rc_code, rdn_amount = t.rdn_amount FROM a, rdn_room_tariff t " &
                "WHERE d.ip_no = a.ip_no AND t.rt_code = d.rt_code AND t.rc_code = @p5 AND t.sc_code = @p3 AND t.pc_code = d.pc_code RETURNING 1) " &
                "SELECT count(*) FROM a", ipNo, patientId, hoCode, scCode, insSlno, rcCode)) > 0
        End Function

    End Class

End Namespace
