Imports System.Windows.Forms
Imports velreRa

''' <summary>
''' The calling program's part and no more: opens the card screens, and pays through the terminal.
''' </summary>
Module Program

    ''' <summary>
    ''' Each usage line lists the arguments Pay reads in order; an argument left off the end is
    ''' passed as "".
    ''' </summary>
    Private Const Usage As String = "usage: koces | setup | select AMOUNT" & vbLf &
        "  | pay 1 AMOUNT TAX [MONTHS]                       card approval" & vbLf &
        "  | pay 2 AMOUNT TAX YYYYMMDD APPROVALNO TRANSNO    card cancel" & vbLf &
        "  | pay 3 AMOUNT TAX CASHTYPE IDNUMBER              cash receipt" & vbLf &
        "  | pay 4 AMOUNT TAX CASHTYPE IDNUMBER YYYYMMDD APPROVALNO   cash receipt cancel"

    <STAThread>
    Function Main(args As String()) As Integer
        ' An unknown first word, or a case whose argument check fails, falls out of the Select
        ' Case to the usage text and exit code 2. Only a branch that passes its check returns 0.
        Select Case If(args.Length > 0, args(0), "")
            Case "koces"
                Application.Run(New frmKOCES)
                Return 0
            Case "setup"
                Application.Run(New frmNicePaymentSetup)
                Return 0
            Case "select"
                If args.Length >= 2 Then
                    Dim choice As New frmNicePaymentsSelect
                    ' CDec throws on an amount that is not a number, so such input ends in an
                    ' exception rather than the usage text.
                    choice.Amount = CDec(args(1))
                    choice.HalBu = "00"
                    choice.ShowDialog()
                    Console.WriteLine("ApprovalBool=" & choice.ApprovalBool & " HalBu=" & choice.HalBu)
                    Return 0
                End If
            Case "pay"
                ' Kind, amount and tax must be present. Anything after them is optional, because
                ' Pay reads it through arg.
                If args.Length >= 4 AndAlso {"1", "2", "3", "4"}.Contains(args(1)) Then
                    Console.WriteLine(Pay(args))
                    Return 0
                End If
        End Select
        Console.Error.WriteLine(Usage)
        Return 2
    End Function

    Private Function Pay(args As String()) As String
        ' arg gives "" for any index past the end of args. For example, "pay 1 15000 1364" has no
        ' args(4), so Halbu is sent as "00".
        Dim arg = Function(i As Integer) If(args.Length > i, args(i), "")
        Dim payment As New frmNicePayments
        Dim result As String = ""
        Dim user As New pelnodexVarSetup.clsVarSetup.userRecord
        Select Case args(1)
            Case "1"
                payment.NP_CardSet(user, "", "1", args(2), result, args(3), Halbu:=If(arg(4) = "", "00", arg(4)))
            Case "2"
                payment.NP_CardSet(user, "", "2", args(2), result, args(3), PrevAuthYmd:=arg(4), PrevAuthNum:=arg(5), PrevGoyuNum:=arg(6))
            Case "3"
                payment.NP_CardSet(user, "", "3", args(2), result, args(3), CashType:=arg(4), SinbunNum:=arg(5))
            Case "4"
                payment.NP_CardSet(user, "", "4", args(2), result, args(3), CashType:=arg(4), SinbunNum:=arg(5), PrevAuthYmd:=arg(6), PrevAuthNum:=arg(7))
        End Select
        ' NP_CardSet fills result through the variable passed to it. The tests split that string
        ' on "|", and its first field is "1" on approval and "0" on a declined request.
        Return result
    End Function

End Module
