Imports System.Math
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core

Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page


    ''' <summary>
    ''' Builds one display row per room occupancy of the patient and works out days, rate, net,
    ''' discount and tax for each. It binds the rows to rptPtRoomSearch and writes the column totals
    ''' into the footer. Any exception is logged and a warning is shown, leaving the footer and
    ''' hidden fields as far as they had been set.
    ''' </summary>
    Private Sub GetRoomRentDetails(ByVal ipno As String)
        Try
            Dim dt As New DataTable
            Dim dtd As New DataTable
            Dim newRow As DataRow
            ' Reset first, so a failure before the end leaves the stored room-rent total at zero
            ' rather than a value from an earlier run.
            hftotRoomRent.Value = "0.00"
            rptPtRoomSearch.Visible = True
            Dim type As String = ""
            Dim rent As Decimal = 0.0
            Dim totalnet As Decimal = 0.0
            Dim TotalTax As Decimal = 0.0
            Dim totaldiscount As Decimal = 0.0
            Dim objApp As New ApproximateBLL
            Dim calDate As DateTime
            Dim fromDate As DateTime
            _genFun.ConvertToDate(txtcaldate.Value, calDate, "dd/MM/yyyy")
            Dim isVATTax As Boolean = False
            Dim discount As Double = 0.0
            Dim istax As Double = 0.0
            Dim TotGrandTax As Double = 0.0
            Dim RoomRentBaseHr As String
            Dim RoomBaseHr As String
            Dim minHour As Double
            Dim DiscAmt As Double = 0.0
            Dim modAmt As Double = 0.0
            Dim TotalAmt As Double = 0.0
            Dim InTaxableAmt As Double
            Dim CoAmount As Double = 0.0
            Dim Taxper As Double = 0.0
            Dim Taxsplitper As Double = 0.0
            Dim RoomCalc As String
            Dim graceHour As String = "0"
            ' Tax is worked out only when all three switches agree: the include-tax box is ticked,
            ' hidTaxenabled is anything but "N", and hidTaxreqd is "Y". Otherwise every category
            ' tax below is zero.
            If chkIncludeTax.Checked = True Then
                If hidTaxenabled.Value <> "N" Then
                    If hidTaxreqd.Value = "Y" Then
                        isVATTax = True
                    End If
                End If
            End If
            ' An empty type is passed. When hfRtCode is set, it limits the rows to that room type.
            dt = objdisbil.GetPatientRommRentDetails(hfRmSlno.Value, type, ipno, Session("HoCode").ToString(), calDate, hfRtCode.Value)
            If dt.Rows.Count > 0 Then
                dtd.Columns.Add("Slno")
                dtd.Columns.Add("BDC_NO")
                dtd.Columns.Add("rtc_desc")
                dtd.Columns.Add("RMD_OCCUPDATE")
                dtd.Columns.Add("RMD_RELESEDATE")
                dtd.Columns.Add("PATIENTTYPE")
                dtd.Columns.Add("Rent")
                dtd.Columns.Add("Days")
                dtd.Columns.Add("RM_SLNO")
                dtd.Columns.Add("RT_CODE")
                dtd.Columns.Add("TotalNet")
                dtd.Columns.Add("TotalTax")
                dtd.Columns.Add("OccupBy")
                dtd.Columns.Add("Drn_Slno")
                dtd.Columns.Add("Discount")

                Dim totRoomDays As String


                Dim dtParam As New DataTable
                Dim dtDiscount As New DataTable
                Dim halfdayflag As String = "N"
                Dim ObjIpDischargeBill As New IpDischargeBillBLL
                Dim HalfDayFromBed As String

                ' The parameter row supplies three settings. A DBNull column falls back to "N" for
                ' half-day rent, "0" for the half-day minimum hours and "2" for grace hours. With
                ' no parameter row, halfdayflag stays "N" and graceHour stays "0".
                dtParam = objApp.GetIPParamDetails(Session("HoCode").ToString())
                If dtParam.Rows.Count > 0 Then
                    halfdayflag = IIf(IsDBNull(dtParam.Rows(0).Item("IPC_HALFDAYROOMRENT")), "N", dtParam.Rows(0).Item("IPC_HALFDAYROOMRENT"))
                    HalfDayFromBed = IIf(IsDBNull(dtParam.Rows(0).Item("IPN_MINHRFORHALFDAYRENT")), "0", dtParam.Rows(0).Item("IPN_MINHRFORHALFDAYRENT"))
                    graceHour = IIf(IsDBNull(dtParam.Rows(0).Item("IPN_GRACEHOUR")), "2", dtParam.Rows(0).Item("IPN_GRACEHOUR"))
                End If
                RoomRentBaseHr = ""
                Dim admDate As DateTime
                _genFun.ConvertToDate(txtadmdate.Value, admDate, "dd/MM/yyyy")
                Dim disDate As DateTime
                _genFun.ConvertToDate(txtdisdate.Value, disDate, "dd/MM/yyyy")
                Dim todate As DateTime

                ' Each source row becomes one dtd row. The discount and tax accumulators restart
                ' per row, while rent, totalnet, TotalTax and totaldiscount run across all rows.
                For i As Integer = 0 To dt.Rows.Count - 1
                    discount = 0.0
                    istax = 0.0
                    newRow = dtd.NewRow

                    ' Slno is 1-based for display.
                    newRow("Slno") = i + 1
                    newRow("BDC_NO") = dt.Rows(i).Item("BDC_NO").ToString
                    newRow("rtc_desc") = dt.Rows(i).Item("rtc_desc").ToString
                    newRow("RMD_OCCUPDATE") = dt.Rows(i).Item("RMD_OCCUPDATE").ToString
                    newRow("RMD_RELESEDATE") = dt.Rows(i).Item("RMD_RELESEDATE").ToString
                    newRow("PATIENTTYPE") = dt.Rows(i).Item("PATIENTTYPE").ToString
                    newRow("RT_CODE") = dt.Rows(i).Item("RMC_RTCODE").ToString
                    newRow("OccupBy") = dt.Rows(i).Item("RMC_OCCUPBY").ToString

                    ' An empty base-hour value becomes "0". This same value is what the end of
                    ' stay is parsed from when a row has no release date.
                    RoomRentBaseHr = objApp.GetRommRentBaseHour
                    If RoomRentBaseHr = "" Then
                        RoomRentBaseHr = "0"
                    End If
                    ' Occupancy and release times are parsed on a 12-hour clock with an AM/PM
                    ' marker. These two values drive the extra-day and half-day rules below.
                    _genFun.ConvertToDate(dt.Rows(i).Item("RMD_OCCUPDATE"), fromDate, "dd/MM/yyyy hh:mm:ss tt")

                    _genFun.ConvertToDate(dt.Rows(i).Item("RMD_RELESEDATE"), todate, "dd/MM/yyyy hh:mm:ss tt")

                    ' The base rate and day count come from the business layer for this room slot
                    ' and occupant, as text. Both may be replaced by the category total and the
                    ' day rules below.
                    RoomCalc = GetRoomRentCalc(ipno, dt.Rows(i).Item("RM_SLNO").ToString, dt.Rows(i).Item("RMC_OCCUPBY").ToString)
                    totRoomDays = GetRoomDaysCalc(ipno, dt.Rows(i).Item("RM_SLNO").ToString, dt.Rows(i).Item("RMC_OCCUPBY").ToString)


                    RoomBaseHr = objApp.GetRoomRentBaseHr().ToString
                    ' The bed's own half-day setting replaces the value read from the parameter
                    ' row, so only this per-bed value reaches the condition below.
                    HalfDayFromBed = ObjIpDischargeBill.GetIsHalfDayFromBed(dt.Rows(i).Item("BD_CODE").ToString).ToString


                    ' One day is added only under all these conditions: half-day rent is off,
                    ' release type is "D", the occupant is "P" and the bed is not half-day; the
                    ' stay crosses a date; the release time of day is later than the occupancy
                    ' time; and the occupancy hour plus graceHour is below the release hour.
                    ' Example with grace 2: in at 10:00 and out at 14:00 two days later gives 12 <
                    ' 14, so a day is added. Out at 11:30 gives 12 < 11, so nothing is added.
                    If halfdayflag = "N" And dt.Rows(i).Item("RMC_RELESETYPE").ToString = "D" And dt.Rows(i).Item("RMC_OCCUPBY").ToString = "P" And _
                       HalfDayFromBed = "N" Then
                        If fromDate.Date <> todate.Date Then
                            If fromDate.TimeOfDay < todate.TimeOfDay Then
                                If fromDate.AddHours(graceHour).TimeOfDay.Hours < todate.TimeOfDay.Hours Then
                                    totRoomDays = CStr(System.Convert.ToDecimal(totRoomDays) + 1)
                                End If

                            End If
                        End If
                    End If
                    ' A same-day admission and discharge with release type "D", zero days and a
                    ' zero base hour is charged as one full day instead of none.
                    If totRoomDays = 0 And admDate = disDate And dt.Rows(i).Item("RMC_RELESETYPE").ToString = "D" And Convert.ToDouble(RoomBaseHr) = 0 Then
                        totRoomDays = 1
                    End If
                    ' Without a release date, the end of the stay comes from the base-hour value.
                    ' When that value is not empty, it is parsed in the same format as the
                    ' occupancy dates.
                    If IsDBNull(dt.Rows(i).Item("RMD_RELESEDATE")) Then
                        todate = objApp.GetRommRentBaseHour
                        If RoomRentBaseHr <> "" Then
                            _genFun.ConvertToDate(RoomRentBaseHr, todate, "dd/MM/yyyy hh:mm:ss tt")
                        End If
                    End If
                    ' The elapsed time is turned into TimeSpan text here and parsed back below to
                    ' read its hour and minute parts.
                    Dim hr As String = (todate - fromDate).ToString()
                    Dim roomTypeCalc As String = objApp.GetRoomTypeCalc(dt.Rows(i).Item("bd_code"))
                    ' For room types flagged "Y", half a day is added when the hours component
                    ' (not total hours) is at most 12 and the minutes component is not zero.
                    ' Example: 2 days 5 h 30 min gives hours 5 and minutes 30, so 0.5 is added. 2
                    ' days 5 h 0 min adds nothing.
                    If roomTypeCalc = "Y" Then
                        If TimeSpan.Parse(hr).Hours <= 12 And TimeSpan.Parse(hr).Minutes <> 0 Then
                            minHour = 0.5
                            totRoomDays = Convert.ToDouble(totRoomDays) + minHour
                        End If
                    End If
                    ' The slot number is wrapped in single quotes before it goes to the category
                    ' query.
                    Dim delimStr As String = "'"
                    Dim categoryRent As Decimal = 0.0
                    dtDiscount = objApp.GetCategoryForRoomRentForSummary(ipno, Session("HoCode").ToString(), delimStr & dt.Rows(i).Item("RM_SLNO").ToString & delimStr, dt.Rows(i).Item("RMC_OCCUPBY").ToString, Nothing, Nothing)

                    ' When category rows exist, their rates are summed and replace the base rate.
                    ' Example: categories of 1500 and 500 give this row a rent of 2000.
                    If dtDiscount.Rows.Count > 0 Then
                        For c As Integer = 0 To dtDiscount.Rows.Count - 1
                            categoryRent += dtDiscount.Rows(c).Item("rdn_amount").ToString()
                        Next
                        RoomCalc = categoryRent
                    End If
                    ' Empty rate or day text is shown and kept as "0.00", so the numeric
                    ' conversions below never meet an empty string.
                    If RoomCalc = "" Then
                        newRow("Rent") = "0.00"
                        RoomCalc = "0.00"
                    Else
                        newRow("Rent") = FormatNumber(System.Convert.ToDecimal(RoomCalc.ToString.Trim), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                    End If
                    If totRoomDays = "" Then
                        newRow("Days") = "0.00"
                        totRoomDays = "0.00"
                    Else
                        newRow("Days") = totRoomDays.ToString.Trim
                    End If

                    newRow("RM_SLNO") = dt.Rows(i).Item("RM_SLNO").ToString

                    newRow("TotalNet") = FormatNumber(System.Convert.ToDecimal((System.Convert.ToDouble(newRow("Days"))) * (System.Convert.ToDouble(newRow("Rent")))), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)

                    Dim dtRmTaxcat As New DataTable
                    ' Category details are fetched with the page's hidipno rather than the ipno
                    ' argument, for this row's slot, room type and occupant.
                    dtRmTaxcat = objdisbil.GetCategoryWiseDetl(CStr(dt.Rows(i).Item("RM_SLNO")), hidipno.Value, newRow("RT_CODE"), newRow("OccupBy"), "")

                    If dtRmTaxcat.Rows.Count > 0 Then
                        For f As Integer = 0 To dtRmTaxcat.Rows.Count - 1
                            Dim rmrclg As New RoomRentdetlDto
                            rmrclg.rpcscheme = IIf(IsDBNull(dtRmTaxcat.Rows(f).Item("RPC_SCHEME")) = True, Nothing, dtRmTaxcat.Rows(f).Item("RPC_SCHEME"))
                            rmrclg.rdnamount = IIf(IsDBNull(dtRmTaxcat.Rows(f).Item("RDN_AMOUNT")) = True, Nothing, dtRmTaxcat.Rows(f).Item("RDN_AMOUNT"))
                            rmrclg.discountperc = IIf(IsDBNull(dtRmTaxcat.Rows(f).Item("RDN_DISCOUNTPER")) = True, Nothing, dtRmTaxcat.Rows(f).Item("RDN_DISCOUNTPER"))
                            rmrclg.coperc = IIf(IsDBNull(dtRmTaxcat.Rows(f).Item("IP_COPAYMENTOER")) = True, Nothing, dtRmTaxcat.Rows(f).Item("IP_COPAYMENTOER"))
                            rmrclg.Taxper = IIf(IsDBNull(dtRmTaxcat.Rows(f).Item("RMN_TAXPER")) = True, Nothing, dtRmTaxcat.Rows(f).Item("RMN_TAXPER"))
                            rmrclg.Taxsplitper = IIf(IsDBNull(dtRmTaxcat.Rows(f).Item("RMN_TAXSPLITPER")) = True, Nothing, dtRmTaxcat.Rows(f).Item("RMN_TAXSPLITPER"))
                            rmrclg.Taxonnet = IIf(IsDBNull(dtRmTaxcat.Rows(f).Item("RMC_TAXONNET")) = True, Nothing, dtRmTaxcat.Rows(f).Item("RMC_TAXONNET"))
                            Taxper = Convert.ToDouble(rmrclg.Taxper)
                            Taxsplitper = Convert.ToDouble(rmrclg.Taxsplitper)
                            ' Category gross for the row is days times that category's rate.
                            modAmt = Convert.ToDouble(totRoomDays) * Convert.ToDouble(rmrclg.rdnamount)
                            ' When hidinslno holds a value, hfcopabased sets the order of discount
                            ' and copay. Take gross 1000, discount 10% and copay 20%. "G" gives
                            ' discount 100 and copay 200, both on gross. "N" gives discount 100,
                            ' then copay 180 on the 900 left. "D" gives copay 200 first, then
                            ' discount 80 on the 800 left, for a total of 920. Any other value
                            ' leaves DiscAmt and TotalAmt as they were for the previous category.
                            If hidinslno.Value <> "" Then
                                If hfcopabased.Value = "G" Then
                                    DiscAmt = (modAmt * Convert.ToDouble(rmrclg.discountperc)) / 100
                                    CoAmount = (modAmt * Convert.ToDouble(rmrclg.coperc)) / 100
                                    TotalAmt = modAmt - DiscAmt
                                ElseIf hfcopabased.Value = "N" Then
                                    DiscAmt = (modAmt * Convert.ToDouble(rmrclg.discountperc)) / 100
                                    TotalAmt = modAmt - DiscAmt
                                    CoAmount = (TotalAmt * Convert.ToDouble(rmrclg.coperc)) / 100
                                ElseIf hfcopabased.Value = "D" Then

                                    CoAmount = (modAmt * Convert.ToDouble(rmrclg.coperc)) / 100
                                    DiscAmt = ((modAmt - CoAmount) * Convert.ToDouble(rmrclg.discountperc)) / 100
                                    TotalAmt = modAmt - DiscAmt
                                End If
                            Else
                                ' Without hidinslno, discount and copay are both taken on gross,
                                ' as in the "G" case.
                                DiscAmt = (modAmt * Convert.ToDouble(rmrclg.discountperc)) / 100
                                CoAmount = (modAmt * Convert.ToDouble(rmrclg.coperc)) / 100
                                TotalAmt = modAmt - DiscAmt
                            End If
                            If isVATTax = True Then
                                ' hidTaxbasedon "Y" taxes the amount after discount. Any other
                                ' value taxes the gross.
                                If hidTaxbasedon.Value = "Y" Then
                                    InTaxableAmt = TotalAmt
                                Else
                                    InTaxableAmt = modAmt
                                End If
                                ' The tax is formatted to decimalcount places and assigned back to
                                ' a Double, so it is already rounded when it reaches the branch
                                ' below.
                                TotGrandTax = FormatNumber((InTaxableAmt * Taxper / 100), decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                ' For "V" the tax is only rounded. Otherwise, when the fraction
                                ' has more than one digit and its value is odd, one smallest unit
                                ' is added. Example with two places: 12.35 becomes 12.36 while
                                ' 12.34 stays. With three places, 1.235 becomes 1.236. Other
                                ' decimalcount values are left as rounded.
                                If hidTaxenabled.Value = "V" Then
                                    TotGrandTax = System.Math.Round(TotGrandTax, decimalcount) 'Round Off
                                Else
                                    TotGrandTax = System.Math.Round(TotGrandTax, decimalcount) 'Round Off
                                    Dim taxstr As String = FormatNumber(TotGrandTax, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                                    Dim pos1 As Integer = InStr(taxstr, ".")
                                    If pos1 > 0 Then
                                        Dim taxpaise As String = Mid(taxstr, pos1 + 1)
                                        If Len(taxpaise) > 1 And (Val(taxpaise) Mod 2 <> 0) Then
                                            If decimalcount = 2 Then
                                                TotGrandTax = TotGrandTax + 0.01
                                            ElseIf decimalcount = 3 Then
                                                TotGrandTax = TotGrandTax + 0.001
                                            End If
                                        End If
                                    End If
                                End If
                            Else
                                TotGrandTax = 0
                            End If

                            ' Category tax and discount add into this row's totals.
                            istax = istax + TotGrandTax
                            discount = discount + DiscAmt
                        Next
                    End If
                    ' Both cells are parsed back below to feed the footer totals.
                    newRow("TotalTax") = FormatNumber(istax, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
                    newRow("Discount") = FormatNumber(discount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)



                    ' rent sums each row's rate, not its net, and ends up in hftotRoomRent.
                    rent = rent + RoomCalc

                    ' Totals are summed from the formatted cell text, so they match what the rows
                    ' show.
                    totalnet = totalnet + System.Convert.ToDouble(newRow("TotalNet"))
                    TotalTax = TotalTax + System.Convert.ToDouble(newRow("TotalTax"))
                    totaldiscount = totaldiscount + System.Convert.ToDouble(newRow("Discount"))

                    dtd.Rows.Add(newRow)

                Next

                Dim dta As New DataTable
                ' The rows are copied into a new table through a DataView before binding.
                Dim dtv As New DataView(dtd)
                dta = dtv.ToTable
                rptPtRoomSearch.DataSource = dta
                rptPtRoomSearch.DataBind()

            Else
                ' Binding the empty result still creates the footer, so the lookups below find
                ' their labels and show zero totals.
                rptPtRoomSearch.DataSource = dt
                rptPtRoomSearch.DataBind()
                _genFun.RunScript(Me, "ShowError('Warning','No Room Rent details.');", False)
                txtPatientID.Focus()
            End If
            '***********************************************Footer*******************************************


            Dim footertotalamt As Label
            ' The footer is the repeater's last child control. Its labels are found under that
            ' item's first child.
            footertotalamt = rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblnetItem")
            footertotalamt.Text = FormatNumber(totalnet, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)


            Dim footertotdisc As Label
            footertotdisc = rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblTotDiscount")
            footertotdisc.Text = FormatNumber(totaldiscount, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)

            Dim footerTot As Label
            footerTot = rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblTottax")
            footerTot.Text = FormatNumber(TotalTax, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            ' A non-zero tax total forces the include-tax box on and re-runs
            ' TaxSettingCalculation.
            If TotalTax > 0 Then
                chkIncludeTax.Checked = True
                TaxSettingCalculation()
            End If
            hftotRoomRent.Value = rent
            ' This is reached only after success. The next load passes an empty room-type code
            ' unless hfRtCode is set again.
            hfRtCode.Value = ""

        Catch ex As Exception
            ' After logging, the user sees a generic warning. Totals written before the failure
            ' stay on the page.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Warning','The room rent could not be worked out.');", False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns the base rate for one room slot and occupant as text. On failure it logs and
    ''' rethrows, so the caller's handler shows the warning.
    ''' </summary>
    Private Function GetRoomRentCalc(ByVal ipno As String, ByVal rmslno As String, ByVal occupby As String) As String
        Try
            Return objdisbil.GetPatientRommRentAmount(rmslno, occupby, ipno, Session("HoCode").ToString())
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Returns the base day count for one slot and occupant as text. Errors are logged and rethrown
    ''' to the caller, as in GetRoomRentCalc.
    ''' </summary>
    Private Function GetRoomDaysCalc(ByVal ipno As String, ByVal rmslno As String, ByVal occupby As String) As String
        Try
            Return objdisbil.GetPatientRommRentDays(rmslno, occupby, ipno, Session("HoCode").ToString())
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Throw
        End Try
    End Function


End Class
