Imports System.Net.Http
Imports System.Text

''' <summary>Changing the scheme and covering all procedures.</summary>
Public Class CoverageTests

    <Fact>
    Public Sub ChangingTheSchemeStoresItAndSplitsTheBillByIt()
        LoadBillTests.Admit("CV1")
        ' Admit gives this patient a nursing line of 1000 gross, 100 discount and 900 net. This
        ' statement puts the admission on SC1, which the page names General Scheme, and adds SC2
        ' with 10.
        Db.Execute("INSERT INTO sc_scheme VALUES ('SC2', 'Corporate Scheme', 10); INSERT INTO sc_ip_scheme VALUES ('IPCV1', 'SC1', 'MH1')")
        Dim page = LoadBillTests.Load("CV1")
        Assert.Contains(">General Scheme<", page.Html)
        page.PostBack("cmbscheme", "SC2", "BtnTemScheme", "Save")
        Assert.Contains("ShowError('Info','Scheme changed')", page.Html)
        Assert.Equal("SC2", Db.Scalar("SELECT sc_code FROM sc_ip_scheme WHERE ip_no = 'IPCV1'"))
        ' Posting the patient button again rebuilds the grid, so the line is split by the stored
        ' scheme and not by the one still picked in the list.
        page.PostBack("txtptIDserver", "Button")
        Assert.Contains(">Corporate Scheme<", page.Html)
        ' Under SC2 the net 900 splits into 90 for the patient, which is 10% of 900, and 810 on
        ' credit.
        Assert.Equal({"1000", "100", "900", "90", "810"}, LoadBillTests.Line(page, "NUR"))
    End Sub

    <Fact>
    Public Sub CoveringAllProceduresMarksTheAdmissionsProceduresCovered()
        LoadBillTests.Admit("CV2")
        Assert.Equal("{""d"":true}", CoverAll("IPCV2"))
        Assert.Equal("YY", Db.Scalar("SELECT srn_operscheme || srn_therscheme FROM sr_surgery WHERE ip_no = 'IPCV2'"))
        ' An admission number that has no surgery rows answers false.
        Assert.Equal("{""d"":false}", CoverAll("IPNONE"))
    End Sub

    ''' <summary>Calls the page method as the page script does.</summary>
    Private Shared Function CoverAll(ipNo As String) As String
        Using client As New HttpClient()
            ' The page method takes a JSON body that names its parameter and wraps its result in
            ' d. ipNo goes into that JSON text exactly as given.
            Return client.PostAsync(Browser.BaseUrl & Browser.PagePath & "/CoveredAllProcedures",
                New StringContent("{""paramData"":{""ipno"":""" & ipNo & """}}", Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
        End Using
    End Function

End Class
