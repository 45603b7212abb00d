Imports System.IO
Imports pelnodexModCommon
Imports Xunit

''' <summary>
''' NP_CardSet as the program calls it: the real frmNicePayments loads the stand-in terminal at
''' BasePath, which answers and keeps each request in NPVPosCat.log.
''' </summary>
Public Class PaymentTests

    Private ReadOnly base As String = NewBase()

    Public Sub New()
        ' Every test starts from these NPCard values: serial port 3 at 9600 baud (ConnectType 0),
        ' TID 1234567 and PrintStatus 1.
        For Each setting In {"Saup=01", "Danmal_IP=127.0.0.1", "Danmal_PORT=5000", "SerialPort=3", "Baurate=9600", "TID=1234567", "ConnectType=0", "SignGubun=4", "PrintStatus=1"}
            IniFile_Write(Settings, "NPCard", Split(setting, "=")(0), Split(setting, "=")(1))
        Next
    End Sub

    Private Function Pay(kind As String, amount As String, tax As String, Optional halbu As String = "00", Optional cashType As String = "0", Optional prevYmd As String = "", Optional prevNum As String = "", Optional prevGoyu As String = "", Optional sinbun As String = "") As String()
        Dim result As String = Nothing
        Call New frmNicePayments().NP_CardSet(New pelnodexVarSetup.clsVarSetup.userRecord, "01", kind, amount, result, tax, halbu, False, cashType, prevYmd, prevNum, prevGoyu, sinbun)
        Return Split(result, "|")
    End Function

    ''' <summary>The last request the terminal received: entry, connection, print flag, request.</summary>
    Private Function Sent() As String()
        ' Only the last log line is read, so each test checks the request of its latest Pay.
        Return Split(File.ReadAllLines(Path.Combine(base, "NPVPosCat.log"), Cp949).Last(), vbTab)
    End Function

    <Fact>
    Public Sub CardApprovalReturnsTheTerminalsFields()
        Dim reply = Pay("1", "15000", "1364", "3")
        Assert.Equal(10, reply.Length)
        Assert.Equal("1", reply(0))
        Assert.Matches("^\d{4}-\d{2}\*\*-\*\*\*\*-\d{4} *$", reply(1))
        Assert.Equal(Now.ToString("yyyyMMdd"), Strings.Left(reply(3), 8))
        Assert.Matches("^\d{8} {4}$", reply(4))
        Assert.Equal(reply(2), reply(6))
        Assert.Matches("^\d{12}$", reply(9))

        Dim request = Sent()
        ' ConnectType 0 sends over the serial link, logged as port:baud, with print flag 1 from
        ' PrintStatus.
        Assert.Equal({"SERIAL", "3:9600", "1"}, request.Take(3))
        Assert.Equal("1010", Mid(request(3), 1, 4))
        ' Amounts are zero-padded to nine digits: 15000 becomes 000015000 at columns 36 to 44, and
        ' tax 1364 becomes 000001364 at columns 45 to 53.
        Assert.Equal("000015000", Mid(request(3), 36, 9))
        Assert.Equal("000001364", Mid(request(3), 45, 9))
        ' Installment "3" is sent as the two digits 03.
        Assert.Equal("03", Mid(request(3), 63, 2))
        ' C is followed by the TID, space-padded to 11 characters.
        Assert.Equal("C1234567   ", Mid(request(3), 130, 11))
        Assert.Equal(337, Len(request(3)))
    End Sub

    <Fact>
    Public Sub CardCancelSendsTheOriginalApproval()
        Dim reply = Pay("2", "15000", "1364", prevYmd:="20261201", prevNum:="73739750", prevGoyu:="797373975579")
        Assert.Equal("1", reply(0))
        ' The approval number 73739750 comes back padded with four spaces to 12 characters.
        Assert.Equal("73739750    ", reply(4))

        Dim request = Sent().Last()
        Assert.Equal("1050", Mid(request, 1, 4))
        ' The original date loses its century (20261201 becomes 261201). It is followed by the
        ' approval number padded to 12 and the 12-digit number passed as prevGoyu, 30 characters
        ' from column 74.
        Assert.Equal("261201" & "73739750    " & "797373975579", Mid(request, 74, 30))
    End Sub

    <Fact>
    Public Sub CashReceiptIsApprovedWithPrintingOff()
        Dim reply = Pay("3", "10000", "909", cashType:="1", sinbun:="01012345678")
        Assert.Equal(5, reply.Length)
        Assert.Equal("1", reply(0))
        Assert.Matches("^\d{8} {4}$", reply(1))
        Assert.Equal(Now.ToString("yyyyMMdd"), Strings.Left(reply(2), 8))
        Assert.Equal("지출증빙", reply(4).Trim())

        Dim request = Sent()
        ' The print flag is 0 even though PrintStatus is 1, so a cash receipt goes out with
        ' printing off.
        Assert.Equal("0", request(2))
        Assert.Equal("5010", Mid(request(3), 1, 4))
        ' The cash type 1 comes right before the nine-digit amount and tax.
        Assert.Equal("1" & "000010000" & "000000909", Mid(request(3), 17, 19))
        ' The identity number gets a trailing = and is space-padded to 20 characters after the
        ' 11-character C+TID field.
        Assert.Equal("C1234567   " & "01012345678=".PadRight(20), Mid(request(3), 73, 31))
        Assert.Equal(280, Len(request(3)))
    End Sub

    <Fact>
    Public Sub CashReceiptCancelSendsTheOriginalApproval()
        Dim reply = Pay("4", "10000", "909", cashType:="0", sinbun:="01012345678", prevYmd:="20261201", prevNum:="12345678")
        Assert.Equal("1", reply(0))
        Assert.Equal("12345678    ", reply(1))
        ' Cash type 0 comes back as 소득공제, and cash type 1 (in the approval test) as 지출증빙.
        Assert.Equal("소득공제", reply(4).Trim())

        Dim request = Sent()
        Assert.Equal("0", request(2))
        Assert.Equal("5050", Mid(request(3), 1, 4))
        ' The cancel carries 261201, the approval number padded to 12, and then the cash type,
        ' here 1.
        Assert.Equal("261201" & "12345678    " & "1", Mid(request(3), 54, 19))
    End Sub

    <Fact>
    Public Sub DeclinedRequestGivesTheTerminalsReply()
        ' The terminal rejects an amount of 0: field 0 is "0", and field 1 carries its error text.
        Dim reply = Pay("1", "0", "0")
        Assert.Equal("0", reply(0))
        Assert.StartsWith("E001 금액오류", reply(1))
    End Sub

    <Theory>
    <InlineData("0", "0")>
    <InlineData("", "9")>
    Public Sub CashTypeOtherThanZeroOrOneIsSentAsNine(cashType As String, expected As String)
        Pay("3", "10000", "909", cashType:=cashType, sinbun:="01012345678")
        Assert.Equal(expected, Mid(Sent().Last(), 17, 1))
    End Sub

    <Fact>
    Public Sub ConnectTypeOneGoesThroughTheSocket()
        IniFile_Write(Settings, "NPCard", "ConnectType", "1")
        Assert.Equal("1", Pay("1", "15000", "1364")(0))
        ' ConnectType 1 sends to Danmal_IP:Danmal_PORT instead of the serial port.
        Assert.Equal({"SOCKET", "127.0.0.1:5000"}, Sent().Take(2))
    End Sub

End Class
