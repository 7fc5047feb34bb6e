Public Class frmORCASetting2_2

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies every box into the shared ORCA settings, writes them with Put_Sys_ORCA2, then closes.
    ''' A digit count that is no whole number is refused with a message before anything is copied.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Dim iRet As Integer = 0

        If Not Integer.TryParse(txtKanjyaKeta.Text, iRet) Then MessageBox.Show("患者番号の桁数を数字で入力して下さい。", "ORCA設定", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub

        strORCAIPAddress = txtIPAddress.Text.Trim
        strORCAPort = txtPort.Text.Trim
        strORCADBName = txtDBName.Text.Trim
        strORCAUser = txtUser.Text.Trim
        strORCAPassword = txtPassword.Text
        intORCAKanjyaKeta = iRet

        iRet = Put_Sys_ORCA2()

        Me.Close()

    End Sub

    Private Sub frmORCASetting2_2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        txtIPAddress.Text = strORCAIPAddress
        txtPort.Text = strORCAPort
        txtDBName.Text = strORCADBName
        txtUser.Text = strORCAUser
        txtPassword.Text = strORCAPassword
        txtKanjyaKeta.Text = intORCAKanjyaKeta.ToString

    End Sub

End Class
