' Declares the native entry points and shared data for a card payment setup: the card
' authorization library, a sign pad, a terminal link, a receipt printer and two Win32 window
' functions. Module-level Public fields hold the working state: paths, device settings, and
' request and response values, with one copy for the whole application. The structures are
' byte-array buffers that are passed ByRef to the native calls whose parameter types name them.
' SetCommand turns a hex string into raw characters. Reg_initial blanks the CARD_RESPONSE section
' through IniFile_WR.
Imports System.Runtime.InteropServices

Module modKOCES
    
#Region " ▶ Constant 선언"
' ===========================================================================================================
    Public Const GWL_WNDPROC = (-4)
    
    Public OldWindowProc As Long

    ''' <summary>
    ''' These path and setting strings have no initializer, so they stay Nothing until some caller
    ''' assigns them.
    ''' </summary>
    Public PATH_ROOT As String
    Public PATH_ITINI As String
    Public PATH_ELOG As String
    Public PATH_SLOG As String
    Public REG_SIGNPAD As String
    Public CARD_REQUEST As String
    Public CARD_RESPONSE As String
    Public CARD_SIGN_PATH As String




    Public Const DEV_INITIAL As String = "__ITPOSDEV__"

    ''' <summary>
    ''' Because a Module's members are Shared, every form and routine reads and writes these same
    ''' fields; a value set for one transaction stays until it is overwritten.
    ''' </summary>
    Public set_DownLoadState As String
    ''' <summary>
    ''' The only numeric setting here; the other set_ fields are text.
    ''' </summary>
    Public set_Danmal_COM_Port As Int32
    Public set_CAT_SerialNo As String
    Public set_DanmalID_Main As String
    Public set_SaupjaNo As String
    Public set_Real_Card As String

    ' ===========================================================================================================
    ' KOCES 모듈 인터페이스 변수
    ' ===========================================================================================================
    Public in_WindowHandle As Int64
    ''' <summary>
    ''' All request fields are Strings, including the amount fields, so any numeric formatting must
    ''' be done by whoever fills them.
    ''' </summary>
    Public in_CreditType As String
    Public in_Money As String
    Public in_Tax As String
    Public in_BeforeDate As String
    Public in_BeforeNo As String
    Public in_BeforeHalbu As String
    Public in_TrackData As String

    ''' <summary>
    ''' Reg_initial clears INI keys with matching names but leaves these fields unchanged;
    ''' CARD_RESPONSE's CardDate key corresponds to out_Date, and the Junmun key has no field here.
    ''' </summary>
    Public out_CardNo As String
    Public out_CardTrack As String
    Public out_CashType As String
    Public out_Halbu As String
    Public out_AppNo As String
    Public out_JumNo As String
    Public out_Message As String
    Public out_CardName As String
    Public out_BalCode As String
    Public out_BalName As String
    Public out_MaeCode As String
    Public out_MaeName As String
    Public out_Gift As String
    Public out_Date As String
    Public out_notice As String

#End Region

#Region " ▶ Api 선언"
' ===========================================================================================================
Declare Function CallWindowProc Lib "user32" Alias "CallWindowProcA" (ByVal lpPrevWndFunc As Integer, ByVal hwnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, lParam As WINDOWPOS) As Integer
''' <summary>
''' Called with GWL_WNDPROC, this installs a new window procedure and returns the old one; messages
''' the new procedure does not handle are normally passed on through CallWindowProc.
''' </summary>
Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Integer, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
' ===========================================================================================================
Declare Sub CreditSetServer Lib "AuthComm.dll" Alias "SetServerA" (ByRef strIP As String, ByVal nPort As Long)
''' <summary>
''' The "A" aliases are the ANSI entry points, and a Declare without a charset modifier marshals
''' Strings as ANSI, which matches them.
''' </summary>
Declare Function SetCompCode Lib "AuthComm.dll" Alias "SetCompCodeA" (ByRef CompCode As String) As Long
''' <summary>
''' The result record is filled through the PGFDownLoadResAppr passed ByRef; the remaining arguments
''' go in as strings.
''' </summary>
Declare Function DownLoadRequest Lib "AuthComm.dll" Alias "DownLoadRequestA" (ByRef DownLoadResAppr As PGFDownLoadResAppr, ByRef sTrdType As String, ByRef sTermID As String, ByRef sMchData As String, ByRef sSftVer As String, ByRef sSerial As String, ByRef sBsnNo As String) As Long
Declare Function SetLogFile2 Lib "AuthComm.dll" Alias "SetLogFile2A" (ByRef sPathName As String, ByVal nPathOpt As Long, ByRef sLogName As String, ByVal nLogOpt As Long) As Long
''' <summary>
''' The reply lands in D_AuthAppr (PGFAuthResAppr); sDsc_Data and nCryptFlag are the only arguments
''' passed ByVal as numbers.
''' </summary>
Declare Function AuthDescRequest Lib "AuthComm.dll" Alias "AuthDescRequestA" (ByRef D_AuthAppr As PGFAuthResAppr, ByRef sTrdType As String, ByRef sTermID As String, ByRef sMchData As String, ByRef sTrackData As String, ByRef sSwipe As String, ByRef sMonth As String, ByRef sTradeAmt As String, ByRef sSvcAmt As String, ByRef sTaxAmt As String, ByRef sAuNo As String, ByRef sAuDate As String, ByRef sDsc_Yn As String, ByRef sSign_Num As String, ByRef sDsc_Len As String, ByVal sDsc_Data As Long, ByVal nCryptFlag As Long) As Long

' ===========================================================================================================
Declare Function SetSignPad Lib "KocesSignPad.dll" Alias "set_signpadA" (ByRef signpadmodel As String) As Long
''' <summary>
''' sign and hash are marshalled as ANSI BSTRs by reference, so the native side can hand back newly
''' allocated strings of any length.
''' </summary>
Declare Function SignRequest Lib "KocesSignPad.dll" Alias "term_sign_callA" (ByVal port As Integer, ByVal speed As Long, ByRef data As String, ByRef pn As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef sign As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef hash As String, ByRef BMP_Name As String) As Long
    ' ===========================================================================================================
    Declare Function InitializeCom Lib "Term.dll" Alias "InitializeComB" (ByVal nPort As Long, ByVal nBand As Long) As Long
''' <summary>
''' CloseCom takes no arguments, so it applies to whatever port the library currently holds open.
''' </summary>
Declare Function CloseCom Lib "Term.dll" Alias "CloseComA" () As Long
Declare Function CheckTerm Lib "Term.dll" Alias "CheckTermA" () As Long
Declare Function RequestCardData Lib "Term.dll" Alias "RequestCardDataA" (ByRef CardData As CardDataAppr) As Long
Declare Function SendFxPrintData Lib "Term.dll" Alias "SendFxPrintDataA" (ByRef PrintData As PrintDataAppr) As Long
Declare Function SendTotal Lib "Term.dll" Alias "SendTotalCmd" (ByRef pReq As String) As Long
Declare Function NT_BKProc Lib "Term.dll" Alias "BKProc" () As Long
Declare Function NT_IsTermData Lib "Term.dll" Alias "IsTermData" () As Long
''' <summary>
''' NT_GetTermData and NT_GetTermDataCash bind to the same native GetTermData export; the structure
''' type the caller passes picks the .NET overload and sets the buffer layout handed to it.
''' </summary>
Declare Function NT_GetTermData Lib "Term.dll" Alias "GetTermData" (ByRef RecvBuf As AuthNotAppr) As Long
Declare Function NT_GetTermDataCash Lib "Term.dll" Alias "GetTermData" (ByRef RecvCashBuf As CashAppr) As Long
''' <summary>
''' TradeCmd is declared twice in the same way: with an AuthNotAppr for card trades and with a
''' CashAppr for cash trades.
''' </summary>
Declare Function TradeCmdCard Lib "Term.dll" Alias "TradeCmd" (ByRef RecvBuf As AuthNotAppr) As Long
Declare Function TradeCmdCash Lib "Term.dll" Alias "TradeCmd" (ByRef RecvCashBuf As CashAppr) As Long
Declare Function CancelCmd Lib "Term.dll" Alias "CancelCommand" () As Long
    ' ===========================================================================================================
    ' 5500LNew.dll
    Declare Function Com_Open Lib "5500L_New.dll" Alias "Com_OpenB" (ByVal port As Integer, ByVal nBand As Long) As Integer
    Declare Function Com_Close Lib "5500L_New.dll" Alias "Com_CloseA" () As Object
    Declare Function TestData Lib "5500L_New.dll" Alias "TestDataA" () As Object
    ''' <summary>
    ''' TrackData is passed ByRef so the read result can come back in it; TimeOut is the only bound
    ''' on how long the call may wait.
    ''' </summary>
    Declare Function CardReading Lib "5500L_New.dll" Alias "CardReadingA" (ByRef TrackData As String, ByVal TimeOut As Integer) As Integer
    Declare Function PrintData Lib "5500L_New.dll" Alias "Font_DataA" (ByRef data As String) As Integer
    Declare Function Papercut Lib "5500L_New.dll" Alias "Cut_PrintA" () As Object
    ''' <summary>
    ''' The printer setup calls take sizes, flags and positions as strings, not numbers.
    ''' </summary>
    Declare Function Paperup Lib "5500L_New.dll" Alias "Paper_upA" (ByRef LineNum As String) As Integer
    Declare Function FontSize Lib "5500L_New.dll" Alias "Font_SizeA" (ByRef Size As String, ByRef Direction As String) As Integer
    Declare Function FontSort Lib "5500L_New.dll" Alias "Font_SortA" (ByRef Position As String) As Integer
    Declare Function Init Lib "5500L_New.dll" Alias "InitA" () As Object
    Declare Function FontBold Lib "5500L_New.dll" Alias "Font_BoldA" (ByRef BoldFlag As String) As Integer
    Declare Function DefaultFont Lib "5500L_New.dll" Alias "Default_FontA" () As Object
    Declare Function BarHSize Lib "5500L_New.dll" Alias "BarH_SizeA" (ByRef Size As String) As Integer
    Declare Function BarWSize Lib "5500L_New.dll" Alias "BarW_SizeA" (ByRef Size As String) As Integer
    Declare Function BarPosition Lib "5500L_New.dll" Alias "Bar_PositionA" (ByRef Position As String) As Integer
    Declare Function BarPrint Lib "5500L_New.dll" Alias "Bar_PrintA" (ByRef BarType As String, ByRef BarData As String) As Integer
    Declare Function BMPPrint Lib "5500L_New.dll" Alias "BMP_PrintA" (ByRef BMP_Name As String) As Integer
    Declare Function InputImage Lib "5500L_New.dll" Alias "Input_ImageA" (ByRef NV_Name As String) As Integer
    Declare Function PrintImage Lib "5500L_New.dll" Alias "Print_ImageA" () As Object
    Declare Function MoneyTong Lib "5500L_New.dll" Alias "Money_Tong" () As Object
    ' ===========================================================================================================


    Function SetCommand(ByVal str As String) As String
        ' Any runtime error makes L0 run Resume Next, which skips only the failing statement; a
        ' pair that is not valid hex therefore adds no character and the loop goes on.
        On Error GoTo L0

        ' Data starts as Nothing. Concatenation treats it as empty, but for an empty input the
        ' loop never runs and the function returns Nothing rather than "".
        Dim Data As String
        Dim IRow As Integer
        Dim pos As Integer
        Dim SLen As Integer

        ' Len / 2 is a Double that gets rounded to Integer with banker's rounding. For "1B4", 1.5
        ' becomes 2, so the pairs are "1B" and "4", giving Chr(27) and Chr(4). For a length of 5,
        ' 2.5 becomes 2 and the last digit is dropped.
        SLen = Len(str) / 2

        pos = 1
        For IRow = 1 To SLen
            ' "&H" plus two hex digits converts implicitly to an Integer. For example "1B40" gives
            ' "&H1B" = 27 and "&H40" = 64, so the result is Chr(27) & Chr(64).
            Data = Data & Chr("&H" & Mid(str, pos, 2))
            pos = pos + 2
        Next

        SetCommand = Data
        Exit Function

L0:
        Resume Next
    End Function

    ''' <summary>
    ''' Writes an empty value to 16 keys of the CARD_RESPONSE section, which leaves the section
    ''' holding no earlier transaction result. The function has no return type, so it returns Object
    ''' and always yields Nothing.
    ''' </summary>
    Function Reg_initial()


        ' A failed write goes to L0, and Resume Next carries on with the next key, so one bad
        ' write does not stop the others from being cleared.
        On Error GoTo L0
        Call IniFile_WR("CARD_RESPONSE", "CardNo", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "CardTrack", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "CashType", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "Halbu", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "AppNo", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "JumNo", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "Message", "", "W")

        Call IniFile_WR("CARD_RESPONSE", "CardName", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "BalCode", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "BalName", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "MaeCode", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "MaeName", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "Gift", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "CardDate", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "Notice", "", "W")
        Call IniFile_WR("CARD_RESPONSE", "Junmun", "", "W")

        Exit Function

