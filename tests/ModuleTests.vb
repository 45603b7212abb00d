Imports System.IO
Imports pelnodexModCommon
Imports Xunit

''' <summary>The result-string and helper calls of modKOCES and modFDIK, as a caller calls them.</summary>
Public Class ModuleTests

    Private ReadOnly base As String = NewBase()

    Private Shared ReadOnly Response As String() = {
        "CardNo=9410-61**-****-1234", "CardName=BC카드", "CardDate=20261215", "AppNo=30001234", "Halbu=03",
        "BalCode=0100", "BalName=BC카드", "MaeCode=0200", "MaeName=국민카드", "Notice=공지",
        "JumNo=7654321", "CardTrack=TRACK", "Gift=500", "CashType=1", "Junmun=RAW TEXT"}

    ''' <summary>The KOCES agent's response, written in code page 949 as the agent writes it.</summary>
    Private Sub AgentAnswers(message As String)
        Dim agent = Path.Combine(base, "agent")
        Directory.CreateDirectory(agent)
        ' The agent folder is found through SuClient.ini [KOCES Setup] Path. IniFile_WR reads that
        ' path again on every call, so the module under test finds this folder.
        IniFile_Write(Settings, "KOCES Setup", "Path", agent)
        ' The Message line comes first, then every Response pair, all under [CARD_RESPONSE]. The
        ' file uses the same code page 949 that modCommon reads with.
        File.WriteAllLines(Path.Combine(agent, "ITintVAN.ini"), {"[CARD_RESPONSE]", "Message=" & message}.Concat(Response), Cp949)
    End Sub

    <Fact>
    Public Sub ITPosOutStringPutsTheAgentsResponseInItsSlotsAndRegInitialEmptiesIt()
        AgentAnswers("정상승인")
        modKOCES.in_CreditType = "CA"
        MakeITPosOutString()
        Dim fields = Split(OutString, "|")
        Assert.Equal(33, fields.Length)
        Dim expected = New String(32) {}
        For i = 0 To 32
            expected(i) = ""
        Next
        ' The result code is 0000 because the request is CA and the message is 정상승인.
        expected(0) = "0000"
        ' Each pair maps an output slot to the Response line whose value lands there. For example,
        ' (32, 14) puts Junmun's RAW TEXT in the last slot. Response(13), CashType, is in no slot,
        ' and every unlisted slot stays "".
        For Each slot In {(1, 0), (2, 1), (3, 2), (4, 3), (5, 4), (10, 5), (11, 6), (12, 7), (13, 8), (14, 9), (19, 10), (30, 11), (31, 12), (32, 14)}
            expected(slot.Item1) = Split(Response(slot.Item2), "=")(1)
        Next
        Assert.Equal(expected, fields)

        Reg_initial()
        ' JunMun finds the Junmun line because INI keys match in any letter case.
        For Each key In Response.Select(Function(r) Split(r, "=")(0)).Concat({"Message", "JunMun"})
            Assert.Equal("", modApi.IniFile_WR("CARD_RESPONSE", key, "", "R"))
        Next
    End Sub

    <Fact>
    Public Sub ResultCodeFollowsTheRequestAndTheMessage()
        AgentAnswers("취소완료")
        modKOCES.in_CreditType = "CA"
        MakeITPosOutString()
        ' A CA request with a message other than 정상승인 gives 9999, while a CC request with 취소완료
        ' gives 0000.
        Assert.StartsWith("9999|", OutString)
        modKOCES.in_CreditType = "CC"
        MakeITPosOutString()
        Assert.StartsWith("0000|", OutString)
    End Sub

    <Fact>
    Public Sub OutStringJoinsTheFieldsInDeclarationOrder()
        Dim names = GetType(modFDIK.rAuth).GetFields().Select(Function(f) f.Name).ToArray()
        ' The record is boxed as ValueType so that each SetValue changes the one boxed copy.
        ' Setting a field of a Structure variable through reflection would only change a temporary
        ' copy.
        Dim record As ValueType = New modFDIK.rAuth
        For Each field In GetType(modFDIK.rAuth).GetFields()
            ' Each field holds its own name, so the joined output shows the order in which
            ' MakOutString writes the fields.
            field.SetValue(record, field.Name)
        Next
        MakOutString(CType(record, modFDIK.rAuth))
        Assert.Equal(33, names.Length)
        Assert.Equal(String.Join("|", names), OutString)
        Assert.Equal("ResCode|Card|CardName|AuthDate", Strings.Left(OutString, 30))

        MakOutString(New modFDIK.rAuth With {.ResCode = "0000"})
        ' With only ResCode set, the 32 empty fields still leave 32 separators.
        Assert.Equal("0000" & New String("|"c, 32), OutString)
    End Sub

    <Fact>
    Public Sub ITrimRemovesNullsAndOuterSpaces()
        Assert.Equal("ABCD", ITrim("AB" & vbNullChar & "CD" & vbNullChar & vbNullChar))
        Assert.Equal("12", ITrim(" 12 " & vbNullChar & vbNullChar))
        Assert.Equal("", ITrim(DBNull.Value))
    End Sub

    <Fact>
    Public Sub SetCommandTurnsHexPairsIntoText()
        Assert.Equal("AB", SetCommand("4142"))
        ' An odd trailing digit is dropped: "41424" gives "AB", the same as "4142".
        Assert.Equal("AB", SetCommand("41424"))
        Assert.Null(SetCommand(""))
    End Sub

End Class
