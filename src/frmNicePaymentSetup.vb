' Lets the user edit a card-terminal setup stored in the "NPCard" section of SuClient.ini under
' BasePath, using the IniFile_Read and IniFile_Write helpers. On load, the fixed choice lists are
' filled first and the saved values are then read into the NP structure and matched back onto the
' controls. Saving makes sure the section header exists, copies the controls into an NP, checks
' the required fields and writes every key. KeyDown and SelectedIndexChanged handlers move focus
' through the fields in entry order.
Imports pelnodexModCommon.modCommon

Public Class frmNicePaymentSetup

    ''' <summary>
    ''' One value per NPCard key. Several fields use a different key name: IP is Danmal_IP, PORT is
    ''' Danmal_PORT, BarCodeType is BarCode, and AddInfo1 to AddInfo3 are Buga1 to Buga3.
    ''' </summary>
    Private Structure NP
        Public Saup As String
        Public IP As String
        Public PORT As String
        Public SerialPort As String
        Public Baurate As String
        Public TID As String
        Public ConnectType As String
        Public SignGubun As String
        Public POSSerial As String
        Public BarCodeType As String
        Public AddInfo1 As String
        Public AddInfo2 As String
        Public AddInfo3 As String
        Public PrintStatus As String
    End Structure


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' ReadAllText throws if SuClient.ini does not exist; the Catch below turns that into an
        ' error message, and nothing is saved.
        Dim iniFile = BasePath + "\SuClient.ini"

        Try
            Dim blankSection As String
            ' A skeleton section that is appended only when the file has no "[NPCard]" header yet.
            ' It lists every key except ConnectType.
            blankSection = "[NPCard]" + Environment.NewLine +
                  "Saup=" + Environment.NewLine +
                  "Danmal_IP=" + Environment.NewLine +
                  "Danmal_PORT=" + Environment.NewLine +
                  "SerialPort=" + Environment.NewLine +
                  "Baurate=" + Environment.NewLine +
                  "TID=" + Environment.NewLine +
                  "SignGubun=" + Environment.NewLine +
                  "POSSerial=" + Environment.NewLine +
                  "BarCode=" + Environment.NewLine +
                  "Buga1=" + Environment.NewLine +
                  "Buga2=" + Environment.NewLine +
                  "Buga3=" + Environment.NewLine +
                  "PrintStatus="

            ' The test is a plain substring search of the whole file, so the header text anywhere
            ' in the file counts as present.
            If Not System.IO.File.ReadAllText(iniFile).Contains("[NPCard]") Then
                Using writer As System.IO.StreamWriter = System.IO.File.AppendText(iniFile)
                    writer.Write(blankSection)
                End Using
            End If

            ' The file handle from AppendText is closed by the Using block before FileSave writes
            ' through the INI helpers.
            FileSave(iniFile)
        Catch ex As Exception
            Msg(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error, "")
        End Try
    End Sub

    Private Sub FileSave(iniFile As String)
        Dim info As New NP

        ' SelectedItem is Nothing when no item is chosen. VB compares a Nothing string as equal to
        ' "", so the required check below still catches it.
        info.Saup = cmbSaup.SelectedItem
        ' If all four boxes are empty this gives "...", which the required check counts as missing.
        info.IP = txtIp1.Text + "." + txtIp2.Text + "." + txtIp3.Text + "." + txtIp4.Text
        info.PORT = txtPort.Text
        info.SerialPort = txtSerialPort.Text
        info.Baurate = cmbBaurate.SelectedItem
        info.TID = txtTID.Text
        ' Only the leading digit of the list text is stored, so "1. TCP/IP" is saved as "1".
        ' SettingLoad matches on this same first character.
        info.ConnectType = Strings.Left(cmbConnectType.SelectedItem, 1)
        info.SignGubun = txtSignGubun.Text
        info.POSSerial = txtPOSSerial.Text
        info.BarCodeType = Strings.Left(cmbBarcode.SelectedItem, 1)
        info.AddInfo1 = txtBuga1.Text
        info.AddInfo2 = txtBuga2.Text
        info.AddInfo3 = txtBuga3.Text
        ' The check box state is stored as "1" or "0". SettingLoad treats any value other than "1"
        ' as unchecked.
        info.PrintStatus = If(chkPrintY.Checked, "1", "0")


        ' Only these six values are required; SignGubun, POSSerial, BarCode, Buga1 to Buga3 and
        ' ConnectType may be blank. Or evaluates every comparison, which does no harm here.
        If info.Saup = "" Or
            info.IP = "..." Or
            info.PORT = "" Or
            info.SerialPort = "" Or
            info.Baurate = "" Or
            info.TID = "" Then

            ' The message says that a required input value is missing. Nothing is written when
            ' this check fails.
            Msg("필수입력값이 누락되었습니다.", MessageBoxButtons.OK, 1, "")
            Return

        End If

        ' Each key is written separately, so a failure partway through leaves the earlier keys
        ' already updated.
        IniFile_Write(iniFile, "NPCard", "Saup", info.Saup)
        IniFile_Write(iniFile, "NPCard", "Danmal_IP", info.IP)
        IniFile_Write(iniFile, "NPCard", "Danmal_PORT", info.PORT)
        IniFile_Write(iniFile, "NPCard", "SerialPort", info.SerialPort)
        IniFile_Write(iniFile, "NPCard", "Baurate", info.Baurate)
        IniFile_Write(iniFile, "NPCard", "TID", info.TID)
        IniFile_Write(iniFile, "NPCard", "ConnectType", info.ConnectType)
        IniFile_Write(iniFile, "NPCard", "SignGubun", info.SignGubun)
        IniFile_Write(iniFile, "NPCard", "POSSerial", info.POSSerial)
        IniFile_Write(iniFile, "NPCard", "BarCode", info.BarCodeType)
        IniFile_Write(iniFile, "NPCard", "Buga1", info.AddInfo1)
        IniFile_Write(iniFile, "NPCard", "Buga2", info.AddInfo2)
        IniFile_Write(iniFile, "NPCard", "Buga3", info.AddInfo3)
        IniFile_Write(iniFile, "NPCard", "PrintStatus", info.PrintStatus)

        Msg("저장이 완료되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Disposing the form closes it; no values are saved.
        MyBase.Dispose()
    End Sub

    Private Sub frmNicePaymentSetup_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The choice lists must be filled before SettingLoad, because its matching loops search
        ' these item lists.
        Environment_Setting()
        SettingLoad()
    End Sub

    Private Sub Environment_Setting()
        ' Clearing first keeps the lists from doubling if this method runs again.
        cmbBaurate.Properties.Items.Clear()
        cmbBaurate.Properties.Items.Add("9600")
        cmbBaurate.Properties.Items.Add("19200")
        cmbBaurate.Properties.Items.Add("38400")
        cmbBaurate.Properties.Items.Add("57600")
        cmbBaurate.Properties.Items.Add("115200")

        cmbSaup.Properties.Items.Clear()
        cmbSaup.Properties.Items.Add("01")
        cmbSaup.Properties.Items.Add("02")
        cmbSaup.Properties.Items.Add("03")
        cmbSaup.Properties.Items.Add("04")

        cmbBarcode.Properties.Items.Clear()
        ' Each barcode entry begins with the digit that is stored in the file, so the order of
        ' entries does not matter for matching.
        cmbBarcode.Properties.Items.Add("1.QR코드")
        cmbBarcode.Properties.Items.Add("2.바코드")
        cmbBarcode.Properties.Items.Add("3.단말기입력")
        cmbBarcode.Properties.Items.Add("4.KeyIn")

        cmbConnectType.Properties.Items.Clear()
        ' The connection-type entries begin with "0" or "1", and that digit is the stored
        ' ConnectType.
        cmbConnectType.Properties.Items.Add("0. 시리얼통신")
        cmbConnectType.Properties.Items.Add("1. TCP/IP")
    End Sub

    Private Sub SettingLoad()
        Dim iniFile = BasePath + "\SuClient.ini"

        Dim info As New NP

        ' Without the section, the controls keep their designer defaults and the choice lists are
        ' left with no selection.
        If Not System.IO.File.ReadAllText(iniFile).Contains("[NPCard]") Then

            Return

        End If

        With info
            .Saup = IniFile_Read(iniFile, "NPCard", "Saup")
            .IP = IniFile_Read(iniFile, "NPCard", "Danmal_IP")
            .PORT = IniFile_Read(iniFile, "NPCard", "Danmal_PORT")
            .SerialPort = IniFile_Read(iniFile, "NPCard", "SerialPort")
            .Baurate = IniFile_Read(iniFile, "NPCard", "Baurate")
            .TID = IniFile_Read(iniFile, "NPCard", "TID")
            .ConnectType = IniFile_Read(iniFile, "NPCard", "ConnectType")
            .SignGubun = IniFile_Read(iniFile, "NPCard", "SignGubun")
            .POSSerial = IniFile_Read(iniFile, "NPCard", "POSSerial")
            .BarCodeType = IniFile_Read(iniFile, "NPCard", "BarCode")
            .AddInfo1 = IniFile_Read(iniFile, "NPCard", "Buga1")
            .AddInfo2 = IniFile_Read(iniFile, "NPCard", "Buga2")
            .AddInfo3 = IniFile_Read(iniFile, "NPCard", "Buga3")
            .PrintStatus = IniFile_Read(iniFile, "NPCard", "PrintStatus")
        End With

        For i As Integer = 0 To cmbBarcode.Properties.Items.Count - 1
            ' Matching is exact text, so a saved "1" does not select "01". A value that matches
            ' nothing leaves the combo unselected.
            If info.Saup = cmbSaup.Properties.Items.Item(i) Then
                cmbSaup.SelectedIndex = i
            End If
        Next

        For i As Integer = 0 To cmbBaurate.Properties.Items.Count - 1
            If info.Baurate = cmbBaurate.Properties.Items.Item(i) Then
                cmbBaurate.SelectedIndex = i
            End If
        Next

        For i As Integer = 0 To cmbConnectType.Properties.Items.Count - 1
            ' For example, a stored "0" matches "0. 시리얼통신" through its first character.
            If info.ConnectType = Strings.Left(cmbConnectType.Properties.Items.Item(i), 1) Then
                cmbConnectType.SelectedIndex = i
            End If
        Next


        For i As Integer = 0 To cmbBarcode.Properties.Items.Count - 1
            If info.BarCodeType = Strings.Left(cmbBarcode.Properties.Items.Item(i), 1) Then
                cmbBarcode.SelectedIndex = i
            End If
        Next

        Dim ips() As String
        ips = Split(info.IP, ".")

        If ips.Length >= 4 Then
            txtIp1.Text = ips(0)
            txtIp2.Text = ips(1)
            txtIp3.Text = ips(2)
            txtIp4.Text = ips(3)
        End If

        txtPort.Text = info.PORT
        txtSerialPort.Text = info.SerialPort
        txtTID.Text = info.TID
        txtSignGubun.Text = info.SignGubun
        txtPOSSerial.Text = info.POSSerial
        txtBuga1.Text = info.AddInfo1
        txtBuga2.Text = info.AddInfo2
        txtBuga3.Text = info.AddInfo3


        ' An empty or missing PrintStatus checks chkPrintN.
        If info.PrintStatus = "1" Then
            chkPrintY.Checked = True
        Else
            chkPrintN.Checked = True
        End If
    End Sub

    Private Sub txtIp1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIp1.KeyDown
        ' KeyDown runs before the pressed key changes the text. Focus therefore jumps when the box
        ' already holds two characters and any further key is pressed, Backspace included.
        If txtIp1.Text.Length = 2 Then
            txtIp2.Select()
        End If
    End Sub

    Private Sub txtIp2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIp2.KeyDown
        If txtIp2.Text.Length = 2 Then
            txtIp3.Select()
        End If
    End Sub

    Private Sub txtIp3_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIp3.KeyDown
        If txtIp3.Text.Length = 2 Then
            txtIp4.Select()
        End If
    End Sub

    Private Sub txtIp4_KeyDown(sender As Object, e As KeyEventArgs) Handles txtIp4.KeyDown
        If txtIp4.Text.Length = 2 Then
            txtPort.Select()
        End If
    End Sub

    Private Sub txtPort_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPort.KeyDown
        ' These Enter handlers, together with the combo change handlers below, give the entry
        ' order Saup, IP, port, serial port, baud rate, TID, connection type, SignGubun, POS
        ' serial, barcode, Buga1, Buga2, Buga3.
        If e.KeyCode = Keys.Enter Then
            txtSerialPort.Select()
        End If
    End Sub

    Private Sub txtSerialPort_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSerialPort.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbBaurate.Select()
        End If
    End Sub

    Private Sub txtTID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTID.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbConnectType.Select()
        End If
    End Sub

    Private Sub txtSignGubun_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSignGubun.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPOSSerial.Select()
        End If
    End Sub

    Private Sub txtPOSSerial_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPOSSerial.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbBarcode.Select()
        End If
    End Sub

    Private Sub txtBuga1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuga1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBuga2.Select()
        End If
    End Sub

    Private Sub txtBuga2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBuga2.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtBuga3.Select()
        End If
    End Sub

    Private Sub cmbSaup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSaup.SelectedIndexChanged
        ' Choosing an item moves on to the next field, the first IP box.
        txtIp1.Select()
    End Sub

    Private Sub cmbBaurate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBaurate.SelectedIndexChanged
        txtTID.Select()
    End Sub

    Private Sub cmbBarcode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBarcode.SelectedIndexChanged
        txtBuga1.Select()
    End Sub

    Private Sub cmbConnectType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConnectType.SelectedIndexChanged
        txtSignGubun.Select()
    End Sub
End Class
