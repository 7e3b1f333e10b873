''' <summary>The room rent of an admission that stayed in two rooms of different categories.</summary>
Public Class RoomRentTests

    ''' <summary>
    ''' Admits PT{n} as IP{n}: room A (single room, deluxe) from 1 March 10:00 to 4 March 14:00, 3 days
    ''' of room rent 2000 less 10% and nursing 500; then room B (ward, general) to 6 March 17:00,
    ''' released at discharge past the occupy hour plus the 2 grace hours, so 2 days and a grace day,
    ''' at 1000. Rent is the patient's to pay; tax is required.
    ''' </summary>
    Private Shared Sub Admit(n As String)
        Db.Execute("INSERT INTO pcc_category VALUES ('RMR', 'Room Rent'), ('NUR', 'Nursing') ON CONFLICT DO NOTHING;
            INSERT INTO rt_room_type VALUES ('SGL', 'Single Room', 'N'), ('WRD', 'Ward', 'N') ON CONFLICT DO NOTHING;
            INSERT INTO rc_room_category VALUES ('DLX', 'Deluxe'), ('GEN', 'General') ON CONFLICT DO NOTHING;
            INSERT INTO bd_bed VALUES ('B101', '101', 'SGL', 'DLX', 'N'), ('BW7', 'W-7', 'WRD', 'GEN', 'N') ON CONFLICT DO NOTHING;
            INSERT INTO ptc_patient (pt_no, ptc_ptname, ptc_type) VALUES ('PT' || @p0, 'Ravi Kumar', 'C');
            INSERT INTO ipc_admission (ip_no, pt_no, mh_code, ipd_date, ipd_disc, ipc_taxreq, bd_code, rc_code)
                VALUES ('IP' || @p0, 'PT' || @p0, 'MH1', '2024-03-01 10:00', '2024-03-06 17:00', 'Y', 'BW7', 'DLX');
            INSERT INTO rm_room_occupancy VALUES ('A' || @p0, 'IP' || @p0, 'MH1', 'B101', 'SGL', 'DLX', '2024-03-01 10:00', '2024-03-04 14:00', 'T', 'P', 'Self'),
                ('B' || @p0, 'IP' || @p0, 'MH1', 'BW7', 'WRD', 'GEN', '2024-03-04 14:00', '2024-03-06 17:00', 'D', 'P', 'Self');
            INSERT INTO rdn_room_rent_detail (rm_slno, ip_no, rmc_mhcode, pc_code, rt_code, rc_code, rdn_amount, rdn_discountper, rpc_scheme, rmc_taxneeded, rmn_taxper, rmn_taxsplitper)
                VALUES ('A' || @p0, 'IP' || @p0, 'MH1', 'RMR', 'SGL', 'DLX', 2000, 10, 'N', 'Y', 12, 50), ('A' || @p0, 'IP' || @p0, 'MH1', 'NUR', 'SGL', 'DLX', 500, 0, 'N', 'Y', 12, 50),
                ('B' || @p0, 'IP' || @p0, 'MH1', 'RMR', 'WRD', 'GEN', 1000, 0, 'N', 'Y', 5, 50);", n)
    End Sub

    ''' <summary>Loads the patient as the page's script does, with no room picked in the room-rent panel.</summary>
    Private Shared Function Load(page As Browser, n As String) As Browser
        Return page.PostBack("txtPatientID", "PT" & n, "txtptIDserver", "Button", "hfRtCode", "", "hfRmSlno", "", "hfOccupBy", "", "hfDays", "", "hfIndex", "")
    End Function

    ''' <summary>Picks room A in the room-rent panel and opens its category detail.</summary>
    Private Shared Function PickRoomA(page As Browser, n As String) As Browser
        Return page.PostBack("__EVENTTARGET", "btnRentCorr", "hfRtCode", "SGL", "hfRmSlno", "A" & n, "hfOccupBy", "P", "hfDays", "3", "hfIndex", "0")
    End Function

    ''' <summary>A column of the room-rent lines A RMR, A NUR and B RMR as stored.</summary>
    Private Shared Function Stored(n As String, column As String) As String
        Return String.Join(" ", {"A RMR", "A NUR", "B RMR"}.Select(Function(k) Convert.ToString(Db.Scalar("SELECT " & column &
            " FROM rdn_room_rent_detail WHERE rm_slno = @p0 AND pc_code = @p1", k.Split(" "c)(0) & n, k.Split(" "c)(1)))))
    End Function

    ''' <summary>Gross, discount and net of the room-rent line of the bill.</summary>
    Private Shared Function RentLine(page As Browser) As String()
        Dim f = page.FormFields()
        Dim row = f.First(Function(kv) kv.Key.EndsWith("$tblCATGcode") AndAlso kv.Value = "RMR").Key.Replace("tblCATGcode", "")
        Return {"tblGRAMNT", "tblDISc", "tblNETAMT"}.Select(Function(c) f(row & c)).ToArray()
    End Function

    Private Const RoomA As String = "rptPtRoomSearch$ctl01$", RoomB As String = "rptPtRoomSearch$ctl02$"

    <Fact>
    Public Sub LoadingShowsEachRoomsRentInTheBillAndThePanelAndItsCategoryDetailOpen()
        Admit("61")
        Dim page = Load(New Browser().SignIn(), "61")
        Assert.Equal({"3", "2500.00", "600.00", "7500.00"}, {"lblDays", "lblRent", "txtDiscount", "txtTotalNet"}.Select(Function(c) page.Value(RoomA & c)))
        Assert.Equal({"3", "1000.00", "0.00", "3000.00"}, {"lblDays", "lblRent", "txtDiscount", "txtTotalNet"}.Select(Function(c) page.Value(RoomB & c)))
        Assert.Matches("rptPtRoomSearch_ctl03_lblnetItem""[^>]*>10500.00<", page.Html)
        Assert.Equal({"9000", "600", "8400"}, RentLine(page))

        page.PostBack("__EVENTTARGET", "ButRoomLoad")
        Assert.Equal("2500.00", page.Value(RoomA & "lblRent"))
        PickRoomA(page, "61")
        Assert.Equal({"Nursing", "500.00", "1500.00", "Room Rent", "2000.00", "10.00", "600.00", "5400.00"},
            {"ctl01$txtCategory", "ctl01$txtRate", "ctl01$lblGross", "ctl02$txtCategory", "ctl02$txtRate", "ctl02$txtDiscountPerc", "ctl02$txtDiscount", "ctl02$lblNet"}.
            Select(Function(c) page.Value("rptRoomRentDetl$" & c)))
        ' The bill recalculated with 5 days typed for room A: its discount joins the footer.
        page.PostBack("txtptIDserver", "Button", "hfEditRoomFlag", "1", "hfDays", "5", "hfIndex", "0")
        Assert.Matches("rptPtRoomSearch_ctl03_lblTotDiscount""[^>]*>1000.00<", page.Html)
    End Sub

    ''' <summary>Room A moves to a bed of a half-day room type and is released at 14:30: 3 days and 4.5 hours.</summary>
    <Fact>
    Public Sub AHalfDayRoomBillsHalfADayAndTheDetailCountsTheDaysWhenNoneAreTyped()
        Admit("65")
        Db.Execute("INSERT INTO rt_room_type VALUES ('HLF', 'Day Care', 'Y') ON CONFLICT DO NOTHING; INSERT INTO bd_bed VALUES ('BH1', 'H-1', 'HLF', 'DLX', 'N') ON CONFLICT DO NOTHING;
            UPDATE rm_room_occupancy SET bd_code = 'BH1', rmd_relesedate = '2024-03-04 14:30' WHERE rm_slno = 'A65'")
        Dim page = Load(New Browser().SignIn(), "65")
        Assert.Equal({"3.5", "8750.00"}, {"lblDays", "txtTotalNet"}.Select(Function(c) page.Value(RoomA & c)))
        ' The days of a room cleared, then the room picked: the detail counts the half day, or the grace day of room B.
        page.PostBack("__EVENTTARGET", "btnRentCorr", "hfRtCode", "SGL", "hfRmSlno", "A65", "hfOccupBy", "P", "hfDays", "", "hfIndex", "0")
        Assert.Equal("3.5", page.Value("rptRoomRentDetl$ctl01$hidDays"))
        page.PostBack("__EVENTTARGET", "btnRentCorr", "hfRtCode", "WRD", "hfRmSlno", "B65", "hfOccupBy", "P", "hfDays", "", "hfIndex", "1")
        Assert.Equal("3", page.Value("rptRoomRentDetl$ctl01$hidDays"))
    End Sub

    <Fact>
    Public Sub CorrectingARoomStoresItsRateDiscountAndInsuredFlagAndTheBillFollows()
        Admit("62")
        Db.Execute("INSERT INTO sc_ip_scheme VALUES ('IP62', 'SC1', 'MH1')")
        Dim page = PickRoomA(Load(New Browser().SignIn(), "62"), "62")
        Dim fields = page.FormFields()
        fields("rptRoomRentDetl$ctl02$hidRate") = "1800"
        fields("rptRoomRentDetl$ctl02$txtDiscountPerc") = "5"
        fields("rptRoomRentDetl$ctl01$chkInsured") = "on"
        fields("__EVENTTARGET") = "btnRoomRent"
        page.Post(Browser.PagePath, fields)

        Assert.Equal("1800.00 500.00 1000.00", Stored("62", "rdn_amount"))
        Assert.Equal("5.00 0.00 0.00", Stored("62", "rdn_discountper"))
        Assert.Equal("N Y N", Stored("62", "rpc_scheme"))
        Assert.Equal({"2300.00", "6630.00"}, {"lblRent", "txtTotalNet"}.Select(Function(c) page.Value(RoomA & c)))
        ' Apply reloads the bill with room A still picked: both rooms are billed.
        Assert.Equal({"8400", "270", "8130"}, RentLine(page.PostBack("txtptIDserver", "Button")))
        Assert.Equal({"2300.00", "1000.00"}, {RoomA, RoomB}.Select(Function(r) page.Value(r & "lblRent")))
    End Sub

    <Fact>
    Public Sub TaxSettingStoresTheTaxOfEachRoomAtItsRateOrItsSlabRate()
        Admit("63")
        Dim page = Load(New Browser().SignIn(), "63").PostBack("btnTaxSetting", "Button", "chkIncludeTax", "on")
        ' Tax on the net: 3 x 2000 less 10% at 12%, 3 x 500 at 12%, 3 x 1000 at 5%, split in two halves.
        Assert.Equal("648.00 180.00 150.00", Stored("63", "tottax"))
        Assert.Equal("324.00 90.00 75.00", Stored("63", "taxsplit1"))
        Assert.Equal({"828.00", "150.00"}, {RoomA, RoomB}.Select(Function(r) page.Value(r & "txtTotalTax")))

        Db.Execute("INSERT INTO txn_tax VALUES ('G5', 5), ('G18', 18) ON CONFLICT DO NOTHING;
            INSERT INTO rsc_room_tax_slab VALUES (0, 999.99, 'G5', 50), (1000, 99999, 'G18', 50); UPDATE ipc_param SET ipc_taxwithslab = 'Y'")
        Try
            ' With slab tax on, an admission whose rooms were never taxed loads, and ticking the box stores each room's slab tax.
            Admit("66")
            Db.Execute("UPDATE rdn_room_rent_detail SET rmn_taxper = NULL, rmn_taxsplitper = NULL WHERE ip_no = 'IP66'")
            page = Load(New Browser().SignIn(), "66")
            Assert.Equal({"9000", "600", "8400"}, RentLine(page))
            page.PostBack("btnTaxSetting", "Button", "chkIncludeTax", "on")
            Assert.Equal("972.00 75.00 540.00", Stored("66", "tottax"))
            Assert.Equal("G18 G5 G18", Stored("66", "rmc_taxcode"))
            ' Unticked, the box stays so and the rooms are stored without tax.
            Dim fields = page.FormFields()
            fields.Remove("chkIncludeTax")
            fields("btnTaxSetting") = "Button"
            page.Post(Browser.PagePath, fields)
            Assert.Equal("0.00 0.00 0.00", Stored("66", "tottax"))
        Finally
            Db.Execute("DELETE FROM rsc_room_tax_slab WHERE rsc_txcode IN ('G5', 'G18'); UPDATE ipc_param SET ipc_taxwithslab = 'N'")
        End Try
    End Sub

    <Fact>
    Public Sub ChangingTheRoomCategoryOfAnInsuredAdmissionReloadsTheBillAtTheNewCategorysRate()
        Admit("64")
        Db.Execute("INSERT INTO rdn_room_tariff VALUES ('SGL', 'GEN', '', 'RMR', 1500, 5), ('WRD', 'GEN', '', 'RMR', 900, 0)")
        Dim page = Load(New Browser().SignIn(), "64").PostBack("__EVENTTARGET", "btnRoomcategoryChange", "hidRccodeChged", "GEN")
        Assert.Equal("DLX", Db.Scalar("SELECT rc_code FROM ipc_admission WHERE ip_no = 'IP64'"))

        Db.Execute("INSERT INTO ins_insurance (ins_slno, ip_no, ip_coperbasedon) VALUES ('INS64', 'IP64', 'G'); UPDATE ipc_admission SET ins_slno = 'INS64' WHERE ip_no = 'IP64'")
        Load(page, "64").PostBack("__EVENTTARGET", "btnRoomcategoryChange", "hidRccodeChged", "GEN")
        Assert.Equal("GEN", Db.Scalar("SELECT rc_code FROM ipc_admission WHERE ip_no = 'IP64'"))
        Assert.Equal("1500.00 500.00 900.00", Stored("64", "rdn_amount"))
        Assert.Equal({"2000.00", "900.00"}, {RoomA, RoomB}.Select(Function(r) page.Value(r & "lblRent")))
        Assert.Equal({"7200", "450", "6750"}, RentLine(page))
    End Sub

End Class
