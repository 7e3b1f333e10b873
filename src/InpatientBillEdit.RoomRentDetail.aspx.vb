' Builds the room-rent breakdown of an inpatient bill. For each room-rent row fetched for the
' current admission, it works out a billable day count and from that the gross, discount, net,
' co-payment and optional tax amounts. It binds these rows to the room-rent detail repeater and
' writes their totals into its footer. The day count comes from the manual days field when that is
' filled, otherwise from a helper, and is then adjusted by grace-hour, same-day and half-day rules
' taken from the hospital's IP parameters. With manual days, the chosen row of the patient room
' repeater is updated, and that repeater's discount and net columns are summed into its own
' footer.
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.DIAGNOSIS.CodeMgmt
Imports System.Data.SqlClient
Imports Cylaza.Mediware.CAS.Objects.GeneralMaster
Imports Cylaza.Mediware.CAS.DBVaccess
Imports System.Data
Imports System.Web
Imports System.IO
Imports GenFun
Imports System.Web.Services
Imports System.Web.Script.Services
Imports System.Web.Script.Serialization
Imports Cylaza.Mediware.CAS.Classes
Imports System.Math
Imports System.Text
Imports System.Reflection
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Partial Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page
#Region "Get Room Rent Deatil"
    ''' <summary>
    ''' Reads its inputs from hidden fields set earlier on the page (hidipno, hfRtCode, hfRmSlno,
    ''' hfOccupBy, hfDays, hfIndex, hfcopabased). rptPtRoomSearch must already be bound, because its
    ''' items and footer are read and written after the detail rows are built.
    ''' </summary>
    Private Sub GetRoomRentDetailsView(ByVal ipno As String)

        Try
            Dim remain As New DataTable
            Dim objapproxBll As New ApproximateBLL
            Dim occupdate As DateTime
            Dim disdate As DateTime
            Dim TaxNeeded As String
            Dim occupDateTime As New DateTime
            Dim rltdate As New DateTime
            Dim dtparamMinHrs As New DataTable
            Dim halfdayflag As String = "N"
            Dim objdischargeBll As New IpDischargeBillBLL
            ' With no parameter rows the grace stays "0" hours and half-day stays "N". The "2"
            ' hour default applies only when a row exists but its column is null.
            Dim GraceHr As String = "0"
            ' These are running totals across all rows, added from each row's formatted values
            ' after the row is built.
            Dim grossitem As Decimal = 0.0
            Dim netitem As Decimal = 0.0
            Dim discountitem As Decimal = 0.0
            Dim copayitem As Decimal = 0.0
            Dim Taxamnt As Decimal = 0.0

            dtparamMinHrs = objapproxBll.GetIPParamDetails(Session("HoCode").ToString())
            If dtparamMinHrs.Rows.Count > 0 Then
                ' Only the first parameter row is read. DB nulls default to half-day room rent "N"
                ' and grace "2" hours.
                halfdayflag = IIf(IsDBNull(dtparamMinHrs.Rows(0).Item("IPC_HALFDAYROOMRENT")) = True, "N", dtparamMinHrs.Rows(0).Item("IPC_HALFDAYROOMRENT"))
                GraceHr = IIf(IsDBNull(dtparamMinHrs.Rows(0).Item("IPN_GRACEHOUR")) = True, "2", dtparamMinHrs.Rows(0).Item("IPN_GRACEHOUR"))
            End If

            Dim RommRentBaseHour As String = ""
            remain.Columns.Clear()
            remain.Rows.Clear()
            remain.Columns.Add("Slno")
            remain.Columns.Add("Category")
            remain.Columns.Add("CategoryCode")
            remain.Columns.Add("RentAmt")
            remain.Columns.Add("Days")
            remain.Columns.Add("Grossamnt")
            remain.Columns.Add("DiscountPerc")
            remain.Columns.Add("discount")
            remain.Columns.Add("netamnt")
            remain.Columns.Add("CoPerc")
            remain.Columns.Add("CopercAmt")
            remain.Columns.Add("Taxcode")
            remain.Columns.Add("Taxper")
            remain.Columns.Add("Taxamt")
            remain.Columns.Add("Insured")
            remain.Columns.Add("RT_CODE")
            remain.Columns.Add("RM_SLNO")
            remain.Columns.Add("RMC_OCCUPBY")
            remain.Columns.Add("RC_CODE")
            ' Tax is computed only when all three conditions hold: the include-tax box is ticked,
            ' tax is not disabled ("N"), and tax is required ("Y"). Otherwise each row gets zero
            ' tax.
            Dim inctaxreqd As Boolean = False
            If chkIncludeTax.Checked = True Then
                If hidTaxenabled.Value <> "N" Then
                    If hidTaxreqd.Value = "Y" Then
                        inctaxreqd = True
                    End If
                End If
            End If
            ' k is the 1-based serial shown in the Slno column and rises by one per bound row.
            Dim k As Integer = 1
            ' RoomRentDT is a page-level table keyed by admission, room type, room serial and
            ' occupant. Each of its rows becomes one detail row.
            RoomRentDT = objdisbil.GET_ROOMRENTDATA(hidipno.Value, hfRtCode.Value, hfRmSlno.Value, hfOccupBy.Value)
            ' The admission and discharge dates are parsed date-only. They feed only the same-day
            ' check further down.
            _genFun.ConvertToDate(txtadmdate.Value, occupdate, "dd/MM/yyyy")
            _genFun.ConvertToDate(txtdisdate.Value, disdate, "dd/MM/yyyy")
            For i As Integer = 0 To RoomRentDT.Rows.Count - 1
                Dim dr As DataRow = remain.NewRow
                dr("Slno") = k
                dr("Category") = RoomRentDT.Rows(i).Item("PCC_DESC").ToString()
                dr("CategoryCode") = RoomRentDT.Rows(i).Item("PC_CODE").ToString()
                dr("DiscountPerc") = RoomRentDT.Rows(i).Item("RDN_DISCOUNTPER").ToString()
                TaxNeeded = RoomRentDT.Rows(i).Item("Rmc_Taxneeded").ToString()
                Dim loop_Patient As New DataTable
                Dim RoomRent As String = GetRoomRentCalc(hidipno.Value.Trim(), RoomRentDT.Rows(i).Item("RM_SLNO").ToString(), RoomRentDT.Rows(i).Item("RMC_OCCUPBY").ToString())
                Dim totRoomDays As String = "0"
                ' A non-empty hfDays is a manual day count and overrides the helper's calculation.
                ' It is re-applied after each adjustment below, so it always wins.
                If hfDays.Value <> "" Then
                    totRoomDays = Val(hfDays.Value)
                Else
                    totRoomDays = GetRoomDaysCalc(hidipno.Value.Trim(), RoomRentDT.Rows(i).Item("RM_SLNO").ToString(), RoomRentDT.Rows(i).Item("RMC_OCCUPBY").ToString())
                End If
                ' occupDateTime is passed as it stands: DateTime.MinValue for the first row, and
                ' the previous row's occupancy time for later rows.
                loop_Patient = objapproxBll.GetPatientRommRentDetail(RoomRentDT.Rows(i).Item("rm_slno"), RoomRentDT.Rows(i).Item("RMC_OCCUPBY").ToString(), hidipno.Value.Trim(), Session("HoCode").ToString, occupDateTime, DateTime.MinValue)
                If loop_Patient.Rows.Count > 0 Then
                    ' Only the first occupancy record is used for the occupancy and release times.
                    _genFun.ConvertToDate(loop_Patient.Rows(0).Item("RMD_OCCUPDATE"), occupDateTime, "dd/MM/yyyy hh:mm:ss tt")
                    _genFun.ConvertToDate(loop_Patient.Rows(0).Item("RMD_RELESEDATE"), rltdate, "dd/MM/yyyy hh:mm:ss tt")
                    RommRentBaseHour = objapproxBll.GetRommRentBaseHour()
                    If RommRentBaseHour = "" Then
                        RommRentBaseHour = "0"
                    End If
                    If IsDBNull(loop_Patient.Rows(0).Item("RMD_RELESEDATE")) Then
                        rltdate = objapproxBll.GetRommRentBaseHour()
                        If RommRentBaseHour <> "" Then
                            _genFun.ConvertToDate(RommRentBaseHour, rltdate, "dd/MM/yyyy hh:mm:ss tt")
                        End If

                    End If
                    Dim RoomBaseHr As String = objapproxBll.GetRoomRentBaseHr.ToString()

                    Dim HalfDay As String = objdischargeBll.GetIsHalfDayFromBed(RoomRentDT.Rows(i).Item("BD_CODE").ToString()).ToString()
                    ' The extra-day rule applies only when half-day rent is off, the release type
                    ' is "D", the occupant is "P", and the bed is not a half-day bed.
                    If halfdayflag = "N" Then
                        If loop_Patient.Rows(0).Item("RMC_RELESETYPE").ToString() = "D" And RoomRentDT.Rows(i).Item("RMC_OCCUPBY").ToString() = "P" And HalfDay = "N" Then
                            If occupDateTime.Date <> rltdate.Date Then
                                If occupDateTime.TimeOfDay < rltdate.TimeOfDay Then
                                    ' Only whole hours are compared, after the grace hours are
                                    ' added. Example: occupied at 10:00 and released at 14:00 on a
                                    ' later date, with grace 2, gives 12 < 14, so one day is
                                    ' added. A release at 11:30 gives hour 11, so no day is added.
                                    ' Adding the grace can wrap past midnight, for example 23:00 +
                                    ' 2 gives hour 1.
                                    If occupDateTime.AddHours(GraceHr).TimeOfDay.Hours < rltdate.TimeOfDay.Hours Then
                                        totRoomDays = Convert.ToDecimal(totRoomDays) + 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If hfDays.Value <> "" Then totRoomDays = Val(hfDays.Value)
                    ' Admission and discharge on the same date, with release type "D" and a base
                    ' rent hour of 0, bill one day when the days value is 0.
                    If totRoomDays = 0 And occupdate.Date = disdate.Date And loop_Patient.Rows(0).Item("RMC_RELESETYPE").ToString() = "D" And Convert.ToDouble(RoomBaseHr) = 0 Then
                        totRoomDays = 1
                    End If
                End If
                Dim duedays As String
                ' duedays holds the stay length as TimeSpan text. Only its hours and minutes
                ' components are read below, not the total length.
                duedays = (rltdate - occupDateTime).ToString()
                Dim CalcRoom As String
                ' A bed-code flag of "Y" enables the half-day addition. It also keeps the row out
                ' of slab-based tax.
                CalcRoom = objapproxBll.GetRoomTypeCalc(RoomRentDT.Rows(i).Item("bd_code"))
                If CalcRoom = "Y" Then
                    ' Example: a stay of 2 days 5 h 30 min has Hours 5, which is 12 or less, and
                    ' Minutes 30, which is not zero, so 0.5 day is added. A stay of 2 days 5 h 0
                    ' min adds nothing.
                    If (TimeSpan.Parse(duedays).Hours <= 12) And Not TimeSpan.Parse(duedays).Minutes = 0 Then
                        Dim subdays As Double = 0.5
                        totRoomDays = System.Convert.ToDouble(totRoomDays) + subdays
                    End If
                End If
                ' When half-day room rent is on ("Y"), a count of zero or less gets 0.5 added, so
                ' such a stay still bills half a day.
                If halfdayflag = "Y" And (Convert.ToDouble(totRoomDays) <= 0) Then
                    totRoomDays = System.Convert.ToDouble(totRoomDays) + 0.5
                End If
                dr("RentAmt") = FormatNumber(Convert.ToDouble(RoomRentDT.Rows(i).Item("RDN_AMOUNT").ToString()), decimalcount, , , TriState.False)
                If hfDays.Value <> "" Then
                    dr("Days") = Val(hfDays.Value)
                    totRoomDays = Val(hfDays.Value)
                Else
                    dr("Days") = totRoomDays
                End If
                ' Gross is days times the rent rate. Example: 2.5 days at 1200 gives 3000.
                dr("Grossamnt") = FormatNumber(Convert.ToDouble(totRoomDays) * Convert.ToDouble(RoomRentDT.Rows(i).Item("RDN_AMOUNT").ToString()), decimalcount, , , TriState.False)
                dr("DiscountPerc") = RoomRentDT.Rows(i).Item("RDN_DISCOUNTPER").ToString()

                ' Discount is gross times the discount percent divided by 100. Example: 3000 at
                ' 10% gives 300, so net is 2700.
                dr("discount") = FormatNumber(((Convert.ToDouble(totRoomDays) * Convert.ToDouble(RoomRentDT.Rows(i).Item("RDN_AMOUNT").ToString()) * Convert.ToDouble(RoomRentDT.Rows(i).Item("RDN_DISCOUNTPER").ToString())) / 100), decimalcount, , , TriState.False)
                dr("netamnt") = FormatNumber(System.Convert.ToDouble(dr("Grossamnt")) - System.Convert.ToDouble(dr("discount")), decimalcount, , , TriState.False)
                dr("CoPerc") = IIf(IsDBNull(RoomRentDT.Rows(i).Item("IP_COPAYMENTOER")) = True, "0.00", RoomRentDT.Rows(i).Item("IP_COPAYMENTOER"))
                Dim copayRate = IIf(IsDBNull(RoomRentDT.Rows(i).Item("IP_COPAYMENTOER")) = True, "0.00", RoomRentDT.Rows(i).Item("IP_COPAYMENTOER"))
                Dim copayamnt As Object
                ' The co-payment basis decides what the co-payment percent applies to. "G" applies
                ' it to gross. "D" applies it to gross and then recomputes the discount on gross
                ' minus co-payment. Any other value applies it to net.
                If hfcopabased.Value = "G" Then
                    copayamnt = ((Convert.ToDouble(dr("Grossamnt")) * Convert.ToDouble(copayRate)) / 100)
                ElseIf hfcopabased.Value = "D" Then
                    copayamnt = ((Convert.ToDouble(dr("Grossamnt")) * Convert.ToDouble(copayRate)) / 100)
                    ' Example for "D": gross 3000 with 20% co-payment gives 600. A 10% discount on
                    ' 2400 gives 240, so net is 2760.
                    dr("discount") = ((Convert.ToDouble((dr("Grossamnt") - copayamnt)) * Convert.ToDouble(RoomRentDT.Rows(i).Item("RDN_DISCOUNTPER").ToString())) / 100)
                    dr("netamnt") = FormatNumber(System.Convert.ToDouble(dr("Grossamnt")) - System.Convert.ToDouble(dr("discount")), decimalcount, , , TriState.False)
                Else
                    copayamnt = ((Convert.ToDouble(dr("netamnt")) * Convert.ToDouble(copayRate)) / 100)
                End If
                ' Only an exact "N" scheme marks the row uninsured. Empty or other values mark it
                ' insured.
                If RoomRentDT.Rows(i).Item("RPC_SCHEME").ToString() = "N" Then
                    dr("Insured") = "N"
                Else
                    dr("Insured") = "Y"
                End If
                Dim rmc_taxper As Double = IIf(IsDBNull(RoomRentDT.Rows(i).Item("Taxper")) = True, "0.00", RoomRentDT.Rows(i).Item("Taxper"))
                Dim rmc_taxcode As String = IIf(IsDBNull(RoomRentDT.Rows(i).Item("Rmc_Taxcode")) = True, "0.00", RoomRentDT.Rows(i).Item("Rmc_Taxcode"))
                Dim RoomRentTaxcal As String = IIf(IsDBNull(RoomRentDT.Rows(i).Item("Rmc_Taxonnet")) = True, "Y", RoomRentDT.Rows(i).Item("Rmc_Taxonnet"))
                If inctaxreqd = True Then
                    Dim calamt As Double
                    Dim Itemtaxamt As Double
                    ' The tax base is net when Rmc_Taxonnet is "Y" or null, and gross otherwise.
                    If RoomRentTaxcal = "Y" Then
                        calamt = System.Convert.ToDouble(dr("netamnt"))
                    Else
                        calamt = System.Convert.ToDouble(dr("Grossamnt"))
                    End If
                    Dim DtSlab As New DataTable
                    ' With slab tax on, a room that is not half-day-calculated and tax needed "Y",
                    ' the tax code and percent come from the first slab that matches the rent
                    ' amount. They replace the room's own values.
                    If hidTaxwithslab.Value = "Y" And CalcRoom <> "Y" And TaxNeeded = "Y" Then
                        DtSlab = objdisbil.GetSlabDetails(dr("RentAmt"))
                        If DtSlab.Rows.Count > 0 Then
                            Dim Txcode As String = IIf(IsDBNull(DtSlab.Rows(0).Item("Rsc_Txcode")) = True, "", DtSlab.Rows(0).Item("Rsc_Txcode"))
                            Dim Taxper As String = IIf(IsDBNull(DtSlab.Rows(0).Item("Txn_Salper")) = True, "", DtSlab.Rows(0).Item("Txn_Salper"))
                            rmc_taxcode = Txcode
                            rmc_taxper = Taxper
                        End If
                    End If

                    ' Example: a net base of 2700 at 12% gives 324, rounded to decimalcount
                    ' places.
                    Itemtaxamt = FormatNumber((calamt * rmc_taxper) / 100, decimalcount, , , TriState.False)

                    dr("Taxcode") = rmc_taxcode
                    dr("Taxper") = FormatNumber(rmc_taxper, 2)
                    dr("Taxamt") = FormatNumber(Itemtaxamt, decimalcount, , , TriState.False)
                Else
                    dr("Taxcode") = ""
                    dr("Taxper") = 0
                    dr("Taxamt") = 0
                End If
                dr("CopercAmt") = FormatNumber(copayamnt, decimalcount, , , TriState.False)
                dr("RT_CODE") = RoomRentDT.Rows(i).Item("RT_CODE").ToString()
                dr("RC_CODE") = RoomRentDT.Rows(i).Item("RC_CODE").ToString()
                dr("RM_SLNO") = RoomRentDT.Rows(i).Item("RM_SLNO").ToString()
                dr("RMC_OCCUPBY") = RoomRentDT.Rows(i).Item("RMC_OCCUPBY").ToString()
                remain.Rows.Add(dr)
                k = k + 1
                ' The totals are taken from the row's stored text. For the "D" basis, this
                ' includes the recomputed discount.
                grossitem = grossitem + Convert.ToDouble(dr("Grossamnt"))
                netitem = netitem + Convert.ToDouble(dr("netamnt"))
                discountitem = discountitem + Convert.ToDouble(dr("discount"))
                copayitem = copayitem + Convert.ToDouble(dr("CopercAmt"))
                Taxamnt = Taxamnt + Convert.ToDouble(dr("Taxamt"))
            Next
            rptRoomRentDetl.DataSource = remain
            rptRoomRentDetl.DataBind()
            For gv As Integer = 0 To rptRoomRentDetl.Items.Count - 1
                ' The insured checkbox is enabled only when a scheme code is present in either
                ' hidden field.
                If hidsccode.Value <> "" Or hdnsccode.Value <> "" Then
                    CType(rptRoomRentDetl.Items(gv).FindControl("chkInsured"), HtmlInputCheckBox).Disabled = False
                Else
                    CType(rptRoomRentDetl.Items(gv).FindControl("chkInsured"), HtmlInputCheckBox).Disabled = True
                End If
            Next
            If hfDays.Value <> "" Then
                ' hfIndex must be a valid row index of rptPtRoomSearch. That row receives the
                ' manual days and this call's tax and discount totals, with two decimals,
                ' before the footer sums the rows.
                CType(rptPtRoomSearch.Items(Convert.ToInt32(hfIndex.Value)).FindControl("lblDays"), TextBox).Text = FormatNumber(hfDays.Value, 2)
                CType(rptPtRoomSearch.Items(Convert.ToInt32(hfIndex.Value)).FindControl("hfRmDays"), HtmlInputHidden).Value = FormatNumber(hfDays.Value, 2)
                CType(rptPtRoomSearch.Items(Convert.ToInt32(hfIndex.Value)).FindControl("txtTotalTax"), TextBox).Text = FormatNumber(Taxamnt, 2)
                CType(rptPtRoomSearch.Items(Convert.ToInt32(hfIndex.Value)).FindControl("txtDiscount"), TextBox).Text = FormatNumber(discountitem, 2)
            End If
            Dim tempnetamt As Decimal = 0.0
            Dim tempdiscamt As Decimal = 0.0
            ' Every patient room row is summed, not only the one just edited. Empty or non-numeric
            ' text in these boxes throws, and the catch below handles it.
            For i As Integer = 0 To rptPtRoomSearch.Items.Count - 1
                tempnetamt = tempnetamt + (Convert.ToDouble(CType(rptPtRoomSearch.Items(i).FindControl("txtTotalNet"), TextBox).Text))
                tempdiscamt = tempdiscamt + (Convert.ToDouble(CType(rptPtRoomSearch.Items(i).FindControl("txtDiscount"), TextBox).Text))

            Next

            ' The footer is the last control of the repeater. A repeater without a footer holding
            ' these textboxes makes the cast fail, which is logged and reported below.
            CType(rptRoomRentDetl.Controls(rptRoomRentDetl.Controls.Count - 1).Controls(0).FindControl("lblGrossAmount"), TextBox).Text = FormatNumber(grossitem, decimalcount, , , TriState.False)
            CType(rptRoomRentDetl.Controls(rptRoomRentDetl.Controls.Count - 1).Controls(0).FindControl("lblnetItem"), TextBox).Text = FormatNumber(netitem, decimalcount, , , TriState.False)
            CType(rptRoomRentDetl.Controls(rptRoomRentDetl.Controls.Count - 1).Controls(0).FindControl("lblCocession"), TextBox).Text = FormatNumber(discountitem, decimalcount, , , TriState.False)
            CType(rptRoomRentDetl.Controls(rptRoomRentDetl.Controls.Count - 1).Controls(0).FindControl("lblCoapymentamt"), TextBox).Text = FormatNumber(copayitem, decimalcount, , , TriState.False)
            CType(rptRoomRentDetl.Controls(rptRoomRentDetl.Controls.Count - 1).Controls(0).FindControl("txtTottax"), TextBox).Text = FormatNumber(Taxamnt, decimalcount, , , TriState.False)
            ' The patient room footer shows repeater-wide discount and net sums, while the detail
            ' footer above shows only this call's rows.
            CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblTotDiscount"), Label).Text = FormatNumber(tempdiscamt, decimalcount, , , TriState.False)
            CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblnetItem"), Label).Text = FormatNumber(tempnetamt, decimalcount, , , TriState.False)
        Catch ex As Exception

            ' Exceptions are logged and reported, not rethrown, so the page renders whatever
            ' was bound before the failure.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            ' ShowError runs on the client and shows the user a warning in place of the failed
            ' figures.
            _genFun.RunScript(Me, "ShowError('Warning','The room rent detail could not be worked out.');", False)
        End Try
    End Sub
#End Region
End Class
