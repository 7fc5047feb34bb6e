''' <summary>
''' Searches patients by part of a name and stores the first column of the picked row in
''' strNowORCAkanjyaCode. Load adds the five grid columns in the order the search fills and
''' selection reads; the search runs through the shared NpgsqlCmd and NpgsqlDataRdr; double-clicking
''' works as the select button, and cancel closes without storing.
''' </summary>
Public Class frmPatientSearchORCA

    Private Sub frmPatientSearchORCA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        dgvPatient.Columns.Add("ptnum", "患者番号")
        dgvPatient.Columns.Add("name", "氏名")
        dgvPatient.Columns.Add("kananame", "フリガナ")
        dgvPatient.Columns.Add("sex", "性")
        dgvPatient.Columns.Add("birthday", "生年月日")

    End Sub

    ''' <summary>
    ''' Lists the patients whose kana name or name holds the text, through NpgsqlConn, and closes
    ''' the reader. An empty box gets a message and runs no query.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click

        If txtName.Text.Trim.Length = 0 Then
            MessageBox.Show("氏名またはカナを入力して下さい。", "患者検索", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        dgvPatient.Rows.Clear()

        Try
            ' The parameter goes onto the shared command before Execute_QueryNpgSQL, which keeps
            ' it; the Finally clears it even when the query fails, so later queries on that
            ' command do not carry it. A % or _ typed in the box acts as a wildcard inside the
            ' pattern.
            NpgsqlCmd.Parameters.AddWithValue("name", "%" & txtName.Text.Trim & "%")
            If Execute_QueryNpgSQL("SELECT tbl_ptnum.ptnum, tbl_ptinf.name, tbl_ptinf.kananame, tbl_ptinf.sex, tbl_ptinf.birthday" & _
                                   " FROM tbl_ptinf INNER JOIN tbl_ptnum ON tbl_ptinf.ptid = tbl_ptnum.ptid" & _
                                   " WHERE tbl_ptinf.kananame LIKE @name OR tbl_ptinf.name LIKE @name ORDER BY tbl_ptinf.kananame", 1) <> 0 Then Exit Sub

            Do While NpgsqlDataRdr.Read
                ' Sex 2 shows as 女 and every other value as 男; birthday text must be yyyyMMdd or
                ' blank, since Convert_ORCADate_Wareki2 throws on anything else and nothing here
                ' catches it.
                dgvPatient.Rows.Add(NpgsqlDataRdr("ptnum").ToString.Trim, NpgsqlDataRdr("name").ToString.Trim, _
                                    NpgsqlDataRdr("kananame").ToString.Trim, If(NpgsqlDataRdr("sex").ToString = "2", "女", "男"), _
                                    Convert_ORCADate_Wareki2(NpgsqlDataRdr("birthday").ToString.Trim))
            Loop
            NpgsqlDataRdr.Close()

        Finally
            NpgsqlCmd.Parameters.Clear()
        End Try

    End Sub

    Private Sub cmdSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelect.Click

        If dgvPatient.CurrentRow Is Nothing Then Exit Sub
        strNowORCAkanjyaCode = dgvPatient.CurrentRow.Cells(0).Value.ToString.Trim
        Me.Close()

    End Sub

    Private Sub dgvPatient_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPatient.CellDoubleClick
        cmdSelect.PerformClick()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

End Class
