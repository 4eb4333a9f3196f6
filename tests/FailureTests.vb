''' <summary>Failures and the connection settings, through RIKCompanyInfo against the register stand-in.</summary>
<Collection("stand-in")>
Public Class FailureTests
    Private ReadOnly mStandIn As StandIn

    Public Sub New(standIn As StandIn)
        mStandIn = standIn
    End Sub

    <Fact>
    Public Sub RefusedLookupGoesToLastErrorTheLogAndTheCaller()
        Dim appData = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        IO.Directory.CreateDirectory(IO.Path.Combine(appData, "Mellaria\SAF\RIK"))
        Dim info = mStandIn.NewCompanyInfo()
        info.Password = "wrong"
        Assert.ThrowsAny(Of Exception)(Sub() info.GetCompanyInfoByRegNo("90000011"))
        Assert.StartsWith("Access denied", info.LastError)
        Dim logLine = IO.File.ReadAllLines(IO.Path.Combine(appData, "Mellaria\SAF\RIK\RIKCompanyInfo.log")).Last()
        Assert.EndsWith("step 20: " & info.LastError, logLine)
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
        info.URL = "https://localhost:" & StandIn.FreePort() & "/"
        Assert.True(info.GetCompanyInfoByRegNo("90000011"))
        info.Init()
        Assert.ThrowsAny(Of Exception)(Sub() info.GetCompanyInfoByRegNo("90000011"))
    End Sub
End Class
