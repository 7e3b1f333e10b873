Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>Search criteria for HospitalBLL.Retrieve; an empty one returns every hospital.</summary>
    Public Class Criteria
    End Class

    ''' <summary>One hospital row, as HospitalBLL.Retrieve returns it.</summary>
    Public Class HospitalDto
        Public Property HospitalDecimal As Integer
    End Class

    ''' <summary>Hospital-wide settings read by SettingsBLL.GetHospitalSettings.</summary>
    Public Class HospitalSettingsDto
        Public Property WebImagePath As String
    End Class

    ''' <summary>Header values of a discharge bill that the page hands to the BLL.</summary>
    Public Class DischargebillDto
        Public Property SC_CODE As String
    End Class

    ''' <summary>Audit entry passed along with a saved edit.</summary>
    Public Class ApplogDto
    End Class

    ''' <summary>A procedure bill header, or one of its lines in billEditDtoList, sent to SaveBillEditLabBill.</summary>
    Public Class BillEditDto
        Public Property APC_BEFORE As String
        Public Property billEditDtoList As List(Of BillEditDto)
        Public Property BMC_RECEDITED As String
        Public Property BMC_SLNO As String
        Public Property BMN_COLLECTED As String
        Public Property BMN_CREDIT As String
        Public Property BMN_DISAMT As String
        Public Property BMN_DISPER As String
        Public Property BMN_GROAMT As String
        Public Property BMN_NETAMT As String
        Public Property MH_CODE As String
        Public Property Pt_no As String
        Public Property RPN_COPAYMENT As String
        Public Property RPN_PTPAYABLE As String
        Public Property RPN_TOTCOPAYMENT As String
        Public Property UserCode As String
    End Class

    ''' <summary>One room-rent category line of an admission, sent to UpdateRoomRentDetl.</summary>
    Public Class RoomRentdetlDto
        Public Property coperc As String
        Public Property discountperc As String
        Public Property ipno As String
        Public Property mhcode As String
        Public Property pccode As String
        Public Property rccode As String
        Public Property rdnamount As String
        Public Property rmcoccupby As String
        Public Property rmslno As String
        Public Property rpcscheme As String
        Public Property rtcode As String
        Public Property Taxcode As String
        Public Property Taxonnet As String
        Public Property Taxper As String
        Public Property Taxsplit1 As String
        Public Property Taxsplit1ch As String
        Public Property Taxsplit1cr As String
        Public Property Taxsplit2 As String
        Public Property Taxsplit2ch As String
        Public Property Taxsplit2cr As String
        Public Property Taxsplitper As String
        Public Property Tottax As String
        Public Property Tottaxch As String
        Public Property Tottaxcr As String
    End Class

End Namespace
