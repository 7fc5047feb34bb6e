''' <summary>The main window's jobs, on the stand-in database's sample day 2026-12-01.</summary>
Public Class MainTests

    <Fact>
    Public Sub Start_runs_as_a_trial_connects_and_loads_the_wards()
        Using f = StartMain()
            Assert.EndsWith(" - 試用中", f.Text)
            ' The ward list starts with an empty entry, meaning no filter, followed by code-name
            ' entries.
            Assert.Equal({"", "01-東病棟", "02-西病棟", "03-南病棟"}, f.cmbSByoto.Items.Cast(Of String).ToArray)
            ' Doctor code 10001 must resolve to a name through ORCA_Get_Doctor_Name2.
            Assert.Equal("医師 一郎", ORCA_Get_Doctor_Name2("10001"))
            Assert.False(f.mnuHelpManual.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Search_lists_the_admitted_patients_and_the_first_ones_prescriptions()
        Using f = StartMain()
            f.cmdSearch.PerformClick()

            Assert.Equal({"00002", "00003", "00001"}, Column(f.dgvData, 0))
            Assert.Equal({"女", "男", "男"}, Column(f.dgvData, 3))
            ' Birth dates are in the era form produced by Convert_ORCADate_Wareki2, which
            ' RuleTests checks.
            Assert.Equal({"S45.01.02", "H02.05.15", "S20.01.02"}, Column(f.dgvData, 4))
            ' The ward is shown as its name with the code in brackets, while the filter list uses
            ' the "code-name" form.
            Assert.Equal({"東病棟(01)", "西病棟(02)", "東病棟(01)"}, Column(f.dgvData, 5))
            Assert.Equal({"202", "301", "201"}, Column(f.dgvData, 6))
            ' The group box caption carries the row count, here 3.
            Assert.Equal("検索結果  3件", f.GroupBox2.Text)
            Assert.Equal({"酸化マグネシウム細粒", "ピコスルファート内用液", "アムロジピン錠５ｍｇ"}, Column(f.dgvData2, 3))
            Assert.Equal({"ml(g)", "Ａ", "錠"}, Column(f.dgvData2, 5))
        End Using
    End Sub

    <Fact>
    Public Sub Search_filters_by_ward_and_by_a_patient_number_padded_to_the_configured_digits()
        Using f = StartMain()
            ' The ward filter is taken from the combo text, so setting Text alone is enough.
            f.cmbSByoto.Text = "02-西病棟"
            f.cmdSearch.PerformClick()
            Assert.Equal({"00003"}, Column(f.dgvData, 0))
            Assert.Equal({"アムロジピン錠５ｍｇ"}, Column(f.dgvData2, 3))

            ' No rows leave the reader open; the next search must still run.
            f.cmbSByoto.Text = ""
            ' "9" padded to the five digits of the sample numbers gives "00009", which matches no
            ' admitted patient. Both grids must come out empty, and the next search must still
            ' work.
            f.txtSCode.Text = "9"
            f.cmdSearch.PerformClick()
            Assert.Empty(Column(f.dgvData, 0))
            Assert.Empty(Column(f.dgvData2, 0))

            ' "1" pads to "00001", so only that patient is found.
            f.txtSCode.Text = "1"
            f.cmdSearch.PerformClick()
            Assert.Equal({"00001"}, Column(f.dgvData, 0))
        End Using
    End Sub

    <Fact>
    Public Sub Choosing_a_row_shows_that_patients_prescriptions()
        Using f = StartMain()
            f.cmdSearch.PerformClick()
            ' Moving the current cell to row 2 (patient 00001) must refill the prescriptions grid
            ' with no button press.
            f.dgvData.CurrentCell = f.dgvData.Rows(2).Cells(0)

            Assert.Equal({"内服", "内服", "内服", "頓服", "外用"}, Column(f.dgvData2, 0))
            Assert.Equal({"ロキソプロフェン錠６０ｍｇ", "レバミピド錠１００ｍｇ", "毎食後に服用", "オメプラゾールカプセル２０ｍｇ", "ケトプロフェンテープ２０ｍｇ"}, Column(f.dgvData2, 3))
            ' Quantities use two decimals. The usage-instruction row has 0.00 and, on the next
            ' line, no unit.
            Assert.Equal({"3.00", "3.00", "0.00", "1.00", "2.00"}, Column(f.dgvData2, 4))
            Assert.Equal({"錠", "錠", "", "Ｃ", "枚"}, Column(f.dgvData2, 5))
            ' Each row carries the count of its group, and the instruction row shares the count 3
            ' of the drugs above it.
            Assert.Equal({"3", "3", "3", "1", "2"}, Column(f.dgvData2, 6))
            ' The inpatient doctor on the day, not the outpatient visit or the later change.
            Assert.All(Column(f.dgvData2, 8), Sub(d) Assert.Equal("10001", d))
        End Using
    End Sub

    <Fact>
    Public Sub Name_search_fills_the_patient_number_and_searches()
        Using f = StartMain()
            ' Cancelling the name search must leave the number box empty and run no search.
            Answering(Sub() f.cmdName.PerformClick(), Press("キャンセル"))
            Assert.Equal("", f.txtSCode.Text)
            Assert.Empty(Column(f.dgvData, 0))

            Dim found As String() = Nothing
            Answering(Sub() f.cmdName.PerformClick(),
                      Sub(d)
                          Dim s = CType(d, frmPatientSearchORCA)
                          s.txtName.Text = "ヤマ"
                          s.cmdSearch.PerformClick()
                          found = Column(s.dgvPatient, 1)
                          ' Picking the first match (00001) and pressing 選択 must fill the number
                          ' box and search, giving that patient's 5 prescription rows.
                          s.dgvPatient.CurrentCell = s.dgvPatient.Rows(0).Cells(0)
                          Press("選択")(d)
                      End Sub)

            Assert.Equal({"山田 太郎", "山本 美紀"}, found)
            Assert.Equal("00001", f.txtSCode.Text)
            Assert.Equal({"00001"}, Column(f.dgvData, 0))
            Assert.Equal(5, f.dgvData2.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Name_search_with_an_empty_box_runs_no_query()
        Using f = StartMain(), s As New frmPatientSearchORCA
            s.Show()
            ' The command text is cleared first, so an unchanged empty value after the click shows
            ' that no query was set up.
            NpgsqlCmd.CommandText = ""
            Dim shown = Answering(Sub() s.cmdSearch.PerformClick(), Press("OK"))
            Assert.Equal({"氏名またはカナを入力して下さい。"}, shown)
            Assert.Equal("", NpgsqlCmd.CommandText)
        End Using
    End Sub

    <Fact>
    Public Sub Printing_a_patient_closes_each_zai_with_its_own_count()
        Using f = StartMain()
            f.cmdSearch.PerformClick()
            f.dgvData.CurrentCell = f.dgvData.Rows(2).Cells(0)
            f.cmdPrint.PerformClick()

            Dim pages = PrintedPages()
            Assert.Single(pages)
            Assert.Contains("F3 00001", pages(0))
            Assert.Contains("F5 山田 太郎", pages(0))
            Assert.Contains("F6 S20.01.02", pages(0))
            Assert.Contains("F8 2026/12/01", pages(0))
            Assert.Contains("Q8 医師 一郎", pages(0))
            ' Each printed line is a cell address followed by its value, using the addresses kept
            ' in strPrintDataCell.
            Assert.Contains("A10 ＊", pages(0))
            Assert.Contains("U10 3.00錠", pages(0))
            Assert.Contains("B12 毎食後に服用", pages(0))
            Assert.Equal({"X12 ×3", "X14 ×1", "X16 ×2"}, pages(0).Where(Function(l) l.StartsWith("X") AndAlso l.Length > 4).ToArray)
        End Using
    End Sub

    <Fact>
    Public Sub Printing_starts_a_new_page_after_the_configured_lines()
        Using f = StartMain()
            f.cmdSearch.PerformClick()
            f.dgvData.CurrentCell = f.dgvData.Rows(2).Cells(0)
            ' Worked numbers: with 4 lines per page, B10 to B13 fill page 1 and B13 is left empty.
            ' The rows after that restart from B10 on page 2.
            intSyohoLine = 4
            f.cmdPrint.PerformClick()

            Dim pages = PrintedPages()
            Assert.Equal(2, pages.Count)
            Assert.Contains("B12 毎食後に服用", pages(0))
            Assert.Contains("B13 ", pages(0))
            Assert.DoesNotContain(pages(0), Function(l) l.StartsWith("B14"))
            Assert.Contains("B10 オメプラゾールカプセル２０ｍｇ", pages(1))
            Assert.Contains("B12 ケトプロフェンテープ２０ｍｇ", pages(1))
        End Using
    End Sub

    <Fact>
    Public Sub Printing_all_asks_first_previews_a_page_a_patient_and_keeps_the_chosen_row()
        Using f = StartMain()
            f.cmdSearch.PerformClick()
            ' With preview on, print-all must open one preview window instead of printing.
            f.chkPrevew.Checked = True
            Dim caption As String = Nothing, report As String = Nothing
            ' The handler records the caption and the text of the first control. It then closes
            ' the window through BeginInvoke, so the close runs after the handler returns.
            Dim preview As Action(Of Form) = Sub(d)
                                                 caption = d.Text
                                                 report = d.Controls(0).Text
                                                 d.BeginInvoke(Sub() d.Close())
                                             End Sub

            ' Answering No to the confirmation must open no preview, so report stays Nothing.
            Answering(Sub() f.cmdPrintALL.PerformClick(), Press("No"), preview)
            Assert.Null(report)

            Dim asked = Answering(Sub() f.cmdPrintALL.PerformClick(), Press("Yes"), preview)
            Assert.Equal("表示されているデータを発行しますか？", asked.Single)
            Assert.Equal("院内処方箋", caption)
            ' The report is split on CRLF or LF. Each F3 line holds one patient number after a
            ' tab, in grid order.
            Dim patients = report.Split({vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(l) l.StartsWith("F3" & vbTab))
            Assert.Equal({"F3" & vbTab & "00002", "F3" & vbTab & "00003", "F3" & vbTab & "00001"}, patients.ToArray)
            ' Three patients give a page 3 in the report, one page per patient.
            Assert.Contains("page 3" & vbTab & "syoho", report)

            ' The chosen row is still the first patient: printing it prints that patient's drugs.
            f.chkPrevew.Checked = False
            ' With preview off, printing the chosen row must still print patient 00002, so
            ' print-all left the selection unchanged.
            f.cmdPrint.PerformClick()
            Assert.Contains("F3 00002", PrintedPages()(0))
            Assert.Contains("B10 酸化マグネシウム細粒", PrintedPages()(0))
        End Using
    End Sub

    <Fact>
    Public Sub A_print_that_fails_says_why_and_rows_still_show_their_prescriptions()
        Using f = StartMain()
            f.cmdSearch.PerformClick()
            ' An unusable address in cell slot 11 makes printing fail. Worked count: one error
            ' from the single print, plus the confirmation and one error from print-all, gives 3
            ' messages.
            strPrintDataCell(11) = "AX"
            Dim shown = Answering(Sub() f.cmdPrint.PerformClick(), Press("OK"))
            shown.AddRange(Answering(Sub() f.cmdPrintALL.PerformClick(), Press("Yes"), Press("OK")))
            Assert.Equal(3, shown.Count)

            ' After the failures, choosing a row must still fill the prescriptions grid.
            f.dgvData.CurrentCell = f.dgvData.Rows(2).Cells(0)
            Assert.Equal("ロキソプロフェン錠６０ｍｇ", Column(f.dgvData2, 3)(0))
        End Using
    End Sub

    <Fact>
    Public Sub Options_are_saved_and_loaded_back_and_cancel_or_a_bad_line_count_keeps_them()
        Using f = StartMain()
            Answering(Sub() f.mnuToolOption.PerformClick(),
                      Sub(d)
                          Dim o = CType(d, frmOption)
                          o.txtSyohoLine.Text = "12"
                          o.txtCell01.Text = "G3"
                          o.txtTaniMoto08.Text = "枚"
                          o.txtTaniSaki08.Text = "ﾏｲ"
                          Press("保存")(d)
                      End Sub)
            Answering(Sub() f.mnuToolOption.PerformClick(),
                      Sub(d)
                          CType(d, frmOption).txtSyohoLine.Text = "20"
                          Press("キャンセル")(d)
                      End Sub)

            ' A line count that is no whole number saves nothing.
            Using o As New frmOption
                ' An empty line count is refused, and cell 1 stays G3, so even the Z9 typed here
                ' is not applied.
                o.Show()
                o.txtCell01.Text = "Z9"
                o.txtSyohoLine.Text = ""
                Dim shown = Answering(Sub() o.cmdSave.PerformClick(), Press("OK"))
                Assert.Equal({"処方データ行数を数字で入力して下さい。"}, shown)
                Assert.Equal("G3", strPrintDataCell(1))
            End Using

            ' The globals are cleared before Get_Sys, so the asserted values must come from the
            ' saved settings and not from memory.
            intSyohoLine = 0
            strPrintDataCell(1) = ""
            Get_Sys()
            Assert.Equal(12, intSyohoLine)
            Assert.Equal("G3", strPrintDataCell(1))
            ' 枚 maps to ﾏｲ through the pair saved above. カプセル to Ｃ is a mapping not set in this
            ' test.
            Assert.Equal("ﾏｲ", Convert_Tani("枚"))
            Assert.Equal("Ｃ", Convert_Tani("カプセル"))
        End Using
    End Sub

    <Fact>
    Public Sub About_shows_the_programs_name_and_version()
        Using f = StartMain()
            Dim labels As String() = Nothing
            Answering(Sub() f.mnuHelpAbout.PerformClick(),
                      Sub(d)
                          Dim a = CType(d, frmAbout2)
                          labels = {a.lblProductName.Text, a.lblVersion.Text}
                          Press("OK")(d)
                      End Sub)
            Assert.Equal({"ORCA 入院処方箋 一括発行", "バージョン 1.0.0.0"}, labels)
        End Using
    End Sub

    <Fact>
    Public Sub Exit_button_and_menu_close_the_main_window()
        ' No Using here, because both the button and the menu are expected to dispose of the form.
        Dim f = StartMain()
        f.cmdEnd.PerformClick()
        Assert.True(f.IsDisposed)
        f = StartMain()
        f.mnuFileEnd.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

End Class
