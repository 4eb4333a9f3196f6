''' <summary>The library's jobs, through RIKCompanyInfo against the register stand-in.</summary>
Public Class RIKCompanyInfoTests
    Implements IClassFixture(Of StandIn)

    Private ReadOnly mStandIn As StandIn

    Public Sub New(standIn As StandIn)
        mStandIn = standIn
    End Sub

    <Fact>
    Public Sub LookupByRegNoGivesTheCompanyTypedAsTextAndAsElement()
        Dim info = mStandIn.NewCompanyInfo()
        ' Each check reads the same single company in a different form: the typed Response, the
        ' raw reply text, and ResponseXML queried by a path from the reply's root.
        Assert.True(info.GetCompanyInfoByRegNo("90000011"))
        Dim company = Assert.Single(info.Response.ettevotjad)
        Assert.Equal("Kalameeste Kontor OU", company.nimi)
        Assert.Equal("Sadama tn 1", company.ettevotja_aadress.asukoht_ettevotja_aadressis)
        Assert.Contains("<nimi>Kalameeste Kontor OU</nimi>", info.ResponseXMLString)
        Assert.Equal("Sadama tn 1", info.ResponseXML.SelectSingleNode("ettevotjad/item/ettevotja_aadress/asukoht_ettevotja_aadressis").InnerText)
    End Sub

    <Fact>
    Public Sub ResponseCountCapsTheCompaniesButNotTheNumberFoundAndZeroSendsNoCap()
        Dim info = mStandIn.NewCompanyInfo()
        info.ResponseCount = 1
        Assert.True(info.GetCompanyInfo("kalameeste"))
        Assert.Single(info.Response.ettevotjad)
        Assert.Equal("2", info.Response.leitud_ettevotjate_arv)
        info.ResponseCount = 0
        Assert.True(info.GetCompanyInfo("kalameeste"))
        Assert.Equal(2, info.Response.ettevotjad.Length)
    End Sub

    <Fact>
    Public Sub DeletedCompaniesComeOnlyWhenAskedFor()
        Dim info = mStandIn.NewCompanyInfo()
        Assert.True(info.GetCompanyInfo("Laod"))
        Assert.Equal("0", info.Response.leitud_ettevotjate_arv)
        info.SearchAlsoDeadCompanies = True
        Assert.True(info.GetCompanyInfo("Laod"))
        Assert.Equal("K", Assert.Single(info.Response.ettevotjad).ettevotja_staatus)
    End Sub

    ' Failures and the connection settings.
    <Fact>
    Public Sub RefusedLookupGoesToLastErrorTheLogAndTheCaller()
        Dim appData = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        IO.Directory.CreateDirectory(IO.Path.Combine(appData, "Mellaria\SAF\RIK"))
        Dim log = IO.Path.Combine(appData, "Mellaria\SAF\RIK\RIKCompanyInfo.log")
        ' Lines already in the log are counted first, so the test checks only the one line this
        ' failure appends, even when earlier runs left a log behind.
        Dim linesBefore = If(IO.File.Exists(log), IO.File.ReadAllLines(log).Length, 0)
        Dim info = mStandIn.NewCompanyInfo()
        info.Password = "wrong"
        Assert.ThrowsAny(Of Exception)(Sub() info.GetCompanyInfoByRegNo("90000011"))
        Assert.StartsWith("Access denied", info.LastError)
        Dim newLine = Assert.Single(IO.File.ReadAllLines(log).Skip(linesBefore))
        Assert.EndsWith("step 20: " & info.LastError, newLine)
    End Sub

    <Fact>
    Public Sub EmptyCredentialsBecomeTheDefaultsAndAreRefused()
        Dim info As New RIKCompanyInfo With {.URL = mStandIn.URL}
        Assert.ThrowsAny(Of Exception)(Sub() info.GetCompanyInfoByRegNo("90000011"))
        Assert.Equal("<username>", info.Username)
        Assert.Equal("<password>", info.Password)
        Assert.StartsWith("Access denied", info.LastError)
    End Sub

    <Fact>
    Public Sub MissingCriterionFaultReachesLastError()
        Dim info = mStandIn.NewCompanyInfo()
        Assert.ThrowsAny(Of Exception)(Sub() info.GetCompanyInfo(""))
        Assert.StartsWith("Search criterion missing", info.LastError)
    End Sub

    <Fact>
    Public Sub ChangedURLReachesTheClientOnlyAfterInit()
        Dim info = mStandIn.NewCompanyInfo()
        Assert.True(info.GetCompanyInfoByRegNo("90000011"))
        ' Nothing listens on the new port, yet the next lookup is expected to succeed, so the
        ' client keeps the old URL until Init runs, after which the lookup is expected to fail.
        info.URL = "https://localhost:" & StandIn.FreePort() & "/"
        Assert.True(info.GetCompanyInfoByRegNo("90000011"))
        info.Init()
        Assert.ThrowsAny(Of Exception)(Sub() info.GetCompanyInfoByRegNo("90000011"))
    End Sub
End Class
