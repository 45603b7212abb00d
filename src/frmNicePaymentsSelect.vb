''' <summary>
''' Dialog that shows an amount and lets the user confirm or cancel it, optionally picking a count
''' from 1 to 60 when the amount is 50000 or more; the caller sets Amount before showing it, then
''' reads ApprovalBool and HalBu after it closes.
''' </summary>
Public Class frmNicePaymentsSelect
    Public Amount As Decimal
    Public ApprovalBool As Boolean

    Public HalBu As String

    Private Sub frmNicePaymentsSelect_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblAmount.Text = Format(Amount, "#,###")

        ' Amounts of 50000 or more unlock the picker; smaller amounts fix HalBu at "00" and
        ' disable both controls.
        If Amount >= 50000 Then

            chkHalbu.Enabled = True
            cmbHalbu.Enabled = True

            cmbHalbu.Properties.Items.Clear()

            For I As Integer = 1 To 60
                cmbHalbu.Properties.Items.Add(I)
            Next

        Else
            HalBu = "00"

            chkHalbu.Enabled = False
            cmbHalbu.Enabled = False
        End If
    End Sub


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' False tells the caller the user cancelled.
        ApprovalBool = False
        Me.Dispose()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If chkHalbu.Checked Then
            If cmbHalbu.SelectedItem IsNot Nothing Then
                ' The selected item is formatted to two digits, so 3 becomes "03".
                HalBu = Format(Val(cmbHalbu.SelectedItem), "00")
            End If
        End If

        ApprovalBool = True
        Me.Dispose()
    End Sub


    Private Sub chkHalbu_CheckedChanged(sender As Object, e As EventArgs) Handles chkHalbu.CheckedChanged
        If chkHalbu.Checked = True Then

            cmbHalbu.Enabled = True

        Else

            ' HalBu is only read at OK while the box is checked.
            cmbHalbu.Text = ""

            cmbHalbu.Enabled = False

        End If
    End Sub
End Class
