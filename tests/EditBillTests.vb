''' <summary>J3, J14, J15: a saved discharge bill opened for editing, cancelled, and the screen cleared.</summary>
Public Class EditBillTests

    ''' <summary>A patient admitted and billed (serial DM..., admission IP..., patient PT...) with one category line; returns the suffix.</summary>
    Private Shared Function NewBill(Optional billDate As String = "2026-01-10") As String
        Dim id = Guid.NewGuid().ToString("N").Substring(0, 8)
        Db.Execute("INSERT INTO ptc_patient (pt_no, ptc_ptname) VALUES (@p0, 'Ravi Kumar')", "PT" & id)
        Db.Execute("INSERT INTO ipc_admission (ip_no, pt_no, mh_code, ipd_date, ipd_disc) VALUES (@p0, @p1, 'MH1', '2026-01-02', '2026-01-09')", "IP" & id, "PT" & id)
        Db.Execute("INSERT INTO dmc_discharge_bill (dmc_slno, dm_no, dmd_date, ip_no, pt_no, mh_code, dmc_cacr, dmn_netamount) " &
            "VALUES (@p0, @p1, @p2::timestamp, @p3, @p4, 'MH1', 'C', 900)", "DM" & id, "B" & id, billDate, "IP" & id, "PT" & id)
        Db.Execute("INSERT INTO dsn_discharge_bill_category (dmc_slno, pc_code, gross, dsn_discount, dsn_ptpayable, dsn_notinsured) VALUES (@p0, 'VST', 1000, 100, 900, 900)", "DM" & id)
        Return id
    End Function

    Private Shared Function Delete(id As String) As Browser
        Return New Browser().SignIn().PostBack("__EVENTTARGET", "btDeleteBill", "hddmcslnoforprint", "DM" & id, "txtPatientID", "PT" & id, "hidipno", "IP" & id, "hfreason", "Raised twice")
    End Function

    <Fact>
    Public Sub CancelsTheBillWithItsReasonOnlyOnce()
        Dim id = NewBill()
        Dim page = Delete(id)
        Assert.Contains("Bill cancelled  successfully.", page.Html)
        Assert.Equal("C ADMIN Raised twice t", Db.Scalar("SELECT concat_ws(' ', dmc_cancel, dmc_cancel_uscode, dmc_cancel_reason, dmc_cancel_date IS NOT NULL) FROM dmc_discharge_bill WHERE dmc_slno = @p0", "DM" & id))
        page.PostBack("__EVENTTARGET", "btDeleteBill")
        Assert.Contains("Bill already cancelled.", page.Html)
        Assert.DoesNotContain("Bill cancelled  successfully.", page.Html)
    End Sub

    <Fact>
    Public Sub RefusesABillWithAReceiptACreditNoteOrANewerBill()
        Dim blockers = {
            ("INSERT INTO rcp_receipt (dmc_slno, mh_code, rcn_amount) VALUES (@p0, 'MH1', 100)", "Cannot delete.Already payment made"),
            ("INSERT INTO crn_credit_note (dmc_slno, crn_amount) VALUES (@p0, 50)", "Cannot delete Credit Note Given."),
            ("INSERT INTO ipc_admission (ip_no, pt_no, mh_code, ipd_date) SELECT 'N' || ip_no, pt_no, mh_code, '2026-02-01' FROM dmc_discharge_bill WHERE dmc_slno = @p0; " &
             "INSERT INTO dmc_discharge_bill (dmc_slno, dm_no, dmd_date, ip_no, pt_no, mh_code, dmc_cacr) SELECT 'N' || dmc_slno, 'N' || dm_no, '2026-02-05', 'N' || ip_no, pt_no, mh_code, 'C' FROM dmc_discharge_bill WHERE dmc_slno = @p0",
             "Cannot delete this bill, Already another bill is raised.")}
        For Each blocker In blockers
            Dim id = NewBill()
            Db.Execute(blocker.Item1, "DM" & id)
            Assert.Contains(blocker.Item2, Delete(id).Html)
            Assert.Equal(DBNull.Value, Db.Scalar("SELECT dmc_cancel FROM dmc_discharge_bill WHERE dmc_slno = @p0", "DM" & id))
        Next
    End Sub

    <Fact>
    Public Sub NewClearsTheScreen()
        Dim page = New Browser().SignIn().PostBack("__EVENTTARGET", "Btnew", "txtPatientID", "PT1", "hidmode", "E")
        Assert.Equal("", page.Value("txtPatientID"))
        Assert.Equal("", page.Value("hidmode"))
    End Sub

End Class
