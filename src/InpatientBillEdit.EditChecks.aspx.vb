' Supports the inpatient bill edit page with helpers that run before a bill is edited or deleted.
' Every helper works on the bill whose serial is held in hddmcslnoforprint and on the patient ID
' in txtPatientID. GetRoomRentDetailsOnEdit fills the room rent repeater and writes the net total
' into its footer. CheckOnDeleteOrEdit runs a fixed chain of guards and returns False at the first
' one that fails, after showing a warning through a client script. DisableButton locks the grid
' buttons, and the tax button passes its work to TaxSettingCalculation.
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls

Partial Public Class IP_InpatientBillEdit
    Inherits System.Web.UI.Page

#Region "FUNCTION"

#Region "FunctionGetRoomRentDetailsOnEdit"

    ''' <summary>
    ''' FunctionGetRoomRentDetailsOnEdit
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub GetRoomRentDetailsOnEdit()
        Try
            Dim dt As DataTable
            ' When the table comes back empty, the repeater's visibility and its old data are left
            ' as they were.
            dt = objdisbil.GetRoomRentDetailsOnEdit(hddmcslnoforprint.Value)
            If dt.Rows.Count > 0 Then
                rptPtRoomSearch.Visible = True
                rptPtRoomSearch.DataSource = dt
                rptPtRoomSearch.DataBind()

                Dim totoRentItems As Double
                ' The empty filter makes Compute add up Totalnet over every row, so rows of 1200
                ' and 800 give 2000.
                totoRentItems = dt.Compute("sum(Totalnet)", "")
                ' The last control in the repeater is taken to be the footer, and its label gets
                ' the total. The total is shown with decimalcount decimals and no digit grouping,
                ' so 2000 with decimalcount 2 shows as "2000.00".
                CType(rptPtRoomSearch.Controls(rptPtRoomSearch.Controls.Count - 1).Controls(0).FindControl("lblnetItem"), Label).Text = FormatNumber(totoRentItems, decimalcount, TriState.UseDefault, TriState.UseDefault, TriState.False)
            End If

        Catch ex As Exception
            ' The error is logged and not rethrown, so the page keeps running without the room
            ' rent data.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

#End Region

