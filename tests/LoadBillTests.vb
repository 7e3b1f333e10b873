''' <summary>Loading an admitted patient's bill and changing its bill type.</summary>
Public Class LoadBillTests

    ''' <summary>
    ''' Admits patient ptNo (admission "IP" + ptNo) on 05/01/2024. A cash patient gets a service,
    ''' a visit, a procedure bill, a pharmacy bill, a surgery, an advance of 1000 and a room stay,
    ''' all his to pay; an insured one gets one service of 2000 of which 100 co-payment and 200 not
    ''' insured.
    ''' </summary>
    Friend Shared Sub Admit(ptNo As String, Optional insured As Boolean = False)
        ' Shared master rows use ON CONFLICT DO NOTHING, so Admit can run for many patients. Every
        ' per-patient row is keyed by ptNo, so each test needs its own ptNo. The names are stored
        ' in lower case so the page's title casing can be checked.
        Db.Execute("INSERT INTO pcc_category (pc_code, pcc_desc) VALUES ('LAB', 'Laboratory'), ('NUR', 'Nursing'), ('RMR', 'Room Rent') ON CONFLICT DO NOTHING;" &
            "INSERT INTO do_doctor (do_code, doc_name) VALUES ('D1', 'ravi kumar') ON CONFLICT DO NOTHING;" &
            "INSERT INTO rc_room_category (rc_code, rcc_desc) VALUES ('RC1', 'General Ward') ON CONFLICT DO NOTHING;" &
            "INSERT INTO rt_room_type (rt_code, rtc_desc) VALUES ('RT1', 'Ward') ON CONFLICT DO NOTHING;" &
            "INSERT INTO bd_bed (bd_code, bdc_no, rt_code, rc_code) VALUES ('B1', '101', 'RT1', 'RC1') ON CONFLICT DO NOTHING;" &
            "INSERT INTO inc_insurance_company (inc_code, inc_desc) VALUES ('IC1', 'Star Health') ON CONFLICT DO NOTHING;" &
            "INSERT INTO poc_policy (poc_code, poc_name) VALUES ('PO1', 'Family Floater') ON CONFLICT DO NOTHING;" &
            "INSERT INTO ptc_patient (pt_no, salutn, ptc_ptname, ptc_dob, ptc_type) VALUES (@p0, 'Mr.', 'john smith', '1980-01-01', 'C');" &
            "INSERT INTO ipc_admission (ip_no, pt_no, mh_code, ipd_date, ipc_taxreq, bd_code, rc_code, do_code) " &
            "VALUES ('IP' || @p0, @p0, 'MH1', '2024-01-05 10:00', 'N', 'B1', 'RC1', 'D1');" & If(insured,
            "INSERT INTO ins_insurance (ins_slno, ip_no, inc_code, poc_code, ins_policyno, ip_coperbasedon, cu_code) VALUES (@p0, 'IP' || @p0, 'IC1', 'PO1', 'POL-7', 'N', 'CU1');" &
            "UPDATE ipc_admission SET ins_slno = @p0 WHERE pt_no = @p0;" &
            "INSERT INTO svc_ip_service (ip_no, pc_code, gross, netamount, ptpay, copay, noninsurd) VALUES ('IP' || @p0, 'NUR', 2000, 2000, 300, 100, 200)",
            "INSERT INTO svc_ip_service (ip_no, pc_code, gross, discount, netamount, ptpay, noninsurd) VALUES ('IP' || @p0, 'NUR', 1000, 100, 900, 900, 900);" &
            "INSERT INTO vst_ip_visit (ip_no, do_code, gross, netamount, ptpay, noninsurd) VALUES ('IP' || @p0, 'D1', 500, 500, 500, 500);" &
            "INSERT INTO bm_bill (bmc_slno, bm_no, bmd_date, bmc_module, ip_no, pt_no, mh_code, pc_code, bmn_groamt, bmn_netamt, rpn_ptpayable) " &
            "VALUES (@p0 || 'L', 'LB1', '2024-01-06', 'LAB', 'IP' || @p0, @p0, 'MH1', 'LAB', 800, 800, 800);" &
            "INSERT INTO bm_bill (bmc_slno, bm_no, bmd_date, bmc_module, ip_no, pt_no, mh_code, pc_code, bmn_groamt, bmn_disamt, bmn_netamt, rpn_ptpayable) " &
            "VALUES (@p0 || 'F', 'PB1', '2024-01-06', 'PHY', 'IP' || @p0, @p0, 'MH1', 'PHY', 600, 60, 540, 540);" &
            "INSERT INTO sr_surgery (sr_slno, ip_no, src_desc, srd_date, srn_operation, srn_theater) VALUES (@p0, 'IP' || @p0, 'Appendectomy', '2024-01-07', 2000, 1000);" &
            "INSERT INTO ar_advance (ar_slno, ar_no, ard_date, pt_no, ip_no, mh_code, arn_amount) VALUES (@p0, 'AR1', '2024-01-05', @p0, 'IP' || @p0, 'MH1', 1000);" &
            "INSERT INTO rm_room_occupancy (rm_slno, ip_no, rmc_mhcode, bd_code, rmc_rtcode, rc_code, rmd_occupdate) VALUES (@p0, 'IP' || @p0, 'MH1', 'B1', 'RT1', 'RC1', '2024-01-05 10:00');" &
            "INSERT INTO rdn_room_rent_detail (rm_slno, ip_no, rmc_mhcode, pc_code, rt_code, rc_code, rdn_amount, rpc_scheme) VALUES (@p0, 'IP' || @p0, 'MH1', 'RMR', 'RT1', 'RC1', 1200, 'N')"),
            ptNo)
    End Sub

    ''' <summary>Signs in and enters the patient number as the page's script does.</summary>
    Friend Shared Function Load(ptNo As String) As Browser
        ' The patient number is posted with the hidden Button field that the page's script sets.
        Return New Browser().SignIn().PostBack("txtPatientID", ptNo, "txtptIDserver", "Button")
    End Function

    ''' <summary>Gross, discount, net, patient pay and credit of the category's line in the totals grid.</summary>
    Friend Shared Function Line(page As Browser, category As String) As String()
        Dim f = page.FormFields()
        ' The row prefix, for example rptcrdetails$ctl01$, comes from the grid field holding the
        ' category code. First throws when the category has no line.
        Dim row = f.First(Function(kv) kv.Key.EndsWith("$tblCATGcode") AndAlso kv.Value = category).Key.Replace("tblCATGcode", "")
        ' Those five fields of that row are read, in that fixed order.
        Return {"tblGRAMNT", "tblDISc", "tblNETAMT", "tblPTPAY", "tblCREAMNT"}.Select(Function(n) f(row & n)).ToArray()
    End Function

    ''' <summary>
    ''' Whether the total field holds the sum of the grid column. Totals are checked this way
    ''' because the room stay's rent joins the grid only through the room-rent grid.
    ''' </summary>
    Private Shared Sub AssertTotal(page As Browser, total As String, column As String)
        ' Every field whose name ends in the column is summed, so the room-rent grid's field is
        ' counted as well. CDec throws on a blank value.
        Assert.Equal(page.FormFields().Where(Function(kv) kv.Key.EndsWith("$" & column)).Sum(Function(kv) CDec(kv.Value)), CDec(page.Value(total)))
    End Sub

    <Fact>
    Public Sub LoadsTheAdmissionAndBuildsTheBill()
        Admit("LB1")
        ' A leading space and lower case are entered to show that the page trims the number and
        ' upper-cases it.
        Dim page = Load(" lb1")
        Assert.Equal("LB1", page.Value("txtPatientID"))
        ' The age is the current year minus the 1980 birth year, and the admission date is shown
        ' day first.
        Assert.Equal({"John Smith", CStr(Date.Today.Year - 1980), "Dr.Ravi Kumar", "101", "General Ward", "05/01/2024"},
            {page.Value("txtname"), page.Value("txtage"), page.Value("cmbdoctor"), page.Value("txtbed"), page.Value("txtcategory"), page.Value("txtadmdate")})
        Assert.Equal("LB1", page.Value("rptAdvance_ctl01_hidArslno_0"))
        ' The surgery bill amount is operation 2000 + theater 1000.
        Assert.Equal("3000.00", page.Value("rptSurgery_ctl01_hdfsurgerybillamt_0"))
        Assert.Equal("LB1F", page.Value("rptpharm_ctl01_hidbmcslno_0"))
        ' Each category line carries its seeded amounts with zero credit, because every amount of
        ' a cash patient is his to pay.
        Assert.Equal({"1000", "100", "900", "900", "0"}, Line(page, "NUR"))
        Assert.Equal({"500", "0", "500", "500", "0"}, Line(page, "VST"))
        Assert.Equal({"800", "0", "800", "800", "0"}, Line(page, "LAB"))
        Assert.Equal({"600", "60", "540", "540", "0"}, Line(page, "PHY"))
        Assert.Equal({"2000", "0", "2000", "2000", "0"}, Line(page, "OPR"))
        Assert.Equal({"1000", "0", "1000", "1000", "0"}, Line(page, "THR"))
        AssertTotal(page, "MainTOTGROSS", "tblGRAMNT")
        AssertTotal(page, "MainTOTDSC", "tblDISc")
        AssertTotal(page, "MainTOTNETAMNT", "tblNETAMT")
        AssertTotal(page, "MainTOTPTPAY", "tblPTPAY")
        AssertTotal(page, "MainTOTCREAMNT", "tblCREAMNT")
        Assert.Equal("1000", page.Value("txtptpayadv"))
        ' The advance of 1000 is taken off the patient's total. Credit is carried over unchanged.
        Assert.Equal(CDec(page.Value("MainTOTPTPAY")) - 1000, CDec(page.Value("txtptpay")))
        Assert.Equal(page.Value("MainTOTCREAMNT"), page.Value("txtcramnt"))
    End Sub

    <Fact>
    Public Sub SplitsAnInsuredPatientsBillBetweenPatientAndInsurer()
        Admit("LB2", insured:=True)
        Dim page = Load("LB2")
        Assert.Contains(">Star Health<", page.Html)
        Assert.Contains(">POL-7<", page.Html)
        ' An insured patient opens with bill type R selected.
        Assert.Contains("<option selected=""selected"" value=""R"">", page.Html)
        ' Of the net 2000 the patient pays 300, and the other 1700 goes on credit.
        Assert.Equal({"2000", "0", "2000", "300", "1700"}, Line(page, "NUR"))
        ' The patient's 300 is the not-insured 200 plus the 100 co-payment, and the insured and
        ' credit amounts are each 1700.
        Assert.Equal({"200", "100", "300", "1700", "1700"},
            {page.Value("txtnoninsured"), page.Value("txtcopaymnt"), page.Value("txtptpay"), page.Value("txtinsured"), page.Value("txtcramnt")})
    End Sub

    <Fact>
    Public Sub TellsWhyAPatientCannotBeBilled()
        ' LB3's admission is already discharged. LB4's admission already holds a bill serial.
        Db.Execute("INSERT INTO ptc_patient (pt_no, ptc_ptname) VALUES ('LB3', 'a'), ('LB4', 'b');" &
            "INSERT INTO ipc_admission (ip_no, pt_no, mh_code, ipd_date, ipc_staus, dmc_slno) VALUES ('IPLB3', 'LB3', 'MH1', now(), 'D', NULL), ('IPLB4', 'LB4', 'MH1', now(), 'N', 'DM1')")
        Assert.Contains("ShowError('Warning','Enter patient number')", Load("").Html)
        Assert.Contains("ShowError('Warning','Patient already discharged')", Load("LB3").Html)
        Assert.Contains("ShowError('Warning','Patient already billed')", Load("LB4").Html)
    End Sub

    <Fact>
    Public Sub ChangingTheBillTypeMovesTheAmounts()
        Admit("LB5")
        ' A GET with these query values loads the patient directly, without a postback.
        Dim page = New Browser().SignIn().Get(Browser.PagePath & "?CallFrom=IPAPPROAXIMATE&PtNo=LB5")
        ' The patient's share is the total patient pay less the 1000 advance.
        Dim net = page.Value("MainTOTNETAMNT"), patient = CDec(page.Value("MainTOTPTPAY")) - 1000
        Assert.Equal(patient, CDec(page.Value("txtptpay")))
        page.PostBack("cmbtype", "R", "__EVENTTARGET", "cmbtype")
        ' Type R moves the whole net to credit and insured, leaving the patient −1000, which is
        ' the advance to give back.
        Assert.Equal({"-1000", net, net}, {page.Value("txtptpay"), page.Value("txtcramnt"), page.Value("txtinsured")})
        page.PostBack("cmbtype", "M", "__EVENTTARGET", "cmbtype")
        ' Type M zeroes credit and insured, and the patient still shows −1000.
        Assert.Equal({"-1000", "0.00", "0.00"}, {page.Value("txtptpay"), page.Value("txtcramnt"), page.Value("txtinsured")})
        ' Going back to C restores the cash split.
        page.PostBack("cmbtype", "C", "__EVENTTARGET", "cmbtype")
        Assert.Equal(patient, CDec(page.Value("txtptpay")))
        Assert.Equal(page.Value("MainTOTCREAMNT"), page.Value("txtcramnt"))
    End Sub

End Class
