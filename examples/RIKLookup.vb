' The example: looks companies up in the register through RIKCompanyInfo and prints them.
' mono RIKLookup.exe URL USERNAME PASSWORD regno|name VALUE [COUNT] [dead]
Module RIKLookup

    Function Main(args As String()) As Integer
        Dim info As New Mellaria.SAF.SAFRIKNET.RIKCompanyInfo With {.URL = args(0), .Username = args(1), .Password = args(2)}
        ' Arguments after the fifth may come in any order: "dead" also searches deleted companies,
        ' and any other value is parsed by CInt as the response count.
        For Each arg In args.Skip(5)
            If arg = "dead" Then info.SearchAlsoDeadCompanies = True Else info.ResponseCount = CInt(arg)
        Next
        Try
            ' Any exception ends the run with exit code 1 after printing LastError; mode "regno"
            ' looks up by registry code, and any other mode searches by name.
            If args(3) = "regno" Then info.GetCompanyInfoByRegNo(args(4)) Else info.GetCompanyInfo(args(4))
        Catch
            Console.WriteLine(info.LastError)
            Return 1
        End Try
        ' If the response has no company array, it is treated as empty, so only the found count is
        ' printed.
        For Each company In If(info.Response.ettevotjad, {})
            Dim address = company.ettevotja_aadress
            Console.WriteLine(String.Join(" | ", company.ariregistri_kood, company.nimi, company.ettevotja_staatus & " " & company.ettevotja_staatus_tekstina,
                If(address Is Nothing, "", address.asukoht_ettevotja_aadressis & ", " & address.indeks_ettevotja_aadressis & " " & address.asukoha_ehak_tekstina)))
        Next
        Console.WriteLine("Found: " & info.Response.leitud_ettevotjate_arv)
        Return 0
    End Function
End Module
