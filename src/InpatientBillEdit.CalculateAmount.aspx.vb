' Recalculates an inpatient bill's totals and divides tax, cess, credit and patient pay according
' to the selected bill type. Pharmacy bill rows are fetched, their cess and tax columns are
' summed, and the rows are bound to rptpharm with column totals shown in labels. The
' credit-details repeater is then read from its posted inputs, and the summed amounts are stored
' in hidden total fields. Those totals, with the pharmacy cess net of returns, fill the VAT/cess,
' insured, credit and patient-pay fields. The branch used depends on cmbtype and on whether the
' insurance or sponsor hidden fields are filled. It uses the page-level fields objdisbil, pbillDT,
' decimalcount and _genFun.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports System.Data
Imports System.Data.SqlClient
Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Any exception is logged in the Catch block and not rethrown, so fields set before the
    ''' failure keep their new values.
    ''' </summary>
    Private Sub CalculateAmount()
        Try
            ' A cash bill has no client, so the client list goes back to its first entry.
            If cmbtype.SelectedValue = "C" Then
                cmbclient.SelectedIndex = 0
            End If
            Dim i As Integer
            Dim total As Decimal
            Dim totnoninscess As Decimal = 0
            Dim totnoninstax As Decimal = 0
            Dim totinscess As Decimal = 0
            Dim totinstax As Decimal = 0
            Dim Noninstaxret As Decimal = 0
            Dim Noninscessret As Decimal = 0
            Dim instaxret As Decimal = 0
            Dim inscessret As Decimal = 0
            ' In edit mode the stored bill serial number narrows the fetch. In every other mode an
            ' empty serial is passed.
            If hidmode.Value = "E" Then
                pbillDT = objdisbil.GET_PBILLDATA(hidipno.Value, hddmcslnoforprint.Value)
            Else
                pbillDT = objdisbil.GET_PBILLDATA(hidipno.Value, "")
            End If


            If pbillDT.Rows.Count > 0 Then


                For i = 0 To pbillDT.Rows.Count - 1
                    ' The non-return columns are converted through their string form. The return
                    ' columns below treat a database null as zero.
                    totnoninscess = totnoninscess + Convert.ToDecimal(pbillDT.Rows(i)("NONINSCESS").ToString())
                    totnoninstax = totnoninstax + Convert.ToDecimal(pbillDT.Rows(i)("NONINSTAX").ToString())
                    totinstax = totinstax + Convert.ToDecimal(pbillDT.Rows(i)("INSTAX").ToString())
                    totinscess = totinscess + Convert.ToDecimal(pbillDT.Rows(i)("INSCESS").ToString())
                    Noninstaxret = Noninstaxret + Convert.ToDecimal(IIf(IsDBNull(pbillDT.Rows(i)("NONINSTAXRET")), "0.00", pbillDT.Rows(i)("NONINSTAXRET")))
                    Noninscessret = Noninscessret + Convert.ToDecimal(IIf(IsDBNull(pbillDT.Rows(i)("NONINSCESSRET")), "0.00", pbillDT.Rows(i)("NONINSCESSRET")))
                    instaxret = instaxret + Convert.ToDecimal(IIf(IsDBNull(pbillDT.Rows(i)("INSTAXRET")), "0.00", pbillDT.Rows(i)("INSTAXRET")))
                    inscessret = inscessret + Convert.ToDecimal(IIf(IsDBNull(pbillDT.Rows(i)("INSCESSRET")), "0.00", pbillDT.Rows(i)("INSCESSRET")))
                Next i
                rptpharm.DataSource = pbillDT
                rptpharm.DataBind()
                ' The footer totals are found in the last control the repeater created after
                ' binding, not in the data rows.
                Dim item As Control = rptpharm.Controls(rptpharm.Controls.Count - 1).Controls(0)


                ' Every label below shows a DataTable.Compute column sum. The fifth FormatNumber
                ' argument, False, turns off digit grouping, so 12345.5 with decimalcount 2 shows
                ' as 12345.50.
                CType(item.FindControl("lblAmount"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(BMN_NETAMT)", "")), decimalcount, , , False)
                CType(item.FindControl("lblPtpay"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(finalpay)", "")), decimalcount, , , False)
                CType(item.FindControl("lblCredit"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(totalcredit)", "")), decimalcount, , , False)
                CType(item.FindControl("lblRefund"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(BMN_MRETAMTIP)", "")), decimalcount, , , False)
                CType(item.FindControl("lblCopay"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(Rpn_Totcopayment)", "")), decimalcount, , , False)
                CType(item.FindControl("lblTaxcash"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(Noninstax)", "")), decimalcount, , , False)
                CType(item.FindControl("lblTaxcredit"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(Instax)", "")), decimalcount, , , False)
                CType(item.FindControl("lblGross"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(Bmn_Gramt)", "")), decimalcount, , , False)
                CType(item.FindControl("lblDiscount"), Label).Text = FormatNumber(Convert.ToDecimal(pbillDT.Compute("sum(BMN_DISAMT)", "")), decimalcount, , , False)

            End If

            Dim I2 As Integer
            Dim totmainGRAMNT As Decimal = 0
            Dim totmainNETAMT As Decimal = 0
            Dim totmainDISc As Decimal = 0
            Dim totmainPTPAY As Decimal = 0
            Dim totmainPTPAYTAX As Decimal = 0
            Dim totmainCREAMNTTAX As Decimal = 0
            Dim totmainCREAMNT As Decimal = 0
            Dim totmainpkamt As Decimal = 0


            ' This loop reads the credit-details grid from its posted text inputs, not from the
            ' database.
            For I2 = 0 To rptcrdetails.Items.Count - 1

                ' Only rows with a serial number are added into the totals. Rows with a blank
                ' serial are left out and shown in bold.
                If CType(rptcrdetails.Items(I2).FindControl("tblSLNO"), HtmlInputText).Value.Trim() <> "" Then
                    ' Val reads the leading number of the text and gives 0 for blank or
                    ' non-numeric input. Each running total is rounded to decimalcount places
                    ' after every row, not once at the end.
                    totmainGRAMNT = Math.Round(totmainGRAMNT + Val(CType(rptcrdetails.Items(I2).FindControl("tblGRAMNT"), HtmlInputText).Value), decimalcount)
                    totmainNETAMT = Math.Round(totmainNETAMT + Val(CType(rptcrdetails.Items(I2).FindControl("tblNETAMT"), HtmlInputText).Value), decimalcount)


                    totmainDISc = Math.Round(totmainDISc + Val(CType(rptcrdetails.Items(I2).FindControl("tblDISc"), HtmlInputText).Value), decimalcount)
                    totmainPTPAY = Math.Round(totmainPTPAY + Val(CType(rptcrdetails.Items(I2).FindControl("tblPTPAY"), HtmlInputText).Value), decimalcount)
                    totmainCREAMNT = Math.Round(totmainCREAMNT + Val(CType(rptcrdetails.Items(I2).FindControl("tblCREAMNT"), HtmlInputText).Value), decimalcount)
                    totmainPTPAYTAX = Math.Round(totmainPTPAYTAX + Val(CType(rptcrdetails.Items(I2).FindControl("tblPtpayTax"), HtmlInputText).Value), decimalcount)
                    totmainCREAMNTTAX = Math.Round(totmainCREAMNTTAX + Val(CType(rptcrdetails.Items(I2).FindControl("tblCreditTax"), HtmlInputText).Value), decimalcount)
                    total = Math.Round(total + Val(CType(rptcrdetails.Items(I2).FindControl("tblCREAMNT"), HtmlInputText).Value), decimalcount)
                    totmainpkamt = Math.Round(totmainpkamt + Val(CType(rptcrdetails.Items(I2).FindControl("tblPKGAMNT"), HtmlInputText).Value), decimalcount)

                Else
                    CType(rptcrdetails.Items(I2).FindControl("tblPRCD"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")
                    CType(rptcrdetails.Items(I2).FindControl("tblGRAMNT"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")
                    CType(rptcrdetails.Items(I2).FindControl("tblNETAMT"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")

                    CType(rptcrdetails.Items(I2).FindControl("tblDISc"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")
                    CType(rptcrdetails.Items(I2).FindControl("tblPTPAY"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")
                    CType(rptcrdetails.Items(I2).FindControl("tblPtpayTax"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")

                    CType(rptcrdetails.Items(I2).FindControl("tblCreditTax"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")
                    CType(rptcrdetails.Items(I2).FindControl("tblCREAMNT"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")
                    CType(rptcrdetails.Items(I2).FindControl("tblPKGAMNT"), HtmlInputText).Attributes.CssStyle.Add("font-weight", "bold")
                End If

            Next I2
            MainTOTGROSS.Value = totmainGRAMNT
            MainTOTCREAMNT.Value = totmainCREAMNT
            MainTOTDSC.Value = totmainDISc
            MainTOTNETAMNT.Value = totmainNETAMT

            MainTOTPKAMNT.Value = totmainpkamt
            MainTOTPTPAY.Value = totmainPTPAY
            MainTOTPTPAYTAX.Value = totmainPTPAYTAX
            MainTOTCREAMNTTAX.Value = totmainCREAMNTTAX
            ' The credit sum built in the loop is replaced here by credit minus credit tax. For
            ' example, credit 1000 and credit tax 50 give a total of 950, which later fills the
            ' insured field.
            total = totmainCREAMNT - totmainCREAMNTTAX

            Dim finalnoninscess As Decimal


            ' Cess comes from the pharmacy rows net of returns, so 30 cess with 5 returned gives
            ' 25. Tax comes from the grid's patient-pay tax and credit tax totals instead.
            finalnoninscess = totnoninscess - Noninscessret
            Dim finalinstax As Decimal = Val(MainTOTCREAMNTTAX.Value)
            Dim finalnoninstax As Decimal = Val(MainTOTPTPAYTAX.Value)
            Dim finalinscess As Decimal

            finalinscess = totinscess - inscessret
            hidfinalinscess.Value = finalinscess
            hidfinalinstax.Value = finalinstax
            hidfinalnoninscess.Value = finalnoninscess
            hidfinalnoninstax.Value = finalnoninstax
            ' Cash puts all VAT and cess on the patient side. Credit with no insurance and no
            ' sponsor puts it all on the credit side. Complimentary shows zero on both sides. With
            ' insurance or a sponsor, the non-insured part goes to the patient and the insured
            ' part to credit. Credit with an insurance number reaches this last case.
            If cmbtype.SelectedValue = "C" Then
                ' Digit grouping is off here too, so Val can parse these values back when patient
                ' pay is worked out below.
                txtvatcess.Value = FormatNumber(finalnoninscess + finalnoninstax + finalinscess + finalinstax, decimalcount, , , False)
                txtvatcess2.Value = FormatNumber(0, decimalcount)
            ElseIf cmbtype.SelectedValue = "R" And hidinslno.Value = "" And hidsccode.Value = "" Then
                txtvatcess2.Value = FormatNumber(finalnoninscess + finalnoninstax + finalinscess + finalinstax, decimalcount, , , False)
                txtvatcess.Value = FormatNumber(0, decimalcount)
            ElseIf cmbtype.SelectedValue = "M" Then
                txtvatcess.Value = FormatNumber(0, decimalcount)
                txtvatcess2.Value = FormatNumber(0, decimalcount)
            ElseIf hidinslno.Value <> "" Or hidsccode.Value <> "" Then
                txtvatcess.Value = FormatNumber(finalnoninscess + finalnoninstax, decimalcount, , , False)
                txtvatcess2.Value = FormatNumber(finalinscess + finalinstax, decimalcount, , , False)
            End If
            ' The net amount and the advance are set for all bill types before the per-type split.
            txtnetamount.Value = totmainNETAMT
            txtptpayadv.Value = Val(hidAdvance.Value)
            hidadv.Value = hidAdvance.Value

            If cmbtype.SelectedValue = "C" Then
                ' The patient pays the non-insured amount plus copayment plus the VAT/cess just
                ' placed on the patient side, minus the advance.
                txtnoninsured.Value = Val(hidNoninsured.Value)
                txtptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value)
                hidptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value)
                txtinsured.Value = FormatNumber(0, decimalcount)
                ' This test uses hdinsslno, not the hidinslno used above. A cash bill counts as
                ' insured and sponsored only when both fields are filled, and then it has no
                ' credit amount.
                If hidsccode.Value <> "" And hdinsslno.Value <> "" Then
                    txtinsured.Value = total
                    txtcramnt.Value = FormatNumber(0, decimalcount)
                    hidcramt.Value = FormatNumber(0, decimalcount)
                Else
                    If hdinsslno.Value = "" Then
                        txtinsured.Value = FormatNumber(0, decimalcount)
                        txtnoninsured.Value = Val(hidNoninsured.Value)
                        txtcramnt.Value = totmainCREAMNT
                        hidcramt.Value = totmainCREAMNT
                        txtptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value) - totmainCREAMNTTAX

                        hidptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value) - totmainCREAMNTTAX
                    End If

                End If
                txtcradv.Value = FormatNumber(0, decimalcount)
            ElseIf cmbtype.SelectedValue = "R" And hidinslno.Value = "" And hidsccode.Value = "" Then
                ' The whole net amount is billed to credit, plus the credit-side VAT/cess. A net
                ' of 1000 with 60 VAT/cess gives a credit amount of 1060.
                txtinsured.Value = totmainNETAMT
                txtcramnt.Value = totmainNETAMT + Val(txtvatcess2.Value)
                hidcramt.Value = totmainNETAMT + Val(txtvatcess2.Value)
                txtnoninsured.Value = FormatNumber(0, decimalcount)
                ' The non-insured amount and the patient-side VAT/cess are both zero here, so
                ' patient pay is just copayment minus the advance.
                txtptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value)
                hidptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value)
                txtcradv.Value = FormatNumber(0, decimalcount)
            ElseIf cmbtype.SelectedValue = "M" Then 'complimentary

                ' Copayment is cleared before patient pay is computed, so it cannot add to the
                ' patient's share.
                txtnoninsured.Value = FormatNumber(0, decimalcount)
                txtcopaymnt.Value = FormatNumber(0, decimalcount)
                ' VAT and cess are zero for a complimentary bill, so patient pay is minus the advance.
                ' For example, an advance of 200 gives -200.
                txtptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value)
                hidptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value)
                txtinsured.Value = FormatNumber(0, decimalcount)

                txtcradv.Value = FormatNumber(0, decimalcount)
                txtcramnt.Value = FormatNumber(0, decimalcount)

            Else
                ' This branch is reached by a credit bill with insurance or a sponsor, and by any
                ' other bill type value.
                txtptpayadv.Value = Val(hidAdvance.Value)
                hidadv.Value = Val(hidAdvance.Value)
                txtptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value)
                hidptpay.Value = Val(txtnoninsured.Value) + Val(txtcopaymnt.Value) + Val(txtvatcess.Value) - Val(hidAdvance.Value)
                txtinsured.Value = total
                ' Blank boxes are set to zero first, because CDbl on an empty string would throw
                ' and send the method to the Catch block.
                If txtcradv.Value = "" Then
                    txtcradv.Value = FormatNumber(0, decimalcount)
                End If
                If txtvatcess2.Value = "" Then
                    txtvatcess2.Value = FormatNumber(0, decimalcount)
                End If
                ' The credit amount is refreshed from the grid only when there is no positive
                ' credit advance. Otherwise the value already in the box is kept.
                If CDbl(txtcradv.Value) <= 0 Then
                    txtcramnt.Value = totmainCREAMNT
                    hidcramt.Value = totmainCREAMNT
                End If

            End If

            ' This runs after every patient-pay sum, so those sums used the per-branch split. The
            ' box then always shows the full VAT and cess total, whatever the bill type.
            txtvatcess.Value = FormatNumber(finalnoninscess + finalnoninstax + finalinscess + finalinstax, decimalcount, , , False)
            If cmbtype.SelectedValue = "C" Then
                ' The btnatc button is hidden for cash bills and shown for every other type.
                btnatc.Visible = False

            Else
                btnatc.Visible = True

            End If

            ' This registers a call to the client-side function converttodaecimal for when the
            ' page loads in the browser.
            _genFun.RunScript(Me, "converttodaecimal();", False)


        Catch ex As Exception
            ' The log entry records the method name, the exception message and the requested URL,
            ' along with the exception object.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Changing the bill type recalculates every amount at once, so the credit and patient-pay
    ''' split follows the new type.
    ''' </summary>
    Protected Sub cmbtype_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbtype.SelectedIndexChanged
        CalculateAmount()

    End Sub
End Class