L0:
        Resume Next
    End Function

#End Region

#Region " ▶ 구조체 선언"
' ===========================================================================================================
' 승인 구조체 (9S)
' ===========================================================================================================
Public Structure AuthAppr
    ''' <summary>
    ''' None of the arrays in these structures has a declared length, so each one is Nothing until a
    ''' caller allocates it.
    ''' </summary>
    Public Cmd_Cd() As Byte
    Public App() As Byte
End Structure

' ===========================================================================================================
' 전표 인쇄 구조체
' ===========================================================================================================
Public Structure PrintDataAppr
    ''' <summary>
    ''' Used as the ByRef argument to SendFxPrintData.
    ''' </summary>
    Public TrdNo() As Byte
    Public TrdType() As Byte
    Public InstYn() As Byte
    Public InstMon() As Byte
    Public KeyYn() As Byte
    Public TrkData() As Byte
    Public TrdTime() As Byte
    Public AuDate() As Byte
    Public TrdAmt() As Byte
    Public TaxAmt() As Byte
    Public SvcAmt() As Byte
    Public DdcYn() As Byte
    Public EdcYn() As Byte
    Public OrgName() As Byte
    Public InpName() As Byte
    Public AuNo() As Byte
    Public AnsCode() As Byte
    Public AnsMsg() As Byte
    Public MchNo() As Byte
    Public TermID() As Byte
    Public PreNm() As Byte
    Public BsnNo() As Byte
    Public ShpNm() As Byte
    Public ShpTno() As Byte
    Public ShpAr() As Byte
End Structure

''' <summary>
''' Has the same fields in the same order as PrintDataAppr, except that InpName, which follows
''' OrgName there, is absent here.
''' </summary>
Public Structure PrintDataAppr2
    Public TrdNo() As Byte
    Public TrdType() As Byte
    Public InstYn() As Byte
    Public InstMon() As Byte
    Public KeyYn() As Byte
    Public TrkData() As Byte
    Public TrdTime() As Byte
    Public AuDate() As Byte
    Public TrdAmt() As Byte
    Public TaxAmt() As Byte
    Public SvcAmt() As Byte
    Public DdcYn() As Byte
    Public EdcYn() As Byte
    Public OrgName() As Byte
    Public AuNo() As Byte
    Public AnsCode() As Byte
    Public AnsMsg() As Byte
    Public MchNo() As Byte
    Public TermID() As Byte
    Public PreNm() As Byte
    Public BsnNo() As Byte
    Public ShpNm() As Byte
    Public ShpTno() As Byte
    Public ShpAr() As Byte
End Structure

' ===========================================================================================================
' S20 단말 전문인터페이스 구조체
' ===========================================================================================================
Public Structure CardDataAppr
    ''' <summary>
    ''' The buffer that RequestCardData fills ByRef.
    ''' </summary>
    Public KeyYn() As Byte
    Public TrkDat() As Byte
    Public Filler() As Byte
