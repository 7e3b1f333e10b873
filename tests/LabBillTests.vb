Imports System.Text.RegularExpressions

''' <summary>Procedure (lab) bills of an admission, their lines, correction and refunds.</summary>
Public Class LabBillTests

    ''' <summary>
    ''' An admission k with bill k-1 (ECG 300, refunded 100) and bill k-2 (CBC 200 insured at 10%
    ''' co-payment on net, X-Ray 500 not insured).
    ''' </summary>
    Private Shared Sub Seed(k As String)
        ' Bill 1 (ECG 300) is dated a day ago. Bill 2 is dated now: CBC 200 is insured with a 10%
        ' co-payment of 20, and X-Ray 500 is not insured. So bill 2's patient payable is 500 + 20
        ' = 520 and its credit is 200 − 20 = 180. A refund of 100 is raised on bill 1.
        Db.Execute("INSERT INTO ptc_patient (pt_no, ptc_ptname) VALUES (@p0, 'Lab Patient');" &
            "INSERT INTO ipc_admission (ip_no, pt_no, mh_code, ipd_date) VALUES (@p0, @p0, 'MH1', now() - interval '3 days');" &
            "INSERT INTO ins_insurance (ins_slno, ip_no, ip_coperbasedon) VALUES (@p0, @p0, 'N');" &
            "INSERT INTO ou_outlet VALUES (@p0, 'Main Lab', 'MH1');" &
            "INSERT INTO pdc_procedure VALUES (@p0 || 'E', 'ECG'), (@p0 || 'C', 'CBC'), (@p0 || 'X', 'X-Ray');" &
            "INSERT INTO bm_bill (bmc_slno, bm_no, bmd_date, bmc_module, ip_no, pt_no, mh_code, ou_code, bmn_groamt, bmn_netamt, rpn_ptpayable, " &
            "rpn_totcopayment, bmn_credit) VALUES (@p0 || '-1', @p0 || '-1', now() - interval '1 day', 'LAB', @p0, @p0, 'MH1', @p0, 300, 300, 300, 0, 0), " &
            "(@p0 || '-2', @p0 || '-2', now(), 'LAB', @p0, @p0, 'MH1', @p0, 700, 700, 520, 20, 180);" &
            "INSERT INTO bmn_bill_detail (bmc_slno, slno, pd_code, pdn_qty, pdn_rate, bmn_netamt, rpn_copaymentper, rpn_copayment, rpc_scheme) VALUES " &
            "(@p0 || '-1', 1, @p0 || 'E', 1, 300, 300, 0, 0, 'N'), (@p0 || '-2', 1, @p0 || 'C', 1, 200, 200, 10, 20, 'Y'), (@p0 || '-2', 2, @p0 || 'X', 1, 500, 500, 0, 0, 'N');" &
            "INSERT INTO rf_refund (rfc_slno, rf_no, rfd_date, bmc_slno, rfn_groamt, rfn_netamt, rpn_rtptpayable, ou_code) VALUES (@p0, 'RF' || @p0, now(), @p0 || '-1', 100, 100, 100, @p0)", k)
    End Sub

    ''' <summary>Signs in and loads patient k, whose admission holds the bills Seed gives it.</summary>
    Private Shared Function Load(k As String) As Browser
        ' Seed uses k for the patient, admission, insurance and outlet keys alike, so k doubles as
        ' the patient number Load enters.
        Seed(k)
        Return LoadBillTests.Load(k)
    End Function

    Private Shared Function Text(page As Browser, id As String) As String
        ' This matches the element whose id is exactly id or id plus a numeric suffix, and takes
        ' its text up to the first tag. It returns an empty string when nothing matches.
        Return Regex.Match(page.Html, "id=""" & id & "(?:_\d+)?""[^>]*>([^<]*)<").Groups(1).Value
    End Function

    Private Shared Function Texts(page As Browser, id As String) As IEnumerable(Of String)
        ' This gathers the text of every element whose id ends in id_ and digits, in page order.
        Return Regex.Matches(page.Html, id & "_\d+""[^>]*>([^<]*)<").Cast(Of Match).Select(Function(m) m.Groups(1).Value)
    End Function

    Private Shared Function Click(page As Browser, button As String, ParamArray changes() As String) As Browser
        ' An image button is posted as its name with .x and .y coordinates. The field changes come
        ' first, so they are posted together with the click.
        Return page.PostBack(changes.Concat({button & ".x", "5", button & ".y", "5"}).ToArray())
    End Function

    <Fact>
    Public Sub ListsTheBillsWithTotalsAndShowsTheLinesOfTheOneChosen()
        Dim page = Load("L7A")
        Assert.Equal({"L7A-1", "L7A-2"}, Texts(page, "lbBmNo"))
        ' The two bills fill rows ctl01 and ctl02, so ctl03 is the footer. Gross is 300 + 700 =
        ' 1000, and refunds total 100.
        Assert.Equal({"1000.00", "100.00"}, {Text(page, "rptLabBills_ctl03_FootGrAmt"), Text(page, "rptLabBills_ctl03_FootrRefund")})
        page.PostBack("__EVENTTARGET", "btLabBill")
        Assert.Contains("$('#labdialog').dialog('open');", page.Html)
        ' Patient pay is 300 + 520 = 820, and the refund is not taken off it.
        Assert.Equal("820.00", Text(page, "rptLabBills_ctl03_FootrPatientPay"))
        ' With no bill chosen, the lines of the newest bill (bill 2) are shown.
        Assert.Equal({"CBC", "X-Ray"}, Texts(page, "lbBotDesc"))
        Assert.Contains("id=""btnLabSave""", page.Html)
        page.PostBack("hdBmcSlNo", "L7A-1", "__EVENTTARGET", "btLabBillDetl")
        Assert.Equal({"ECG"}, Texts(page, "lbBotDesc"))
    End Sub

    <Fact>
    Public Sub CorrectsALineRecomputesTheBillAndSavesIt()
        ' Editing CBC, bill 2's first line, moves it into the footer row, which is ctl03 after the
        ' two line rows.
        Dim page = Click(Load("L7B").PostBack("__EVENTTARGET", "btLabBill"), "rptLabBillBottom$ctl01$imgEdit")
        Assert.Equal("CBC", Text(page, "rptLabBillBottom_ctl03_lblFooterDesc"))
        ' Quantity 2 at 200 is 400 gross, and a 10% discount is 40, leaving 360. The co-payment is
        ' 10% of that net, which is 36.
        page.PostBack("rptLabBillBottom$ctl03$txtFooterQty", "2", "rptLabBillBottom$ctl03$txtFooterDis", "10", "__EVENTTARGET", "btLabBottomRate")
        Assert.Equal({"40", "360", "36"}, {"DisAmnt", "Amount", "CoPaymnt"}.Select(Function(f) page.Value("rptLabBillBottom$ctl03$txtFooter" & f)))
        Click(page, "rptLabBillBottom$ctl03$imgAdd")
        ' Bill 2 becomes net 360 + 500 = 860, patient payable 500 + 36 = 536 and credit 360 − 36 =
        ' 324.
        Assert.Equal({"860", "536", "324"}, {"lbNetAmnt", "lbPtPayable", "lbCredit"}.Select(Function(f) Text(page, "rptLabBills_ctl02_" & f)))
        ' The footer net is bill 1's 300 plus bill 2's 860.
        Assert.Equal("1160", Text(page, "rptLabBills_ctl03_FootrNetAmnt"))
        page.PostBack("btnLabSave", "Save")
        Assert.Contains("Data updated successfully", page.Html)
        ' The amount collected follows the new patient payable of 536.
        Assert.Equal("860.00 40.00 36.00 536.00 324.00 536.00", Db.Scalar("SELECT concat_ws(' ', bmn_netamt, bmn_disamt, rpn_totcopayment, " &
            "rpn_ptpayable, bmn_credit, bmn_collected) FROM bm_bill WHERE bmc_slno = 'L7B-2'"))
        ' Only the CBC line changes. X-Ray and bill 1's ECG keep their saved values.
        Assert.Equal("360.00 10.00 40.00 36.00|500.00 0.00 0.00 0.00|300.00 0.00 0.00 0.00", Db.Scalar("SELECT string_agg(concat_ws(' ', bmn_netamt, bmn_disper, " &
            "bmn_disamt, rpn_copayment), '|' ORDER BY bmc_slno DESC, slno) FROM bmn_bill_detail WHERE bmc_slno LIKE 'L7B-%'"))
        ' The change is logged with the bill's net before the change (700.00) and after it (860).
        Assert.Equal("700.00 860", Db.Scalar("SELECT string_agg(apc_before || ' ' || apc_after, '|') FROM apc_app_log WHERE bmc_slno = 'L7B-2'"))
    End Sub

    <Fact>
    Public Sub ShowsTheRefundsOfABill()
        ' Bill 1's refund is listed with its number and its amount of 100.00.
        Dim page = Load("L7C").PostBack("hdBmcSlNo", "L7C-1", "__EVENTTARGET", "btnLabRefund")
        Assert.Contains("RFL7C", page.Html)
        Assert.Matches("100.00\s*</td>", page.Html)
        ' Asked again once the refund was withdrawn, the bill shows none.
        Db.Execute("DELETE FROM rf_refund WHERE bmc_slno = 'L7C-1'")
        ' The refund list is read again on each request, not kept from the earlier postback.
        Assert.DoesNotContain("RFL7C", page.PostBack("hdBmcSlNo", "L7C-1", "__EVENTTARGET", "btnLabRefund").Html)
    End Sub

End Class
