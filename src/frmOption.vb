''' <summary>
''' Options dialog for editing shared print settings: the printer name, fourteen cell entries, a
''' line count and ten pairs of strings held in strTaniConvert1 and strTaniConvert2. On load, each
''' box is filled from the shared variables, with arrays indexed from 1. On save, the line count is
''' checked, each box is copied back at the same index, and Put_Sys is called before the dialog
''' closes. Cancel closes without copying, so the shared values stay as they were when the dialog
''' opened.
''' </summary>
Public Class frmOption

    ''' <summary>
    ''' Edits typed into the boxes are dropped, because nothing here touches the shared variables.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies every field into the shared settings, calls Put_Sys, then closes. The index used for
    ''' each box must match the one in frmOption_Load, or values come back in the wrong box.
    ''' A line count that is no whole number is refused with a message before anything is copied.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' iRet first receives the parsed line count and is later reused to hold the return value
        ' of Put_Sys.
        Dim iRet As Integer = 0

        ' TryParse allows surrounding spaces and a sign, so " 12" and "-3" pass, while "", "3.5"
        ' and "１２" fail.
        If Not Integer.TryParse(txtSyohoLine.Text, iRet) Then MessageBox.Show("処方データ行数を数字で入力して下さい。", "オプション", MessageBoxButtons.OK, MessageBoxIcon.Exclamation) : Exit Sub

        strPrinterName = cmbPrinter.Text

        strPrintDataCell(1) = txtCell01.Text
        strPrintDataCell(2) = txtCell02.Text
        strPrintDataCell(3) = txtCell03.Text
        strPrintDataCell(4) = txtCell04.Text
        strPrintDataCell(5) = txtCell05.Text
        strPrintDataCell(6) = txtCell06.Text
        strPrintDataCell(7) = txtCell07.Text
        strPrintDataCell(8) = txtCell08.Text
        strPrintDataCell(9) = txtCell09.Text
        strPrintDataCell(10) = txtCell10.Text
        strPrintDataCell(11) = txtCell11.Text
        strPrintDataCell(12) = txtCell12.Text
        strPrintDataCell(13) = txtCell13.Text
        strPrintDataCell(14) = txtCell14.Text

        ' The line count as read by the check at the top.
        intSyohoLine = iRet

        ' Box n of each group goes to index n of its array, so a pair stays aligned only while
        ' both groups use the same numbering.
        strTaniConvert1(1) = txtTaniMoto01.Text
        strTaniConvert1(2) = txtTaniMoto02.Text
        strTaniConvert1(3) = txtTaniMoto03.Text
        strTaniConvert1(4) = txtTaniMoto04.Text
        strTaniConvert1(5) = txtTaniMoto05.Text
        strTaniConvert1(6) = txtTaniMoto06.Text
        strTaniConvert1(7) = txtTaniMoto07.Text
        strTaniConvert1(8) = txtTaniMoto08.Text
        strTaniConvert1(9) = txtTaniMoto09.Text
        strTaniConvert1(10) = txtTaniMoto10.Text

        strTaniConvert2(1) = txtTaniSaki01.Text
        strTaniConvert2(2) = txtTaniSaki02.Text
        strTaniConvert2(3) = txtTaniSaki03.Text
        strTaniConvert2(4) = txtTaniSaki04.Text
        strTaniConvert2(5) = txtTaniSaki05.Text
        strTaniConvert2(6) = txtTaniSaki06.Text
        strTaniConvert2(7) = txtTaniSaki07.Text
        strTaniConvert2(8) = txtTaniSaki08.Text
        strTaniConvert2(9) = txtTaniSaki09.Text
        strTaniConvert2(10) = txtTaniSaki10.Text

        ' Put_Sys runs only after every shared field has been assigned, so it sees the complete
        ' set of new values.
        iRet = Put_Sys()

        ' The dialog closes whatever Put_Sys returned.
        Me.Close()

    End Sub

    Private Sub frmOption_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Icon = frmMain.Icon

        Dim i As Integer

        ' The printer list is filled before Text is set, so the stored name can match an entry
        ' that is already present.
        i = Add_PrinterName2WAKOComb(cmbPrinter)

        '印刷するプリンタ
        cmbPrinter.Text = strPrinterName

        ' Index 0 of each array is neither read nor written in this form.
        txtCell01.Text = strPrintDataCell(1)
        txtCell02.Text = strPrintDataCell(2)
        txtCell03.Text = strPrintDataCell(3)
        txtCell04.Text = strPrintDataCell(4)
        txtCell05.Text = strPrintDataCell(5)
        txtCell06.Text = strPrintDataCell(6)
        txtCell07.Text = strPrintDataCell(7)
        txtCell08.Text = strPrintDataCell(8)
        txtCell09.Text = strPrintDataCell(9)
        txtCell10.Text = strPrintDataCell(10)
        txtCell11.Text = strPrintDataCell(11)
        txtCell12.Text = strPrintDataCell(12)
        txtCell13.Text = strPrintDataCell(13)
        txtCell14.Text = strPrintDataCell(14)

        ' ToString produces plain digits, so an unedited value passes the TryParse check on save.
        txtSyohoLine.Text = intSyohoLine.ToString

        txtTaniMoto01.Text = strTaniConvert1(1)
        txtTaniMoto02.Text = strTaniConvert1(2)
        txtTaniMoto03.Text = strTaniConvert1(3)
        txtTaniMoto04.Text = strTaniConvert1(4)
        txtTaniMoto05.Text = strTaniConvert1(5)
        txtTaniMoto06.Text = strTaniConvert1(6)
        txtTaniMoto07.Text = strTaniConvert1(7)
        txtTaniMoto08.Text = strTaniConvert1(8)
        txtTaniMoto09.Text = strTaniConvert1(9)
        txtTaniMoto10.Text = strTaniConvert1(10)

        ' These boxes pair with the ones above: box n here shows strTaniConvert2(n) next to
        ' strTaniConvert1(n).
        txtTaniSaki01.Text = strTaniConvert2(1)
        txtTaniSaki02.Text = strTaniConvert2(2)
        txtTaniSaki03.Text = strTaniConvert2(3)
        txtTaniSaki04.Text = strTaniConvert2(4)
        txtTaniSaki05.Text = strTaniConvert2(5)
        txtTaniSaki06.Text = strTaniConvert2(6)
        txtTaniSaki07.Text = strTaniConvert2(7)
        txtTaniSaki08.Text = strTaniConvert2(8)
        txtTaniSaki09.Text = strTaniConvert2(9)
        txtTaniSaki10.Text = strTaniConvert2(10)

    End Sub

End Class
