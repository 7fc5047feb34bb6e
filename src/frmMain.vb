Imports VBReport

Public Class frmMain

    ''' <summary>
    ''' Set to 1 while a search or the print-all loop runs, so that dgvData_SelectionChanged returns
    ''' at once instead of reloading prescription rows for every row added or selected; the search
    ''' and print-all handlers set it back to 0 when they finish.
    ''' </summary>
    Private intWSearch As Integer = 0
    ''' <summary>
    ''' Internal id of the patient whose prescription lines are loaded, taken from hidden column 7
    ''' of dgvData; Create_SQL_Data_Show puts it directly into its WHERE clause as
    ''' tbl_sryact.ptid=value, so it must be set before that call.
    ''' </summary>
    Private strWPTID As String = ""
    Private strWTDay As String = ""
    ''' <summary>
    ''' Doctor code that Set_One_Data takes from column 8 of dgvData2; the print handlers pass it to
    ''' ORCA_Get_Doctor_Name2 only after Set_One_Data has run for the current patient.
    ''' </summary>
    Private strWDoctorCode As String = ""

    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        '終了する

        Me.Close()

    End Sub

    Private Sub cmdName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdName.Click
        '患者検索

        strNowORCAkanjyaCode = ""
        ' strNowORCAkanjyaCode was emptied just above, so closing the dialog without choosing a
        ' patient leaves its length at 0 and no search is started below.
        Dim frmPatientSearchORCA1 As New frmPatientSearchORCA
        frmPatientSearchORCA1.ShowInTaskbar = False
        frmPatientSearchORCA1.ShowDialog(Me)
        frmPatientSearchORCA1.Dispose()

        ' Only a code picked in the dialog is copied into the search box; PerformClick then raises
        ' the search button's Click so the list is filtered by that code.
        If strNowORCAkanjyaCode.Length > 0 Then
            txtSCode.Text = strNowORCAkanjyaCode
            cmdSearch.PerformClick()

        End If

    End Sub

    ''' <summary>
    ''' Prints the patient on the grid's current row. It fills the header fields from dgvData,
    ''' reloads that patient's prescription rows into dgvData2, and turns them into print lines with
    ''' Set_One_Data. It then writes everything onto the sheet named syoho and starts new pages as
    ''' the lines fill up.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        '印刷

        Dim intRet As Integer 'Function戻り値
        Dim w_sBuf As String = ""
        Dim intWCount As Integer = 0
        Dim intWLine As Integer = 0
        Dim intWRowCount As Integer = 0
        ' The template workbook syoho.xls is read from the folder returned by Get_AppPath2, and
        ' its sheet "syoho" is used as the page template below.
        Dim strWExcelFileName As String = Get_AppPath2() & "\syoho.xls"
        Dim strSyoho1 As String = ""
        Dim strSyoho2 As String = ""
        Dim strSyoho3 As String = ""
        Dim strSyoho4 As String = ""
        Dim intWSyohoRow As Integer = 0

        Try

            ' Nothing is printed when the patient list is empty; this returns before the wait
            ' cursor is set.
            If dgvData.Rows.Count = 0 Then Exit Sub

            Cursor.Current = Cursors.WaitCursor '砂時計

            ' Indexes 1 to 11 of the shared header array are emptied so that no value from a
            ' previously printed patient carries over into this one.
            For intWCount = 1 To 11
                '印刷できるよう、DATAをクリアする

                strPrintData(intWCount) = ""
            Next

            ' strPrintDataCell(11) to (14) hold the address of the first prescription line for
            ' each of the four print columns. Only the first character is kept as the column
            ' letter, so these addresses must use a one-letter column.
            strSyoho1 = strPrintDataCell(11).Substring(0, 1)
            strSyoho2 = strPrintDataCell(12).Substring(0, 1)
            strSyoho3 = strPrintDataCell(13).Substring(0, 1)
            strSyoho4 = strPrintDataCell(14).Substring(0, 1)
            ' The start row comes from characters 2-3 of the first address only, so it must be a
            ' two-digit row. For "B12" the column is B and the first line goes to row 12, and all
            ' four columns share that row.
            intWSyohoRow = Integer.Parse(strPrintDataCell(11).Substring(1, 2))

            ' CurrentCellAddress.Y is the index of the row holding the current cell; with
            ' FullRowSelect set in Set_Grid this is the highlighted patient.
            With dgvData
                Dim intWRowIndex As Integer = .CurrentCellAddress.Y

                ' Cell indexes follow the column order set in Set_Grid: 0 number, 1 name, 2 kana,
                ' 3 sex, 4 birth date, 5 ward, 6 room, 7 hidden PTID. Name and kana go into print
                ' slots 3 and 2 respectively.
                strPrintData(1) = .Rows(intWRowIndex).Cells(0).Value.ToString.Trim '患者番号
                strPrintData(2) = .Rows(intWRowIndex).Cells(2).Value.ToString.Trim  'フリガナ
                strPrintData(3) = .Rows(intWRowIndex).Cells(1).Value.ToString.Trim  '氏名
                strPrintData(4) = .Rows(intWRowIndex).Cells(3).Value.ToString.Trim  '性別
                w_sBuf = .Rows(intWRowIndex).Cells(4).Value.ToString.Trim '生年月日
                strPrintData(5) = w_sBuf
                ' Age gets the birth date by parsing the displayed text with Date.Parse, so the
                ' text written by Convert_ORCADate_Wareki2 must be parseable in the current
                ' culture. If it is not, control jumps to the Catch and nothing is printed.
                strPrintData(6) = Age(Date.Parse(w_sBuf), Date.Today) '年齢
                strPrintData(7) = .Rows(intWRowIndex).Cells(5).Value.ToString.Trim   '病棟
                strPrintData(8) = .Rows(intWRowIndex).Cells(6).Value.ToString.Trim   '病室
                strPrintData(9) = txtSDay1.Text  '対象日
                ' strWPTID must be set before Create_SQL_Data_Show, which builds its query from
                ' it.
                strWPTID = .Rows(intWRowIndex).Cells(7).Value.ToString.Trim   'PTID
            End With

            ' The order matters. Create_SQL_Data_Show refills dgvData2 for strWPTID. Set_One_Data
            ' then reads dgvData2 into the strSyohoData arrays and sets strWDoctorCode, and only
            ' after that can the doctor name be looked up. The return values are not checked.
            intRet = Create_SQL_Data_Show()
            '処方箋のDataを作成する

            intRet = Set_One_Data()

            strPrintData(10) = ORCA_Get_Doctor_Name2(strWDoctorCode) '医師名

            With XlsReportCtrl1

                .FileName = strWExcelFileName

                .Start.File() '開始
                .Page.Begin("syoho", "1")
                ' A header field is written only when its configured cell address is non-empty, so
                ' an empty address leaves that field off the sheet.
                If strPrintDataCell(1).Length > 0 Then .Cell(strPrintDataCell(1)).Value = strPrintData(1)
                If strPrintDataCell(2).Length > 0 Then .Cell(strPrintDataCell(2)).Value = strPrintData(2)
                If strPrintDataCell(3).Length > 0 Then .Cell(strPrintDataCell(3)).Value = strPrintData(3)
                If strPrintDataCell(4).Length > 0 Then .Cell(strPrintDataCell(4)).Value = strPrintData(4)
                If strPrintDataCell(5).Length > 0 Then .Cell(strPrintDataCell(5)).Value = strPrintData(5)
                If strPrintDataCell(6).Length > 0 Then .Cell(strPrintDataCell(6)).Value = strPrintData(6)
                If strPrintDataCell(7).Length > 0 Then .Cell(strPrintDataCell(7)).Value = strPrintData(7)
                If strPrintDataCell(8).Length > 0 Then .Cell(strPrintDataCell(8)).Value = strPrintData(8)
                If strPrintDataCell(9).Length > 0 Then .Cell(strPrintDataCell(9)).Value = strPrintData(9)
                If strPrintDataCell(10).Length > 0 Then .Cell(strPrintDataCell(10)).Value = strPrintData(10)

                ' intWLine counts the lines on the current page, and intSyohoLine is the number of
                ' lines one page holds.
                intWLine = 0

                For intWCount = 1 To intSyohoDataCount

                    intWLine = intWLine + 1

                    ' When the count passes the page capacity, the page is closed and a new one is
                    ' begun from the same template, and the code does not write the header cells
                    ' again on it. With a capacity of 10 and 23 lines, the pages get 10, 10 and 3
                    ' lines.
                    If intWLine > intSyohoLine Then
                        '1ページ最大行に到達

                        .Page.End()
                        .Page.Begin("syoho", "1")
                        intWLine = 1
                    End If

                    intWRowCount = intWSyohoRow + intWLine - 1
                    .Cell(strSyoho1 & intWRowCount.ToString).Value = strSyohoData1(intWCount)
                    .Cell(strSyoho2 & intWRowCount.ToString).Value = strSyohoData2(intWCount)
                    .Cell(strSyoho3 & intWRowCount.ToString).Value = strSyohoData3(intWCount)
                    .Cell(strSyoho4 & intWRowCount.ToString).Value = strSyohoData4(intWCount)

                Next

                .Page.Attr.Center = XlsReportCtrl.xlPageCenter.xlHorizontalCenter
                .Page.End()

                .Option.ViewCaption = "院内処方箋"
                .Option.ViewWindowState = FormWindowState.Maximized
                .Option.ViewZoom = XlsReportCtrl.xlViewZoom.xlPageWidth

                ' In a single-line If, everything after Else belongs to the Else branch, including
                ' the statement after the colon. So the printer is set and printing is started
                ' only when preview is unchecked.
                If chkPrevew.Checked = True Then .Out.PreView() Else .Option.SetPrinter(True, strPrinterName) : .Out.DoPrint()


            End With

        Catch ex As Exception
            ' Any exception is shown in a message box, for example a bad cell address, an
            ' unparseable date or a failing step. The cursor is reset after End Try, so that runs
            ' in both cases.
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Prints every patient in the list into one report job, each patient starting on a new page.
    ''' It asks for confirmation first. It keeps intWSearch at 1 so that selecting each row does not
    ''' trigger the loading in dgvData_SelectionChanged.
    ''' </summary>
    Private Sub cmdPrintALL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintALL.Click
        '全部印刷

        Dim intRet As Integer 'Function戻り値
        Dim w_sBuf As String = ""
        Dim intWCount As Integer = 0
        Dim intWRow As Integer = 0
        Dim intWLine As Integer = 0
        Dim intWRowCount As Integer = 0
        Dim strWExcelFileName As String = Get_AppPath2() & "\syoho.xls"
        Dim strSyoho1 As String = ""
        Dim strSyoho2 As String = ""
        Dim strSyoho3 As String = ""
        Dim strSyoho4 As String = ""
        Dim intWSyohoRow As Integer = 0

        Try

            If dgvData.Rows.Count = 0 Then Exit Sub

            ' Nothing happens unless the user confirms; this returns before intWSearch is set, so
            ' no reset is needed.
            If MessageBox.Show("表示されているデータを発行しますか？", "開始確認", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

            Cursor.Current = Cursors.WaitCursor '砂時計

            ' Set before the loop selects rows, so the SelectionChanged handler returns early and
            ' only this loop loads each patient's data.
            intWSearch = 1

            For intWCount = 1 To 11
                '印刷できるよう、DATAをクリアする

                strPrintData(intWCount) = ""
            Next

            strSyoho1 = strPrintDataCell(11).Substring(0, 1)
            strSyoho2 = strPrintDataCell(12).Substring(0, 1)
            strSyoho3 = strPrintDataCell(13).Substring(0, 1)
            strSyoho4 = strPrintDataCell(14).Substring(0, 1)
            ' Same address parsing as in cmdPrint_Click: a one-letter column and a two-digit start
            ' row taken from strPrintDataCell(11).
            intWSyohoRow = Integer.Parse(strPrintDataCell(11).Substring(1, 2))

            ' intWRowCount is reused inside the loop for the sheet row. A For loop's upper bound
            ' is evaluated once when the loop starts, so overwriting it does not change how many
            ' patients are printed.
            intWRowCount = dgvData.Rows.Count - 1


            With XlsReportCtrl1

                .FileName = strWExcelFileName

                .Start.File() '開始

                ' Each patient begins its own page, and the Page.End after the line loop closes
                ' that patient's last page.
                For intWRow = 0 To intWRowCount
                    .Page.Begin("syoho", "1")

                    ' Selecting the row and letting the message loop run shows which patient is
                    ' being processed. Because intWSearch is 1, the resulting selection event
                    ' loads nothing.
                    dgvData.Item(0, intWRow).Selected = True
                    intRet = Sleep_Time(1)
                    Application.DoEvents()

                    strPrintData(1) = dgvData.Rows(intWRow).Cells(0).Value.ToString.Trim '患者番号
                    strPrintData(2) = dgvData.Rows(intWRow).Cells(2).Value.ToString.Trim  'フリガナ
                    strPrintData(3) = dgvData.Rows(intWRow).Cells(1).Value.ToString.Trim  '氏名
                    strPrintData(4) = dgvData.Rows(intWRow).Cells(3).Value.ToString.Trim  '性別
                    w_sBuf = dgvData.Rows(intWRow).Cells(4).Value.ToString.Trim '生年月日
                    strPrintData(5) = w_sBuf
                    strPrintData(6) = Age(Date.Parse(w_sBuf), Date.Today) '年齢
                    strPrintData(7) = dgvData.Rows(intWRow).Cells(5).Value.ToString.Trim   '病棟
                    strPrintData(8) = dgvData.Rows(intWRow).Cells(6).Value.ToString.Trim   '病室
                    strPrintData(9) = txtSDay1.Text  '対象日

                    ' Same sequence as the single print: set strWPTID, refill dgvData2, build the
                    ' print lines, then look up the doctor name from the code Set_One_Data found.
                    strWPTID = dgvData.Rows(intWRow).Cells(7).Value.ToString.Trim   'PTID
                    intRet = Create_SQL_Data_Show()
                    '処方箋のDataを作成する
                    intRet = Set_One_Data()

                    strPrintData(10) = ORCA_Get_Doctor_Name2(strWDoctorCode) '医師名

                    If strPrintDataCell(1).Length > 0 Then .Cell(strPrintDataCell(1)).Value = strPrintData(1)
                    If strPrintDataCell(2).Length > 0 Then .Cell(strPrintDataCell(2)).Value = strPrintData(2)
                    If strPrintDataCell(3).Length > 0 Then .Cell(strPrintDataCell(3)).Value = strPrintData(3)
                    If strPrintDataCell(4).Length > 0 Then .Cell(strPrintDataCell(4)).Value = strPrintData(4)
                    If strPrintDataCell(5).Length > 0 Then .Cell(strPrintDataCell(5)).Value = strPrintData(5)
                    If strPrintDataCell(6).Length > 0 Then .Cell(strPrintDataCell(6)).Value = strPrintData(6)
                    If strPrintDataCell(7).Length > 0 Then .Cell(strPrintDataCell(7)).Value = strPrintData(7)
                    If strPrintDataCell(8).Length > 0 Then .Cell(strPrintDataCell(8)).Value = strPrintData(8)
                    If strPrintDataCell(9).Length > 0 Then .Cell(strPrintDataCell(9)).Value = strPrintData(9)
                    If strPrintDataCell(10).Length > 0 Then .Cell(strPrintDataCell(10)).Value = strPrintData(10)

                    ' The page line counter restarts for each patient, so every patient's lines
                    ' begin at the first prescription row of a fresh page.
                    intWLine = 0

                    For intWCount = 1 To intSyohoDataCount

                        intWLine = intWLine + 1

                        If intWLine > intSyohoLine Then
                            '1ページ最大行に到達

                            .Page.End()
                            .Page.Begin("syoho", "1")
                            intWLine = 1
                        End If

                        intWRowCount = intWSyohoRow + intWLine - 1
                        .Cell(strSyoho1 & intWRowCount.ToString).Value = strSyohoData1(intWCount)
                        .Cell(strSyoho2 & intWRowCount.ToString).Value = strSyohoData2(intWCount)
                        .Cell(strSyoho3 & intWRowCount.ToString).Value = strSyohoData3(intWCount)
                        .Cell(strSyoho4 & intWRowCount.ToString).Value = strSyohoData4(intWCount)

                    Next

                    ' Closes this patient's last page, so the next patient's Page.Begin starts a
                    ' new one.
                    .Page.End()

                Next

                .Page.Attr.Center = XlsReportCtrl.xlPageCenter.xlHorizontalCenter

                .Option.ViewCaption = "院内処方箋"
                .Option.ViewWindowState = FormWindowState.Maximized
                .Option.ViewZoom = XlsReportCtrl.xlViewZoom.xlPageWidth

                ' Preview or printing happens once for the whole job, after all patients' pages
                ' have been added.
                If chkPrevew.Checked = True Then .Out.PreView() Else .Option.SetPrinter(True, strPrinterName) : .Out.DoPrint()


            End With

            ' Reset both on normal completion and in the Catch, so later grid selections load data
            ' again.
            intWSearch = 0

        Catch ex As Exception
            intWSearch = 0
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Loads into dgvData the patients who match the filters and have entries of kind srykbn 21, 22
    ''' or 23 on the chosen day. It then loads the prescription rows of the patient on the current
    ''' row into dgvData2.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        '患者検索する

        Dim strWByoto() As String
        Dim strWWherePtnum As String = ""
        Dim strWWhereByoto As String = ""
        Dim strWFrom As String = ""
        Dim strWWhere As String = ""
        Dim strWWSQL As String
        Dim strWGroupBy As String = ""
        Dim strWOrder As String = ""
        Dim strWSelect As String
        Dim strWYM As String
        Dim intWDay As Integer
        Dim intW As Integer : intW = 0
        Dim strWDay1 As String : strWDay1 = ""

        ' Grouping on every selected column collapses the duplicate patient rows the joins produce
        ' when a patient has several matching tbl_sryact entries.
        strWGroupBy = " GROUP BY tbl_ptnum.ptnum, tbl_ptnum.ptid, tbl_ptinf.kananame, tbl_ptinf.name, tbl_ptinf.sex," & _
                        "tbl_ptinf.birthday, tbl_ptnyuinrrk.btunum, tbl_ptnyuinrrk.brmnum, tbl_ptnyuinrrk.nyuinymd," & _
                        " tbl_ptnyuinrrk.taiinymd"

        strWOrder = " ORDER BY kananame"

        ' Suppresses dgvData_SelectionChanged while Set_Data clears and refills the grid; the
        ' single reload is done explicitly after the search.
        intWSearch = 1

        strWWherePtnum = ""
        ' An entered number whose length equals intORCAKanjyaKeta is compared as typed, and any
        ' other length goes through Create_OrcaKanjyaCode first. Single quotes are doubled so the
        ' value stays inside the SQL string literal.
        If txtSCode.Text.Length > 0 Then
            If txtSCode.Text.Length = intORCAKanjyaKeta Then
                strWWherePtnum = " AND tbl_ptnum.ptnum='" & txtSCode.Text.Replace("'", "''") & "'"
            Else
                strWWherePtnum = " AND tbl_ptnum.ptnum='" & Create_OrcaKanjyaCode(txtSCode.Text.Replace("'", "''")) & "'"
            End If
        End If

        strWWhereByoto = ""
        ' The ward filter uses only the part of the combo text before the first hyphen.
        If cmbSByoto.Text.Length > 0 Then
            strWByoto = cmbSByoto.Text.Split("-"c)
            strWWhereByoto = " AND tbl_ptnyuinrrk.btunum='" & strWByoto(0).Replace("'", "''") & "'"
        End If

        ' The code relies on txtSDay1.Text being in yyyy/MM/dd form. Removing the slashes and
        ' taking six characters gives the yyyyMM value compared with sryym.
        strWYM = txtSDay1.Text.Replace("/", "").Substring(0, 6)
        ' Characters 8-9 of the original text are the day. Parsing drops a leading zero, so "07"
        ' becomes 7 and selects the column day_7.
        intWDay = Integer.Parse(txtSDay1.Text.Substring(8, 2))
        strWDay1 = intWDay.ToString

        strWSelect = "SELECT tbl_ptnum.ptnum, tbl_ptnum.ptid, tbl_ptinf.kananame, tbl_ptinf.name,tbl_ptinf.sex," & _
                 " tbl_ptinf.birthday, tbl_ptnyuinrrk.btunum, tbl_ptnyuinrrk.brmnum, tbl_ptnyuinrrk.nyuinymd," & _
                 " tbl_ptnyuinrrk.taiinymd"

        strWFrom = " FROM tbl_ptnyuinrrk INNER JOIN ((tbl_ptinf INNER JOIN (tbl_ptnum INNER JOIN tbl_sryact ON tbl_ptnum.ptid" & _
        " = tbl_sryact.ptid) ON tbl_ptinf.ptid = tbl_ptnum.ptid) INNER JOIN tbl_sryacct_main" & _
        " ON (tbl_sryact.zainum = tbl_sryacct_main.zainum) AND (tbl_sryact.sryym =" & _
        " tbl_sryacct_main.sryym) AND (tbl_sryact.hospnum = tbl_sryacct_main.hospnum) AND" & _
        " (tbl_sryact.nyugaikbn = tbl_sryacct_main.nyugaikbn) AND (tbl_sryact.ptid = tbl_sryacct_main.ptid)) ON tbl_ptnyuinrrk.ptid = tbl_ptinf.ptid"

        ' Keeps only rows whose per-day column in tbl_sryacct_main is above zero for the chosen
        ' day, and whose admission record has '99999999' in both taiinymd and tenstuymd.
        strWWhere = " WHERE (tbl_sryact.srykbn='21' Or tbl_sryact.srykbn='22' Or tbl_sryact.srykbn='23') AND tbl_ptnyuinrrk.taiinymd='99999999' AND tbl_ptnyuinrrk.tenstuymd='99999999' AND tbl_sryact.sryym='" & strWYM & "' AND tbl_sryacct_main.day_" & strWDay1 & ">0"

        ' The optional filters begin with AND, so they are appended right after the fixed WHERE
        ' clause and before GROUP BY.
        strWWSQL = strWSelect & strWFrom & strWWhere & strWWherePtnum & strWWhereByoto & strWGroupBy & strWOrder

        intW = Set_Data(strWWSQL)
        '-----------------------------------------------------------------------------

        If dgvData.Rows.Count > 0 Then

            ' After a non-empty search, the patient on the grid's current row is loaded
            ' explicitly, because SelectionChanged was suppressed during the refill.
            With dgvData
                Dim intWRowIndex As Integer = .CurrentCellAddress.Y

                strWPTID = .Rows(intWRowIndex).Cells(7).Value

            End With

            intW = Create_SQL_Data_Show()
        End If

        intWSearch = 0

    End Sub

    ''' <summary>
    ''' When the user moves to another patient row, that patient's prescription rows are reloaded
    ''' into dgvData2; this is skipped while intWSearch is 1.
    ''' </summary>
    Private Sub dgvData_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvData.SelectionChanged
        'Gridの行が変わった

        Dim intRet As Integer = 0
        Dim intWRowIndex As Integer : intWRowIndex = 0

        If intWSearch = 1 Then Exit Sub

        With dgvData
            intWRowIndex = .CurrentCellAddress.Y

            strWPTID = .Rows(intWRowIndex).Cells(7).Value

        End With

        intRet = Create_SQL_Data_Show()

    End Sub

    ''' <summary>
    ''' Runs at startup. It shows frmKaniPass, applies the Debug55 command-line switch, and exits or
    ''' marks the title according to intUserComplet. It then loads settings, sets up both grids,
    ''' opens the database connection, loads the department, ward and doctor lists, and fills the
    ''' ward combo.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ロード時の処理

        Dim intRet As Integer
        Dim strWCLArgs As String
        Dim frmKaniPass1 As frmKaniPass

        Try

            ' These shared values are assigned before frmKaniPass is shown, so they are already
            ' set while that dialog runs.
            intFreeDay = 7 '試用日数
            strProductID1 = "F7U" 'プロダクトID1桁目から
            strProductID2 = "ZC" 'プロダクトID9桁目から
            intPassHoushiki = 1
            strMemberHP = "http://www.vendor.example/pass/member_orca_nyuinsyoho_print.htm"

            frmKaniPass1 = New frmKaniPass
            frmKaniPass1.ShowInTaskbar = False
            frmKaniPass1.ShowDialog(Me)
            frmKaniPass1.Dispose()

            'コマンドラインが Debug55なら試用中に更新
            strWCLArgs = Get_CommandLine()
            ' The switch is recognised anywhere in the argument text. It sets intUserComplet and
            ' intDedbugMode to 1 and is then removed, so strStartUpCommand holds only the
            ' remaining arguments.
            If strWCLArgs.Length > 0 AndAlso strWCLArgs.IndexOf("Debug55") >= 0 Then
                '-- Testなら

                intUserComplet = 1 '完成版モード
                intDedbugMode = 1 'デバック

                '-- 引数のDebug55部分を取り除く
                strWCLArgs = strWCLArgs.Replace("Debug55", "").Trim

            End If

            strStartUpCommand = strWCLArgs

            ' A value of -1 ends the application at once with End, before any grid or connection
            ' is set up. A value of 0 only adds a suffix to the window title.
            If intUserComplet = -1 Then End

            If intUserComplet = 0 Then Me.Text = Me.Text & " - 試用中"

            intRet = Get_Sys()

            intRet = Set_Grid()

            intRet = Set_Grid2()

            intRet = Get_Sys_ORCA2()
            mnuHelpManual.Enabled = IO.File.Exists(Get_AppPath() & "\manual.pdf")

            ' If no server address is configured, the settings dialog opens before the connection
            ' string is built on the next lines, so the address entered there is used for this
            ' first connection.
            If strORCAIPAddress.Length = 0 Then MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information) : frmORCASetting2_2.ShowDialog(Me)

            strNpgsqlConnection = Create_Connection_Npgsql2()
            NpgsqlConn = New Npgsql.NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New Npgsql.NpgsqlCommand
            ' The connection is opened once here. A failure jumps to the Catch and skips the list
            ' lookups, the default date and the ward combo that follow.
            NpgsqlConn.Open()

            intORCAKaCount = ORCA_Get_Ka_Data2()

            intORCAByotoCount = ORCA_Get_Byoto_Data()

            intORCADoctorCount = ORCA_Get_Doctor()

            ' Sets the default search day; cmdSearch_Click, Create_SQL_Data_Show and Set_Data2 all
            ' read this control's text.
            txtSDay1.Value = Date.Today

            intRet = Add_Byoto_Data2CombBox(Me.cmbSByoto)

        Catch ex As Exception
            ' A message containing the connection-failure text (found after its first character)
            ' is reported as a connection error and NpgsqlConnOpen is set to False. Any other
            ' exception shows its own message.
            If ex.Message.IndexOf("接続の確立に失敗") > 0 Then
                MessageBox.Show("ORCAに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                NpgsqlConnOpen = False
            Else
                MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try


    End Sub

    Private Sub mnuFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEnd.Click
        '終了する

        Me.Close()

    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        'バージョン情報

        Dim frmAbout2 As New frmAbout2
        frmAbout2.ShowInTaskbar = False
        frmAbout2.ShowDialog(Me)
        frmAbout2.Dispose()

    End Sub

    Private Sub mnuHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpManual.Click
        'オンラインマニュアル

        Dim strManualPath As String = Get_AppPath2() & "\manual.pdf"

        ' Starting a process with a document path opens the PDF in the program associated with
        ' that file type.
        System.Diagnostics.Process.Start(strManualPath)

    End Sub

    Private Sub mnuHelpVerUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpVerUp.Click
        '自動更新

        Dim intRet As Integer = 0

        ' The update address is stored in the shared strUpdateURL before Auto_Update is called.
        strUpdateURL = "http://www.vendor.example/update/ORCA_NyuinSyoho_Print.html"
        intRet = Auto_Update()

    End Sub

    Private Sub mnuToolOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolOption.Click
        'Option

        Dim frmOption As New frmOption
        frmOption.ShowInTaskbar = False
        frmOption.ShowDialog(Me)
        frmOption.Dispose()

    End Sub

    Private Sub mnuToolORCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolORCA.Click
        'ORCA設定

        Dim frmORCASetting2_2 As New frmORCASetting2_2
        frmORCASetting2_2.ShowInTaskbar = False
        frmORCASetting2_2.ShowDialog(Me)
        frmORCASetting2_2.Dispose()

    End Sub

    ''' <summary>
    ''' Loads into dgvData2 the prescription lines of patient strWPTID for the chosen day. Each
    ''' tbl_sryact row carries up to five code and quantity slots, so five SELECTs each take one
    ''' slot and UNION ALL joins them into one row per slot. It returns 1 when building the query
    ''' throws; Set_Data2 handles its own errors, and otherwise 0 is returned because the function
    ''' ends without a Return.
    ''' </summary>
    Private Function Create_SQL_Data_Show() As Integer
        '印刷するための処方データをSELECTする。

        Dim intRet As Integer
        Dim strWWSQL As String = ""
        Dim strWSQLMain1 As String = ""
        Dim strWSQLMain2 As String = ""
        Dim strWSQLMain3 As String = ""
        Dim strWSQLMain4 As String = ""
        Dim strWSQLMain5 As String = ""
        Dim strWFROM1 As String = ""
        Dim strWFROM2 As String = ""
        Dim strWFROM3 As String = ""
        Dim strWFROM4 As String = ""
        Dim strWFROM5 As String = ""
        Dim strWWhere As String = ""
        Dim strWOrder As String = ""
        Dim strWSDY2 As String = ""
        Dim strWDay1 As String : strWDay1 = ""


        Try

            ' In the slash-free text, characters 0-5 are the yyyyMM month compared with sryym and
            ' characters 6-7 are the day. Parsing turns "07" into 7 to match the column name
            ' day_7.
            strWSDY2 = txtSDay1.Text.Replace("/", "")
            strWDay1 = Integer.Parse(strWSDY2.Substring(6, 2)).ToString

            ' Shared by all five branches: kinds 21-23, nyugaikbn '1', the chosen month, a
            ' positive value in the chosen day's column, and tbl_tensu rows whose yukoedymd is
            ' '99999999'. strWPTID is inserted as it stands, so it must be non-empty.
            strWWhere = " WHERE tbl_tensu.yukoedymd='99999999' AND (tbl_sryact.srykbn='21' or tbl_sryact.srykbn='22' or tbl_sryact.srykbn='23') AND tbl_sryact.ptid=" & strWPTID & " AND tbl_sryact.nyugaikbn='1' AND tbl_sryact.sryym='" & strWSDY2.Substring(0, 6) & "' AND day_" & strWDay1 & ">0"

            ' DREN is rennum*10 plus the slot number. Ordering by it keeps the slots of one
            ' tbl_sryact row together and in slot order: rennum 3 gives 31 to 35, all before
            ' rennum 4's 41 to 45.
            strWOrder = " ORDER BY srykbn,zainum,DREN"

            ' Branch n selects srysuryo n as DSuryo and the chosen day's column as DKaisu, so
            ' every branch yields the column names Set_Data2 reads.
            strWSQLMain1 = "SELECT tbl_sryact.ptid, tbl_sryact.sryka, tbl_sryacct_main.hkncombi, tbl_sryacct_main.drcd," & _
                       " tbl_sryact.srykbn, tbl_sryact.zainum, tbl_sryact.rennum*10+1 AS DREN, tbl_tensu.srycd," & _
                       "tbl_tensu.name, tbl_sryact.srysuryo1 AS DSuryo, tbl_tensu.taniname,day_" & strWDay1 & " AS DKaisu,tbl_sryact.termid,tbl_sryact.sryym,tbl_sryact.hospnum,tbl_sryact.rennum"

            strWSQLMain2 = "SELECT tbl_sryact.ptid, tbl_sryact.sryka, tbl_sryacct_main.hkncombi, tbl_sryacct_main.drcd," & _
                       " tbl_sryact.srykbn, tbl_sryact.zainum, tbl_sryact.rennum*10+2 AS DREN, tbl_tensu.srycd," & _
                       "tbl_tensu.name, tbl_sryact.srysuryo2 AS DSuryo, tbl_tensu.taniname,day_" & strWDay1 & " AS DKaisu,tbl_sryact.termid,tbl_sryact.sryym,tbl_sryact.hospnum,tbl_sryact.rennum"

            strWSQLMain3 = "SELECT tbl_sryact.ptid, tbl_sryact.sryka, tbl_sryacct_main.hkncombi, tbl_sryacct_main.drcd," & _
                       " tbl_sryact.srykbn, tbl_sryact.zainum, tbl_sryact.rennum*10+3 AS DREN, tbl_tensu.srycd," & _
                       "tbl_tensu.name, tbl_sryact.srysuryo3 AS DSuryo, tbl_tensu.taniname,day_" & strWDay1 & " AS DKaisu,tbl_sryact.termid,tbl_sryact.sryym,tbl_sryact.hospnum,tbl_sryact.rennum"

            strWSQLMain4 = "SELECT tbl_sryact.ptid, tbl_sryact.sryka, tbl_sryacct_main.hkncombi, tbl_sryacct_main.drcd," & _
                       " tbl_sryact.srykbn, tbl_sryact.zainum, tbl_sryact.rennum*10+4 AS DREN, tbl_tensu.srycd," & _
                       "tbl_tensu.name, tbl_sryact.srysuryo4 AS DSuryo, tbl_tensu.taniname,day_" & strWDay1 & " AS DKaisu,tbl_sryact.termid,tbl_sryact.sryym,tbl_sryact.hospnum,tbl_sryact.rennum"

            strWSQLMain5 = "SELECT tbl_sryact.ptid, tbl_sryact.sryka, tbl_sryacct_main.hkncombi, tbl_sryacct_main.drcd," & _
                       " tbl_sryact.srykbn, tbl_sryact.zainum, tbl_sryact.rennum*10+5 AS DREN, tbl_tensu.srycd," & _
                       "tbl_tensu.name, tbl_sryact.srysuryo5 AS DSuryo, tbl_tensu.taniname,day_" & strWDay1 & " AS DKaisu,tbl_sryact.termid,tbl_sryact.sryym,tbl_sryact.hospnum,tbl_sryact.rennum"

            ' Branch n joins tbl_tensu on srycd n, which supplies that slot's name and unit.
            strWFROM1 = " FROM tbl_sryact INNER JOIN tbl_sryacct_main ON tbl_sryacct_main.zainum = tbl_sryact.zainum" & _
                        " AND tbl_sryact.hospnum = tbl_sryacct_main.hospnum AND tbl_sryact.ptid = tbl_sryacct_main.ptid AND" & _
                        " tbl_sryact.nyugaikbn = tbl_sryacct_main.nyugaikbn LEFT JOIN tbl_tensu ON tbl_sryact.srycd1 =" & _
                        " tbl_tensu.srycd"

            strWFROM2 = " FROM tbl_sryact INNER JOIN tbl_sryacct_main ON tbl_sryacct_main.zainum = tbl_sryact.zainum" & _
                       " AND tbl_sryact.hospnum = tbl_sryacct_main.hospnum AND tbl_sryact.ptid = tbl_sryacct_main.ptid AND" & _
                       " tbl_sryact.nyugaikbn = tbl_sryacct_main.nyugaikbn LEFT JOIN tbl_tensu ON tbl_sryact.srycd2 =" & _
                       " tbl_tensu.srycd"

            strWFROM3 = " FROM tbl_sryact INNER JOIN tbl_sryacct_main ON tbl_sryacct_main.zainum = tbl_sryact.zainum" & _
                       " AND tbl_sryact.hospnum = tbl_sryacct_main.hospnum AND tbl_sryact.ptid = tbl_sryacct_main.ptid AND" & _
                       " tbl_sryact.nyugaikbn = tbl_sryacct_main.nyugaikbn LEFT JOIN tbl_tensu ON tbl_sryact.srycd3 =" & _
                       " tbl_tensu.srycd"

            strWFROM4 = " FROM tbl_sryact INNER JOIN tbl_sryacct_main ON tbl_sryacct_main.zainum = tbl_sryact.zainum" & _
                       " AND tbl_sryact.hospnum = tbl_sryacct_main.hospnum AND tbl_sryact.ptid = tbl_sryacct_main.ptid AND" & _
                       " tbl_sryact.nyugaikbn = tbl_sryacct_main.nyugaikbn LEFT JOIN tbl_tensu ON tbl_sryact.srycd4 =" & _
                       " tbl_tensu.srycd"

            strWFROM5 = " FROM tbl_sryact INNER JOIN tbl_sryacct_main ON tbl_sryacct_main.zainum = tbl_sryact.zainum" & _
                       " AND tbl_sryact.hospnum = tbl_sryacct_main.hospnum AND tbl_sryact.ptid = tbl_sryacct_main.ptid AND" & _
                       " tbl_sryact.nyugaikbn = tbl_sryacct_main.nyugaikbn LEFT JOIN tbl_tensu ON tbl_sryact.srycd5 =" & _
                       " tbl_tensu.srycd"

            ' The union is wrapped in an outer SELECT so that a single ORDER BY applies across all
            ' five branches.
            strWWSQL = "SELECT * FROM ( " & strWSQLMain1 & strWFROM1 & strWWhere & _
                                            " UNION ALL " & strWSQLMain2 & strWFROM2 & strWWhere & _
                                            " UNION ALL " & strWSQLMain3 & strWFROM3 & strWWhere & _
                                            " UNION ALL " & strWSQLMain4 & strWFROM4 & strWWhere & _
                                            " UNION ALL " & strWSQLMain5 & strWFROM5 & strWWhere & ") AS SELECTSET " & strWOrder

            intRet = Set_Data2(strWWSQL)

        Catch ex As Exception
            Return 1
        End Try

    End Function

    ''' <summary>
    ''' Turns the rows of dgvData2 into 1-based print lines in the four strSyohoData arrays and
    ''' returns their count in intSyohoDataCount. A row whose zainum differs from the previous row
    ''' starts a group marked "＊". A blank line is left before each new group, and the group just
    ''' ended gets "×" plus its count on its last line. For zainum A, A, B the lines are 1 ＊A, 2 A
    ''' with ×(row 2 count), 3 blank, 4 ＊B with ×(row 3 count), and the result is 4. It returns 0 on
    ''' an exception.
    ''' </summary>
    Private Function Set_One_Data() As Integer
        '1人分の処方データセット

        Dim intWCount As Integer = 0
        Dim intWRowCount As Integer = 0
        Dim intWRow As Integer = 0
        Dim strWZainum As String = "00"
        Dim strWKaisu As String = ""

        Try

            ' Indexes 1 to 150 are cleared so no line of the previous patient remains; the print
            ' loops read only up to intSyohoDataCount.
            For intWCount = 1 To 150

                strSyohoData1(intWCount) = ""
                strSyohoData2(intWCount) = ""
                strSyohoData3(intWCount) = ""
                strSyohoData4(intWCount) = ""

            Next

            intSyohoDataCount = 0

            With dgvData2

                If .Rows.Count > 0 Then

                    intWRowCount = .Rows.Count - 1

                    For intWRow = 0 To intWRowCount

                        ' One line per grid row; the new-group branch below may add one more line
                        ' to serve as the separator.
                        intSyohoDataCount = intSyohoDataCount + 1

                        ' This is overwritten on every row, so the last row's code is kept.
                        ' Set_Data2 writes the same code on all the rows it loads.
                        strWDoctorCode = .Rows(intWRow).Cells(8).Value.ToString.Trim

                        ' Cells(1) holds zainum. Comparing it with strWZainum, which starts as
                        ' "00", tells whether this row continues the current group.
                        If strWZainum = .Rows(intWRow).Cells(1).Value Then

                            strSyohoData1(intSyohoDataCount) = ""

                            strSyohoData2(intSyohoDataCount) = .Rows(intWRow).Cells(3).Value.ToString.Trim

                            If .Rows(intWRow).Cells(5).Value.ToString.Trim.Length > 0 Then
                                strSyohoData3(intSyohoDataCount) = .Rows(intWRow).Cells(4).Value.ToString.Trim & .Rows(intWRow).Cells(5).Value.ToString.Trim
                            Else
                                strSyohoData3(intSyohoDataCount) = ""
                            End If

                            strSyohoData4(intSyohoDataCount) = ""

                        Else

                            ' From the second group on, the counter is raised again, so line
                            ' intSyohoDataCount-1 stays blank as a separator. Line
                            ' intSyohoDataCount-2 is the last line of the previous group and gets
                            ' that group's count. strWKaisu still holds the previous row's value
                            ' here because it is updated only at the end of each iteration.
                            If intWRow <> 0 Then
                                intSyohoDataCount = intSyohoDataCount + 1
                                strSyohoData4(intSyohoDataCount - 2) = "×" & strWKaisu
                            End If

                            strWZainum = .Rows(intWRow).Cells(1).Value

                            strSyohoData1(intSyohoDataCount) = "＊"

                            strSyohoData2(intSyohoDataCount) = .Rows(intWRow).Cells(3).Value.ToString.Trim

                            If .Rows(intWRow).Cells(5).Value.ToString.Trim.Length > 0 Then
                                strSyohoData3(intSyohoDataCount) = .Rows(intWRow).Cells(4).Value.ToString.Trim & .Rows(intWRow).Cells(5).Value.ToString.Trim
                            Else
                                strSyohoData3(intSyohoDataCount) = ""
                            End If

                            strSyohoData4(intSyohoDataCount) = ""

                        End If

                        ' Kept for the next iteration and for the final line after the loop.
                        strWKaisu = .Rows(intWRow).Cells(6).Value.ToString.Trim

                    Next

                    ' The last group gets its count on the final line; this runs only when
                    ' dgvData2 had rows.
                    strSyohoData4(intSyohoDataCount) = "×" & strWKaisu

                End If
            End With

            Return intSyohoDataCount

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Clears both grids, runs the patient query and adds one dgvData row per result, then writes
    ''' the number added into GroupBox2's caption. Errors are shown in a message box, and 0 is
    ''' returned when it completes.
    ''' </summary>
    Private Function Set_Data(ByVal strWWSQL As String) As Integer
        '処方日の患者一覧をset

        Dim intRet As Integer = 0
        Dim w_Buf As String = ""
        Dim strBuf As String = ""
        Dim intW As Integer
        Dim intWRowCount As Integer = 0
        Dim intWLine As Integer = 0


        Try

            Cursor.Current = Cursors.WaitCursor '砂時計

            ' Rows are removed one at a time from index 0. The For bound is fixed at the starting
            ' row count, so every row is removed. The grid is hidden while this happens.
            With Me.dgvData
                .Visible = False
                If .Rows.Count > 0 Then
                    For intW = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With


            With Me.dgvData2
                .Visible = False
                If .Rows.Count > 0 Then
                    For intW = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            ' The rows are read from the shared NpgsqlDataRdr after Execute_QueryNpgSQL. Nothing
            ' is added when the reader is Nothing or has no rows.
            intRet = Execute_QueryNpgSQL(strWWSQL, 1)

            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then
                intWRowCount = -1
                intWLine = 0

                With dgvData

                    .Visible = False

                    Do Until NpgsqlDataRdr.Read = False

                        intWRowCount = intWRowCount + 1
                        ' The counter equals the new row's index, because the grid was emptied
                        ' above and rows are appended in order.
                        .Rows.Add()

                        '患者番号
                        .Item(0, intWRowCount).Value = NpgsqlDataRdr("ptnum").ToString.Trim
                        '患者名
                        .Item(1, intWRowCount).Value = NpgsqlDataRdr("name").ToString.Trim
                        '患者名　かな
                        .Item(2, intWRowCount).Value = NpgsqlDataRdr("kananame").ToString.Trim
                        '性別
                        w_Buf = "男"
                        ' Any sex value other than "2" is shown as 男.
                        If NpgsqlDataRdr("sex").ToString = "2" Then w_Buf = "女"
                        .Item(3, intWRowCount).Value = w_Buf
                        '生年月日
                        .Item(4, intWRowCount).Value = Convert_ORCADate_Wareki2(NpgsqlDataRdr("birthday").ToString.Trim)
                        '入院病棟
                        w_Buf = NpgsqlDataRdr("btunum").ToString.Trim
                        strBuf = ORCA_Get_ByotoName(w_Buf)
                        .Item(5, intWRowCount).Value = strBuf & "(" & w_Buf & ")"
                        '入院病室
                        .Item(6, intWRowCount).Value = NpgsqlDataRdr("brmnum").ToString.Substring(5, 3).Trim
                        'PTID
                        .Item(7, intWRowCount).Value = NpgsqlDataRdr("ptid").ToString.Trim

                        ' strWPTID is taken from the first result only while it is still empty, so
                        ' an id already set earlier is kept.
                        If strWPTID.Length = 0 Then strWPTID = NpgsqlDataRdr("ptid").ToString.Trim

                        intWLine = intWLine + 1

                        ' Lets the window process messages between rows during a long load.
                        Application.DoEvents()

                    Loop

                    .Visible = True

                End With

                NpgsqlDataRdr.Close()
            End If '--- If NpgsqlDataRdr.HasRows Then

            ' intWLine counts the rows added and stays 0 when the query returned nothing.
            Me.GroupBox2.Text = "検索結果  " & intWLine.ToString & "件"
            intRet = 0

        Catch ex As Exception
            dgvData.Visible = True
            Cursor.Current = Cursors.Default '砂時計
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

        Cursor.Current = Cursors.Default '砂時計

        Return intRet

    End Function

    ''' <summary>
    ''' Clears dgvData2 and fills it with the prescription lines from the query built by
    ''' Create_SQL_Data_Show, one grid row per result row, in the column order set by Set_Grid2.
    ''' </summary>
    Private Function Set_Data2(ByVal strWWSQL As String) As Integer
        '検索実行　処方内容

        Dim intRet As Integer = 0
        Dim intW As Integer
        Dim intWRowCount As Integer = 0
        Dim strWSyohou As String = ""
        Dim w_dBuf As Decimal
        ' This local hides the form field of the same name. The doctor code is looked up once per
        ' call from the first result row and written unchanged to every row; the form field is set
        ' only later, by Set_One_Data.
        Dim strWDoctorCode As String = ""
        Dim strKey1 As String = ""
        Dim strWYakuhinName As String = ""


        Try

            Cursor.Current = Cursors.WaitCursor '砂時計

            With Me.dgvData2

                .Visible = False

                If .Rows.Count > 0 Then
                    For intW = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True

            End With

            intRet = Execute_QueryNpgSQL(strWWSQL, 1)

            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then
                intWRowCount = -1

                Do Until NpgsqlDataRdr.Read = False

                    '剤種表記
                    strKey1 = NpgsqlDataRdr("srykbn").ToString.Trim
                    ' Maps the kind code to its label. For any other code the previous row's label
                    ' would be kept, but the query returns only 21, 22 and 23.
                    If strKey1 = "21" Then
                        strWSyohou = "内服"
                    ElseIf strKey1 = "22" Then
                        strWSyohou = "頓服"
                    ElseIf strKey1 = "23" Then
                        strWSyohou = "外用"
                    End If

                    With Me.dgvData2
                        intWRowCount = intWRowCount + 1

                        .Rows.Add()

                        '種類表記
                        .Item(0, intWRowCount).Value = strWSyohou
                        '剤番号
                        .Item(1, intWRowCount).Value = NpgsqlDataRdr("zainum").ToString.Trim  '剤番号
                        'コード
                        .Item(2, intWRowCount).Value = NpgsqlDataRdr("srycd").ToString.Trim  'srycd
                        '薬品名
                        'name
                        strWYakuhinName = ""
                        ' Rows with code 810000001 take their text from ORCA_Get_Comment2, keyed
                        ' by ptid, zainum, rennum and hospnum, instead of the tbl_tensu name.
                        If NpgsqlDataRdr("srycd").ToString.Trim = "810000001" Then
                            strWYakuhinName = ORCA_Get_Comment2(NpgsqlDataRdr("ptid").ToString.Trim, "810000001", _
                                                   NpgsqlDataRdr("zainum").ToString.Trim, NpgsqlDataRdr("rennum").ToString.Trim, _
                                                   NpgsqlDataRdr("hospnum").ToString.Trim)
                        Else
                            strWYakuhinName = NpgsqlDataRdr("name").ToString.Trim
                        End If

                        .Item(3, intWRowCount).Value = strWYakuhinName  '薬剤名称

                        '数量
                        w_dBuf = Decimal.Parse(NpgsqlDataRdr("DSuryo").ToString)
                        .Item(4, intWRowCount).Value = w_dBuf.ToString("#,#0.00")  'DSuryo

                        '単位
                        .Item(5, intWRowCount).Value = Convert_Tani(NpgsqlDataRdr("taniname").ToString.Trim)   'taniname
                        '回数
                        .Item(6, intWRowCount).Value = NpgsqlDataRdr("Dkaisu").ToString.Trim  'dkaisu
                        '診療科
                        .Item(7, intWRowCount).Value = NpgsqlDataRdr("sryka").ToString.Trim  'sryka
                        '担当医師
                        If strWDoctorCode.Length = 0 Then
                            ' Uses the first row's hospnum, ptid and sryka, the day without
                            ' slashes, and "1" as the last argument. The code it returns is reused
                            ' for all later rows.
                            strWDoctorCode = ORCA_GetRireki_DoctorCode2(NpgsqlDataRdr("hospnum").ToString.Trim, _
                                                                        NpgsqlDataRdr("ptid").ToString.Trim, txtSDay1.Text.Replace("/", ""), _
                                                                        NpgsqlDataRdr("sryka").ToString.Trim, "1")

                        End If
                        .Item(8, intWRowCount).Value = strWDoctorCode  'srykaから取り出す

                        '保険組合わせ
                        .Item(9, intWRowCount).Value = NpgsqlDataRdr("hkncombi").ToString.Trim  'hkncombi
                        '患者番号
                        .Item(10, intWRowCount).Value = NpgsqlDataRdr("ptid").ToString.Trim  'ptid
                        .Item(11, intWRowCount).Value = NpgsqlDataRdr("sryym").ToString.Trim

                    End With

                    Application.DoEvents()

                Loop

                NpgsqlDataRdr.Close()

            End If '--- If NpgsqlDataRdr.HasRows Then

            intRet = 0

        Catch ex As Exception
            dgvData2.Visible = True
            Cursor.Current = Cursors.Default '砂時計
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
        Cursor.Current = Cursors.Default '砂時計

        Return intRet

    End Function


    ''' <summary>
    ''' Adds the eight columns of the patient list once at load. Other code reads these cells by
    ''' index (0 number, 1 name, 2 kana, 3 sex, 4 birth date, 5 ward, 6 room, 7 PTID), so the order
    ''' must not change. It shows the error and returns -1 if setup fails.
    ''' </summary>
    Private Function Set_Grid() As Integer
        '一覧Gridの設定

        Dim intRet As Integer = 0

        Cursor.Current = Cursors.WaitCursor '砂時計

        Try
            With dgvData
                .Visible = False

                '行ヘッダーが文字の時HorizontalAlignmentと合わせないとおかしくなる。
                .RowHeadersDefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleCenter

                '列ヘッダーの設定
                .Columns.Add("column1", "患者番号")
                .Columns(0).HeaderText = "患者番号"
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "氏名")
                .Columns(1).HeaderText = "氏名"
                .Columns(1).Width = 140
                .Columns(1).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "フリガナ")
                .Columns(2).HeaderText = "フリガナ"
                .Columns(2).Width = 150
                .Columns(2).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "性別")
                .Columns(3).HeaderText = "性"
                .Columns(3).Width = 34
                .Columns(3).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column5", "生年月日")
                .Columns(4).HeaderText = "生年月日"
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column6", "病棟")
                .Columns(5).HeaderText = "病棟"
                .Columns(5).Width = 160
                .Columns(5).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column7", "病室")
                .Columns(6).HeaderText = "病室"
                .Columns(6).Width = 56
                .Columns(6).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column8", "PRID")
                .Columns(7).HeaderText = "PTID"
                .Columns(7).Width = 56
                .Columns(7).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleRight
                ' PTID stays in each row for lookups but is hidden from the user.
                .Columns(7).Visible = False

                Dim column As DataGridViewColumn

                For Each column In dgvData.Columns
                    column.SortMode = _
                        DataGridViewColumnSortMode.NotSortable
                Next

                ' With full-row selection, the current cell's row is the patient that
                ' SelectionChanged and cmdPrint_Click use.
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect '行選択

                .Visible = True

            End With

            intRet = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            intRet = -1
        End Try

        Return intRet

    End Function

    ''' <summary>
    ''' Adds the twelve columns of the prescription grid. Set_Data2 writes them and Set_One_Data
    ''' reads them by index (1 zainum, 3 name, 4 quantity, 5 unit, 6 count, 8 doctor code), so the
    ''' order must stay as set here.
    ''' </summary>
    Private Function Set_Grid2() As Integer
        '一覧Gridの設定

        Dim intRet As Integer = 0

        Cursor.Current = Cursors.WaitCursor '砂時計

        Try
            With dgvData2
                .Visible = False

                '行ヘッダーが文字の時HorizontalAlignmentと合わせないとおかしくなる。
                .RowHeadersDefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleCenter

                '列ヘッダーの設定
                .Columns.Add("column1", "剤種")
                .Columns(0).HeaderText = "剤種"
                .Columns(0).Width = 50
                .Columns(0).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column2", "剤番号")
                .Columns(1).HeaderText = "剤番号"
                .Columns(1).Width = 60
                .Columns(1).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column3", "コード")
                .Columns(2).HeaderText = "コード"
                .Columns(2).Width = 90
                .Columns(2).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "薬品名")
                .Columns(3).HeaderText = "薬品名"
                .Columns(3).Width = 260
                .Columns(3).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "数量")
                .Columns(4).HeaderText = "数量"
                .Columns(4).Width = 50
                .Columns(4).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column6", "単位")
                .Columns(5).HeaderText = "単位"
                .Columns(5).Width = 70
                .Columns(5).DefaultCellStyle.Alignment = _
                    DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column7", "回数")
                .Columns(6).HeaderText = "回数"
                .Columns(6).Width = 43
                .Columns(6).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleRight

                .Columns.Add("column8", "科CD")
                .Columns(7).HeaderText = "科CD"
                .Columns(7).Width = 50
                .Columns(7).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column9", "医師CD")
                .Columns(8).HeaderText = "医師CD"
                .Columns(8).Width = 70
                .Columns(8).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column10", "保険CD")
                .Columns(9).HeaderText = "保険CD"
                .Columns(9).Width = 70
                .Columns(9).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column11", "PTID")
                .Columns(10).HeaderText = "PTID"
                .Columns(10).Width = 56
                .Columns(10).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleRight
                ' PTID and SRYYM are stored in each row but hidden from the user.
                .Columns(10).Visible = False

                .Columns.Add("column12", "SRYYM")
                .Columns(11).HeaderText = "SRYYM"
                .Columns(11).Width = 56
                .Columns(11).DefaultCellStyle.Alignment = _
                        DataGridViewContentAlignment.MiddleRight
                .Columns(11).Visible = False

                Dim column As DataGridViewColumn

                For Each column In dgvData2.Columns
                    column.SortMode = _
                        DataGridViewColumnSortMode.NotSortable
                Next

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect '行選択

                .Visible = True

            End With

            intRet = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            intRet = -1
        End Try

        Return intRet

    End Function

End Class
