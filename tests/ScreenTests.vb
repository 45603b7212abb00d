Imports System.IO
Imports System.Windows.Forms
Imports pelnodexModCommon
Imports Xunit

Public Class ScreenTests

    Private ReadOnly base As String = NewBase()

    ''' <summary>
    ''' setUp runs before Show, so the properties it sets are in place when the form loads. DoEvents
    ''' then lets the form finish showing before the test reads its controls.
    ''' </summary>
    Private Shared Function Opened(Of T As {Form, New})(Optional setUp As Action(Of T) = Nothing) As T
        Dim screen As New T
        setUp?.Invoke(screen)
        screen.Show()
        Application.DoEvents()
        Return screen
    End Function

    <Fact>
    Public Sub TheThreeScreensOpenAndShowTheirControls()
        ' frmNicePaymentsSelect is given an Amount of 60000 before it opens.
        For Each screen As Form In {Opened(Of frmKOCES)(), Opened(Of frmNicePaymentSetup)(), Opened(Of frmNicePaymentsSelect)(Sub(f) f.Amount = 60000)}
            ' Each screen must have at least one of the three buttons, and every one found must be
            ' visible with some width.
            Dim buttons = screen.Controls.Find("btnExit", True).Concat(screen.Controls.Find("btnSave", True)).Concat(screen.Controls.Find("btnOK", True))
            Assert.NotEmpty(buttons)
            Assert.All(buttons, Sub(c) Assert.True(c.Visible AndAlso c.Width > 0))
            screen.Close()
        Next
    End Sub

    Private Sub FillNiceSetup(screen As frmNicePaymentSetup)
        ' Index 1 of the business list is saved as Saup 02.
        screen.cmbSaup.SelectedIndex = 1
        screen.txtIp1.Text = "127"
        screen.txtIp2.Text = "0"
        screen.txtIp3.Text = "0"
        screen.txtIp4.Text = "1"
        screen.txtPort.Text = "5000"
        screen.txtSerialPort.Text = "3"
        ' Index 4 is 115200, the last of the five baud rates.
        screen.cmbBaurate.SelectedIndex = 4
        screen.txtTID.Text = "1234567"
        ' Index 1 is "1. TCP/IP", which is saved as ConnectType 1.
        screen.cmbConnectType.SelectedIndex = 1
        screen.txtSignGubun.Text = "4"
        screen.txtPOSSerial.Text = "SER1"
        ' Index 1 is "2.바코드", which is saved as BarCode 2.
        screen.cmbBarcode.SelectedIndex = 1
        screen.txtBuga1.Text = "A1"
        screen.txtBuga2.Text = "A2"
        screen.txtBuga3.Text = "A3"
        screen.chkPrintY.Checked = True
    End Sub

    <Fact>
    Public Sub NiceSetupSavesTheSettingsAndShowsThemAgain()
        Dim screen = Opened(Of frmNicePaymentSetup)()
        Assert.Equal({"9600", "19200", "38400", "57600", "115200"}, screen.cmbBaurate.Properties.Items.Cast(Of String)())
        Assert.Equal(2, screen.cmbConnectType.Properties.Items.Count)
        FillNiceSetup(screen)

        Assert.Equal({"저장이 완료되었습니다."}, Messages(AddressOf screen.btnSave.PerformClick))
        Dim saved = {"Saup", "Danmal_IP", "Danmal_PORT", "SerialPort", "Baurate", "TID", "ConnectType", "SignGubun", "POSSerial", "BarCode", "Buga1", "Buga2", "Buga3", "PrintStatus"}.Select(Function(k) IniFile_Read(Settings, "NPCard", k))
        ' The four IP boxes are saved joined with dots, and the checked Yes box is saved as
        ' PrintStatus 1.
        Assert.Equal({"02", "127.0.0.1", "5000", "3", "115200", "1234567", "1", "4", "SER1", "2", "A1", "A2", "A3", "1"}, saved)
        ' SuClient.ini holds exactly one [NPCard] header, so saving writes its keys into that one
        ' section.
        Assert.Equal(1, Split(File.ReadAllText(Path.Combine(base, "SuClient.ini")), "[NPCard]").Length - 1)
        screen.btnExit.PerformClick()
        ' Exit closes the form and disposes it.
        Assert.True(screen.IsDisposed)

        Dim again = Opened(Of frmNicePaymentSetup)()
        ' Reopening shows the saved values again, with Danmal_IP split back into the four IP
        ' boxes.
        Assert.Equal("02", again.cmbSaup.SelectedItem)
        Assert.Equal({"127", "0", "0", "1"}, {again.txtIp1.Text, again.txtIp2.Text, again.txtIp3.Text, again.txtIp4.Text})
        Assert.Equal("115200", again.cmbBaurate.SelectedItem)
        Assert.Equal("1. TCP/IP", again.cmbConnectType.SelectedItem)
        Assert.Equal("2.바코드", again.cmbBarcode.SelectedItem)
        Assert.Equal({"5000", "3", "1234567", "4", "SER1", "A1", "A2", "A3"}, {again.txtPort.Text, again.txtSerialPort.Text, again.txtTID.Text, again.txtSignGubun.Text, again.txtPOSSerial.Text, again.txtBuga1.Text, again.txtBuga2.Text, again.txtBuga3.Text})
        Assert.True(again.chkPrintY.Checked)
        again.Close()
    End Sub

    <Fact>
    Public Sub NiceSetupWithARequiredValueMissingChangesNoKey()
        Dim screen = Opened(Of frmNicePaymentSetup)()
        FillNiceSetup(screen)
        Messages(AddressOf screen.btnSave.PerformClick)
        Dim before = File.ReadAllText(Path.Combine(base, "SuClient.ini"))

        ' The port is changed and the TID emptied. The refused save must leave SuClient.ini byte
        ' for byte as it was, so even the new port is not written.
        screen.txtPort.Text = "6000"
        screen.txtTID.Text = ""
        Assert.Equal({"필수입력값이 누락되었습니다."}, Messages(AddressOf screen.btnSave.PerformClick))
        Assert.Equal(before, File.ReadAllText(Path.Combine(base, "SuClient.ini")))
        screen.Close()
    End Sub

    <Fact>
    Public Sub NiceSetupMovesTheFocusAsTheFieldsAreFilled()
        Dim screen = Opened(Of frmNicePaymentSetup)()
        screen.txtIp1.Focus()
        screen.txtIp1.Text = "12"
        ' With 12 already in the first IP box, the key 7 moves focus to the second box.
        Press(screen.txtIp1, Keys.D7)
        Assert.Same(screen.txtIp2, screen.ActiveControl)
        screen.txtIp2.Text = "1"
        ' With only 1 in the second box, the key 6 leaves focus where it is.
        Press(screen.txtIp2, Keys.D6)
        Assert.Same(screen.txtIp2, screen.ActiveControl)
        ' Enter in the port box moves to the serial port box, and Enter in Buga1 moves to Buga2.
        Press(screen.txtPort, Keys.Enter)
        Assert.Same(screen.txtSerialPort, screen.ActiveControl)
        Press(screen.txtBuga1, Keys.Enter)
        Assert.Same(screen.txtBuga2, screen.ActiveControl)
        screen.Close()
    End Sub

    <Fact>
    Public Sub RadioPairsCheckOneOfTwo()
        Dim choice = Opened(Of frmNicePaymentsSelect)(Sub(f) f.Amount = 50000)
        ' Single payment is checked when the screen opens, and checking installment unchecks it.
        Assert.True(choice.chkNoHalbu.Checked)
        choice.chkHalbu.Checked = True
        Assert.False(choice.chkNoHalbu.Checked)
        choice.Close()

        ' PrintStatus 2 loads as the No box checked and the Yes box clear.
        IniFile_Write(Settings, "NPCard", "PrintStatus", "2")
        Dim screen = Opened(Of frmNicePaymentSetup)()
        Assert.True(screen.chkPrintN.Checked)
        Assert.False(screen.chkPrintY.Checked)
        screen.Close()
    End Sub

    <Fact>
    Public Sub KocesSetupSavesTheAgentAndProgramSettings()
        Dim agent = Path.Combine(base, "ITintCard")
        Directory.CreateDirectory(agent)
        Dim screen = Opened(Of frmKOCES)()
        ' Each business in SuClient.ini [Saup] is listed as its code followed by its name.
        Assert.Equal({"01 평화의원", "02 평화한의원"}, screen.cmbSaup.Items.Cast(Of String)())
        Assert.Equal(Enumerable.Range(1, 15).Select(Function(n) "COM" & n), screen.cmbPort.Items.Cast(Of String)())
        Assert.Equal("COM1", screen.cmbPort.Text)
        Assert.Equal("C:\ITintCard", screen.txtpath.Text)

        screen.cmbSaup.SelectedIndex = 1
        screen.txtMember.Text = "평화한의원"
        screen.txtDanmal.Text = "D1234"
        screen.txtSerial.Text = "S5678"
        ' Index 2 is COM3, which is written to the agent's file as Danmal_COM_Port 3.
        screen.cmbPort.SelectedIndex = 2
        screen.txtpath.Text = agent
        Assert.Equal({"저장이 완료되었습니다."}, Messages(AddressOf screen.btnSave.PerformClick))

        Dim ini = agent & "\ITintVAN.ini"
        Assert.Equal("NONE", IniFile_Read(ini, "DOWNLOAD", "DownLoadState"))
        ' SaupjaNo is the number that [Saup] gives for business 02, the one chosen above.
        Assert.Equal({"3", "S5678", "D1234", "2345678901"}, {"Danmal_COM_Port", "CAT_SerialNo", "DanmalID_Main", "SaupjaNo"}.Select(Function(k) IniFile_Read(ini, "CARD", k)))
        Assert.Equal(agent, IniFile_Read(Settings, "KOCES Setup", "Path"))
        Assert.Equal("평화한의원", IniFile_Read(Settings, "KOCES Setup", "MemberNM"))
        ' SuClient.ini is the only INI file in base, because the agent settings went to the chosen
        ' folder.
        Assert.Equal(1, Directory.GetFiles(base, "*.ini", SearchOption.TopDirectoryOnly).Length)
        screen.btnExit.PerformClick()
        Assert.True(screen.IsDisposed)
    End Sub

    <Fact>
    Public Sub KocesSetupMovesTheFocusOnEnter()
        Dim screen = Opened(Of frmKOCES)()
        ' The KOCES screen moves focus when Enter arrives with its character 13.
        Press(screen.txtMember, Keys.Enter, ChrW(13))
        Assert.Same(screen.txtDanmal, screen.ActiveControl)
        Press(screen.txtSerial, Keys.Enter, ChrW(13))
        Assert.Same(screen.cmbPort, screen.ActiveControl)
        screen.Close()
    End Sub

    <Fact>
    Public Sub PaymentChoiceGivesTheInstallmentFromFiftyThousand()
        ' For 1,250,000 the installment box is enabled, with months 1 to 60.
        Dim choice = Opened(Of frmNicePaymentsSelect)(Sub(f) f.Amount = 1250000)
        Assert.Equal("1,250,000", choice.lblAmount.Text)
        Assert.True(choice.chkHalbu.Enabled)
        Assert.Equal(Enumerable.Range(1, 60), choice.cmbHalbu.Properties.Items.Cast(Of Integer)())
        choice.chkHalbu.Checked = True
        ' Index 2 is 3 months, which comes back as HalBu "03".
        choice.cmbHalbu.SelectedIndex = 2
        choice.btnOK.PerformClick()
        Assert.True(choice.ApprovalBool)
        Assert.Equal("03", choice.HalBu)
    End Sub

    <Fact>
    Public Sub PaymentChoiceUnderFiftyThousandIsASinglePayment()
        ' 49999 is under 50000, so installment is disabled and OK returns HalBu "00".
        Dim choice = Opened(Of frmNicePaymentsSelect)(Sub(f) f.Amount = 49999)
        Assert.Equal("49,999", choice.lblAmount.Text)
        Assert.False(choice.chkHalbu.Enabled)
        Assert.False(choice.cmbHalbu.Enabled)
        choice.btnOK.PerformClick()
        Assert.True(choice.ApprovalBool)
        Assert.Equal("00", choice.HalBu)

        Dim declined = Opened(Of frmNicePaymentsSelect)(Sub(f) f.Amount = 49999)
        ' Exit leaves ApprovalBool False.
        declined.btnExit.PerformClick()
        Assert.False(declined.ApprovalBool)
    End Sub

End Class