#Region "Function CheckOnDeleteOrEdit"
    ''' <summary>
    ''' The mode text is placed into each warning, so "Edit" gives "Cannot Edit.Already payment
    ''' made". The checks run in order: cancelled, paid, readmitted, posted, duplicate bill, credit
    ''' note, pending transfer, then an edit lock held by another user.
    ''' </summary>
    Private Function CheckOnDeleteOrEdit(ByVal mode As String) As Boolean
        Dim getstatus As String

        Dim cnt As Integer
        Dim PostFlg, getmodule, strCncrnote As String
        Dim dtnew, dtcheck As DataTable
        Dim getUserIdforedit, getMachine, GetOSUser, getEdusercode, getMachineforedit, GetOSUserForEdit, edusercodeforedit As String
        Try
            '-------Checking status For Cancell Bill on Click Of Edit Button-------

            If lblcancel.InnerText = "Cancelled" Then
                _genFun.RunScript(Me, "ShowError('Warning','Bill already cancelled.');", False)
                txtPatientID.Focus()
                Return False
            End If

            '-------Cheking Status For Discharged Bill on Edit Button Click-------

            Dim receiptamt As String = objdisbil.GetReceiptAmount(hddmcslnoforprint.Value, Session("HoCode").ToString())

            ' A receipt amount that cannot be read as a number throws, which ends in the catch
            ' block and returns False.
            If Convert.ToDouble(receiptamt) > 0 Then
                _genFun.RunScript(Me, "ShowError('Warning','Cannot " + mode + ".Already payment made');", False)
                txtPatientID.Focus()
                Return False
            End If

            '--------Checking Status Of Readmitted Patient for current Bill-------

            getstatus = objdisbil.CheckDuplicateIpNo(txtPatientID.Value.Trim(), Session("HoCode").ToString())

            ' CheckDuplicateIpNo returns "N" when the patient has been admitted again, and the
            ' bill then stays locked.
            If getstatus = "N" Then
                _genFun.RunScript(Me, "ShowError('Warning','Patient Already Re-Admitted.Cannot " + mode + "');", False)
                txtPatientID.Focus()
                Return False
            End If

            '-----------'Getting FaPosting Flag

            PostFlg = objdisbil.CheckPostingOfIP(hddmcslnoforprint.Value.Trim())

            If PostFlg = "1" Then
                _genFun.RunScript(Me, "ShowError('Warning','Cannot " + mode + " this bill.FA posting had done');", False)
                txtPatientID.Focus()
                Return False
            End If

            'Checking system duplicate

            cnt = objdisbil.CheckDuplicateBill(txtPatientID.Value.Trim(), hidipno.Value)

            If cnt > 0 Then
                _genFun.RunScript(Me, "ShowError('Warning','Cannot " + mode + " this bill, Already another bill is raised.');", False)
                txtPatientID.Focus()
                Return False
            End If

            'Checking Duplicate Credit Note Given

            strCncrnote = objdisbil.CheckCreditnotetatus(hddmcslnoforprint.Value.Trim())

            If Convert.ToDouble(strCncrnote) > 0 Then
                _genFun.RunScript(Me, "ShowError('Warning','Cannot " + mode + " Credit Note Given.');", False)
                txtPatientID.Focus()
                Return False
            End If

            'checking counts of mcsl if occuring more than once in Trans tool pending

            getmodule = objdisbil.GetModuleCount(hddmcslnoforprint.Value.Trim())

            ' Once the module count is positive, this branch always returns False. The other
            ' user's details only decide which message is shown.
            If Convert.ToDouble(getmodule) > 0 Then
                dtcheck = objdisbil.Checksystem(hddmcslnoforprint.Value.Trim())

                If dtcheck.Rows.Count > 0 Then
                    getMachine = dtcheck.Rows(0).Item("trc_MACHINE").ToString()
                    GetOSUser = dtcheck.Rows(0).Item("trc_OSUSER").ToString()
                    getEdusercode = dtcheck.Rows(0).Item("trc_EDUSCODE").ToString()
                    getUserIdforedit = objdisbil.GetUserById(getEdusercode)

                    ' A pending entry held by a different user code gives a message that names
                    ' that user, the machine and the OS user.
                    If getEdusercode <> Session("UserCode").ToString() Then

                        _genFun.RunScript(Me, "ShowError('Warning','This Discharge Bill is taken for refund by " + getUserIdforedit + " Machine : " + getMachine + " OS User : " + GetOSUser + "');", False)
                        txtPatientID.Focus()
                        Return False

                    End If

                End If

                ' This point is reached when Checksystem returns no rows or when the entry belongs
                ' to the current user.
                _genFun.RunScript(Me, "ShowError('Warning','Cannot " + mode + " this bill, Already another bill is raised.');", False)
                txtPatientID.Focus()
                Return False
            End If

            '---------If uploaded bill is not still finally aved

            dtnew = objdisbil.ChecksystemDetails(hddmcslnoforprint.Value)

            If dtnew.Rows.Count > 0 Then
                getMachineforedit = dtnew.Rows(0).Item("trc_MACHINE").ToString()
                GetOSUserForEdit = dtnew.Rows(0).Item("trc_OSUSER").ToString()
                edusercodeforedit = dtnew.Rows(0).Item("trc_EDUSCODE").ToString()

                ' An empty machine name is read as no active edit lock, so the check passes.
                If getMachineforedit <> "" Then

                    getUserIdforedit = objdisbil.GetUserById(edusercodeforedit)

                    ' A lock held by the current user does not block them, so a user can reopen a
                    ' bill they are already editing.
                    If edusercodeforedit <> Session("UserCode").ToString() Then

                        _genFun.RunScript(Me, "ShowError('Warning','Bill is already taken for editing by " + getUserIdforedit + " Machine : " + getMachineforedit + " OS User : " + GetOSUserForEdit + "');", False)
                        txtPatientID.Focus()
                        Return False

                    End If

                End If

            End If

            ' True is returned only after every guard has passed.
            Return True

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        ' Any exception inside the checks ends here, so a failure counts as the action not being
        ' allowed.
        Return False
    End Function

#End Region

#Region "Disable Button"

    ''' <summary>
    ''' Disabling GridButtons
    ''' </summary>
    ''' <remarks></remarks>

    Private Sub DisableButton()

        rrbtn.Disabled = True
        serbtn.Disabled = True
        visbtn.Disabled = True
        surbtn.Disabled = True
        advbtn.Disabled = True
        phybtn.Disabled = True
        prcbtn.Disabled = True
        chgbtn.Disabled = True
        ' The label records "D" so the disabled state of the buttons can be read back later.
        lblbtsts.Text = "D"

    End Sub

#End Region

#End Region


#Region "Event"

#Region "btnTaxSetting_Click"

    ''' <summary>
    ''' The tax recalculation logs its own errors and tells the user of them.
    ''' </summary>
    Protected Sub btnTaxSetting_Click(sender As Object, e As EventArgs) Handles btnTaxSetting.Click
        Try
            TaxSettingCalculation()
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub

#End Region

#End Region

End Class
