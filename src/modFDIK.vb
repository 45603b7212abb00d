Imports pelnodexVarSetup.clsVarSetup.userRecord
Imports System.Data.SqlClient
Imports System.IO.Ports

Module modFDIK
    Public vChart As String
    Public vSaup As String
    Public vJinchal As String
    Public vWeibgu As String
    Public vYuhyung As String
    Public vAmount As String
    Public vDuty As String
    Public cUsrR As pelnodexVarSetup.clsVarSetup.userRecord
    Declare Sub ZeroMemory Lib "kernel32" Alias "RtlZeroMemory" (ByVal Destination As String, ByVal Length As Long)

    ''' <summary>
    ''' The field order here is the output order of MakOutString and the slot order
    ''' MakeITPosOutString follows. Add or move a field in all three places together.
    ''' </summary>
    Public Structure rAuth
        ''' <summary>
        ''' 결과코드
        ''' </summary>
        Public ResCode As String
        Public Card As String
        Public CardName As String
        '거래일자
        Public AuthDate As String
        ''' <summary>
        ''' 승인번호
        ''' </summary>
        Public AuthNum As String
        ''' <summary>
        ''' 발행사할부기간
        ''' </summary>
        Public Halbu As String
        Public Member As String
        Public DdcFlag As String
        Public DdcNum As String
        ''' <summary>
        ''' 메세지
        ''' </summary>
        Public ResMsg As String
        ''' <summary>
        ''' 발면코드
        ''' </summary>
        Public IssuerCode As String
        ''' <summary>
        ''' 발행사
        ''' </summary>
        Public IssuerNm As String
        Public AcquirerCode As String
        Public AcquirerNm As String
        Public Notice As String
        Public OcbResCode As String
        Public BroadMsg As String
        ''' <summary>
        ''' 0:전체 1:신용 2:체크 3:할인
        ''' </summary>
        Public ACCTType As String
        ''' <summary>
        ''' P:Pass(대포가맹점)
        ''' </summary>
        Public SmCode As String
        Public CustID As String
        ''' <summary>
        ''' 매출전표매입사명
        ''' </summary>
        Public DraftCapture As String
        Public Tax As String
        ''' <summary>
        ''' 봉사료
        ''' </summary>
        Public ServFee As String
        Public SEQ As String
        Public Track21 As String
        Public Track22 As String
        Public CardInfo As String
        Public Msg1 As String
        Public CustomName As String
        Public Msg2 As String
        Public TrackData As String
        ''' <summary>
        ''' Gift
        ''' </summary>
        Public Gift As String
        ''' <summary>
        ''' 전표번호
        ''' </summary>
        Public Junmun As String
    End Structure
    Public InRec As CardAuthInRec

    ''' <summary>
    ''' The X(n) widths follow the in_ parameters of FDIK_CreditAuth_Simple in the same order.
    ''' SignData is passed as a byte array, not a string, because the compressed signature is
    ''' binary.
    ''' </summary>
    Public Structure CardAuthInRec
        Public Terminal As String     ''X(8)
        Public Sequence As String     ''X(12)
        Public PosInitial As String   ''X(4)
        Public StoreInfo As String    ''X(24)
        Public CreditInfo As String   ''X(40)
        Public InputType As String    ''X(2)
        Public Period As String       ''X(2)
        Public Amount As String       ''X(12)
        Public SvrAmount As String    ''X(10)
        Public Tax As String          ''X(10)
        Public OcbInfo As String      ''X(40)
        Public OcbInputType As String ''X(2)
        Public signCompMethod As String  ''X(2)  FDIK 시작과 끝 문자열 
        Public SignMac As String      ''X(2)  FDIK 시작과 끝 문자열 
        Public SignData As Byte()     ''X(2294) FDIK 압축 서명 데이터 
    End Structure
    Public OutRec As CardAuthOutRec

    ''' <summary>
    ''' Fields follow the out_ parameters shared by both Simple calls, in order. The widths are the
    ''' buffer sizes those calls fill.
    ''' </summary>
    Public Structure CardAuthOutRec
        Public PrintFlag As String   ''X(1)
        Public ResCode As String     ''x(4)
        Public AuthNumber As String  ''X(8)
        Public AuthDate As String    ''X(6)
        Public MemberNum As String   ''X(20)
        Public DdcFlag As String     ''x(1)
        Public DdcNum As String      ''X(20)
        Public ResMsg As String      ''X(16)
        Public CardNm As String      ''X(4)
        Public IssuerCode As String  ''x(2)
        Public IssuerNm As String    ''X(40)
        Public AcquirerCode As String ''x(2)
        Public AcquirerNm As String  ''X(40)
        Public GiftCash As String    ''X(12)
        Public Notice As String      ''X(20)
        Public OcbResCode As String   ''X(4)
        Public CustNm As String       ''X(40)
        Public AddPoint As String     ''X(20)
        Public SavePoint As String    ''X(9)
        Public UsablePoint As String  ''X(20)
        Public BroadMsg As String     ''X(500)
    End Structure
    Public CInRec As CardCancelInRec

    ''' <summary>
    ''' Same layout as CardAuthInRec plus CancelType, BeforeAuthNum and BeforeAuthDate. These sit
    ''' where FDIK_CreditCancel_Simple takes them: after StoreInfo, and after Tax.
    ''' </summary>
    Public Structure CardCancelInRec
        Public Terminal As String     ''X(8)
        Public Sequence As String     ''X(12)
        Public PosInitial As String   ''X(4)
        Public StoreInfo As String    ''X(24)
        Public CancelType As String   ''X(1)
        Public CreditInfo As String   ''X(40)
        Public InputType As String    ''X(2)
        Public Period As String       ''X(2)
        Public Amount As String       ''X(12)
        Public SvrAmount As String    ''X(10)
        Public Tax As String          ''X(10)
        Public BeforeAuthNum As String ''X(8)
        Public BeforeAuthDate As String ''X(6)
        Public OcbInfo As String      ''X(40)
        Public OcbInputType As String ''X(2)
        Public signCompMethod As String  ''X(2)  FDIK 시작과 끝 문자열 
        Public SignMac As String      ''X(2)  FDIK 시작과 끝 문자열 
        Public SignData As Byte()     ''X(2294) FDIK 압축 서명 데이터 
    End Structure

    ''' <summary>
    ''' Module-wide result. Each MakOutString or MakeITPosOutString call overwrites it, so read it
    ''' before building the next one.
    ''' </summary>
    Public OutString As String
    ''' <summary>
    ''' Out arguments are declared ByVal String. With Declare, the DLL writes into the string's
    ''' buffer and the change is copied back. Each out string must therefore already be at least its
    ''' X(n) width, e.g. 500 characters for out_broad_msg.
    ''' </summary>
    Declare Function FD_DisplayOption Lib "POS4SignPAD_Ctl.dll" (ByVal a As Integer, ByVal b As Integer, ByVal c As Integer) As Integer
    Declare Function FD_SetKeyboardCommand Lib "POS4SignPAD_Ctl.dll" (ByVal a As Integer, ByVal b As Integer, ByVal c As String, ByVal d As Integer, ByVal e As String) As Integer
    Declare Function FD_SignViewOption Lib "POS4SignPAD_Ctl.dll" (ByVal a As Integer) As Integer
    Declare Function FD_SignPADService Lib "POS4SignPAD_Ctl.dll" (ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, _
                                         ByVal f As String, ByVal g As String) As Integer
    Declare Function FD_GetSignPADInfoData Lib "POS4SignPAD_Ctl.dll" (ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String) As Integer
    Declare Function FD_GetSignData Lib "POS4SignPAD_Ctl.dll" (ByVal a As String, ByRef b As Byte, ByVal c As String, ByVal d As String) As Integer

    Declare Function FD_SetTPKData Lib "POS4SignPAD_Ctl.dll" (ByVal a As String, ByVal b As String) As Integer
    Declare Function FD_PinPADService Lib "POS4SignPAD_Ctl.dll" (ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String) As Integer
    Declare Function FD_GetPinData Lib "POS4SignPAD_Ctl.dll" (ByVal a As String, ByVal b As String) As Integer
    ''' <summary>
    ''' Each ByRef Byte parameter takes the first element of a byte array, so the DLL reads from the
    ''' start of that array. The array must hold the whole payload, up to 2294 bytes for signature
    ''' data per the record notes.
    ''' </summary>
    Declare Function FDIK_SendRequest Lib "fdikpos34.dll" (ByRef SendData As Byte, ByVal iSendSize As Integer, ByVal RecvData As String, ByVal hwnd As Integer) As Integer
    ''' <summary>
    ''' Declarations here come from three DLLs: fdikpos34, fdikpos42 and fdikpos43. Declare binds on
    ''' first call, so a missing DLL or entry point fails only when that function is first used.
    ''' </summary>
    Declare Function FDIK_Initialize Lib "fdikpos42.dll" () As Integer
    Declare Function FDIK_UnInitialize Lib "fdikpos42.dll" () As Integer
    Declare Function FDIK_ExecuteService Lib "fdikpos42.dll" (ByVal a As String) As Integer
    Declare Function FDIK_SetCommonData Lib "fdikpos42.dll" (ByVal StoreName As String, ByVal UserInfo As String, ByVal CancelType As String) As Integer
    Declare Function FDIK_SetTransactionNumber Lib "fdikpos42.dll" (ByVal trans_number As String) As Integer
    Declare Function FDIK_SetCreditCardInfo Lib "fdikpos42.dll" (ByVal CardInfo As String, ByVal InpKbn As String, ByVal PWDKEY As String, ByVal Pwd As String) As Integer

    Declare Function FDIK_SetAmountInfo Lib "fdikpos42.dll" (ByVal Amt As String, ByVal DivMonth As String, ByVal ServiceAmt As String, ByVal Tax As String, ByVal CurrCode As String) As Integer
    Declare Function FDIK_SetSignInfo Lib "fdikpos42.dll" (ByVal a As String, ByVal b As String, ByVal hashdata As String, ByRef SignData As Byte) As Integer
    Declare Function FDIK_GetResponseCode Lib "fdikpos42.dll" (ByVal a As String) As Integer
    Declare Function FDIK_GetResponseRefData Lib "fdikpos42.dll" (ByVal a As String, ByVal b As String, ByVal c As String) As Integer
    Declare Function FDIK_GetCardInfoData Lib "fdikpos42.dll" (ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String) As Integer
    Declare Function FDIK_GetCreditEtcData Lib "fdikpos42.dll" (ByVal a As String, ByVal b As String, ByVal c As String, ByVal d As String, ByVal e As String, ByVal f As String) As Integer
    Declare Function FDIK_GetOrderNumber Lib "fdikpos42.dll" (ByVal a As String) As Integer
    Declare Function FDIK_ReadTerminalNumber Lib "fdikpos42.dll" (ByVal a As String) As Integer
    Declare Function FDIK_ReadTranSequenceNumber Lib "fdikpos42.dll" (ByVal a As String) As Integer

    '([in] char* in_terminal_number, ''X(8)
    '[in] char* in_sequence_number, ''X(12)
    '[in] char* in_pos_initial, ''X(4)
    '[in] char* in_temp_info, ''X(24)
    '[in] char* in_credit_info, ''X(40)
    '[in] char* in_credit_input_type, ''X(2)
    '[in] char* in_install_period, ''X(2)
    '[in] char* in_total_amount, ''X(12)
    '[in] char* in_service_amount, ''X(10)
    '[in] char* in_tax_amount, ''X(10)
    '[in] char* in_ocb_info, ''X(40)
    '[in] char* in_ocb_input_type, ''X(2)
    '[in] char* in_sign_compress_method, ''X(2) FDIK 시작과 끝 문자열 
    '[in] char* in_sign_mac, ''X(2) FDIK 시작과 끝 문자열 
    '[in] unsigned char* in_sign_data, ''X(2294) FDIK 압축 서명 데이터 
    '[out] char* out_print_flag, ''X(1)
    '[out] char* out_res_code, ''X(4)
    '[out] char* out_auth_number, ''X(8)
    '[out] char* out_auth_date, ''X(6)
    '[out] char* out_member_number, ''X(20)
    '[out] char* out_ddc_flag, ''X(1)
    '[out] char* out_ddc_number, ''X(20)
    '[out] char* out_res_msg, ''X(16)
    '[out] char* out_card_name, ''X(4)
    '[out] char* out_issuer_code, ''X(2)
    '[out] char* out_issuer_name, ''X(40)
    '[out] char* out_acquirer_code, ''X(2)
    '[out] char* out_acquirer_name, ''X(40)
    '[out] char* out_gift_cash, ''X(12)
    '[out] char* out_notice, ''X(20)
    '[out] char* out_ocb_res_code, ''X(4)
    '[out] char* out_customer_name, ''X(40)
    '[out] char* out_add_point, ''X(20)
    '[out] char* out_save_point, ''X(9)
    '[out] char* out_usable_point, ''X(20)
    '[out] char* out_broad_msg) ''X(500)
    Declare Function FDIK_CreditAuth_Simple Lib "fdikpos43.dll" (ByVal in_terminal_number As String, ByVal in_sequence_number As String, ByVal in_pos_initial As String, ByVal in_temp_info As String, ByVal in_credit_info As String, ByVal in_credit_input_type As String, ByVal in_install_period As String, ByVal in_total_amount As String, ByVal in_service_amount As String, ByVal in_tax_amount As String, ByVal in_ocb_info As String, ByVal in_ocb_input_type As String, ByVal in_sign_compress_method As String, ByVal in_sign_mac As String, ByRef in_sign_data As Byte, ByVal out_print_flag As String, ByVal out_res_code As String, ByVal out_auth_number As String, ByVal out_auth_date As String, ByVal out_member_number As String, ByVal out_ddc_flag As String, ByVal out_ddc_number As String, ByVal out_res_msg As String, ByVal out_card_name As String, ByVal out_issuer_code As String, ByVal out_issuer_name As String, ByVal out_acquirer_code As String, ByVal out_acquirer_name As String, ByVal out_gift_cash As String, ByVal out_notice As String, ByVal out_ocb_res_code As String, ByVal out_ocb_customer_name As String, ByVal out_ocb_add_point As String, ByVal out_ocb_save_point As String, ByVal out_ocb_usable_point As String, ByVal out_broad_msg As String) As Integer
    '([in] char* in_terminal_number, ''X(8)
    '[in] char* in_sequence_number, ''X(12)
    '[in] char* in_pos_initial, ''X(4)
    '[in] char* in_temp_info, ''X(24)
    '[in] char* in_cancel_type, ''X(1)
    '[in] char* in_credit_info, ''X(40)
    '[in] char* in_credit_input_type, ''X(2)
    '[in] char* in_install_period, ''X(2)
    '[in] char* in_total_amount, ''X(12)
    '[in] char* in_service_amount, ''X(10)
    '[in] char* in_tax_amount, ''X(10)
    '[in] char* in_before_auth_number, ''X(8)
    '[in] char* in_before_auth_date, ''X(6)
    '[in] char* in_ocb_card_info, ''X(40)
    '[in] char* in_ocb_card_input_type, ''X(2)
    '[in] char* in_sign_compress_method, ''X(2)  FDIK 시작과 끝 문자열 
    '[in] char* in_sign_mac, ''X(2)  FDIK 시작과 끝 문자열 
    '[in] unsigned char* in_sign_data, ''X(2294) FDIK 압축 서명 데이터 
    '[out] char* out_print_flag, ''X(1)
    '[out] char* out_res_code, ''X(4)
    '[out] char* out_auth_number, ''X(8)
    '[out] char* out_auth_date, ''X(6)
    '[out] char* out_member_number, ''X(20)
    '[out] char* out_ddc_flag, ''X(1)
    '[out] char* out_ddc_number, ''X(20)
    '[out] char* out_res_msg, ''X(16)
    '[out] char* out_card_name, ''X(4)
    '[out] char* out_issuer_code, ''X(2)
    '[out] char* out_issuer_name, ''X(40)
    '[out] char* out_acquirer_code, ''X(2)
    '[out] char* out_acquirer_name, ''X(40)
    '[out] char* out_gift_cash, ''X(12)
    '[out] char* out_notice, ''X(20)
    '[out] char* out_ocb_res_code, ''X(4)
    '[out] char* out_customer_name, ''X(40)
    '[out] char* out_add_point, ''X(20)
    '[out] char* out_save_point, ''X(9)
    '[out] char* out_usable_point, ''X(20)
    '[out] char* out_broad_msg) ''X(500)
    Declare Function FDIK_CreditCancel_Simple Lib "fdikpos43.dll" (ByVal in_terminal_number As String, ByVal in_sequence_number As String, ByVal in_pos_initial As String, ByVal in_temp_info As String, ByVal in_cancel_type As String, ByVal in_credit_info As String, ByVal in_credit_input_type As String, ByVal in_install_period As String, ByVal in_total_amount As String, ByVal in_service_amount As String, ByVal in_tax_amount As String, ByVal in_before_auth_number As String, ByVal in_before_auth_date As String, ByVal in_ocb_card_info As String, ByVal in_ocb_card_input_type As String, ByVal in_sign_compress_method As String, ByVal in_sign_mac As String, ByRef in_sign_data As Byte, ByVal out_print_flag As String, ByVal out_res_code As String, ByVal out_auth_number As String, ByVal out_auth_date As String, ByVal out_member_number As String, ByVal out_ddc_flag As String, ByVal out_ddc_number As String, ByVal out_res_msg As String, ByVal out_card_name As String, ByVal out_issuer_code As String, ByVal out_issuer_name As String, ByVal out_acquirer_code As String, ByVal out_acquirer_name As String, ByVal out_gift_cash As String, ByVal out_notice As String, ByVal out_ocb_res_code As String, ByVal out_customer_name As String, ByVal out_add_point As String, ByVal out_save_point As String, ByVal out_usable_point As String, ByVal out_broad_msg As String) As Integer

    ''' <summary>
    ''' The cash receipt calls take no card, OCB or signature arguments. They report a business
    ''' number instead of card, issuer and acquirer data.
    ''' </summary>
    Declare Function FDIK_CashReceiptAuth Lib "fdikpos43.dll" (ByVal in_terminal_number As String, ByVal in_sequence_number As String, ByVal in_pos_initial As String, ByVal in_temp_info As String, ByVal in_id_info As String, ByVal in_id_input_type As String, ByVal in_tran_type As String, ByVal in_total_amount As String, ByVal in_service_amount As String, ByVal in_tax_amount As String, ByVal out_print_flag As String, ByVal out_res_code As String, ByVal out_auth_number As String, ByVal out_auth_date As String, ByVal out_business_number As String, ByVal out_res_msg As String, ByVal out_broad_msg As String) As Integer
    Declare Function FDIK_CashReceiptCancel Lib "fdikpos43.dll" (ByVal in_terminal_number As String, ByVal in_sequence_number As String, ByVal in_pos_initial As String, ByVal in_temp_info As String, ByVal in_cancel_type As String, ByVal in_id_info As String, ByVal in_id_input_type As String, ByVal in_tran_type As String, ByVal in_total_amount As String, ByVal in_service_amount As String, ByVal in_tax_amount As String, ByVal out_print_flag As String, ByVal out_res_code As String, ByVal out_auth_number As String, ByVal out_auth_date As String, ByVal out_business_number As String, ByVal out_res_msg As String, ByVal out_broad_msg As String) As Integer

    '([in] char* in_terminal_number, ''X(8)
    '[in] char* in_sequence_number, ''X(12)
    '[in] char* in_pos_initial, ''X(4)
    '[in] char* in_temp_info, ''X(24)
    '[in] char* in_business_number, ''X(20)
    '[in] char* in_pos_version, ''X(3)
    '[out] char* out_print_flag, ''X(1)
    '[out] char* out_res_code, ''X(4)
    '[out] char* out_res_msg, ''X(16)
    '[out] char* out_product_seq_number, ''X(3)
    '[out] char* out_boss_name, ''X(20)
    '[out] char* out_business_name, ''X(20)
    '[out] char* out_business_address, ''X(100)
    '[out] char* out_business_tel, ''X(20)
    '[out] char* out_member_tel) ''X(20)
    Declare Function FDIK_POSDownload Lib "fdikpos43.dll" (ByVal in_terminal_number As String, ByVal in_sequence_number As String, ByVal in_pos_initial As String, ByVal in_temp_info As String, ByVal in_business_number As String, ByVal in_pos_version As String, ByVal out_print_flag As String, ByVal out_res_code As String, ByVal out_res_msg As String, ByVal out_product_seq_number As String, ByVal out_boss_name As String, ByVal out_business_name As String, ByVal out_business_address As String, ByVal out_business_tel As String, ByVal out_member_tel As String) As Integer

    ''' <summary>
    ''' Removes every NUL character anywhere in the value, then leading and trailing spaces,
    ''' clearing the padding left in fixed-size buffers. SrcStr is untyped so a DBNull from a data
    ''' row is accepted; DBNull and Nothing both give "".
    ''' </summary>
    Public Function ITrim(ByVal SrcStr) As String

        Dim pos As Long
        ' On any error a message box names PrjCommon.ITrim and the function returns Nothing. It
        ' does not return "" in that case.
        On Error GoTo 1
        If Not IsDBNull(SrcStr) Then

            Do
                pos = InStr(SrcStr, vbNullChar)
                If pos <> 0 Then
                    ' Nulls in the middle are removed too and the pieces are joined. "AB", NUL,
                    ' "CD", NUL, NUL becomes "ABCD", not "AB".
                    SrcStr = Left(SrcStr, pos - 1) + Mid(SrcStr, pos + 1)
                End If
            Loop While pos <> 0
            ' Only spaces at the ends are trimmed, so " 12 " plus two NULs gives "12".
            ITrim = Trim(SrcStr)
        Else
            ITrim = ""
        End If
        Exit Function