End Structure

' ===========================================================================================================
' M03 다날 전문인터페이스 구조체 - 다날 모듈 자체에서 전문조합
' ===========================================================================================================
Public Structure AuthNotAppr
    ''' <summary>
    ''' Shared by NT_GetTermData and TradeCmdCard, so it must have the same layout for both calls.
    ''' </summary>
    Public Cmd_Cd() As Byte
    Public Trd_No() As Byte
    Public Tml_Id() As Byte
    Public Sft_Ver() As Byte
    Public Ins_Mon() As Byte
    Public Key_Yn() As Byte
    Public Trk_Dat() As Byte
    Public Trd_Amt() As Byte
    Public Tax_Amt() As Byte
    Public Svc_Amt() As Byte
    Public FTax_Amt() As Byte
    Public Tro_Date() As Byte
    Public Trd_Uno() As Byte
    Public Trd_Date() As Byte
    Public Ddc_Yn() As Byte
    Public Edc_Yn() As Byte
    Public Tik_Kd() As Byte
    Public Tik_No() As Byte
    Public Org_Cd() As Byte
    Public Org_Nm() As Byte
    Public Shp_No() As Byte
    Public Adm_No() As Byte
    Public Inp_Cd() As Byte
    Public Inp_Nm() As Byte
    Public Tik_Knm() As Byte
    Public Trd_Tnm() As Byte
    Public Ans_Cd() As Byte
    Public Msg_A01() As Byte
    Public Oil_Cd() As Byte
    Public Oil_Code() As Byte
    Public Flow() As Byte
    Public Bill_Date() As Byte
    Public TradeUni() As Byte
    Public Filler1() As Byte
    Public Filler2() As Byte
End Structure

Public Structure CashAppr
    ''' <summary>
    ''' The cash counterpart used by NT_GetTermDataCash and TradeCmdCash. It has no installment
    ''' month field; it adds Confirm_Gu, Confirm_No, Ori_Trd_Amt and Cancel_Cd.
    ''' </summary>
    Public Cmd_Cd() As Byte
    Public Trd_No() As Byte
    Public Tml_Id() As Byte
    Public Sft_Ver() As Byte
    Public Confirm_Gu() As Byte
    Public Confirm_No() As Byte
    Public Trk_Dat() As Byte
    Public Trd_Amt() As Byte
    Public Tax_Amt() As Byte
    Public Svc_Amt() As Byte
    Public FTax_Amt() As Byte
    Public Tro_Date() As Byte
    Public Trd_Uno() As Byte
    Public Ori_Trd_Amt() As Byte
    Public Key_Yn() As Byte
    Public Trd_Date() As Byte
    Public Ins_Yn() As Byte
    Public Adm_No() As Byte
    Public Ans_Cd() As Byte
    Public Msg_A01() As Byte
    Public Cancel_Cd() As Byte
End Structure

Public Structure WINDOWPOS
    ''' <summary>
    ''' Seven 32-bit fields in the order of the Win32 WINDOWPOS structure; CallWindowProc takes it
    ''' ByRef as lParam.
    ''' </summary>
    Dim hwnd             As Integer
    Dim hWndInsertAfter  As Integer
    Dim X                As Integer
    Dim Y                As Integer
    Dim cx               As Integer
    Dim cy               As Integer
    Dim flags            As Integer
End Structure

Public Structure PGFAuthResAppr
    ''' <summary>
    ''' Holds the reply to AuthDescRequest and starts with the common PGFComHead header.
    ''' </summary>
    Dim Header As PGFComHead    '공통전문Header
    Dim TradeNo() As Byte       '거래번호
    Dim AuNo() As Byte          '승인번호
    Dim TradeDate() As Byte     '거래일자
    Dim AnswerCd() As Byte      '응답코드
    Dim Message() As Byte       '응답메세지
    Dim CardKind() As Byte      '카드종류
    Dim OrdCd() As Byte         '매입사코드
    Dim OrdNm() As Byte         '매입사명
    Dim InpCd() As Byte         '발급사코드
    Dim InpNm() As Byte         '발급사명
    Dim MchNo() As Byte         '가맹점번호
    Dim KeyIdx() As Byte        '키인덱스
    Dim WorkKey() As Byte       '웍킹키
    Dim PtCardCd() As Byte      '제휴카드사코드
    Dim PtCardNm() As Byte      '제휴카드명
    Dim JukPoint() As Byte      '적립포인트
    Dim GayPoint() As Byte      '가산포인트
    Dim NujPoint() As Byte      '누적포인트
    Dim SaleRate() As Byte      '할인율
    Dim PtAuNo() As Byte        '제휴사승인번호
    Dim PtMchNo() As Byte       '제휴사가맹점번호
    Dim PtAnswerCd() As Byte    '제휴사응답코드
    Dim PtMessage() As Byte     '제휴사Text Message
    Dim DdcYn() As Byte         '체크카드인식여부
    Dim EDIYn() As Byte         'EDI 인식여부
    Dim Filler() As Byte
    ''' <summary>
    ''' CR is the last field, as it is in PGFDownLoadResAppr.
    ''' </summary>
    Dim cCR() As Byte           'CR
End Structure

Public Structure PGFComHead
    ''' <summary>
    ''' According to the trailing comments the header fields total 48 bytes (3+1+2+3+6+10+4+10+9),
    ''' but the declarations do not enforce any of these sizes.
    ''' </summary>
    Dim ApprVer() As Byte   '전문버전 3byte
    Dim SvcType() As Byte   '응용구분 1byte
    Dim TrdType() As Byte   '거래구분 2byte
    Dim SndType() As Byte   '전송구분 3byte
    Dim TermID() As Byte    '단말기고유번호 6byte CAT번호로 대체
    Dim TrdDate() As Byte   '거래일시 10byte yymmddHH24
    Dim TrdNo() As Byte     '거래번호 4byte
    Dim MchData() As Byte   '사업자번호 10byte
    Dim AnsCode() As Byte   '응답코드 9byte
End Structure


Public Structure PGFDownLoadResAppr
    ''' <summary>
    ''' Filled by DownLoadRequest. PreNm is the only field here without a size note, and the twenty
    ''' 30-byte partner-name slots come to 600 bytes as annotated.
    ''' </summary>
    Dim Header As PGFComHead  '공통전문Header
    Dim Serial() As Byte     'Serial 30byte
    Dim MsgA01() As Byte    '응답메시지 50byte
    Dim SftVer() As Byte    'S/W버전 6byte Down Load
    Dim ShpNm() As Byte     '상호명 40byte Down Load
    Dim BsnNo() As Byte     '사업자번호 11byte Down Load
    Dim PreNm() As Byte
    Dim ShpAdr() As Byte    '매장주소 100byte Down Load
    Dim ShpTel() As Byte    '매장TEL 30byte Down Load
    Dim EsnNo() As Byte     '단말기번호 10byte
    Dim WrkIdx() As Byte    'Sub웍킹키 번호 2byte
    Dim WrkKey() As Byte    'Sub웍킹키 30byte
    Dim WrkMst() As Byte    '회적웍킹키 30byte Down Load
    Dim PtcNm1() As Byte    '제휴사명1 30byte Down Load
    Dim PtcNm2() As Byte    '제휴사명2 30byte Down Load
    Dim PtcNm3() As Byte    '제휴사명3 30byte Down Load
    Dim PtcNm4() As Byte    '제휴사명4 30byte Down Load
    Dim PtcNm5() As Byte    '제휴사명5 30byte Down Load
    Dim PtcNm6() As Byte    '제휴사명6 30byte Down Load
    Dim PtcNm7() As Byte    '제휴사명7 30byte Down Load
    Dim PtcNm8() As Byte    '제휴사명8 30byte Down Load
    Dim PtcNm9() As Byte    '제휴사명9 30byte Down Load
    Dim PtcNm10() As Byte   '제휴사명10 30byte Down Load
    Dim PtcNm11() As Byte   '제휴사명11 30byte Down Load
    Dim PtcNm12() As Byte   '제휴사명12 30byte Down Load
    Dim PtcNm13() As Byte   '제휴사명13 30byte Down Load
    Dim PtcNm14() As Byte   '제휴사명14 30byte Down Load
    Dim PtcNm15() As Byte   '제휴사명15 30byte Down Load
    Dim PtcNm16() As Byte   '제휴사명16 30byte Down Load
    Dim PtcNm17() As Byte   '제휴사명17 30byte Down Load
    Dim PtcNm18() As Byte   '제휴사명18 30byte Down Load
    Dim PtcNm19() As Byte   '제휴사명19 30byte Down Load
    Dim PtcNm20() As Byte   '제휴사명20 30byte Down Load
    Dim cCR() As Byte       'CR
End Structure

#End Region




End Module
