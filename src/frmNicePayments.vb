' Drives a payment terminal through a native DLL. On construction it loads NPVPosCat.dll from
' BasePath, binds its exports to delegates and copies the NPCard section of SuClient.ini into the
' shared NP record. NP_CardSet is the entry point. It has MakeTypeAuth build a fixed-width text
' request for the chosen DetailKind and encode it in code page 949. request_FN_TPAYPOS_AUTH then
' sends it over a socket or a serial port, and the DLL fills a 4096-byte reply buffer. NP_CardSet
' slices fields out of the reply at fixed offsets into a pipe-separated ResultStr and disposes the
' form, so the constructor's loading must succeed before any transaction.
Imports System.Runtime.InteropServices
Imports System.Text

Imports pelnodexModCommon.modCommon

Public Class frmNicePayments

    Private regJtpayPosSeqdInfo As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' Delegates bound by loadlegacyApi. request_FN_TPAYPOS_AUTH calls one SET delegate and then
    ''' the matching AUTH delegate, choosing socket or serial from NP.ConnectType.
    ''' </summary>
    Private FN_TPAYPOS_SERIAL_SET As d_FN_TPAYPOS_SERIAL_SET = Nothing ' JTPayPosSEQD
    Private FN_TPAYPOS_AUTH_SERIAL As d_FN_TPAYPOS_AUTH_SERIAL = Nothing ' JTPayPosSEQD
    Private FN_TPAYPOS_WINSOCK_SET As d_FN_TPAYPOS_WINSOCK_SET = Nothing ' JTPayPosSEQD
    Private FN_TPAYPOS_AUTH_SOCKET As d_FN_TPAYPOS_AUTH_SOCKET = Nothing ' JTPayPosSEQD

    ''' <summary>
    ''' Bound by loadnewApi. The two EX entries reuse the non-EX delegate signatures, and
    ''' loadNPVPosCat fails unless all three of these exports resolve.
    ''' </summary>
    Private FN_TPAYPOS_AUTH_SERIALEX As d_FN_TPAYPOS_AUTH_SERIAL = Nothing ' NPVPOSCAT
    Private FN_TPAYPOS_AUTH_SOCKETEX As d_FN_TPAYPOS_AUTH_SOCKET = Nothing ' NPVPOSCAT
    Private FN_TPAYPOS_GET_SIGNBMP As d_FN_TPAYPOS_GET_SIGNBMP = Nothing ' NPVPOSCAT

    ''' <summary>
    ''' ANSI LoadLibraryA with the handle held as Int32. LoadDll treats 0 as failure, matching the
    ''' Win32 rule that a failed load returns a null handle.
    ''' </summary>
    Private Declare Function LoadLibrary Lib "kernel32.dll" Alias "LoadLibraryA" (ByVal librayName As String) As Int32
    ''' <summary>
    ''' Returns IntPtr.Zero when the export is absent, which loadlegacyApi and loadnewApi test
    ''' before building each delegate.
    ''' </summary>
    Private Declare Function GetProcAddress Lib "kernel32.dll" (ByVal hModule As Int32, ByVal procedureName As String) As IntPtr
    Private Declare Function FreeLibrary Lib "kernel32.dll" (ByVal hModule As Integer) As Boolean

    ''' <summary>
    ''' The leading backslash lets LoadDll append the name directly to BasePath. LoadDll(String)
    ''' rejects any name other than these two constants.
    ''' </summary>
    Private Const legacyDll As String = "\JTPayPosSEQD.dll"
    Private Const newDll As String = "\NPVPosCat.dll"

    ''' <summary>
    ''' Set to newDll only after both API sets have bound, and stays "" when loading fails.
    ''' </summary>
    Private loadedDll As String = ""

    ''' <summary>
    ''' Byte &amp;H1C, written with Chr into the EasyAuth record between the fixed-width part and
    ''' the variable-length extra information.
    ''' </summary>
    Private Const fs As Byte = &H1C
    ''' <summary>
    ''' Size of the reply buffer NP_CardSet hands to the DLL. Every fixed offset read back from the
    ''' reply, the highest being 375+20=395, lies inside it.
    ''' </summary>
    Private Const lenMaxText As Int32 = 4096

    Public Enum FunctionKind
        DeviceInfo = 0      ' 장치정보
        PreviousTRRequest   ' 이전 TR 재전송
        KeyChange           ' KEY교환
        Sign                ' 서명
        Customer            ' 고객
    End Enum

    ''' <summary>
    ''' Sent as the DLL call's first argument. NP_CardSet always sends Auth (0).
    ''' </summary>
    Public Enum JobKind
        Auth = 0 ' 승인
        [Function] = 1 ' 조회_그외
        Print = 2 ' 재인쇄
    End Enum

    ''' <summary>
    ''' These values are passed as DKind to MakeTypeAuth. NP_CardSet uses only CardAuth and CashAuth.
    ''' </summary>
    Public Enum DetailKind

        CardAuth = 0                    ' 신용카드 승인          : 8010 승인, 8011 취소, 8012 취소재전송(EMV 방식)
        Membership = 1                  ' 멤버쉽 카드 적립      : (Field 미사용, 전용 단말기 필요)
        Point = 2                       ' 포인트 카드 조회/적립   : (Field 미사용, 전용 단말기 필요)
        CashAuth = 3                    ' 현금영수증 승인        : 5010 승인, 5011 취소, 5012 취소재전송
        CashICquiry = 4                 ' 현금IC 조회          : (Field 미사용, IC단말기 연동 필요)
        CashICAuth = 5                  ' KS-IC 현금(서명)      : (Field 미사용, IC단말기 연동 필요)
        CheckAuth = 6                   ' 가맹점 수표 조회       : (Field 미사용, 전용 단말기 필요 )
        ZeroPay = 7                     ' 제로페이 거래         : 5030 조회, 8080 승인, 8081 취소, 8082 취소재전송(EMV 방식)
        KaKaoPay = 8                    ' 카카오페이 거래       : 8040 승인, 8041 취소, 8042 취소재전송
        SSGPay = 9                      ' SSG페이 거래         : 8030 조회, 8031 승인, 8035 부분취소, 8036취소
        LPay = 10                       ' L.Pay 거래          : 8030 조회, 8020 승인, 8021 취소, 8022 취소재전송 (SSG페이 거래와 Field 동일)
        EasyAuth = 11                   ' 간편결제 거래         : OK캐쉬백
        Payco = 12                      ' PAYCO거래
    End Enum

    ''' <summary>
    ''' Sent in the DLL call's second argument by NP_CardSet. It is chosen from NP.PrintAuth and
    ''' forced to NoPrint for cash receipts.
    ''' </summary>
    Public Enum AuthKind

        NoPrint = 0 ' 출력 안함
        Print = 1 ' 출력

    End Enum

    Public Enum PrintKind

        FreeForm = 0 ' 전표자유양식 재인쇄
        Reprint = 1 ' 전표원거래재인쇄

    End Enum

    ''' <summary>
    ''' NP_CardSet compares the AUTH call's return value with Success (1). Any other value takes the
    ''' failure path.
    ''' </summary>
    Public Enum DLLResult

        Fail = 0
        Success = 1

    End Enum


    ''' <summary>
    ''' Without an UnmanagedFunctionPointer attribute, these delegates use the platform default
    ''' calling convention (stdcall on Windows), so the native exports must match. The IP string is
    ''' marshaled as an ANSI pointer.
    ''' </summary>
    Public Delegate Function d_FN_TPAYPOS_SERIAL_SET(ByVal serialPortNo As Integer, ByVal serialBaud As Integer, ByVal dialogShowFlag As Integer) As Integer
    Public Delegate Function d_FN_TPAYPOS_WINSOCK_SET(<MarshalAs(UnmanagedType.LPStr)> IP As String, port As Integer) As Integer

    ''' <summary>
    ''' Byte arrays are marshaled as pointers to their first element, so the DLL writes straight
    ''' into output. The caller must allocate output large enough beforehand, and inputLen gives the
    ''' request's byte count.
    ''' </summary>
    Public Delegate Function d_FN_TPAYPOS_AUTH_SERIAL(ByVal jobKind As Integer, ByVal detailKind As Integer, ByVal input As Byte(), ByVal inputLen As Integer, ByVal output As Byte()) As Integer
    Public Delegate Function d_FN_TPAYPOS_AUTH_SOCKET(ByVal jobKind As Integer, ByVal detailKind As Integer, ByVal input As Byte(), ByVal inputLen As Integer, ByVal output As Byte()) As Integer

    ''' <summary>
    ''' Bound by loadnewApi from the FN_TPAYPOS_GET_SIGNBMP export.
    ''' </summary>
    Public Delegate Function d_FN_TPAYPOS_GET_SIGNBMP(ByVal fileName As Byte(), ByVal inputLen As Integer, ByVal inputData As Byte()) As Integer
    ''' <summary>
    ''' Every field is a String, so MakeTypeAuth can pad and concatenate them directly. Most of the
    ''' first group is filled from SuClient.ini, and the middle groups feed particular DetailKind
    ''' layouts. The Rp fields receive slices of the DLL reply in NP_CardSet.
    ''' </summary>
    Public Structure NicePayment

        Public Saup As String
        Public AuthType As String
        Public SerialPort As String
        Public Baurate As String
        Public IP As String
        Public Port As String
        Public POSNumber As String
        Public POSSerial As String
        Public TradeType As String
        Public TID As String
        Public SignGubun As String
        Public ConnectType As String
        Public PrintAuth As String

        Public PointType As String
        Public CashType As String
        Public CashNumber As String
        Public CheckNum As String
        Public CheckPublishDate As String
        Public AddInfo1 As String
        Public AddInfo2 As String
        Public Addinfo3 As String

        Public BarCodeType As String
        Public TranNumber As String
        Public CancelSvcCode As String
        Public OilingInfo As String
        Public OffPgOrderNo As String
        Public AddinfoVar As String

        Public ServiceAmount As String
        Public NoTaxAmount As String
        Public PaycoRecycle As String
        Public PaymentCode As String
        Public PaycoCouponAmt As String
        Public RequestNo As String
        Public CardOTC As String

        Public RpCardNo As String
        Public RpAuthDate As String
        Public RpAuthNum As String
        Public RpBalgupCode As String
        Public RpBalgupName As String
        Public RpMaeipCode As String
        Public RpMaeipName As String
        Public RpTransactionNum As String

        Public RpCashAuthNum As String
        Public RpCashAuthYmd As String
        Public RpCashGoyuNum As String
        Public RpCashTitle As String

    End Structure


    ''' <summary>
    ''' Single shared record. The constructor fills the settings, and each MakeTypeAuth call
    ''' overwrites CashType and CashNumber, plus AuthType for card and cash kinds and TradeType for
    ''' card kinds. request_FN_TPAYPOS_AUTH reads the connection fields from it.
    ''' </summary>
    Dim NP As NicePayment

    ''' <summary>
    ''' Tries only the NPVPosCat module. It returns that module's handle, or 0 when the file is
    ''' missing, the load fails or any required export is absent; the constructor exits the process
    ''' on 0.
    ''' </summary>
    Private Function LoadDll() As Int32
        Dim retval As Int32 = 0

        ' New Dll
        retval = loadNPVPosCat()

        If retval <> 0 Then
            Return retval
        End If

        ' No Dll
        LoadDll = 0

    End Function

    ''' <summary>
    ''' Returns 0 for any name other than the two constants, and returns 0 without calling
    ''' LoadLibrary when the file does not exist under BasePath. Otherwise it returns the raw
    ''' LoadLibrary handle, which is itself 0 when the load fails.
    ''' </summary>
    Private Function LoadDll(sFileName As String) As Int32
        Dim hModule As Int32

        If sFileName <> newDll AndAlso sFileName <> legacyDll Then
            Return 0
        End If

        ' BasePath comes from modCommon. Because the constants begin with a backslash, a BasePath
        ' without a trailing backslash yields BasePath\NPVPosCat.dll.
        Dim filePath As String = BasePath & sFileName

        If IO.File.Exists(filePath) = False Then
            Return 0
        End If

        hModule = LoadLibrary(filePath)

        Return hModule

    End Function

    ''' <summary>
    ''' Resolves four exports in order, each one required. It returns 0 at the first missing export,
    ''' leaving any delegates already bound in place, and returns 1 only when all four are bound.
    ''' </summary>
    Private Function loadlegacyApi(ByVal hModule As Int32) As Int32
        Dim ProcAddr As IntPtr = IntPtr.Zero

        ProcAddr = GetProcAddress(hModule, "FN_TPAYPOS_SERIAL_SET")
        If ProcAddr = IntPtr.Zero Then
            Return 0
        End If
        FN_TPAYPOS_SERIAL_SET = Marshal.GetDelegateForFunctionPointer(ProcAddr, GetType(d_FN_TPAYPOS_SERIAL_SET))

        ProcAddr = GetProcAddress(hModule, "FN_TPAYPOS_AUTH_SERIAL")
        If ProcAddr = IntPtr.Zero Then
            Return 0
        End If
        FN_TPAYPOS_AUTH_SERIAL = Marshal.GetDelegateForFunctionPointer(ProcAddr, GetType(d_FN_TPAYPOS_AUTH_SERIAL))

        ProcAddr = GetProcAddress(hModule, "FN_TPAYPOS_WINSOCK_SET")
        If ProcAddr = IntPtr.Zero Then
            Return 0
        End If
        FN_TPAYPOS_WINSOCK_SET = Marshal.GetDelegateForFunctionPointer(ProcAddr, GetType(d_FN_TPAYPOS_WINSOCK_SET))

        ProcAddr = GetProcAddress(hModule, "FN_TPAYPOS_AUTH_SOCKET")
        If ProcAddr = IntPtr.Zero Then
            Return 0
        End If
        FN_TPAYPOS_AUTH_SOCKET = Marshal.GetDelegateForFunctionPointer(ProcAddr, GetType(d_FN_TPAYPOS_AUTH_SOCKET))

        Return 1
    End Function

    ''' <summary>
    ''' Same pattern as loadlegacyApi for the three EX-era exports: 0 at the first missing export, 1
    ''' when all three are bound.
    ''' </summary>
    Private Function loadnewApi(ByVal hModule As Int32) As Int32
        Dim ProcAddr As IntPtr = IntPtr.Zero

        ProcAddr = GetProcAddress(hModule, "FN_TPAYPOS_AUTH_SERIALEX")
        If ProcAddr = IntPtr.Zero Then
            Return 0
        End If
        FN_TPAYPOS_AUTH_SERIALEX = Marshal.GetDelegateForFunctionPointer(ProcAddr, GetType(d_FN_TPAYPOS_AUTH_SERIAL))

        '------------------------------------------------------------

        ProcAddr = GetProcAddress(hModule, "FN_TPAYPOS_AUTH_SOCKETEX")
        If ProcAddr = IntPtr.Zero Then
            Return 0
        End If
        FN_TPAYPOS_AUTH_SOCKETEX = Marshal.GetDelegateForFunctionPointer(ProcAddr, GetType(d_FN_TPAYPOS_AUTH_SOCKET))

        ProcAddr = GetProcAddress(hModule, "FN_TPAYPOS_GET_SIGNBMP")
        If ProcAddr = IntPtr.Zero Then
            Return 0
        End If
        FN_TPAYPOS_GET_SIGNBMP = Marshal.GetDelegateForFunctionPointer(ProcAddr, GetType(d_FN_TPAYPOS_GET_SIGNBMP))

        Return 1

    End Function

    ''' <summary>
    ''' Binds both the four base exports and the three EX exports from the one NPVPosCat module, so
    ''' that file must export all seven. It returns the module handle on success and 0 otherwise.
    ''' </summary>
    Private Function loadNPVPosCat() As Int32
        Dim hModule As Int32

        hModule = LoadDll(newDll)
        If hModule = 0 Then
            Return hModule
        End If

        If loadlegacyApi(hModule) = 0 Then
            Return 0
        End If

        If loadnewApi(hModule) = 0 Then
            Return 0
        End If

        ' Recorded only after both binding steps succeed.
        loadedDll = newDll

        Return hModule

    End Function

    ''' <summary>
    ''' Loads the DLL before reading any settings, so a machine without a usable NPVPosCat.dll stops
    ''' here rather than at the first delegate call during a transaction.
    ''' </summary>
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        If LoadDll() = 0 Then
            Msg("카드연동 DLL파일(NPVPosCat.dll)이 없습니다.", MessageBoxButtons.OK, MessageBoxIcon.Error, "")
            ' Environment.Exit ends the whole process, not just this form, with exit code 7000.
            Environment.[Exit](7000)
        End If

        'SuClient.ini 파일 체크 (구분)
        Dim fileText As String = IO.File.ReadAllText(BasePath & "\SuClient.ini")
        Dim IsNPayment As Boolean
        ' IO.File.ReadAllText throws FileNotFoundException when SuClient.ini is missing. This
        ' check is a plain substring search, so "[NPCard]" anywhere in the text counts.
        IsNPayment = fileText.Contains("[NPCard]")

        ' --SuClient.Ini에서 정보 읽기
        Dim strTemp As String
        NP = New NicePayment

        If IsNPayment = True Then

            ' Empty settings become one space so that later PadRight calls produce all-blank
            ' fields. For example, an empty SerialPort becomes " ", and Val(" ") later yields port
            ' 0.
            strTemp = Me.IniFileReadTxt("Saup")
            NP.Saup = If(strTemp = "", " ", strTemp)

            strTemp = Me.IniFileReadTxt("Danmal_IP")
            NP.IP = If(strTemp = "", " ", strTemp)

            strTemp = Me.IniFileReadTxt("Danmal_PORT")
            NP.Port = If(strTemp = "", " ", strTemp)

            strTemp = Me.IniFileReadTxt("SerialPort")
            NP.SerialPort = If(strTemp = "", " ", strTemp)

            strTemp = Me.IniFileReadTxt("Baurate")
            NP.Baurate = If(strTemp = "", " ", strTemp)

            strTemp = Me.IniFileReadTxt("TID")
            ' A configured TID gets a C prefix: 1234 becomes C1234, which card records pad to 11
            ' characters (C1234 plus six spaces). An empty TID stays a single space.
            NP.TID = If(strTemp = "", " ", "C" & strTemp)

            strTemp = Me.IniFileReadTxt("ConnectType")
            ' Only the value 1 selects the socket path in request_FN_TPAYPOS_AUTH. The blank
            ' default and every other value use the serial port.
            NP.ConnectType = If(strTemp = "", " ", strTemp)

            '사인패드 구분
            strTemp = Me.IniFileReadTxt("SignGubun")
            NP.SignGubun = If(strTemp = "", " ", strTemp)

            strTemp = Me.IniFileReadTxt("POSSerial")
            NP.POSSerial = If(strTemp = "", " ", strTemp)


            strTemp = Me.IniFileReadTxt("BarCode")
            NP.BarCodeType = If(strTemp = "", " ", strTemp)

            ' Empty extra info stays "", so MakeTypeAuth sends its full blank field.
            NP.AddInfo1 = Me.IniFileReadTxt("Buga1")

            NP.AddInfo2 = Me.IniFileReadTxt("Buga2")

            NP.Addinfo3 = Me.IniFileReadTxt("Buga3")


            strTemp = Me.IniFileReadTxt("PrintStatus")
            ' Defaults to "1", so receipts print unless PrintStatus holds another value.
            ' NP_CardSet treats only exactly "1" as print.
            NP.PrintAuth = If(strTemp = "", "1", strTemp)

            ' A fixed 12-character value, exactly the width MakeTypeAuth pads POSNumber to, so
            ' PadRight adds nothing. The Payco layouts append it unpadded and depend on this
            ' length.
            NP.POSNumber = "POS140054360"

        Else

            ' Only a message is shown, and construction continues. NP_CardSet expects the NPCard
            ' section to exist, because MakeTypeAuth pads NP fields that only the branch above
            ' sets.
            Msg("단말기 설정이 되어있지 않습니다. 메인에서 설정 먼저 해주세요!!", MessageBoxButtons.OK, MessageBoxIcon.Error, "")

        End If

    End Sub

    ''' <summary>
    ''' Passes the SuClient.ini path under BasePath, the section name NPCard and the key to
    ''' IniFile_Read. The constructor maps an empty result to its own default.
    ''' </summary>
    Private Function IniFileReadTxt(ByVal Value As String) As String
        Return IniFile_Read(BasePath & "\SuClient.ini", "NPCard", Value)
    End Function

    ''' <summary>
    ''' ProcessKind 1 and 2 run a card approval or cancellation, and 3 and 4 run a cash receipt
    ''' approval or cancellation. The request comes from MakeTypeAuth and is sent by
    ''' request_FN_TPAYPOS_AUTH. ResultStr receives either "1|" followed by the parsed reply fields,
    ''' or "0|" followed by the decoded reply text.
    ''' </summary>
    Public Sub NP_CardSet(tUsrR As pelnodexVarSetup.clsVarSetup.userRecord, Saup As String, ProcessKind As String, Amount As String, ByRef ResultStr As String, ByVal nDuty As String, Optional Halbu As String = "00", Optional iskiosk As Boolean = False, Optional CashType As String = "0", Optional PrevAuthYmd As String = "", Optional PrevAuthNum As String = "", Optional PrevGoyuNum As String = "", Optional SinbunNum As String = "")

        ' The DLL writes its reply here. The 4096 bytes start zeroed, so positions the DLL leaves
        ' untouched read as byte 0.
        Dim OutputStr(lenMaxText - 1) As Byte
        Array.Clear(OutputStr, 0, OutputStr.Length)

        ' Only ProcessKind 1 to 4 assign input. With any other value it stays Nothing when
        ' request_FN_TPAYPOS_AUTH reads its Length, so callers must pass one of the four codes.
        Dim input() As Byte

        '1:카드승인, 2:카드취소, 3:현금영수증승인, 4:현금영수증취소

        '--승인
        Select Case ProcessKind
            Case "1"
                '후불식 카드 승인
                input = MakeTypeAuth(DetailKind.CardAuth, Amount, nDuty, Halbu)
            Case "2"
                '후불식 카드 취소
                input = MakeTypeAuth(DetailKind.CardAuth, Amount, nDuty, Halbu, True, "0", PrevAuthYmd, PrevAuthNum, PrevGoyuNum)

            Case "3"
                '현금영수증승인
                input = MakeTypeAuth(DetailKind.CashAuth, Amount, nDuty, Halbu, , CashType, , , , SinbunNum)

            Case "4"
                '현금영수증취소
                input = MakeTypeAuth(DetailKind.CashAuth, Amount, nDuty, Halbu, True, CashType, PrevAuthYmd, PrevAuthNum, , SinbunNum)

        End Select

        ' 영수증 출력 - 출력
        Dim resultvalue As Integer = 0
        Dim resultString As String

        Dim auth_Print As Integer

        ' Any PrintAuth other than exactly "1", including the blank default " ", selects NoPrint.
        If NP.PrintAuth = "1" Then
            ' 0-비출력, 1-출력
            auth_Print = AuthKind.Print
        Else
            auth_Print = AuthKind.NoPrint
        End If

        ' Cash receipts never print, whatever PrintStatus says.
        If ProcessKind = "3" Or ProcessKind = "4" Then
            auth_Print = AuthKind.NoPrint
        End If

        ' The second argument carries the print flag (AuthKind), not a DetailKind value. The DLL
        ' writes its reply into OutputStr, which must already be allocated.
        resultvalue = request_FN_TPAYPOS_AUTH(JobKind.Auth, auth_Print, input, OutputStr)
        ' The whole 4096-byte buffer is decoded with code page 949, so the text on the failure
        ' path carries trailing NUL characters after whatever the DLL wrote.
        resultString = System.Text.Encoding.GetEncoding(949).GetString(OutputStr)

        If resultvalue = DLLResult.Success Then

            Dim NPResult As NicePayment
            NPResult = New NicePayment

            ' Offsets are zero-based byte positions in the reply. Card and cash replies share the
            ' 12-byte fields at 99, 111 and 123, but at 144 the card path reads a 4-byte code
            ' while the cash path reads 20 bytes.
            If ProcessKind = "1" Or ProcessKind = "2" Then
                NPResult.RpCardNo = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 375, 20))
                ' The first two characters of the current four-digit year are prepended to the 12
                ' bytes at offset 111, giving a 14-character value.
                NPResult.RpAuthDate = Strings.Left(Format(Date.Now, "yyyy"), 2) & System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 111, 12))
                NPResult.RpAuthNum = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 99, 12))

                NPResult.RpBalgupCode = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 144, 4))
                NPResult.RpBalgupName = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 148, 20))
                NPResult.RpMaeipCode = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 168, 4))
                NPResult.RpMaeipName = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 172, 20))

                NPResult.RpTransactionNum = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 123, 12))


                ' Nine values follow the leading 1, in the order written here. RpBalgupName fills
                ' both the second and the sixth slot, and no value is trimmed, so callers
                ' splitting on "|" get fields that still contain their padding spaces.
                ResultStr = String.Format("1|{0}|{1}|{2}|{3}|{4}|{5}|{6}|{7}|{8}", NPResult.RpCardNo, NPResult.RpBalgupName, NPResult.RpAuthDate, NPResult.RpAuthNum, NPResult.RpBalgupCode, NPResult.RpBalgupName, NPResult.RpMaeipCode, NPResult.RpMaeipName, NPResult.RpTransactionNum)

            Else

                NPResult.RpCashAuthNum = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 99, 12))
                NPResult.RpCashAuthYmd = Strings.Left(Format(Date.Now, "yyyy"), 2) & System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 111, 12))
                NPResult.RpCashGoyuNum = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 123, 12))
                NPResult.RpCashTitle = System.Text.Encoding.GetEncoding(949).GetString(ExtractByte(OutputStr, 144, 20))

                ' Four values follow the leading 1: approval number, the year-prefixed
                ' 14-character value, the 12 bytes at offset 123 and the 20 bytes at offset 144,
                ' all untrimmed.
                ResultStr = String.Format("1|{0}|{1}|{2}|{3}", NPResult.RpCashAuthNum, NPResult.RpCashAuthYmd, NPResult.RpCashGoyuNum, NPResult.RpCashTitle)

            End If

        Else

            ' On failure the caller gets the raw decoded reply after "0|" rather than parsed
            ' fields.
            ResultStr = String.Format("0|{0}", resultString)

        End If

        ' The form is disposed once ResultStr is set, on both the success and the failure path.
        MyBase.Dispose()

    End Sub

    ''' <summary>
    ''' Copies Length bytes starting at zero-based Startindex into a new array. Array.Copy throws
    ''' ArgumentException when Startindex+Length exceeds response.Length; 375+20=395 fits the
    ''' 4096-byte buffer.
    ''' </summary>
    Private Function ExtractByte(ByVal response As Byte(), ByVal Startindex As Integer, ByVal Length As Integer) As Byte()
        Dim result As Byte() = New Byte(Length - 1) {}
        Array.Copy(response, Startindex, result, 0, Length)
        Return result
    End Function

    ''' <summary>
    ''' detailType is passed straight through as the DLL's second argument; NP_CardSet fills it with
    ''' an AuthKind value.
    ''' </summary>
    Private Function request_FN_TPAYPOS_AUTH(ByVal jobType As Integer, ByVal detailType As Integer, ByVal request As Byte(), ByVal response As Byte()) As Integer

        Dim retval As Integer = 0

        If NP.ConnectType = "1" Then
            ' The SET call runs before every AUTH call, so edited connection settings apply to the
            ' next request. Val reads the leading digits of Port, so the blank default " " gives
            ' 0.
            FN_TPAYPOS_WINSOCK_SET(NP.IP, Val(NP.Port))
            ' request.Length is the byte count after code page 949 encoding, which can exceed the
            ' character count when the text contains Korean characters.
            retval = FN_TPAYPOS_AUTH_SOCKET(jobType, detailType, request, request.Length, response)
        Else
            FN_TPAYPOS_SERIAL_SET(Val(NP.SerialPort), Val(NP.Baurate), 0)
            retval = FN_TPAYPOS_AUTH_SERIAL(jobType, detailType, request, request.Length, response)
        End If

        Return retval

    End Function

    ''' <summary>
    ''' Builds one request record for DKind by appending fields, each padded to its width, then
    ''' returns it encoded in code page 949, where each Korean character takes two bytes. Only
    ''' CardAuth and CashAuth assign NP.AuthType here; the other kinds use whatever AuthType NP
    ''' already holds. PadLeft and PadRight never truncate, so an over-long value shifts every later
    ''' field.
    ''' </summary>
    Private Function MakeTypeAuth(ByVal DKind As Integer, ByVal Amount As String, ByVal nDuty As String, ByVal Halbu As String, Optional ByVal Cancel As Boolean = False, Optional ByVal CashType As String = "0", Optional ByVal PrevAuthYmd As String = "", Optional ByVal PrevAuthNum As String = "", Optional PrevGoyuNum As String = "", Optional SinbunNum As String = "") As Byte()
        Dim input = String.Empty

        ' Written into the shared NP before the Select, so the values persist after the call.
        ' CashNumber always ends in "=": SinbunNum 12345 becomes "12345=", and an empty SinbunNum
        ' becomes "=".
        NP.CashType = CashType
        NP.CashNumber = SinbunNum & "="
        Select Case DKind
            Case DetailKind.CardAuth '상세종류 - 신용카드 승인
                If Cancel = True Then
                    ' Cancellation uses 1050 and approval 1010. TradeType is "0" in both cases.
                    NP.AuthType = "1050"
                    NP.TradeType = "0"
                Else
                    NP.AuthType = "1010"   '승인 1010
                    NP.TradeType = "0"  '일반 0 무이자 1 포인트 2 EP할인 3 마일리지사용 3 복합결제 5
                End If

                ' With a 12-character POSNumber, POSSerial and TID within their widths, a
                ' 4-character SignGubun and blank extra info, the record is 337 characters:
                ' 4+2+12+16+1+9+9+9+2+9+6+12+12+2+24+11+4+17+16+32+128.
                input = NP.AuthType '거래구분                  4byte
                input = input + String.Empty.PadLeft(2)
                input = input + NP.POSNumber.PadRight(12)       '터미널번호 POS         12byte
                input = input + NP.POSSerial.PadRight(16)   'POSSerial
                input = input + NP.TradeType '거래유형            1byte

                ' Amounts are right-aligned and zero-filled to nine characters, so 15000 becomes
                ' 000015000. A value longer than nine characters is kept whole.
                input = input + Amount.PadLeft(9, "0"c)         '총금액                  9byte
                input = input + nDuty.PadLeft(9, "0"c)          '세금                   9byte
                input = input + String.Empty.PadLeft(9, "0"c)     '팁, 봉사료             9byte
                ' A one-digit Halbu such as 3 becomes 03, and the default "00" is already two
                ' characters.
                input = input + Halbu.PadLeft(2, "0"c) '할부개월           2byte

                input = input + String.Empty.PadLeft(9, "0"c)
                If Cancel = True Then
                    ' For an eight-digit year-month-day string, Mid from position 3 for six
                    ' characters drops the two century digits. An empty PrevAuthYmd makes Mid
                    ' return "", which pads to six spaces.
                    input = input + Mid(PrevAuthYmd, 3, 6).PadLeft(6) '거래일자(년월일)     6byte
                    input = input + PrevAuthNum.PadRight(12)  '승인번호           12byte
                    input = input + PrevGoyuNum.PadRight(12)
                Else
                    input = input + String.Empty.PadLeft(6)
                    input = input + String.Empty.PadLeft(12)
                    input = input + String.Empty.PadRight(12)
                End If

                input = input + String.Empty.PadRight(2)
                input = input + String.Empty.PadRight(24)
                input = input + (NP.TID.PadRight(11)) '단말기번호(VAN)      11byte
                input = input + NP.SignGubun.PadRight(4) '사인패드 종류(4:킴소프트, 9;베리원)
                input = input + String.Empty.PadLeft(17)

                '--부가정보
                If NP.AddInfo1 <> "" Then
                    ' A non-empty extra-info value is appended as it stands with no padding, so it
                    ' must already be its slot's width (16, 32 and 128 here). A blank value
                    ' reserves the full width with spaces.
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(16)
                End If

                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(32)
                End If

                If NP.Addinfo3 <> "" Then
                    input = input + NP.Addinfo3
                Else
                    input = input + String.Empty.PadRight(128)
                End If

            ' Reads NP.AuthType without setting it, so the value comes from an earlier assignment
            ' to NP.
            Case DetailKind.Membership '상세종류 - 멤버쉽적립
                input = NP.AuthType '거래구분                  4byte
                input = input + NP.POSNumber.PadRight(12) '터미널번호 POS         12byte
                input = input + Amount.PadLeft(9, "0"c) '사용금액(적립시 0)            9byte

                input = input + String.Empty.PadLeft(6) '거래일자(년월일)     6byte
                input = input + String.Empty.PadLeft(12) '승인번호           12byte
                input = input + String.Empty.PadLeft(32) ' 예약           32byte

                '--부가정보
                If NP.AddInfo1 <> "" Then
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(16)
                End If

                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(32)
                End If

                If NP.Addinfo3 <> "" Then
                    input = input + NP.Addinfo3
                Else
                    input = input + String.Empty.PadRight(128)
                End If

            Case DetailKind.Point '상세종류 - 포인트
                input = NP.AuthType '거래구분                  4byte
                input = input + NP.POSNumber.PadRight(12) '터미널번호 POS         12byte

                ' Maps AuthType to a two-character code: 3010→01, 3011→21, 3050→41 and 3051→42,
                ' each followed by the zero-filled amount. 3081 and every other value send 00 with
                ' a zero amount. PointType EP, OP or LP is then written, or else two spaces, and
                ' OP also adds the card code 01.
                If NP.AuthType = "3010" Then ' 포인트조회
                    input = input + "01"
                    input = input + Amount.PadLeft(9, "0"c)
                    input = input + String.Empty.PadLeft(9, "0"c)
                ElseIf NP.AuthType = "3011" Then ' 포인트취소
                    input = input + "21"
                    input = input + Amount.PadLeft(9, "0"c)
                    input = input + String.Empty.PadLeft(9, "0"c)
                ElseIf NP.AuthType = "3050" Then ' 포인트적립
                    input = input + "41"
                    input = input + Amount.PadLeft(9, "0"c)
                    input = input + String.Empty.PadLeft(9, "0"c)
                ElseIf NP.AuthType = "3051" Then ' 포인트적립취소
                    input = input + "42"
                    input = input + Amount.PadLeft(9, "0"c)
                    input = input + String.Empty.PadLeft(9, "0"c)
                ElseIf NP.AuthType = "3081" Then
                    input = input + "00"
                    input = input + String.Empty.PadLeft(9, "0"c)
                    input = input + String.Empty.PadLeft(9, "0"c)
                Else
                    input = input + "00"
                    input = input + String.Empty.PadLeft(9, "0"c)
                    input = input + String.Empty.PadLeft(9, "0"c)
                End If

                ' 거래구분
                If NP.PointType = "EP" OrElse NP.PointType = "OP" OrElse NP.PointType = "LP" Then   ' 포인트(Eseco포인트) OK포인트 L포인트
                    input = input + NP.PointType
                Else
                    input = input + String.Empty.PadLeft(2)
                End If

                ' 카드구분번호
                If (NP.PointType = "OP") Then   ' OK포인트
                    input = input + "01"
                Else
                    input = input + String.Empty.PadLeft(2)
                End If

                input = input + String.Empty.PadLeft(6) '거래일자(년월일)     6byte
                input = input + String.Empty.PadLeft(12) '승인번호           12byte
                input = input + String.Empty.PadLeft(32) ' 예약           32byte

                '--부가정보
                If NP.AddInfo1 <> "" Then
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(16)
                End If

                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(32)
                End If

                If NP.Addinfo3 <> "" Then
                    input = input + NP.Addinfo3
                Else
                    input = input + String.Empty.PadRight(128)
                End If

            ' Cancellation sends 5050 and approval 5010.
            Case DetailKind.CashAuth '상세종류 - 현금영수증승인
                If Cancel = True Then
                    NP.AuthType = "5050"
                Else
                    NP.AuthType = "5010"   '승인 5010
                End If

                ' With fields within their widths and blank extra info, the record is 280
                ' characters: 4+12+1+9+9+9+9+6+12+1+11+20+1+16+32+128.
                input = NP.AuthType '거래구분                  4byte
                input = input + NP.POSNumber.PadRight(12) '터미널번호 POS         12byte

                ' CashType "0" and "1" pass through unchanged, and any other value, including an
                ' empty string, is sent as "9".
                If NP.CashType = "0" Then
                    input = input + "0"
                ElseIf NP.CashType = "1" Then
                    input = input + "1"
                Else
                    input = input + "9"
                End If
                input = input + Amount.PadLeft(9, "0"c) '총금액                  9byte
                input = input + nDuty.PadLeft(9, "0"c) '세금                   9byte
                input = input + String.Empty.PadLeft(9, "0"c) '팁, 봉사료             9byte
                input = input + String.Empty.PadLeft(9, "0"c)
                ' A cancellation writes the previous six-character date, the approval number and
                ' the flag "1". An approval fills the same 19 positions (6+12+1) with spaces.
                If Cancel = True Then
                    input = input + Mid(PrevAuthYmd, 3, 6).PadLeft(6) '거래일자(년월일)     6byte
                    input = input + PrevAuthNum.PadRight(12) '승인번호           12byte
                    input = input + "1"
                Else
                    input = input + String.Empty.PadLeft(6)
                    input = input + String.Empty.PadLeft(12)
                    input = input + String.Empty.PadLeft(1)
                End If

                input = input + (NP.TID.PadRight(11)) '단말기번호(VAN)      11byte
                ' CashNumber already ends in "=", so SinbunNum 12345 fills this slot as "12345="
                ' followed by 14 spaces.
                input = input + NP.CashNumber.PadRight(20) '전화번호

                input = input + String.Empty.PadLeft(1)

                '--부가정보
                If NP.AddInfo1 <> "" Then
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(16)
                End If

                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(32)
                End If

                If NP.Addinfo3 <> "" Then
                    input = input + NP.Addinfo3
                Else
                    input = input + String.Empty.PadRight(128)
                End If

            ' Both AuthType branches below append the same 6+12 spaces. CashNumber is padded to
            ' only 2 characters here, and blank extra info reserves 64 characters for each of two
            ' blocks, with no third block.
            Case DetailKind.CashICquiry '상세종류 - 현금IC조회
                input = NP.AuthType '거래구분                  4byte
                input = input + NP.POSNumber.PadRight(12) '터미널번호 POS         12byte
                input = input + Amount.PadLeft(9, "0"c) '총금액                  9byte
                input = input + nDuty.PadLeft(9, "0"c) '세금                   9byte
                input = input + String.Empty.PadLeft(9, "0"c) '팁, 봉사료             9byte
                input = input + String.Empty.PadLeft(9, "0"c)

                If NP.AuthType = "8081" Then
                    input = input + String.Empty.PadLeft(6) '거래일자(년월일)     6byte
                    input = input + String.Empty.PadLeft(12) '승인번호           12byte
                Else
                    input = input + String.Empty.PadLeft(6) '거래일자(년월일)     6byte
                    input = input + String.Empty.PadLeft(12) '승인번호           12byte
                End If

                input = input + (NP.TID.PadRight(11))
                input = input + (NP.CashNumber.PadRight(2))

                input = input + String.Empty.PadLeft(19)
                If NP.AddInfo1 <> "" Then
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(64)
                End If

                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(64)
                End If

            ' Short layout: AuthType, POSNumber, an 11-character TID and CashNumber padded to 21,
            ' then two 64-character extra-info blocks.
            Case DetailKind.CashICAuth '상세종류 - KS-IC현금(서명) 
                input = NP.AuthType '거래구분                  4byte
                input = input + NP.POSNumber.PadRight(12) '터미널번호 POS         12byte
                input = input + (NP.TID.PadRight(11))
                input = input + (NP.CashNumber.PadRight(21))

                If NP.AddInfo1 <> "" Then
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(64)
                End If

                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(64)
                End If

            Case DetailKind.CheckAuth '상세종류 - 가맹점수표조회(서명)
                input = NP.AuthType '거래구분                  4byte
                input = input + NP.POSNumber.PadRight(12) '터미널번호 POS         12byte

                ' CheckNum and CheckPublishDate are appended unpadded, so their lengths must
                ' already match the 20- and 6-character slots for the later fields to stay
                ' aligned.
                input = input + NP.CheckNum    '수표번호            20byte
                input = input + Amount.PadLeft(9, "0"c) '총금액                  9byte
                input = input + NP.CheckPublishDate '발행일                 6byte
                input = input + String.Empty.PadRight(6)       '계약번호         6byte
                input = input + String.Empty.PadRight(32)      '예비필드        32byte

                If NP.AddInfo1 <> "" Then
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(16)
                End If

                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(32)
                End If

                If NP.Addinfo3 <> "" Then
                    input = input + NP.Addinfo3
                Else
                    input = input + String.Empty.PadRight(128)
                End If

            ' BarCodeType Q, B or K writes that letter and CashNumber padded to 100; any other
            ' value writes 101 spaces. The payment-method text CPM is fixed, and both AuthType
            ' branches further down append the same 6+12 spaces. TID is padded to 32 here rather
            ' than 11.
            Case DetailKind.ZeroPay '상세종류 - 제로페이

                input = NP.AuthType '거래구분                  4byte
                input = input + NP.POSNumber.PadRight(12) '터미널번호 POS         12byte
                If NP.BarCodeType = "Q" Then
                    input = input + "Q"
                    input = input + (NP.CashNumber.PadRight(100))
                    '입력바코드(고객)
                ElseIf NP.BarCodeType = "B" Then
                    input = input + "B"
                    input = input + (NP.CashNumber.PadRight(100))
                    '출력바코드(점주)
                ElseIf NP.BarCodeType = "K" Then
                    input = input + "K"
                    input = input + (NP.CashNumber.PadRight(100))
                Else
                    input = input + String.Empty.PadLeft(1)
                    input = input + String.Empty.PadLeft(100)
                End If

                input = input + "CPM"  '결제수단

                input = input + Amount.PadLeft(9, "0"c) '총금액                  9byte
                input = input + nDuty.PadLeft(9, "0"c) '세금                   9byte
                input = input + String.Empty.PadLeft(9, "0"c) '팁, 봉사료             9byte

                If NP.AuthType = "8050" Then
                    input = input + String.Empty.PadLeft(6) '거래일자(년월일)     6byte
                    input = input + String.Empty.PadLeft(12) '승인번호           12byte
                Else
                    input = input + String.Empty.PadLeft(6) '거래일자(년월일)     6byte
                    input = input + String.Empty.PadLeft(12) '승인번호           12byte
                End If

                input = input + String.Empty.PadLeft(9, "0"c) '포인트 금액           9byte
                input = input + String.Empty.PadLeft(10) 'Balance금액        10byte

                input = input + (NP.TID.PadRight(32)) '단말기번호(VAN)      32byte

                '--부가정보
                If NP.AddInfo1 <> "" Then
                    input = input + (NP.AddInfo1)
                Else
                    input = input + String.Empty.PadRight(64)
                End If

                If NP.AddInfo2 <> "" Then
                    input = input + (NP.AddInfo2)
                Else

                    input = input + String.Empty.PadRight(64)
                End If

            ' BarCodeType Q, B or K writes the letter and CashNumber padded to 24; otherwise 25
            ' spaces are written. NP's extra-info fields are not used: the tail is fixed blanks of
            ' 15+64+14+418 characters.
            Case DetailKind.KaKaoPay '상세종류 - 카카오페이

                input = NP.AuthType '거래구분                  4byte
                input = input + (NP.POSNumber.PadRight(12)) '터미널번호 POS 12byte

                If NP.BarCodeType = "Q" Then
                    input = input + "Q"
                    input = input + (NP.CashNumber.PadRight(24)) '입력바코드(출력바코드(고객))
                ElseIf NP.BarCodeType = "B" Then
                    input = input + "B"
                    input = input + (NP.CashNumber.PadRight(24)) '입력바코드(출력바코드(고객))
                ElseIf NP.BarCodeType = "K" Then
                    input = input + "K"
                    input = input + (NP.CashNumber.PadRight(24)) '입력바코드(출력바코드(고객))
                Else
                    input = input + String.Empty.PadLeft(1)
                    input = input + String.Empty.PadLeft(24)
                End If

                input = input + Amount.PadLeft(9, "0"c)
                input = input + nDuty.PadLeft(9, "0"c)
                input = input + String.Empty.PadLeft(9, "0"c)

                input = input + ("C")

                ' 결재통화
                input = input + ("KRW")
                input = input + (String.Empty.PadRight(12))
                ' After the 12 spaces and zero-filled nine characters, AuthType 8040 writes 16
                ' spaces plus three blank flag positions. Every other AuthType writes the same 16
                ' spaces followed by 0 and 01.
                input = input + String.Empty.PadLeft(9, "0"c)

                ' 취소시 전표번호 12바이트 셋팅
                If NP.AuthType = "8040" Then ' 승인시는 전표번호 공백 초기화
                    input = input + (String.Empty.PadLeft(6))
                    input = input + (String.Empty.PadLeft(10))
                    input = input + String.Empty.PadLeft(1)
                    input = input + String.Empty.PadLeft(2)
                Else
                    input = input + (String.Empty.PadLeft(6))
                    input = input + (String.Empty.PadLeft(10))
                    input = input + ("0")
                    input = input + ("01")
                End If

                input = input + (NP.TID.PadRight(32)) '단말기번호(VAN)      32byte
                input = input + (NP.SignGubun.PadRight(4)) '사인패드 종류(4:킴소프트, 9;베리원)
                input = input + (Halbu.PadLeft(2, "0"c)) '할부개월           2byte

                input = input + String.Empty.PadLeft(15)
                input = input + (String.Empty.PadRight(64))
                input = input + (String.Empty.PadRight(14))
                input = input + (String.Empty.PadRight(418))

            ' Only B and K produce a prefix letter followed by CashNumber padded to 22. Any other
            ' BarCodeType, Q included, writes one space and 22 spaces.
            Case DetailKind.SSGPay '상세종류 - SSGPay

                input = NP.AuthType '거래구분                  4byte
                input = input + (NP.POSNumber.PadRight(12)) '터미널번호 POS 12byte

                If NP.BarCodeType = "B" Then
                    input = input + "B"
                    input = input + (NP.CashNumber.PadRight(22)) '입력바코드(출력바코드(고객))
                ElseIf NP.BarCodeType = "B" Then
                    input = input + "B"
                    input = input + (NP.CashNumber.PadRight(22)) '입력바코드(출력바코드(고객))
                ElseIf NP.BarCodeType = "K" Then
                    input = input + "K"
                    input = input + (NP.CashNumber.PadRight(22)) '입력바코드(출력바코드(고객))
                Else
                    input = input + " "
                    input = input + String.Empty.PadLeft(22)
                End If

                input = input + Amount.PadLeft(9, "0"c)
                input = input + nDuty.PadLeft(9, "0"c)
                input = input + String.Empty.PadLeft(9, "0"c)
                input = input + String.Empty.PadLeft(9, "0"c)

                ' A trade-type letter is chosen only for AuthType 8031 and 8036, where the three
                ' Korean TradeType labels map to C, M and B. An unmatched label, or any other
                ' AuthType, leaves a space.
                Dim nTradeType As String = " "
                If (NP.AuthType = "8031" Or NP.AuthType = "8036") Then

                    If (NP.TradeType = "일반") Then
                        nTradeType = "C"
                    ElseIf (NP.TradeType = "머니") Then
                        nTradeType = "M"
                    ElseIf (NP.TradeType = "계좌") Then
                        nTradeType = "B"
                    End If
                Else
                    nTradeType = " "
                End If

                ' The 8036 layout writes A when TradeType is the first Korean label and C
                ' otherwise, then the trade-type letter, 21 spaces and TranNumber padded to 12. It
                ' ends with extra info of 32 and 14 characters and 18 spaces, and carries no TID
                ' or SignGubun.
                If (NP.AuthType = "8036") Then

                    If (NP.TradeType = "일반") Then
                        input = input + ("A")
                    Else
                        input = input + "C"
                    End If

                    input = input + nTradeType
                    ' 취소시 전표번호 12바이트 셋팅
                    input = input + String.Empty.PadLeft(15) ' 승인일시
                    input = input + String.Empty.PadLeft(6)

                    If NP.TranNumber <> "" Then   ' 13.전표번호(<12bytes> 취소요청시필수)
                        input = input + NP.TranNumber.PadRight(12)
                    Else
                        input = input + String.Empty.PadLeft(12)
                    End If

                    '--부가정보
                    If NP.AddInfo1 <> "" Then                      ' 부가정보(값)
                        input = input + NP.AddInfo1
                    Else
                        input = input + String.Empty.PadRight(32)
                    End If

                    If NP.AddInfo2 <> "" Then                      ' 부가정보2 (장바구니1) 고객만족을 위해 추가된 필드로 전송하지 않아도 결제에는 문제가 없습니다.
                        input = input + NP.AddInfo2
                    Else
                        input = input + String.Empty.PadRight(14)
                    End If

                    input = input + String.Empty.PadLeft(18)

                Else
                    input = input + nTradeType

                    ' Only 8030 and 8031 add the 15+6 spaces. Any other AuthType skips them, so
                    ' that record is 21 characters shorter.
                    If (NP.AuthType = "8030") Then                    ' 거래상태
                        input = input + String.Empty.PadLeft(15)      ' 승인일시(조회, 적립, 적립취소의 경우 사용)
                        input = input + String.Empty.PadLeft(6)       ' 승인번호(조회, 적립, 적립취소의 경우 사용)
                    ElseIf (NP.AuthType = "8031") Then

                        input = input + String.Empty.PadLeft(15)     ' 승인일시(취소의 경우 사용)
                        input = input + String.Empty.PadLeft(6)      ' 승인번호(취소의 경우 사용)

                    End If

                    If NP.TranNumber <> "" Then     ' 13.전표번호(<12bytes> 취소요청시필수)
                        input = input + NP.TranNumber.PadRight(12)
                    Else
                        input = input + String.Empty.PadLeft(12)
                    End If

                    input = input + (NP.TID.PadRight(11)) '단말기번호(VAN)      11byte
                    input = input + (NP.SignGubun.PadRight(4)) '사인패드 종류(4:킴소프트, 9;베리원)
                    input = input + (Halbu.PadLeft(2, "0"c)) '할부개월           2byte

                    input = input + String.Empty.PadLeft(15)
                    input = input + (String.Empty.PadRight(64))
                    input = input + (String.Empty.PadRight(14))
                    input = input + (String.Empty.PadRight(50)) '도서문화상품권번호(EncriptData, <Generate by DLLFile>, MAX Length : 50byte)

                End If

            ' Only B and K produce a prefix letter followed by CashNumber padded to 24; any other
            ' BarCodeType writes 25 spaces. Five zero-filled nine-character amounts follow.
            Case DetailKind.LPay '상세종류 - L.Pay
                input = NP.AuthType '거래구분                  4byte
                input = input + (NP.POSNumber.PadRight(12)) '터미널번호 POS 12byte

                If NP.BarCodeType = "B" Then
                    input = input + "B"
                    input = input + (NP.CashNumber.PadRight(24)) '입력바코드(출력바코드(고객))
                ElseIf NP.BarCodeType = "B" Then
                    input = input + "B"
                    input = input + (NP.CashNumber.PadRight(24)) '입력바코드(출력바코드(고객))
                ElseIf NP.BarCodeType = "K" Then
                    input = input + "K"
                    input = input + (NP.CashNumber.PadRight(24)) '입력바코드(출력바코드(고객))
                Else
                    input = input + " "
                    input = input + String.Empty.PadLeft(24)
                End If
                input = input + Amount.PadLeft(9, "0"c)
                input = input + nDuty.PadLeft(9, "0"c)
                input = input + String.Empty.PadLeft(9, "0"c)
                input = input + String.Empty.PadLeft(9, "0"c)
                ' Next, 8020 writes 6+15+12 spaces, and 8021 writes 6+15 spaces followed by
                ' TranNumber padded to 12 (or 12 spaces when it is empty). Any other AuthType
                ' writes nothing in these 33 positions.
                input = input + String.Empty.PadLeft(9, "0"c)
                ' 취소시 전표번호 12바이트 셋팅
                If NP.AuthType = "8020" Then ' 승인시는 전표번호 공백 초기화
                    input = input + (String.Empty.PadLeft(6))
                    input = input + (String.Empty.PadLeft(15))
                    input = input + (String.Empty.PadLeft(12))
                ElseIf NP.AuthType = "8021" Then ' 취소시는 전표번호 SET
                    input = input + (String.Empty.PadLeft(6))
                    input = input + (String.Empty.PadLeft(15))
                    If NP.TranNumber <> "" Then   ' 13.전표번호(<12bytes> 취소요청시필수)
                        input = input + NP.TranNumber.PadRight(12)
                    Else
                        input = input + String.Empty.PadLeft(12)
                    End If
                End If

                input = input + String.Empty.PadRight(6)
                input = input + String.Empty.PadRight(4)
                input = input + (NP.TID.PadRight(11)) '단말기번호(VAN)      11byte
                input = input + (NP.SignGubun.PadRight(4)) '사인패드 종류(4:킴소프트, 9;베리원)
                input = input + (Halbu.PadLeft(2, "0"c)) '할부개월           2byte

                input = input + String.Empty.PadLeft(15)

                ' 부가정보1
                If NP.AddInfo1 <> "" Then
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(32)
                End If

                ' 부가정보2
                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(14)
                End If

                ' 부가정보3
                If NP.Addinfo3 <> "" Then
                    input = input + NP.Addinfo3
                Else
                    input = input + String.Empty.PadRight(82)
                End If

                input = input + String.Empty.PadRight(256)

            ' This layout adds POSSerial padded to 16 after POSNumber, and reserves 1024
            ' characters for the barcode.
            Case DetailKind.EasyAuth '상세종류 - OK캐쉬백
                input = NP.AuthType '거래구분                  4byte
                input = input + (NP.POSNumber.PadRight(12)) '터미널번호 POS 12byte
                input = input + (NP.POSSerial.PadRight(16))
                ' Q, B and K write the letter followed by CashNumber padded to 1024. Any other
                ' value writes a space and 1024 spaces.
                If NP.BarCodeType = "Q" Then
                    input = input + "Q"
                    input = input + (NP.CashNumber.PadRight(1024))
                    '입력바코드(출력바코드(고객))
                ElseIf NP.BarCodeType = "B" Then
                    input = input + "B"
                    input = input + (NP.CashNumber.PadRight(1024))
                    '입력바코드(출력바코드(고객))
                ElseIf NP.BarCodeType = "K" Then
                    input = input + "K"
                    input = input + (NP.CashNumber.PadRight(1024))
                    '입력바코드(출력바코드(고객))
                Else
                    input = input + " "
                    input = input + String.Empty.PadLeft(1024)
                End If
                input = input + String.Empty.PadLeft(3)
                input = input + (Halbu.PadLeft(2, "0"c))
                input = input + Amount.PadLeft(9, "0"c)
                input = input + nDuty.PadLeft(9, "0"c)
                input = input + String.Empty.PadLeft(9, "0"c)
                input = input + String.Empty.PadLeft(9, "0"c)
                input = input + String.Empty.PadLeft(9)
                ' CancelSvcCode is right-aligned in four characters with spaces. AuthType 9010 and
                ' 9050 both append the same 33 spaces below, and any other AuthType appends none.
                input = input + NP.CancelSvcCode.PadLeft(4)
                ' 취소시 전표번호 12바이트 셋팅
                If NP.AuthType = "9010" Then ' 승인시는 전표번호 공백 초기화
                    input = input + (String.Empty.PadLeft(6))
                    input = input + (String.Empty.PadLeft(15))
                    input = input + (String.Empty.PadLeft(12))

                ElseIf NP.AuthType = "9050" Then ' 취소시는 전표번호 SET
                    input = input + (String.Empty.PadLeft(6))
                    input = input + (String.Empty.PadLeft(15))
                    input = input + (String.Empty.PadLeft(12))

                End If

                ' OilingInfo and OffPgOrderNo are padded to 24 and 32 and must be non-Nothing
                ' strings for PadRight to run.
                input = input + (NP.OilingInfo).PadRight(24)
                input = input + (NP.OffPgOrderNo).PadRight(32)
                input = input + (NP.TID.PadRight(11)) '단말기번호(VAN)      11byte
                input = input + (NP.SignGubun.PadRight(4)) '사인패드 종류(4:킴소프트, 9;베리원)
                input = input + String.Empty.PadLeft(17)
                ' 부가정보1
                If NP.AddInfo1 <> "" Then
                    input = input + NP.AddInfo1
                Else
                    input = input + String.Empty.PadRight(128)
                End If
                ' 부가정보2
                If NP.AddInfo2 <> "" Then
                    input = input + NP.AddInfo2
                Else
                    input = input + String.Empty.PadRight(128)
                End If
                ' 부가정보3
                If NP.Addinfo3 <> "" Then
                    input = input + NP.Addinfo3
                Else
                    input = input + String.Empty.PadRight(128)
                End If

                ' The &H1C byte separates the fixed-width part from the variable extra information
                ' that follows.
                input = input + Chr(fs)
                If NP.AddinfoVar <> "" Then
                    ' AddinfoVar longer than 1024 characters shows a message and is left out, and
                    ' the request is still returned with the separator alone. For example, 1025
                    ' characters are dropped while exactly 1024 are sent.
                    If NP.AddinfoVar.Length > 1024 Then
                        Msg("가변부가 정보 길이 초과, 해당 필드는 처리되지 않습니다.", MessageBoxButtons.OK, MessageBoxIcon.Error, "")
                    Else
                        input = input + NP.AddinfoVar
                    End If

                End If

            ' AuthType 8010 or 8012 sends the barcode and a single 12-digit total. Every other
            ' AuthType sends itemised nine-digit amounts, coupon data and card information.
            Case DetailKind.Payco '상세종류 - PAYCO거래

                Dim PaycoAmt As String = ""
                Dim PaycoRecycle As String = ""
                Dim PaycoDetail As String = ""

                If NP.AuthType = "8010" Or NP.AuthType = "8012" Then

                    input = NP.AuthType '거래구분                  4byte
                    input = input + (NP.POSNumber)
                    input = input + (NP.POSSerial.PadRight(16))
                    If NP.BarCodeType = "B" Then
                        PaycoDetail = "B"
                        input = input + PaycoDetail
                        input = input + (NP.CashNumber.PadRight(21))
                        '입력바코드(출력바코드(고객))
                    ElseIf NP.BarCodeType = "B" Then
                        PaycoDetail = "B"
                        input = input + PaycoDetail
                        input = input + (NP.CashNumber.PadRight(21))
                        '입력바코드(출력바코드(고객))
                    ElseIf NP.BarCodeType = "K" Then
                        PaycoDetail = "K"
                        input = input + PaycoDetail
                        input = input + (NP.CashNumber.PadRight(21))
                        '입력바코드(출력바코드(고객))
                    Else
                        PaycoDetail = " "
                        input = input + PaycoDetail
                        input = input + String.Empty.PadLeft(21)
                    End If
                    ' NoTaxAmount and PaycoRecycle are read from NP for the validation below and
                    ' are not written into the record in this branch.
                    PaycoAmt = NP.NoTaxAmount
                    PaycoRecycle = NP.PaycoRecycle

                    ' The String arguments convert implicitly to Long. For example, Amount 10000,
                    ' nDuty 1000 and ServiceAmount 500 give 11500, which is written as
                    ' 000000011500.
                    Dim PaycoSumAmt As Long = getPaycoAmount(Amount, nDuty, NP.ServiceAmount)

                    ' When this check shows the message, input is reset to just the four-character
                    ' AuthType. The remaining fields are still appended after it, so the record
                    ' lacks POSNumber, POSSerial and the barcode.
                    If Amount < PaycoAmt & PaycoRecycle Or Amount - PaycoAmt - PaycoRecycle = 0 And nDuty > 0 Then
                        Msg("금액 설정 오류!", MessageBoxButtons.OK, MessageBoxIcon.Error, "")
                        input = NP.AuthType  ' 승인, 재요청, Reset
                    End If

                    ' payco 금액 12자리
                    If PaycoSumAmt > 999999999999 Then
                        Msg("거래 요청 가능 금액 초과!", MessageBoxButtons.OK, MessageBoxIcon.Error, "")
                        input = NP.AuthType  ' 승인, 재요청, Reset
                    End If

                    ' D12 zero-fills to 12 digits, and 999999999999 is the largest total that
                    ' fits. A larger total shows the message above and resets input to AuthType,
                    ' and D12 still writes every digit.
                    input = input + String.Format("{0:D12}", PaycoSumAmt)

                    ' 8010 and 8012 both append 6+12+12 spaces here.
                    If NP.AuthType = "8010" Then '승인
                        input = input + String.Empty.PadLeft(6)
                        input = input + String.Empty.PadLeft(12) 'Balance금액          12byte
                        input = input + String.Empty.PadLeft(12) 'Balance금액        12byte

                    ElseIf NP.AuthType = "8012" Then ' 취소
                        input = input + String.Empty.PadLeft(6) '거래일자(년월일)     6byte
                        input = input + String.Empty.PadLeft(12) '승인번호           12byte
                        input = input + String.Empty.PadLeft(12)

                    End If

                    input = input + (NP.OffPgOrderNo).PadRight(32) ' 오프라인 payco 주문번호
                    input = input + (NP.TID.PadRight(11))
                    input = input + String.Empty.PadLeft(21)
                    input = input + String.Empty.PadLeft(128)
                    input = input + String.Empty.PadLeft(128)
                    input = input + String.Empty.PadLeft(128)

                Else
                    ' PaycoDetail is still "" in this branch, so nothing fills the one-character
                    ' slot, and CashNumber follows POSSerial directly.
                    input = NP.AuthType '거래구분                  4byte
                    input = input + (NP.POSNumber)
                    input = input + (NP.POSSerial.PadRight(16))
                    input = input + (PaycoDetail)
                    input = input + (NP.CashNumber.PadRight(21))
                    input = input + (Halbu.PadLeft(2, "0"c))
                    input = input + Amount.PadLeft(9, "0"c) ' 총거래금액
                    input = input + nDuty.PadLeft(9, "0"c) ' 부가세

                    input = input + String.Empty.PadLeft(9, "0"c) ' 면세,
                    input = input + String.Empty.PadLeft(9, "0"c) ' 봉사료

                    input = input + NP.PaycoRecycle.PadLeft(12, "0"c)

                    ' With PaymentCode "20", PaycoCouponAmt is replaced by Amount when Amount
                    ' compares below it, and the updated value stays in NP after this call.
                    If NP.PaymentCode = "20" AndAlso Amount < NP.PaycoCouponAmt Then
                        NP.PaycoCouponAmt = Amount
                    End If

                    ' PaymentCode, RequestNo and CardOTC are padded right with spaces to 2, 16 and
                    ' 37 characters. PaycoCouponAmt is zero-filled on the left to 12.
                    input = input + NP.PaymentCode.PadRight(2, " "c) ' MP코드

                    ' 요청번호
                    input = input + NP.RequestNo.PadRight(16, " "c)

                    ' PAYCO쿠폰사용금액
                    input = input + NP.PaycoCouponAmt.PadLeft(12, "0"c)

                    ' OK/CASHBAG사용불가카드정보
                    input = input + NP.CardOTC.PadRight(37, " "c)

                    ' Only 8011 and 8013 append the 6+12+12 spaces. Any other AuthType adds
                    ' nothing before the order number.
                    If NP.AuthType = "8011" Then '승인
                        input = input + String.Empty.PadLeft(6)
                        input = input + String.Empty.PadLeft(12) 'Balance금액          12byte
                        input = input + String.Empty.PadLeft(12) 'Balance금액        12byte

                    ElseIf NP.AuthType = "8013" Then ' 취소
                        input = input + String.Empty.PadLeft(6) '거래일자(년월일)     6byte
                        input = input + String.Empty.PadLeft(12) '승인번호           12byte
                        input = input + String.Empty.PadLeft(12) 'Balance금액        12byte

                    End If

                    input = input + (NP.OffPgOrderNo).PadRight(32)  ' 오프라인 payco 주문번호
                    input = input + (NP.TID.PadRight(11))
                    input = input + String.Empty.PadLeft(21)
                    input = input + String.Empty.PadLeft(128)
                    input = input + String.Empty.PadLeft(128)
                    input = input + String.Empty.PadLeft(128)
                End If

        End Select

        '--ASCII 인코딩
        Return System.Text.Encoding.GetEncoding(949).GetBytes(input)

    End Function

    ''' <summary>
    ''' Plain Long sum of the three amounts, called only from the Payco branch. For example,
    ''' 20000+2000+0 gives 22000.
    ''' </summary>
    Private Function getPaycoAmount(amount As Long, Tax As Long, Service As Long) As Long

        Return amount + Tax + Service

    End Function

End Class