1:
        MsgBox(Err.Description + "[PrjCommon.ITrim]")
    End Function

    ''' <summary>
    ''' Joins all 33 rAuth fields with "|" in declaration order into OutString. An unset field is
    ''' Nothing and adds an empty segment, so the count stays 33. For example, a record with only
    ''' ResCode "0000" gives "0000" followed by 32 "|" characters. Values are not escaped, so a "|"
    ''' inside one shifts every later position.
    ''' </summary>
    Public Sub MakOutString(ByVal Rec As rAuth)
        OutString = Rec.ResCode
        OutString += "|" + Rec.Card
        OutString += "|" + Rec.CardName
        OutString += "|" + Rec.AuthDate
        OutString += "|" + Rec.AuthNum
        OutString += "|" + Rec.Halbu
        OutString += "|" + Rec.Member
        OutString += "|" + Rec.DdcFlag
        OutString += "|" + Rec.DdcNum
        OutString += "|" + Rec.ResMsg
        OutString += "|" + Rec.IssuerCode
        OutString += "|" + Rec.IssuerNm
        OutString += "|" + Rec.AcquirerCode
        OutString += "|" + Rec.AcquirerNm
        OutString += "|" + Rec.Notice
        OutString += "|" + Rec.OcbResCode
        OutString += "|" + Rec.BroadMsg
        OutString += "|" + Rec.ACCTType
        OutString += "|" + Rec.SmCode
        OutString += "|" + Rec.CustID
        OutString += "|" + Rec.DraftCapture
        OutString += "|" + Rec.Tax
        OutString += "|" + Rec.ServFee

        OutString += "|" + Rec.SEQ
        OutString += "|" + Rec.Track21
        OutString += "|" + Rec.Track22
        OutString += "|" + Rec.CardInfo
        OutString += "|" + Rec.Msg1
        OutString += "|" + Rec.CustomName

        OutString += "|" + Rec.Msg2
        OutString += "|" + Rec.TrackData
        OutString += "|" + Rec.Gift
        OutString += "|" + Rec.Junmun

    End Sub

    ''' <summary>
    ''' Fills OutString from the CARD_RESPONSE section of the INI file, in the same 33-field pipe
    ''' layout that MakOutString builds from rAuth. Each value sits in the slot of its rAuth
    ''' counterpart, so a reader splitting on "|" can take either source.
    ''' </summary>
    Public Function MakeITPosOutString() As String
        Dim appNo As String = modApi.IniFile_WR("CARD_RESPONSE", "AppNo", "", "R")
        Dim balCode As String = modApi.IniFile_WR("CARD_RESPONSE", "BalCode", "", "R")
        Dim balName As String = modApi.IniFile_WR("CARD_RESPONSE", "BalName", "", "R")
        Dim cardDate As String = modApi.IniFile_WR("CARD_RESPONSE", "CardDate", "", "R")
        Dim cardName As String = modApi.IniFile_WR("CARD_RESPONSE", "CardName", "", "R")
        Dim cardNo As String = modApi.IniFile_WR("CARD_RESPONSE", "CardNo", "", "R")
        Dim cardTrack As String = modApi.IniFile_WR("CARD_RESPONSE", "CardTrack", "", "R")
        Dim cashType As String = modApi.IniFile_WR("CARD_RESPONSE", "CashType", "", "R")
        Dim gift As String = modApi.IniFile_WR("CARD_RESPONSE", "Gift", "", "R")
        Dim halbu As String = modApi.IniFile_WR("CARD_RESPONSE", "Halbu", "", "R")
        Dim jumNo As String = modApi.IniFile_WR("CARD_RESPONSE", "JumNo", "", "R")
        Dim maeCode As String = modApi.IniFile_WR("CARD_RESPONSE", "MaeCode", "", "R")
        Dim maeName As String = modApi.IniFile_WR("CARD_RESPONSE", "MaeName", "", "R")

        Dim Message As String = modApi.IniFile_WR("CARD_RESPONSE", "Message", "", "R")
        Dim saCode As String
        ' The result code comes from the Message text, not from an INI code. Under in_CreditType
        ' "CA" it is "0000" when Message contains 승인. Under any other type, empty included, it is
        ' "0000" when Message contains 취소. Anything else, an empty Message too, gives "9999".
        If modKOCES.in_CreditType = "CA" Then
            If Message Like "*승인*" Then
                saCode = "0000"
            Else
                saCode = "9999"
            End If
        Else
            If Message Like "*취소*" Then
                saCode = "0000"
            Else
                saCode = "9999"
            End If

        End If

        Dim notice As String = modApi.IniFile_WR("CARD_RESPONSE", "Notice", "", "R")
        Dim junMun As String = modApi.IniFile_WR("CARD_RESPONSE", "JunMun", "", "R")

        ' BalCode and BalName fill the issuer slots 11-12, and MaeCode and MaeName the acquirer
        ' slots 13-14. JumNo takes slot 20 (CustID) and CardTrack slot 31 (TrackData). Slot 10
        ' (ResMsg) stays empty even though Message is read.
        OutString = saCode
        OutString += "|" + cardNo
        OutString += "|" + cardName
        OutString += "|" + cardDate
        OutString += "|" + appNo
        OutString += "|" + halbu
        ' Empty slots 7-10 hold the places of Member, DdcFlag, DdcNum and ResMsg. Dropping one
        ' shifts every later field.
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + balCode
        OutString += "|" + balName
        OutString += "|" + maeCode
        OutString += "|" + maeName
        OutString += "|" + notice
        ' Empty slots 16-19 stand for OcbResCode, BroadMsg, ACCTType and SmCode.
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + jumNo
        ' These ten empty slots, 21-30, stand for DraftCapture through Msg2.
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + ""
        OutString += "|" + cardTrack
        OutString += "|" + gift
        OutString += "|" + junMun
    End Function


End Module
