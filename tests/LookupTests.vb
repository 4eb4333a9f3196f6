''' <summary>Lookups by code and by name, through RIKCompanyInfo against the register stand-in.</summary>
<Collection("stand-in")>
Public Class LookupTests
    Private ReadOnly mStandIn As StandIn

    Public Sub New(standIn As StandIn)
        mStandIn = standIn
    End Sub

    <Fact>
    Public Sub LookupByRegNoGivesTheCompanyTypedAsTextAndAsElement()
        Dim info = mStandIn.NewCompanyInfo()
        Assert.True(info.GetCompanyInfoByRegNo("90000011"))
        Dim company = Assert.Single(info.Response.ettevotjad)
        Assert.Equal("Kalameeste Kontor OU", company.nimi)
        Assert.Equal("Sadama tn 1", company.ettevotja_aadress.asukoht_ettevotja_aadressis)
        Assert.Contains("<nimi>Kalameeste Kontor OU</nimi>", info.ResponseXMLString)
        Assert.Equal("Sadama tn 1", info.ResponseXML.SelectSingleNode("ettevotjad/item/ettevotja_aadress/asukoht_ettevotja_aadressis").InnerText)
    End Sub

    <Fact>
    Public Sub ResponseCountCapsTheCompaniesButNotTheNumberFound()
        Dim info = mStandIn.NewCompanyInfo()
        info.ResponseCount = 1
        Assert.True(info.GetCompanyInfo("kalameeste"))
        Assert.Single(info.Response.ettevotjad)
        Assert.Equal("2", info.Response.leitud_ettevotjate_arv)
    End Sub

    <Fact>
    Public Sub ResponseCountZeroSendsNoCap()
        Dim info = mStandIn.NewCompanyInfo()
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
End Class
