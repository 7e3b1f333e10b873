Imports System.Text.RegularExpressions

''' <summary>A saved discharge bill opened for editing, cancelled, and the screen cleared.</summary>
Public Class EditBillTests

    ''' <summary>A patient admitted and billed (serial DM..., admission IP..., patient PT...) with one category line; returns the suffix.</summary>
    Private Shared Function NewBill() As String
        ' Eight hex characters of a new GUID key every row of one bill, so tests never collide.
        ' For example, id a1b2c3d4 gives serial DMa1b2c3d4 and bill number Ba1b2c3d4.
        Dim id = Guid.NewGuid().ToString("N").Substring(0, 8)
        Db.Execute("INSERT INTO ptc_patient (pt_no, ptc_ptname) VALUES (@p0, 'Ravi Kumar')", "PT" & id)
        Db.Execute("INSERT INTO ipc_admission (ip_no, pt_no, mh_code, ipd_date, ipd_disc) VALUES (@p0, @p1, 'MH1', '2026-01-02', '2026-01-09')", "IP" & id, "PT" & id)
        ' The bill is a cash bill with a net of 900, dated the day after discharge, so it matches
        ' the single VST line that follows (1000 gross, 100 discount, 900 payable).
        Db.Execute("INSERT INTO dmc_discharge_bill (dmc_slno, dm_no, dmd_date, ip_no, pt_no, mh_code, dmc_cacr, dmn_netamount) " &
            "VALUES (@p0, @p1, '2026-01-10', @p2, @p3, 'MH1', 'C', 900)", "DM" & id, "B" & id, "IP" & id, "PT" & id)
        Db.Execute("INSERT INTO dsn_discharge_bill_category (dmc_slno, pc_code, gross, dsn_discount, dsn_ptpayable, dsn_notinsured) VALUES (@p0, 'VST', 1000, 100, 900, 900)", "DM" & id)
        Return id
    End Function

    ''' <summary>Opens bill DM{id} as Open Bill does: the bill search answers its number, patient and cancelled state.</summary>
    Private Shared Function Open(id As String, Optional excludedAdvances As String = "") As Browser
        ' The search answers null or an object of string properties, and cancelled is empty unless
        ' the bill is cancelled.
        Dim bill = New Browser().Get("/BillSearch.ashx?serial=DM" & id).Html
        ' A property that is missing yields an empty string, because a failed match's group value
        ' is empty.
        Dim found = Function(name As String) Regex.Match(bill, """" & name & """:""([^""]*)""").Groups(1).Value
        ' This posts what the search leaves on the page when a bill is picked, then fires the load
        ' button. hidAdvanceSlno carries the advance serials that stay unticked.
        Return New Browser().SignIn().PostBack("__EVENTTARGET", "srchloadbtnserver", "hddmcslnoforprint", "DM" & id, "hidsrchbmno", found("billNo"),
            "txtPatientID", found("patientNo"), "hidsrchcncl", found("cancelled"), "hidAdvanceSlno", excludedAdvances)
    End Function

    <Fact>
    Public Sub OpensTheBillWithItsLinesTotalsAdvancesAndRoomRentInEditMode()
        Dim id = NewBill()
        ' A pharmacy line is added with 480 payable, so the bill's net becomes 900 + 480 = 1380.
        Db.Execute("INSERT INTO dsn_discharge_bill_category (dmc_slno, pc_code, gross, dsn_retgross, dsn_discount, dsn_retdis, dsn_ptpayable, dsn_notinsured) " &
            "VALUES (@p0, 'PHY', 500, 50, 20, 5, 480, 480)", "DM" & id)
        ' Advance 1 (300) is adjusted against this bill. Advance 2 (200) is free and is passed as
        ' excluded.
        Db.Execute("INSERT INTO ar_advance (ar_slno, ar_no, ard_date, pt_no, ip_no, mh_code, arn_amount, arn_adjusted, dmc_slno) " &
            "VALUES (@p0 || '1', 'A1', '2026-01-03', @p1, @p2, 'MH1', 300, 300, @p3), (@p0 || '2', 'A2', '2026-01-04', @p1, @p2, 'MH1', 200, 0, NULL)",
            "AR" & id, "PT" & id, "IP" & id, "DM" & id)
        Db.Execute("INSERT INTO rt_room_type VALUES (@p0, 'Deluxe'); INSERT INTO bd_bed (bd_code, bdc_no, rt_code) VALUES (@p0, 'B-12', @p0); " &
            "INSERT INTO rm_room_occupancy (rm_slno, ip_no, rmc_mhcode, bd_code, rmc_rtcode, rmd_occupdate, rmd_relesedate) VALUES (@p0, @p1, 'MH1', @p0, @p0, '2026-01-02 10:00', '2026-01-09 14:30'); " &
            "INSERT INTO drn_discharge_room_rent (dmc_slno, rm_slno, rt_code, rent, days, totalnet) VALUES (@p2, @p0, @p0, 1000, 7, 7000)", "R" & id, "IP" & id, "DM" & id)
        ' The room stay runs from 02/01 10:00 to 09/01 14:30, and 7 days of rent at 1000 is saved
        ' against the bill.
        Dim page = Open(id, "AR" & id & "2")
        ' The bill opens in mode E. The patient pays 1380 − 300 adjusted advance = 1080. The
        ' pharmacy line is listed before the visit, and the occupancy date comes back in
        ' day/month/year form.
        Assert.Equal({"E", "B" & id, "PT" & id, "IP" & id, "Pharmacy", "550.00", "Doctor Visit", "1380", "300", "1080", "R" & id, "02/01/2026 10:00:00 AM"},
            {"hidmode", "txtbillno", "txtPatientID", "hidipno", "rptcrdetails$ctl01$tblPRCD", "rptcrdetails$ctl01$tblGRAMNT", "rptcrdetails$ctl02$tblPRCD", "txtnetamount", "hidAdvance", "txtptpay",
             "rptPtRoomSearch$ctl01$hidrmslno", "rptPtRoomSearch$ctl01$hfOccupDate"}.Select(AddressOf page.Value))
        ' Only the advance adjusted against this bill is ticked. The excluded one stays unticked.
        Assert.Matches("id=""rptAdvance_ctl01_chkAdvance_0"" type=""checkbox"" checked", page.Html)
        Assert.Matches("id=""rptAdvance_ctl02_chkAdvance_1"" type=""checkbox"" />", page.Html)
    End Sub

    <Fact>
    Public Sub RefusesToEditABillWithAReceiptACreditNoteANewerBillOrAnotherUsersLock()
        ' Each pair is a statement that blocks editing and the message the page must show. The
        ' third raises a later admission and bill for the same patient. The fourth locks the
        ' serial for another user, whose name, machine and OS user appear in the message.
        Dim blockers = {
            ("INSERT INTO rcp_receipt (dmc_slno, mh_code, rcn_amount) VALUES (@p0, 'MH1', 100)", "Cannot edit.Already payment made"),
            ("INSERT INTO crn_credit_note (dmc_slno, crn_amount) VALUES (@p0, 50)", "Cannot edit Credit Note Given."),
            ("INSERT INTO ipc_admission (ip_no, pt_no, mh_code, ipd_date) SELECT 'N' || ip_no, pt_no, mh_code, '2026-02-01' FROM dmc_discharge_bill WHERE dmc_slno = @p0; " &
             "INSERT INTO dmc_discharge_bill (dmc_slno, dm_no, dmd_date, ip_no, pt_no, mh_code, dmc_cacr) SELECT 'N' || dmc_slno, 'N' || dm_no, '2026-02-05', 'N' || ip_no, pt_no, mh_code, 'C' FROM dmc_discharge_bill WHERE dmc_slno = @p0",
             "Cannot edit this bill, Already another bill is raised."),
            ("INSERT INTO us_user VALUES ('CLERK2', 'Meena Iyer', 'MH1') ON CONFLICT DO NOTHING; " &
             "INSERT INTO trc_trans_lock (trc_moduleslno, trc_machine, trc_osuser, trc_eduscode) VALUES (@p0, 'WS-07', 'meena', 'CLERK2')",
             "Bill is already taken for editing by Meena Iyer Machine : WS-07 OS User : meena")}
        For Each blocker In blockers
            ' A fresh bill for each blocker keeps one blocker from masking the next.
            Dim id = NewBill()
            Db.Execute(blocker.Item1, "DM" & id)
            Dim page = Open(id)
            Assert.Contains(blocker.Item2, page.Html)
            ' Every blocker disables the save button and sets the status label to D.
            Assert.Matches("id=""rrbtn""[^>]* disabled=""disabled""", page.Html)
            Assert.Matches("id=""lblbtsts""[^>]*>D<", page.Html)
        Next
    End Sub

    <Fact>
    Public Sub RebuildingTheBillOfADischargedAdmissionSaysSo()
        Dim id = NewBill()
        ' The admission is marked discharged only after the bill exists. The bill still opens, but
        ' rebuilding it from the patient number is refused.
        Db.Execute("UPDATE ipc_admission SET ipc_staus = 'D' WHERE ip_no = @p0", "IP" & id)
        Assert.Contains("ShowError('Warning','Patient already discharged')", Open(id).PostBack("txtptIDserver", "Button").Html)
    End Sub

    <Fact>
    Public Sub CancelsTheBillWithItsReasonOnlyOnce()
        Dim id = NewBill()
        ' The reason travels in hfreason, as the page's prompt fills it.
        Dim page = Open(id).PostBack("__EVENTTARGET", "btDeleteBill", "hfreason", "Raised twice")
        Assert.Contains("Bill cancelled  successfully.", page.Html)
        ' The bill carries the cancel flag C, the signed-in user's code, the reason and a cancel
        ' date. PostgreSQL prints the true result of the date check as t.
        Assert.Equal("C ADMIN Raised twice t", Db.Scalar("SELECT concat_ws(' ', dmc_cancel, dmc_cancel_uscode, dmc_cancel_reason, dmc_cancel_date IS NOT NULL) FROM dmc_discharge_bill WHERE dmc_slno = @p0", "DM" & id))
        ' Reopening makes the search answer C, so the cancelled banner is shown.
        page = Open(id)
        Assert.Matches("id=""lblcancel""[^>]*display:block", page.Html)
        ' A second cancel is refused and does not repeat the success message.
        page.PostBack("__EVENTTARGET", "btDeleteBill")
        Assert.Contains("Bill already cancelled.", page.Html)
        Assert.DoesNotContain("Bill cancelled  successfully.", page.Html)
    End Sub

    <Fact>
    Public Sub NewClearsTheBillFromTheScreen()
        ' New empties the mode, the patient number and the net amount, and the bill-line and
        ' advance repeaters render no rows.
        Dim page = Open(NewBill()).PostBack("__EVENTTARGET", "Btnew")
        Assert.Equal({"", "", ""}, {"hidmode", "txtPatientID", "txtnetamount"}.Select(AddressOf page.Value))
        Assert.DoesNotContain("rptcrdetails$ctl01", page.Html)
        Assert.DoesNotContain("rptAdvance$ctl01", page.Html)
    End Sub

End Class
