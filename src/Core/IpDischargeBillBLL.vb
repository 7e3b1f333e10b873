Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Discharge-bill data of an admission: parameters, masters and the charges the bill summary is built from.</summary>
    Partial Public Class IpDischargeBillBLL

        ''' <summary>IP parameters of the hospital, with the descriptions of the operation and theatre categories.</summary>
        Public Function GET_IPPARAMDATA(hoCode As String) As DataTable
            Return DbAccess.Table("SELECT p.*, o.pcc_desc AS operdesc, t.pcc_desc AS therdesc FROM ipc_param p " &
                "LEFT JOIN pcc_category o ON o.pc_code = p.ipc_oper LEFT JOIN pcc_category t ON t.pc_code = p.ipc_ther WHERE p.mh_code = @p0", hoCode)
        End Function

        ''' <summary>The OP parameters, whose OPC_PAYROLL is the staff-credit customer.</summary>
        Public Function GetStaffcreditcustomer() As DataTable
            Return DbAccess.Table("SELECT opc_payroll FROM opc_param ORDER BY mh_code")
        End Function

        ''' <summary>Every scheme, by name.</summary>
        Public Function GetScheme() As DataTable
            Return DbAccess.Table("SELECT sc_code AS schemecode, scc_desc AS schemename FROM sc_scheme ORDER BY scc_desc")
        End Function

        Public Function GET_PATIENTDATA(patientId As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetRoomCategoryList(ipNo As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_IPADMISDATA(ipNo As String, hoCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_DMCSLNO(hoCode As String) As String
            Throw New NotImplementedException()
        End Function

        Public Function GetPatientInsurance(ipNo As String, hoCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetPatientScheme(ipNo As String, hoCode As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_SERVICEDATA(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_VISITDATA(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_LABBILLDATA(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_PHARMACYDATA(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_surgeryotherDATA(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_patsurdetldata(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_patsurgDATA(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_ROOMRENTDATA(ipNo As String, rtCode As String, rmSlno As String, occupBy As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GET_PBILLDATA(ipNo As String, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetMainSurgeryDetails(ipNo As String, hoCode As String, calDate As Date, dmcSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetOtherSurgery(ipNo As String, hoCode As String, srSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

        Public Function GetSurgeryProcedureDetails(ipNo As String, hoCode As String, srSlno As String) As DataTable
            Throw New NotImplementedException()
        End Function

    End Class

End Namespace
