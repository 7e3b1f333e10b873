Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data.SqlClient
Imports System.Collections.Generic

Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Recomputes one room row of rptPtRoomSearch from its category rows in rptRoomRentDetl. It
    ''' writes rate and net back into that row and the footer, saves the category values, then
    ''' refreshes tax. hfDetIndex (1-based) marks the category row just edited and hfIndex (0-based)
    ''' the room row. hidFrom tells whether a typed discount amount ("DAC") or a rate lookup drove
    ''' the change.
    ''' </summary>
    Protected Sub btnRoomRent_ServerClick(sender As Object, e As EventArgs) Handles btnRoomRent.ServerClick
        ' Set before the try block, so the flag stays 1 even when the recalculation fails.
        roomUpdateflag = 1

        Try
            Dim rmrate As String
            Dim rcCode As String
            Dim Occupby As String
            Dim roomRate As Decimal
            Dim flag As Integer
            Dim rmslno As String
            Dim rentNetamount As Decimal
            Dim oRoomRentDetl As RoomRentdetlDto
            Dim RoomRentDetlList As List(Of RoomRentdetlDto)
            Dim dAmount As Object
            Dim dDisPer As Object
            Dim i As Integer
            Dim roomGrossAmount As Double
            Dim rtCode As String
            rmrate = ""
            rcCode = ""
            Occupby = ""
            roomRate = 0
            RoomRentDetlList = New List(Of RoomRentdetlDto)
            flag = 0
            rentNetamount = 0
            With rptRoomRentDetl
                ' Each category row yields one RoomRentdetlDto. Rate and net are summed across all
                ' rows for the room row.
                For i = 0 To rptRoomRentDetl.Items.Count - 1

                    oRoomRentDetl = New RoomRentdetlDto
                    Dim hfCategory As HtmlInputHidden = CType(rptRoomRentDetl.Items(i).FindControl("hfCategory"), HtmlInputHidden)
                    Dim txtCoperc As TextBox = CType(rptRoomRentDetl.Items(i).FindControl("txtCoperc"), TextBox)
                    rtCode = CType(rptRoomRentDetl.Items(i).FindControl("hfRtCode"), HtmlInputHidden).Value
                    rcCode = CType(rptRoomRentDetl.Items(i).FindControl("hfRcCode"), HtmlInputHidden).Value
                    rmslno = CType(rptRoomRentDetl.Items(i).FindControl("hfdetlRmslno"), HtmlInputHidden).Value
                    Occupby = CType(rptRoomRentDetl.Items(i).FindControl("hfOccup"), HtmlInputHidden).Value
                    ' Only the edited row, and only when hidFrom is empty, re-reads rate and
                    ' discount percentage from the room-type settings. The lookup uses its room
                    ' type, charge code, category and scheme code (hidsccode, or hdnsccode when
                    ' that is empty). The values are pushed back into the row's controls, with
                    ' DBNull read as 0. If no setting row comes back, the row's current rate and
                    ' percentage are kept.
                    If Val(hfDetIndex.Value) - 1 = i And Val(hfDetIndex.Value) > 0 And hidFrom.Value = "" Then
                        Dim objDisChg As New IpDischargeBillBLL

                        Me.dt = objDisChg.GetRoomtypeWiseDetails(rtCode, rcCode, If(hidsccode.Value = "", hdnsccode.Value, hidsccode.Value), hfCategory.Value)
                        If Me.dt.Rows.Count > 0 Then
                            rmrate = Convert.ToDouble(If(IsDBNull(Me.dt.Rows(0)("Rdn_Amount")), 0, Me.dt.Rows(0)("Rdn_Amount")))
                            dDisPer = Convert.ToDouble(If(IsDBNull(Me.dt.Rows(0)("Discountper")), 0, Me.dt.Rows(0)("Discountper")))

                            CType(rptRoomRentDetl.Items(i).FindControl("hidRate"), HtmlInputHidden).Value = rmrate
                            CType(rptRoomRentDetl.Items(i).FindControl("txtRate"), HtmlInputText).Value = rmrate

                            CType(rptRoomRentDetl.Items(i).FindControl("txtDiscountPerc"), TextBox).Text = dDisPer

                        Else
                            rmrate = CType(rptRoomRentDetl.Items(i).FindControl("hidRate"), HtmlInputHidden).Value
                            dDisPer = CType(rptRoomRentDetl.Items(i).FindControl("txtDiscountPerc"), TextBox).Text
                        End If
                    Else
                        ' Other rows keep their hidden rate. For the edited row under "DAC", the
                        ' discount amount is read and the percentage is derived below. Otherwise
                        ' the percentage is read and the amount is derived.
                        rmrate = CType(rptRoomRentDetl.Items(i).FindControl("hidRate"), HtmlInputHidden).Value
                        If hidFrom.Value = "DAC" And (Val(hfDetIndex.Value) - 1 = i) And (Val(hfDetIndex.Value) > 0) Then
                            dAmount = CType(rptRoomRentDetl.Items(i).FindControl("txtDiscount"), TextBox).Text
                        Else
                            dDisPer = CType(rptRoomRentDetl.Items(i).FindControl("txtDiscountPerc"), TextBox).Text
                        End If

                    End If

                    ' Thousands separators are stripped because Val stops at the first comma, so
                    ' "1,500" would otherwise count as 1.
                    rmrate = rmrate.Replace(",", "")
                    oRoomRentDetl.rmcoccupby = Occupby
                    oRoomRentDetl.rmslno = rmslno
                    oRoomRentDetl.pccode = hfCategory.Value
                    oRoomRentDetl.ipno = hidipno.Value
                    oRoomRentDetl.rdnamount = rmrate.Replace(",", "")

                    Dim chkInsured As HtmlInputCheckBox = CType(rptRoomRentDetl.Items(i).FindControl("chkInsured"), HtmlInputCheckBox)

                    ' The insured checkbox maps to scheme "Y" when ticked and "N" when not.
                    If chkInsured.Checked = False Then
                        oRoomRentDetl.rpcscheme = "N"
                    Else
                        oRoomRentDetl.rpcscheme = "Y"
                    End If
                    oRoomRentDetl.coperc = txtCoperc.Text
                    oRoomRentDetl.rtcode = rtCode
                    ' roomRate sums every category's rate and becomes the rent shown on the room
                    ' row.
                    roomRate += Val(rmrate)
                    ' Gross is the day count in hfDays times this category's rate.
                    roomGrossAmount = Val(hfDays.Value) * Val(rmrate)

                    ' Under "DAC" the percentage comes from the typed amount: 150 on a gross of
                    ' 1500 gives 10%, and a zero gross gives 0% instead of dividing by zero.
                    ' Otherwise the amount comes from the percentage, so 10% of 1500 gives 150.
                    If hidFrom.Value = "DAC" And (Val(hfDetIndex.Value) - 1 = i) And (Val(hfDetIndex.Value) > 0) Then

                        dDisPer = If(roomGrossAmount = 0, 0, (Val(dAmount) * 100) / roomGrossAmount)
                    Else

                        dAmount = (roomGrossAmount * Val(dDisPer)) / 100
                    End If


                    ' The percentage is stored with two decimals and no grouping.
                    oRoomRentDetl.discountperc = FormatNumber(dDisPer, 2, TriState.UseDefault, TriState.UseDefault, TriState.False)

                    ' The room row's net is the sum of gross minus discount over its categories.
                    ' Example: grosses 1500 and 500 with discounts 150 and 0 give 1850.
                    rentNetamount += (roomGrossAmount - dAmount)
                    RoomRentDetlList.Add(oRoomRentDetl)
                    flag = 1
                Next

                ' The status label is set to "RE". The scripts block clicks on the summary area
                ' and show the room rent panel.
                lblbtsts.Text = "RE"
                _genFun.RunScript(Me, "$('#SummaryDiv').css('pointer-events', 'none');", True)
                _genFun.RunScript(Me, "$('#divPatientRoomRent').removeClass('RoomRentHide');", True)
                _genFun.RunScript(Me, "$('#divPatientRoomRent').addClass('RoomRentShow');", True)

                Dim itemNetTotal As Decimal = 0
                Dim itemDiscountTotal As Decimal = 0
                ' Only the room row at hfIndex is rewritten. Then the net and discount text of
                ' every room row is summed for the footer, so each of those boxes must hold a
                ' number.
                If rptPtRoomSearch.Items.Count > 0 Then
                    CType(rptPtRoomSearch.Items(Convert.ToInt32(hfIndex.Value)).FindControl("lblRent"), TextBox).Text = FormatNumber(roomRate, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                    CType(rptPtRoomSearch.Items(Convert.ToInt32(hfIndex.Value)).FindControl("txtTotalNet"), TextBox).Text = FormatNumber(rentNetamount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                    For j As Integer = 0 To rptPtRoomSearch.Items.Count - 1
                        itemNetTotal += Convert.ToDouble(CType(rptPtRoomSearch.Items(j).FindControl("txtTotalNet"), TextBox).Text)
                        itemDiscountTotal += Convert.ToDouble(CType(rptPtRoomSearch.Items(j).FindControl("txtDiscount"), TextBox).Text)
                    Next
                End If
                ' The footer labels are written even when there are no room rows, which shows
                ' zero.
                CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblnetItem"), Label).Text = FormatNumber(itemNetTotal, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblTotDiscount"), Label).Text = FormatNumber(itemDiscountTotal, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                ' The list is saved with mode "R" only when at least one category row was read.
                If flag = 1 Then
                    objdisbil.UpdateRoomRentDetl(RoomRentDetlList, "R")
                End If

                ' Tax settings are recalculated once the rows, footer and saved values are
                ' updated.
                TaxSettingCalculation()
            End With
            ' With hfDetIndex empty, Val gives 0. The next postback therefore treats no category
            ' row as edited and skips both the lookup and the "DAC" path.
            hfDetIndex.Value = ""
            hidFrom.Value = ""
            ' The category detail panel is switched back to its shown class.
            _genFun.RunScript(Me, "$('#divPatientRoomRentDetl').removeClass('RoomRentDetailHide');", True)
            _genFun.RunScript(Me, "$('#divPatientRoomRentDetl').addClass('RoomRentDetailShow');", True)
        Catch ex As Exception
            ' Failures are logged and reported with a generic warning. Row and footer values
            ' already written stay on the page.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The room rent could not be corrected.');", False)
        End Try

    End Sub


    ''' <summary>
    ''' For each room row, fetches the stored category rates for the patient and that row's room
    ''' type. Each category whose code matches a row of rptcrdetails gets its gross, discount, net,
    ''' patient share, credit, non-insured and copay cells filled. GetAmount then totals those
    ''' cells.
    ''' </summary>
    Private Sub GetTotalRoomRent()
        Try
            Dim ItemRoomRent As Decimal
            Dim days As String
            Dim roomRate As String
            Dim dt As DataTable
            Dim rtCode As String
            Dim nonInsuredTotal As Decimal
            Dim creditAmount As Decimal

            Dim grossAmount As Double
            Dim i As Integer
            Dim copayPer As String
            Dim nonInsured As String
            Dim rpcScheme As String
            Dim pcCode As String
            Dim catCode As String
            Dim tmpTotalNetAmount As String
            Dim tmpTotalDiscount As String
            Dim tmpDecNet As Double
            Dim discountAmount As Double
            Dim discountPer As String
            ItemRoomRent = 0
            days = ""
            dt = New DataTable
            roomRate = ""
            rtCode = ""
            nonInsuredTotal = 0
            creditAmount = 0


            With rptPtRoomSearch
                For i = 0 To rptPtRoomSearch.Items.Count - 1
                    rtCode = CType(rptPtRoomSearch.Items(i).FindControl("hfRtCode"), HtmlInputHidden).Value
                    ' Rate, discount percentage, scheme and copay percentage come from the stored
                    ' room rent data, not from the editable controls on the page. Only the day
                    ' count is read from the row.
                    dt = objdisbil.GET_ROOMRENTDATA(hidipno.Value, rtCode, "", "")
                    If dt.Rows.Count > 0 Then
                        For j As Integer = 0 To dt.Rows.Count - 1
                            pcCode = dt.Rows(j)("PC_CODE").ToString
                            discountPer = dt.Rows(j)("RDN_DISCOUNTPER").ToString
                            rpcScheme = dt.Rows(j)("RPC_SCHEME").ToString
                            roomRate = dt.Rows(j)("RDN_AMOUNT").ToString
                            copayPer = dt.Rows(j)("IP_COPAYMENTOER").ToString

                            For k As Integer = 0 To rptcrdetails.Items.Count - 1
                                ' The per-match values restart for every credit row, so a
                                ' non-matching row writes nothing.
                                nonInsured = "0"
                                tmpTotalNetAmount = "0"
                                nonInsuredTotal = 0
                                creditAmount = 0
                                catCode = CType(rptcrdetails.Items(k).FindControl("tblCATGcode"), HtmlInputHidden).Value
                                If pcCode = catCode Then
                                    ' Empty day or rent text is set to ".00" so the conversion
                                    ' below has a number to read.
                                    If CType(rptPtRoomSearch.Items(i).FindControl("lblDays"), TextBox).Text = "" Then
                                        CType(rptPtRoomSearch.Items(i).FindControl("lblDays"), TextBox).Text = ".00"
                                        days = ".00"
                                    Else
                                        days = CType(rptPtRoomSearch.Items(i).FindControl("lblDays"), TextBox).Text
                                    End If
                                    If CType(rptPtRoomSearch.Items(i).FindControl("lblRent"), TextBox).Text = "" Then
                                        CType(rptPtRoomSearch.Items(i).FindControl("lblRent"), TextBox).Text = ".00"
                                    End If
                                    ' Example: 3 days at 1000 with 10% discount gives gross 3000,
                                    ' discount 300 and net 2700.
                                    grossAmount = (Convert.ToDouble(days) * Convert.ToDouble(roomRate))
                                    ItemRoomRent = ItemRoomRent + grossAmount

                                    discountAmount = (grossAmount * Convert.ToDouble(discountPer)) / 100
                                    tmpDecNet = grossAmount - discountAmount
                                    CType(rptcrdetails.Items(k).FindControl("tblGRAMNT"), HtmlInputText).Value = FormatNumber(grossAmount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    CType(rptcrdetails.Items(k).FindControl("tblDISc"), HtmlInputText).Value = FormatNumber(discountAmount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    CType(rptcrdetails.Items(k).FindControl("tblNETAMT"), HtmlInputText).Value = FormatNumber(tmpDecNet, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    Dim copayAmount As Decimal = 0
                                    ' Under scheme "N" the patient pays the whole net, which also
                                    ' counts as non-insured. Otherwise the patient pays the copay
                                    ' percentage of gross, so 20% of 3000 is 600.
                                    If rpcScheme = "N" Then
                                        tmpTotalNetAmount = tmpDecNet
                                        nonInsured = tmpDecNet
                                        nonInsuredTotal += nonInsured
                                    Else
                                        copayAmount = (grossAmount * Convert.ToDouble(copayPer)) / 100
                                        tmpTotalNetAmount = copayAmount
                                    End If

                                    ' Credit is net minus the patient's share: 0 for the
                                    ' non-insured example and 2700 − 600 = 2100 for the insured
                                    ' one.
                                    creditAmount = tmpDecNet - Convert.ToDecimal(tmpTotalNetAmount)

                                    tmpTotalDiscount = CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("hfDiscount"), HtmlInputHidden).Value

                                    If tmpTotalDiscount = "" Then
                                        tmpTotalDiscount = "0"
                                    End If
                                    CType(rptcrdetails.Items(k).FindControl("tblPTPAY"), HtmlInputText).Value = FormatNumber(tmpTotalNetAmount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    CType(rptcrdetails.Items(k).FindControl("tblCREAMNT"), HtmlInputText).Value = FormatNumber(creditAmount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    CType(rptcrdetails.Items(k).FindControl("hfNonInsured"), HtmlInputHidden).Value = FormatNumber(nonInsured, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    CType(rptcrdetails.Items(k).FindControl("hfCopay"), HtmlInputHidden).Value = FormatNumber(copayAmount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    CType(rptcrdetails.Items(k).FindControl("tblDISc"), HtmlInputText).Value = FormatNumber(discountAmount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                End If
                            Next
                        Next
                    End If
                Next
                ' GetAmount runs only after every credit row is filled. lblnetItem then receives
                ' the summed gross (ItemRoomRent), not a figure after discount.
                GetAmount()
                CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblnetItem"), Label).Text = FormatNumber(ItemRoomRent, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End With

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The room rent total could not be worked out.');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Totals the credit detail cells and the advances into the main summary fields. Each running
    ''' total is rounded to decimalcount after every addition. A cell that is not numeric makes
    ''' Convert.ToDecimal throw, and the catch only logs. The summary fields then keep their earlier
    ''' values, because they are assigned after the loops.
    ''' </summary>
    Private Sub GetAmount()
        Try
            Dim TotGross As Decimal
            Dim TotNetAmmount As Decimal
            Dim TotDscount As Decimal
            Dim TotPatPay As Decimal
            Dim rptcri As Integer
            Dim totCrAmount As Decimal
            Dim totPkgAmount As Decimal
            Dim totNonInsured As Decimal
            Dim totPatCopayPer As Decimal
            Dim patientPayable As Decimal
            TotGross = 0
            TotNetAmmount = 0
            TotDscount = 0
            TotPatPay = 0
            totCrAmount = 0
            totPkgAmount = 0
            totNonInsured = 0
            totPatCopayPer = 0
            patientPayable = 0
            For rptcri = 0 To rptcrdetails.Items.Count - 1
                TotGross = Math.Round(TotGross + Convert.ToDecimal(CType(rptcrdetails.Items(rptcri).FindControl("tblGRAMNT"), HtmlInputText).Value), decimalcount)
                TotNetAmmount = Math.Round(TotNetAmmount + Convert.ToDecimal(CType(rptcrdetails.Items(rptcri).FindControl("tblNETAMT"), HtmlInputText).Value), decimalcount)
                TotDscount = Math.Round(TotDscount + Convert.ToDecimal(CType(rptcrdetails.Items(rptcri).FindControl("tblDISc"), HtmlInputText).Value), decimalcount)
                TotPatPay = Math.Round(TotPatPay + Convert.ToDecimal(CType(rptcrdetails.Items(rptcri).FindControl("tblPTPAY"), HtmlInputText).Value), decimalcount)
                totCrAmount = Math.Round(totCrAmount + Convert.ToDecimal(CType(rptcrdetails.Items(rptcri).FindControl("tblCREAMNT"), HtmlInputText).Value), decimalcount)
                totPkgAmount = Math.Round(totPkgAmount + Convert.ToDecimal(CType(rptcrdetails.Items(rptcri).FindControl("tblPKGAMNT"), HtmlInputText).Value), decimalcount)
                totNonInsured = Math.Round(totNonInsured + Convert.ToDecimal(CType(rptcrdetails.Items(rptcri).FindControl("hfNonInsured"), HtmlInputHidden).Value), decimalcount)
                totPatCopayPer = Math.Round(totPatCopayPer + Convert.ToDecimal(CType(rptcrdetails.Items(rptcri).FindControl("hfCopay"), HtmlInputHidden).Value), decimalcount)
            Next

            Dim debid As String
            Dim totDebitAmt As Decimal
            totDebitAmt = 0

            ' Advances are summed except those whose hidArslno appears in the comma-separated
            ' hidAdvanceSlno. For example, "12,15" skips advances 12 and 15. An empty
            ' hidAdvanceSlno counts every advance.
            For rptCricAdvanceInfo As Integer = 0 To rptAdvance.Items.Count - 1
                debid = CType(rptAdvance.Items(rptCricAdvanceInfo).FindControl("hidArslno"), HtmlInputHidden).Value


                If hidAdvanceSlno.Value <> "" Then
                    Dim advanceArray() As String = hidAdvanceSlno.Value.Split(",")
                    If advanceArray.Contains(debid) = False Then
                        totDebitAmt = totDebitAmt + Val(CType(rptAdvance.Items(rptCricAdvanceInfo).FindControl("hidadvamnt"), HtmlInputHidden).Value)
                    End If
                Else
                    totDebitAmt = totDebitAmt + Val(CType(rptAdvance.Items(rptCricAdvanceInfo).FindControl("hidadvamnt"), HtmlInputHidden).Value)
                End If


            Next

            MainTOTGROSS.Value = TotGross
            MainTOTCREAMNT.Value = totCrAmount
            MainTOTDSC.Value = TotDscount
            MainTOTNETAMNT.Value = TotNetAmmount
            MainTOTPKAMNT.Value = totPkgAmount
            MainTOTPTPAY.Value = TotPatPay
            txtnetamount.Value = TotNetAmmount
            txtnoninsured.Value = totNonInsured
            txtptpayadv.Value = totDebitAmt

            hidadv.Value = totDebitAmt


            ' Patient payable is non-insured plus copay minus advances: 2700 + 600 − 1000 gives
            ' 2300. It goes negative when advances exceed the patient's share.
            txtptpay.Value = (totNonInsured + totPatCopayPer) - totDebitAmt
            hidptpay.Value = (totNonInsured + totPatCopayPer) - totDebitAmt
            txtinsured.Value = totCrAmount
            txtcopaymnt.Value = FormatNumber(totPatCopayPer, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)

            ' Empty credit-advance and cess fields become "0.00", so the comparison below has a
            ' number to read.
            If txtcradv.Value = "" Then
                txtcradv.Value = "0.00"
            End If
            If txtvatcess2.Value = "" Then
                txtvatcess2.Value = "0.00"
            End If
            ' A positive credit advance leaves the credit amount fields as they are. Only when it
            ' is zero or less do they take the total credit.
            If txtcradv.Value > 0 Then
            Else

                txtcramnt.Value = totCrAmount
                hidcramt.Value = totCrAmount

            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodInfo.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

End Class
