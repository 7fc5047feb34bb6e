''' <summary>
''' Decides at load whether the program runs registered, on trial or not at all, and leaves the
''' answer in the shared intUserComplet. A saved product ID that still passes Check_ProductID closes
''' the form at once with 1; otherwise the first start day is recorded on the first run and the days
''' left are shown, with the trial button enabled only while some remain. The buttons set 1, 0 or -1
''' and close.
''' </summary>
Public Class frmKaniPass

    ''' <summary>
    ''' 初回起動日と登録済みのプロダクトIDは、製品ID (strProductID1 &amp; strProductID2) ごとに
    ''' SaveSetting で "KaniPass" の下に記録する。
    ''' </summary>
    Private Const strSettingApp As String = "KaniPass"

    Private Sub frmKaniPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim strWSection As String = strProductID1 & strProductID2
        Dim strWFirstDay As String
        Dim intWDays As Integer

        ' Reset first, so closing the window any way other than a button leaves -1.
        intUserComplet = -1

        If Check_ProductID(GetSetting(strSettingApp, strWSection, "ProductID", "")) Then
            '登録済み
            intUserComplet = 1
            Me.Close()
            Exit Sub
        End If

        strWFirstDay = GetSetting(strSettingApp, strWSection, "FirstDay", "")
        If strWFirstDay.Length = 0 Then
            '初回起動
            strWFirstDay = Date.Today.ToString("yyyy/MM/dd")
            SaveSetting(strSettingApp, strWSection, "FirstDay", strWFirstDay)
        End If

        ' Days left are counted in whole days from the first start. Example: intFreeDay 30 and a
        ' first start 10 days ago give 20; from day 30 on the result is 0 or less and only
        ' registering or ending remains.
        intWDays = intFreeDay - (Date.Today - Date.Parse(strWFirstDay)).Days

        If intWDays > 0 Then
            lblDays.Text = "試用期間の残りは " & intWDays.ToString & " 日です。"
        Else
            lblDays.Text = "試用期間が終了しました。"
        End If
        cmdTrial.Enabled = intWDays > 0

    End Sub

    ''' <summary>1桁目から strProductID1、9桁目から strProductID2 (パス方式 1)</summary>
    Private Function Check_ProductID(ByVal strID As String) As Boolean

        ' Characters between the end of strProductID1 and position 9, and any after strProductID2,
        ' are not checked. Example: with parts ABCD and XY, ABCD1234XY passes and an ID shorter
        ' than 10 characters fails.
        If intPassHoushiki = 1 AndAlso strID.Length >= 8 + strProductID2.Length Then
            Return strID.StartsWith(strProductID1) AndAlso strID.Substring(8, strProductID2.Length) = strProductID2
        End If
        Return False

    End Function

    Private Sub cmdEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEntry.Click
        '登録

        If Check_ProductID(txtProductID.Text.Trim) = False Then
            MessageBox.Show("プロダクトIDが正しくありません。", "登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Saved under the same section Load reads, so the next start finds it and closes at once
        ' as registered.
        SaveSetting(strSettingApp, strProductID1 & strProductID2, "ProductID", txtProductID.Text.Trim)
        intUserComplet = 1
        Me.Close()

    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        '試用

        intUserComplet = 0
        Me.Close()

    End Sub

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        '終了

        intUserComplet = -1
        Me.Close()

    End Sub

    Private Sub lnkMember_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMember.LinkClicked
        Process.Start(strMemberHP)
    End Sub

End Class
