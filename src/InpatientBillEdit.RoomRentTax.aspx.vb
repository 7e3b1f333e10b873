Imports System.Web.Services
Imports System.Web.Script.Services
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.IO
Imports System.Security.Cryptography
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls


Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Recomputes tax and discount for every row of rptPtRoomSearch from that room's category-wise
    ''' rent lines. It writes the per-row and footer totals, saves the lines with
    ''' UpdateRoomRentDetl, and then calls GetRoomRentDetailsView, which reloads the detail grid
    ''' and, when hfDays is set, writes the selected row's tax and discount again with its own
    ''' totals. Exceptions are logged and shown as a warning, not rethrown.
    ''' </summary>
    Public Sub TaxSettingCalculation()
        Try
            Dim objaprox As New ApproximateBLL

            Dim dtCatg As DataTable
            Dim lstnoOfDaysnew As List(Of RoomRentdetlDto)

            Dim rmrent As RoomRentdetlDto
            Dim grandtotaldisc As Double
            Dim roomTax As Double
            Dim totalNet As Double
            Dim Taxcalc As Boolean
            Dim totaxamount As Double
            Dim grndtotTax As Double
            Dim roomDays As String
            Dim TotalAmt As Double
            Dim InTaxableAmt As Double
            Dim Taxamount As Double
            Dim Taxperamount As Double

            _genFun.CheckSession()

            roomDays = "0"
            Taxcalc = False
            roomTax = 0
            grndtotTax = 0

            ' Same gate as GetRoomRentDetailsView: tax is worked out only when the checkbox is
            ' ticked, hidTaxenabled is not "N" and hidTaxreqd is "Y". When the gate is closed,
            ' every tax field saved is zero.
            If chkIncludeTax.Checked = True Then
                If Not hidTaxenabled.Value = "N" Then
                    If hidTaxreqd.Value = "Y" Then
                        Taxcalc = True
                    End If
                End If
            End If
            ' Collects one dto per category line across all rooms. This list, not rmrent, is what
            ' gets saved at the end.
            lstnoOfDaysnew = New List(Of RoomRentdetlDto)
            If rptPtRoomSearch.Items.Count > 0 Then
                ' Each room row reads its own day count from its hfRmDays hidden field, which
                ' GetRoomRentDetailsView fills for the selected row when days were entered
                ' manually. roomTax and grandtotaldisc restart at zero per row.
                For r = 0 To rptPtRoomSearch.Items.Count - 1
                    rmrent = New RoomRentdetlDto

                    ' rmrent only carries the slot number for the category lookup below. It is
                    ' never added to the saved list.
                    rmrent.rmslno = CType(rptPtRoomSearch.Items(r).FindControl("hidrmslno"), HtmlInputHidden).Value
                    rmrent.rtcode = CType(rptPtRoomSearch.Items(r).FindControl("hfRtCode"), HtmlInputHidden).Value

                    Dim rtcode = CType(rptPtRoomSearch.Items(r).FindControl("hfRtCode"), HtmlInputHidden).Value
                    Dim Occupby = CType(rptPtRoomSearch.Items(r).FindControl("hFoccupBy"), HtmlInputHidden).Value

                    roomDays = CType(rptPtRoomSearch.Items(r).FindControl("hfRmDays"), HtmlInputHidden).Value
                    roomTax = 0
                    grandtotaldisc = 0

                    ' When this returns no lines, the row's tax and discount textboxes are still
                    ' written, as zero.
                    dtCatg = objdisbil.GetCategoryWiseDetl(rmrent.rmslno, hidipno.Value, rtcode, Occupby, "")
                    If dtCatg.Rows.Count > 0 Then
                        For cat = 0 To dtCatg.Rows.Count - 1
                            Dim rmDetl As New RoomRentdetlDto
                            ' DB nulls become Nothing, so later numeric conversions of these
                            ' fields read them as zero. A Nothing scheme flag is not "Y", so it
                            ' takes the non-scheme branches.
                            rmDetl.rmslno = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RM_SLNO")), Nothing, dtCatg.Rows(cat).Item("RM_SLNO")))
                            rmDetl.ipno = (IIf(IsDBNull(dtCatg.Rows(cat).Item("IP_NO")), Nothing, dtCatg.Rows(cat).Item("IP_NO")))
                            rmDetl.mhcode = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RMC_MHCODE")), Nothing, dtCatg.Rows(cat).Item("RMC_MHCODE")))
                            rmDetl.rpcscheme = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RPC_SCHEME")), Nothing, dtCatg.Rows(cat).Item("RPC_SCHEME")))
                            rmDetl.pccode = (IIf(IsDBNull(dtCatg.Rows(cat).Item("PC_CODE")), Nothing, dtCatg.Rows(cat).Item("PC_CODE")))
                            rmDetl.rccode = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RC_CODE")), Nothing, dtCatg.Rows(cat).Item("RC_CODE")))
                            rmDetl.rtcode = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RT_CODE")), Nothing, dtCatg.Rows(cat).Item("RT_CODE")))
                            rmDetl.rdnamount = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RDN_AMOUNT")), Nothing, dtCatg.Rows(cat).Item("RDN_AMOUNT")))
                            rmDetl.discountperc = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RDN_DISCOUNTPER")), Nothing, dtCatg.Rows(cat).Item("RDN_DISCOUNTPER")))
                            rmDetl.coperc = (IIf(IsDBNull(dtCatg.Rows(cat).Item("IP_COPAYMENTOER")), Nothing, dtCatg.Rows(cat).Item("IP_COPAYMENTOER")))
                            rmDetl.rmcoccupby = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RMC_OCCUPBY")), Nothing, dtCatg.Rows(cat).Item("RMC_OCCUPBY")))
                            rmDetl.Taxcode = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RMC_TAXCODE")), Nothing, dtCatg.Rows(cat).Item("RMC_TAXCODE")))
                            rmDetl.Taxper = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RMN_TAXPER")), Nothing, dtCatg.Rows(cat).Item("RMN_TAXPER")))
                            rmDetl.Taxsplitper = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RMN_TAXSPLITPER")), Nothing, dtCatg.Rows(cat).Item("RMN_TAXSPLITPER")))
                            rmDetl.Taxonnet = (IIf(IsDBNull(dtCatg.Rows(cat).Item("RMC_TAXONNET")), Nothing, dtCatg.Rows(cat).Item("RMC_TAXONNET")))

                            ' A null Rmc_Taxneeded counts as "N", which keeps the slab lookup from
                            ' running for that line.
                            Dim strtaxneeded As String = IIf(IsDBNull(dtCatg.Rows(cat)("Rmc_Taxneeded")), "N", dtCatg.Rows(cat)("Rmc_Taxneeded"))

                            Dim strRateCalc = objaprox.GetRoomTypeCalc(dtCatg.Rows(cat)("bd_code"))
                            Dim dttaxslab As New DataTable
                            ' The slab condition matches the detail view's. When it holds and a
                            ' slab row exists, the first row replaces the tax code, percent and
                            ' split percent read from the category line.
                            If hidTaxwithslab.Value = "Y" And strRateCalc <> "Y" And strtaxneeded = "Y" Then
                                dttaxslab = objdisbil.GetSlabDetails(Convert.ToDouble(rmDetl.rdnamount))
                                If dttaxslab.Rows.Count > 0 Then
                                    Dim Taxcode As String = IIf(IsDBNull(dttaxslab.Rows(0)("Rsc_Txcode")), "", dttaxslab.Rows(0)("Rsc_Txcode"))
                                    Dim Taxsplitper As String = IIf(IsDBNull(dttaxslab.Rows(0)("Rsn_Taxsplitper")), "", dttaxslab.Rows(0)("Rsn_Taxsplitper"))
                                    Dim Taxper As String = IIf(IsDBNull(dttaxslab.Rows(0)("Txn_Salper")), "", dttaxslab.Rows(0)("Txn_Salper"))

                                    rmDetl.Taxcode = Taxcode
                                    rmDetl.Taxper = Taxper
                                    rmDetl.Taxsplitper = Taxsplitper
                                End If
                            End If

                            Dim Taxper1 As Double = Convert.ToDouble(rmDetl.Taxper)
                            Dim Taxsper1 As Double = Convert.ToDouble(rmDetl.Taxsplitper)

                            Dim Taxsplit1ramount As Decimal
                            Dim Taxsplit2ramount As Decimal
                            Dim Taxsplit1ramountch As Decimal
                            Dim Taxsplit2ramountch As Decimal
                            Dim Taxsplit1ramountcr As Decimal
                            Dim Taxsplit2ramountcr As Decimal

                            Taxsplit1ramount = 0
                            Taxsplit2ramount = 0
                            Taxsplit1ramountch = 0
                            Taxsplit2ramountch = 0
                            Taxsplit1ramountcr = 0
                            Taxsplit2ramountcr = 0

                            Dim Rentamnt As Double

                            'Get the Rent amount for each type
                            Rentamnt = (Convert.ToDouble(roomDays)) * (Convert.ToDouble(rmDetl.rdnamount))
                            Dim DiscAmt As Double
                            Dim CoAmount As Double
                            ' The co-pay basis applies only when hidinslno holds a value.
                            ' Otherwise discount and co-pay are both taken on gross. "G" also
                            ' takes both on gross. "N" takes co-pay on the amount after discount:
                            ' 4500 at 10% discount gives 4050, and 20% co-pay gives 810. "D" takes
                            ' co-pay first and discounts the rest: co-pay 900, discount 10% of
                            ' 3600 = 360, total 4140.
                            If hidinslno.Value <> "" Then
                                If hfcopabased.Value = "G" Then
                                    DiscAmt = Rentamnt * (Convert.ToDouble(rmDetl.discountperc)) / 100
                                    CoAmount = Rentamnt * (Convert.ToDouble(rmDetl.coperc)) / 100
                                    TotalAmt = Rentamnt - DiscAmt
                                ElseIf hfcopabased.Value = "N" Then
                                    DiscAmt = Rentamnt * (Convert.ToDouble(rmDetl.discountperc)) / 100
                                    TotalAmt = Rentamnt - DiscAmt
                                    CoAmount = TotalAmt * (Convert.ToDouble(rmDetl.coperc)) / 100
                                ElseIf hfcopabased.Value = "D" Then
                                    CoAmount = Rentamnt * (Convert.ToDouble(rmDetl.coperc)) / 100
                                    DiscAmt = (Rentamnt - CoAmount) * (Convert.ToDouble(rmDetl.discountperc)) / 100
                                    TotalAmt = Rentamnt - DiscAmt
                                End If
                            Else
                                DiscAmt = Rentamnt * (Convert.ToDouble(rmDetl.discountperc)) / 100
                                CoAmount = Rentamnt * (Convert.ToDouble(rmDetl.coperc)) / 100
                                TotalAmt = Rentamnt - DiscAmt
                            End If

                            If Taxcalc = True Then
                                ' hidTaxbasedon "Y" taxes the amount after discount (TotalAmt).
                                ' Any other value taxes the gross rent.
                                If hidTaxbasedon.Value = "Y" Then
                                    InTaxableAmt = TotalAmt
                                Else
                                    InTaxableAmt = Rentamnt
                                End If

                                ' Example: 4140 at 12% gives 496.80 with two decimals.
                                totaxamount = FormatNumber(InTaxableAmt * Taxper1 / 100, decimalcount, , , TriState.False)

                                ' "V" only rounds. Any other value, after rounding, raises the tax
                                ' by one unit of the last decimal when its decimal digits, read as
                                ' a number, are odd. Example: 12.35 has decimals "35", which is
                                ' odd, so it becomes 12.36. 496.80 has "80", so it is unchanged.
                                ' The step is added only for decimalcount 2 or 3, and a single
                                ' decimal digit never triggers it.
                                If hidTaxenabled.Value = "V" Then
                                    totaxamount = Math.Round(totaxamount, decimalcount)
                                Else
                                    totaxamount = Math.Round(totaxamount, decimalcount)
                                    Dim varAmt As String = FormatNumber(totaxamount, decimalcount, , , TriState.False)
                                    Dim varFirstDotPosition As Integer = InStr(varAmt, ".")

                                    If varFirstDotPosition > 0 Then
                                        Dim varDecimals As String = Mid(varAmt, varFirstDotPosition + 1)
                                        If Len(varDecimals) > 1 And Val(varDecimals) Mod 2 <> 0 Then
                                            If decimalcount = 2 Then
                                                totaxamount = totaxamount + (0.01)
                                            ElseIf decimalcount = 3 Then
                                                totaxamount = totaxamount + (0.001)
                                            End If
                                        End If
                                    End If
                                End If

                                ' For a scheme line the tax is split into the co-pay share charged
                                ' (Taxamount) and the remainder (Taxperamount). Example: tax 500
                                ' at 20% co-pay gives 100 and 400. These values are replaced by
                                ' the recomputation further down.
                                If rmDetl.rpcscheme = "Y" Then
                                    Taxamount = FormatNumber(totaxamount * Convert.ToDouble(rmDetl.coperc) / 100, decimalcount, , , TriState.False)
                                    Taxperamount = FormatNumber((totaxamount - Taxamount), decimalcount, , , TriState.False)
                                Else
                                    Taxamount = FormatNumber(totaxamount, decimalcount, , , TriState.False)
                                    Taxperamount = 0
                                End If

                                ' Split amounts exist only when hidTaxenabled is "Y" and the split
                                ' percent is above zero. Split 1 is tax × split percent / 100 and
                                ' split 2 is the remainder. Example: 496.80 at 50 gives 248.40 and
                                ' 248.40.
                                If hidTaxenabled.Value = "Y" Then
                                    If Taxsper1 > 0 Then

                                        Taxsplit1ramount = totaxamount * Taxsper1 / 100
                                        Taxsplit2ramount = totaxamount - Taxsplit1ramount
                                    End If
                                Else
                                    Taxsplit1ramount = 0
                                    Taxsplit2ramount = 0
                                End If

                                ' Each split's charged share is rounded to decimalcount, and its
                                ' other share is the difference, so the two always add back to the
                                ' split. Non-scheme lines put everything in the charged share and
                                ' nothing in the other.
                                If rmDetl.rpcscheme = "Y" Then
                                    Taxsplit1ramountch = Taxsplit1ramount * (Convert.ToDouble(rmDetl.coperc)) / 100
                                    Taxsplit1ramountch = Math.Round(Taxsplit1ramountch, decimalcount)
                                    Taxsplit1ramountcr = Taxsplit1ramount - Taxsplit1ramountch

                                    Taxsplit2ramountch = Taxsplit2ramount * (Convert.ToDouble(rmDetl.coperc)) / 100
                                    Taxsplit2ramountch = Math.Round(Taxsplit2ramountch, decimalcount)
                                    Taxsplit2ramountcr = Taxsplit2ramount - Taxsplit2ramountch

                                    ' This recomputes the charged tax with Math.Round, overriding
                                    ' the FormatNumber result from the earlier scheme branch.
                                    Taxamount = totaxamount * (Convert.ToDouble(rmDetl.coperc)) / 100
                                    Taxamount = Math.Round(Taxamount, decimalcount)
                                    Taxperamount = totaxamount - Taxamount
                                Else
                                    Taxamount = totaxamount
                                    Taxperamount = 0
                                    Taxsplit1ramountch = Taxsplit1ramount
                                    Taxsplit2ramountch = Taxsplit2ramount
                                    Taxsplit1ramountcr = 0
                                    Taxsplit2ramountcr = 0
                                End If
                                ' All nine tax fields are stored formatted to decimalcount, so
                                ' each saved value is already rounded.
                                rmDetl.Tottax = FormatNumber(totaxamount, decimalcount, , , TriState.False)
                                rmDetl.Tottaxch = FormatNumber(Taxamount, decimalcount, , , TriState.False)
                                rmDetl.Tottaxcr = FormatNumber(Taxperamount, decimalcount, , , TriState.False)
                                rmDetl.Taxsplit1 = FormatNumber(Taxsplit1ramount, decimalcount, , , TriState.False)
                                rmDetl.Taxsplit2 = FormatNumber(Taxsplit2ramount, decimalcount, , , TriState.False)
                                rmDetl.Taxsplit1ch = FormatNumber(Taxsplit1ramountch, decimalcount, , , TriState.False)
                                rmDetl.Taxsplit2ch = FormatNumber(Taxsplit2ramountch, decimalcount, , , TriState.False)
                                rmDetl.Taxsplit1cr = FormatNumber(Taxsplit1ramountcr, decimalcount, , , TriState.False)
                                rmDetl.Taxsplit2cr = FormatNumber(Taxsplit2ramountcr, decimalcount, , , TriState.False)
                            Else
                                rmDetl.Tottax = 0
                                rmDetl.Tottaxch = 0
                                rmDetl.Tottaxcr = 0
                                rmDetl.Taxsplit1 = 0
                                rmDetl.Taxsplit2 = 0
                                rmDetl.Taxsplit1ch = 0
                                rmDetl.Taxsplit2ch = 0
                                rmDetl.Taxsplit1cr = 0
                                rmDetl.Taxsplit2cr = 0
                            End If
                            lstnoOfDaysnew.Add(rmDetl)

                            ' roomTax and grandtotaldisc total this room row only, while
                            ' grndtotTax runs across all rows for the footer.
                            roomTax = roomTax + totaxamount
                            grandtotaldisc = grandtotaldisc + DiscAmt
                            grndtotTax = grndtotTax + totaxamount
                        Next
                    End If

                    ' Only tax and discount are overwritten here. The row's net textbox is read as
                    ' it stands and summed, so it must hold a parseable number.
                    CType(rptPtRoomSearch.Items(r).FindControl("txtTotalTax"), TextBox).Text = FormatNumber(roomTax, decimalcount, , , TriState.False)
                    CType(rptPtRoomSearch.Items(r).FindControl("txtDiscount"), TextBox).Text = FormatNumber(grandtotaldisc, decimalcount, , , TriState.False)
                    totalNet = totalNet + Convert.ToDouble((CType(rptPtRoomSearch.Items(r).FindControl("txtTotalNet"), TextBox).Text))

                Next
            End If
            ' The footer is taken as the last control of the repeater, as in the detail view. A
            ' missing footer textbox makes the cast fail into the catch below.
            CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblTottax"), Label).Text = FormatNumber(grndtotTax, decimalcount, , , TriState.False)
            CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblnetItem"), Label).Text = FormatNumber(totalNet, decimalcount, , , TriState.False)

            ' Saving comes before the rebuild, so GetRoomRentDetailsView reads the rent data after
            ' this update.
            objdisbil.UpdateRoomRentDetl(lstnoOfDaysnew, "T")
            GetRoomRentDetailsView(hidipno.Value)

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The room rent tax could not be worked out.');", False)
        End Try
    End Sub

    ''' <summary>
    ''' Page method callable from client script. It passes the "ipno" entry to
    ''' SaveCoveredAllProcedures and returns that result. A missing key or any other exception is
    ''' logged and returns False. Being Shared, it builds its own BLL and GenFunction instances
    ''' instead of using the page's fields.
    ''' </summary>
    <WebMethod()> _
    Public Shared Function CoveredAllProcedures(ByVal paramData As Dictionary(Of String, String)) As Boolean
        Dim objdisbil As New IpDischargeBillBLL
        Dim blcvrd As Boolean
        Try
            blcvrd = objdisbil.SaveCoveredAllProcedures(paramData("ipno"))
            Return blcvrd
        Catch ex As Exception
            Dim objgenFun As New GenFunction
            objgenFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

End Class
