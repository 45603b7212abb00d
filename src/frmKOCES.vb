' Collects card-terminal settings on a form and writes them to two INI files. Load fills defaults
' and the port list, and Save reads the controls and writes terminal values to ITintVAN.ini under
' the chosen folder. The folder and member name go to SuClient.ini under BasePath. Enter moves
' focus between fields.
Imports pelnodexModCommon

Public Class frmKOCES

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim ITIntINIfile As String = txtpath.Text + "\ITintVAN.ini"
        Dim cltINIfile As String = BasePath & "\SuClient.ini"

        Dim stSaupNo As String
        ' The first two characters of the selection are the key into WKSREC; for example, "01
        ' Main" gives "01".
        stSaupNo = Strings.Left(cmbSaup.Text, 2)

        '사업자번호
        Dim SaupNo As String
        Dim Danmal_ID As String
        Dim CAT_SerialNo As String
        Dim Danmal_COM_Port As String
        Dim Path As String

        ' Hyphens are stripped, so "123-45-67890" is stored as "1234567890".
        SaupNo = Strings.Replace(WKSREC(stSaupNo).SaupNo, "-", "")
        Danmal_ID = txtDanmal.Text
        CAT_SerialNo = txtSerial.Text
        ' The index is zero-based and the list starts at COM1, so index 0 saves "1" and COM15
        ' saves "15".
        Danmal_COM_Port = cmbPort.SelectedIndex + 1
        Path = Trim(txtpath.Text)
        Dim MemberNM As String = Trim(txtMember.Text)

        '정보 저장
        IniFile_Write(ITIntINIfile, "DOWNLOAD", "DownLoadState", "NONE")
        ' DownLoadState is reset to NONE on every save, before the card values are written.
        IniFile_Write(ITIntINIfile, "CARD", "Danmal_COM_Port", Danmal_COM_Port)
        IniFile_Write(ITIntINIfile, "CARD", "CAT_SerialNo", CAT_SerialNo)
        IniFile_Write(ITIntINIfile, "CARD", "DanmalID_Main", Danmal_ID)
        IniFile_Write(ITIntINIfile, "CARD", "SaupjaNo", SaupNo)


        '공통
        IniFile_Write(cltINIfile, "KOCES Setup", "Path", Path)
        IniFile_Write(cltINIfile, "KOCES Setup", "MemberNM", MemberNM)
        Msg("저장이 완료되었습니다.", MessageBoxButtons.OK, 1, "")
    End Sub

    Private Sub frmKOCES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtMember.Text = ""
        txtDanmal.Text = ""
        txtSerial.Text = ""
        txtpath.Text = "C:\ITintCard"

        ComboSaupSet(cmbSaup)

        With cmbPort
            .Items.Add("COM1")
            .Items.Add("COM2")
            .Items.Add("COM3")
            .Items.Add("COM4")
            .Items.Add("COM5")
            .Items.Add("COM6")
            .Items.Add("COM7")
            .Items.Add("COM8")
            .Items.Add("COM9")
            .Items.Add("COM10")
            .Items.Add("COM11")
            .Items.Add("COM12")
            .Items.Add("COM13")
            .Items.Add("COM14")
            .Items.Add("COM15")
            ' Selecting COM1 by default keeps Save from computing port 0 from an index of -1.
            .SelectedIndex = 0
        End With

    End Sub

    ''' <summary>
    ''' Enter chains member to terminal ID to serial to port; cmbPort has no handler, so the chain
    ''' stops there.
    ''' </summary>
    Private Sub txtMember_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMember.KeyPress
        If e.KeyChar = vbCr Then
            txtDanmal.Focus()
        End If
    End Sub

    Private Sub txtDanmal_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtDanmal.KeyPress
        If e.KeyChar = vbCr Then
            txtSerial.Focus()
        End If
    End Sub

    Private Sub txtSerial_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtSerial.KeyPress
        If e.KeyChar = vbCr Then
            cmbPort.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in the folder field jumps straight to Save.
    ''' </summary>
    Private Sub txtpath_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtpath.KeyPress
        If e.KeyChar = vbCr Then
            btnSave.Focus()
        End If
    End Sub
End Class
