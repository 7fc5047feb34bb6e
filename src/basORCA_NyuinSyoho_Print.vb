' Holds the program's print settings in module-level variables that any caller can read and
' change, loads them from an INI file beside the executable with Get_Sys, and writes them back
' under the same "Option" section and key names with Put_Sys. Convert_Tani replaces a unit name
' with a shorter form using the pair table that Get_Sys fills. Get_Sys has to run before
' Convert_Tani, because the table entries stay Nothing until they are loaded, and calling Length
' on Nothing throws.
Imports ORCA_NyuinSyoho_Print.basNetKyoutuu

Module basORCA_NyuinSyoho_Print
    '共通変数定義
    Public strPrinterName As String

    ''' <summary>
    ''' Declaring with (15) gives indexes 0 to 15, but Get_Sys and Put_Sys only use
    ''' strPrintDataCell(1) to (14), so index 0 and index 15 are never loaded or saved here.
    ''' </summary>
    Public strPrintDataCell(15), strPrintData(15) As String
    ''' <summary>
    ''' The starting value of 30 matches the default Get_Sys uses when the SyohoLine key is missing,
    ''' so the value stays the same whether or not Get_Sys has run.
    ''' </summary>
    Public intSyohoLine As Integer = 30
    ''' <summary>
    ''' Each of the four arrays has indexes 0 to 150, so 151 elements.
    ''' </summary>
    Public strSyohoData1(150), strSyohoData2(150), strSyohoData3(150), strSyohoData4(150) As String
    Public intSyohoDataCount As Integer

    ''' <summary>
    ''' These are parallel tables: strTaniConvert1(i) is the unit text to match and
    ''' strTaniConvert2(i) is its replacement, both for i from 1 to 10. Index 0 is never used.
    ''' </summary>
    Public strTaniConvert1(10), strTaniConvert2(10) As String

    ''' <summary>
    ''' Returns the replacement for the first slot from 1 to 10 whose source text is exactly equal
    ''' to strWData, and otherwise returns strWData unchanged. For example, with the default
    ''' settings "カプセル" matches slot 1 and returns "Ｃ", while an unknown unit comes back as it was.
    ''' </summary>
    Public Function Convert_Tani(ByVal strWData As String) As String

        Dim strWStr As String = ""
        Dim i As Integer

        ' The result starts as the input, so if no slot matches, the input is returned unchanged.
        strWStr = strWData

        For i = 1 To 10

            ' A slot with an empty source is skipped, so empty slots such as the default slots 8
            ' to 10 never match. An empty strWData therefore always comes back as empty.
            If strTaniConvert1(i).Length > 0 Then
                If strWData = strTaniConvert1(i) Then
                    strWStr = strTaniConvert2(i)
                    ' The loop stops at the first match, so if two slots have the same source
                    ' text, the lower-numbered slot wins.
                    Exit For
                End If
            End If

        Next

        Convert_Tani = strWStr

    End Function

    ''' <summary>
    ''' Reads every setting into the module variables. Each key falls back to its default only when
    ''' the key is missing from the file. The result is always 0, and the return codes of the reads
    ''' are ignored.
    ''' </summary>
    Public Function Get_Sys() As Integer

        Dim ret As Integer
        Dim sb As New System.Text.StringBuilder
        sb.Capacity = 256
        Dim strIniFile As String

        'ファイルパスを取得する
        strIniFile = System.Windows.Forms.Application.StartupPath
        ' StartupPath may or may not end in a backslash, so one is added only when it is missing,
        ' which avoids a doubled separator before the file name.
        If strIniFile.EndsWith("\") = False Then
            strIniFile = strIniFile & "\"
        End If
        ' The INI file is named after the executable, so a renamed executable reads a different
        ' settings file.
        strIniFile = strIniFile & Get_AppExeName2() & ".ini"

        ' The same StringBuilder is reused for every read, and each call overwrites its contents.
        ' Values longer than the 256-character capacity come back cut short.
        ret = GetPrivateProfileString("Option", "PrinterName", "", sb, sb.Capacity, strIniFile)

        strPrinterName = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell01", "F3", sb, sb.Capacity, strIniFile)
        strPrintDataCell(1) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell02", "F4", sb, sb.Capacity, strIniFile)
        strPrintDataCell(2) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell03", "F5", sb, sb.Capacity, strIniFile)
        strPrintDataCell(3) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell04", "T4", sb, sb.Capacity, strIniFile)
        strPrintDataCell(4) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell05", "F6", sb, sb.Capacity, strIniFile)
        strPrintDataCell(5) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell06", "T6", sb, sb.Capacity, strIniFile)
        strPrintDataCell(6) = sb.ToString

        ' Cells 07 and 08 default to an empty string, unlike the other cells, which default to a
        ' cell address such as F3.
        ret = GetPrivateProfileString("Option", "PrinterCell07", "", sb, sb.Capacity, strIniFile)
        strPrintDataCell(7) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell08", "", sb, sb.Capacity, strIniFile)
        strPrintDataCell(8) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell09", "F8", sb, sb.Capacity, strIniFile)
        strPrintDataCell(9) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell10", "Q8", sb, sb.Capacity, strIniFile)
        strPrintDataCell(10) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell11", "A10", sb, sb.Capacity, strIniFile)
        strPrintDataCell(11) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell12", "B10", sb, sb.Capacity, strIniFile)
        strPrintDataCell(12) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell13", "U10", sb, sb.Capacity, strIniFile)
        strPrintDataCell(13) = sb.ToString

        ret = GetPrivateProfileString("Option", "PrinterCell14", "X10", sb, sb.Capacity, strIniFile)
        strPrintDataCell(14) = sb.ToString

        ret = GetPrivateProfileString("Option", "SyohoLine", "30", sb, sb.Capacity, strIniFile)
        ' Integer.Parse throws a FormatException if the file holds a SyohoLine value that is not a
        ' whole number, and the exception stops Get_Sys before the unit table is loaded.
        intSyohoLine = Integer.Parse(sb.ToString)

        ' The unit pairs are read as a source key (Moto) followed by a replacement key (Saki) for
        ' each index, filling slots 1 to 10 of the two parallel tables.
        ret = GetPrivateProfileString("Option", "TaniConvertMoto01", "カプセル", sb, sb.Capacity, strIniFile)
        strTaniConvert1(1) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki01", "Ｃ", sb, sb.Capacity, strIniFile)
        strTaniConvert2(1) = sb.ToString

        ret = GetPrivateProfileString("Option", "TaniConvertMoto02", "シリンジ", sb, sb.Capacity, strIniFile)
        strTaniConvert1(2) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki02", "ｼﾘﾝｼﾞ", sb, sb.Capacity, strIniFile)
        strTaniConvert2(2) = sb.ToString

        ret = GetPrivateProfileString("Option", "TaniConvertMoto03", "ブリスター", sb, sb.Capacity, strIniFile)
        strTaniConvert1(3) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki03", "ﾌﾞﾘｽﾀ", sb, sb.Capacity, strIniFile)
        strTaniConvert2(3) = sb.ToString

        ret = GetPrivateProfileString("Option", "TaniConvertMoto04", "シート", sb, sb.Capacity, strIniFile)
        strTaniConvert1(4) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki04", "ｼｰﾄ", sb, sb.Capacity, strIniFile)
        strTaniConvert2(4) = sb.ToString

        ret = GetPrivateProfileString("Option", "TaniConvertMoto05", "アンプル", sb, sb.Capacity, strIniFile)
        strTaniConvert1(5) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki05", "Ａ", sb, sb.Capacity, strIniFile)
        strTaniConvert2(5) = sb.ToString

        ret = GetPrivateProfileString("Option", "TaniConvertMoto06", "バイアル", sb, sb.Capacity, strIniFile)
        strTaniConvert1(6) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki06", "Ｖ", sb, sb.Capacity, strIniFile)
        strTaniConvert2(6) = sb.ToString

        ret = GetPrivateProfileString("Option", "TaniConvertMoto07", "ｍＬ（ｇ）", sb, sb.Capacity, strIniFile)
        strTaniConvert1(7) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki07", "ml(g)", sb, sb.Capacity, strIniFile)
        strTaniConvert2(7) = sb.ToString

        ' Slots 8 to 10 default to empty on both sides, so they stay inactive in Convert_Tani
        ' unless the file provides values.
        ret = GetPrivateProfileString("Option", "TaniConvertMoto08", "", sb, sb.Capacity, strIniFile)
        strTaniConvert1(8) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki08", "", sb, sb.Capacity, strIniFile)
        strTaniConvert2(8) = sb.ToString

        ret = GetPrivateProfileString("Option", "TaniConvertMoto09", "", sb, sb.Capacity, strIniFile)
        strTaniConvert1(9) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki09", "", sb, sb.Capacity, strIniFile)
        strTaniConvert2(9) = sb.ToString

        ret = GetPrivateProfileString("Option", "TaniConvertMoto10", "", sb, sb.Capacity, strIniFile)
        strTaniConvert1(10) = sb.ToString
        ret = GetPrivateProfileString("Option", "TaniConvertSaki10", "", sb, sb.Capacity, strIniFile)
        strTaniConvert2(10) = sb.ToString

        Get_Sys = 0

    End Function


    ''' <summary>
    ''' Writes the current module values back to the same file and keys that Get_Sys reads. The
    ''' result is always 0, and the return codes of the writes are ignored. Once a key has been
    ''' written, even with an empty value, it exists in the file, so a later Get_Sys reads the empty
    ''' value instead of falling back to its default.
    ''' </summary>
    Public Function Put_Sys() As Integer
        Dim ret As Integer
        Dim strIniFile As String

        'ファイルパスを取得する
        strIniFile = System.Windows.Forms.Application.StartupPath
        ' Builds the same path as Get_Sys, so both functions work on one file. Changing the path
        ' rule in only one of them would make settings saved by Put_Sys invisible to Get_Sys.
        If strIniFile.EndsWith("\") = False Then
            strIniFile = strIniFile & "\"
        End If
        strIniFile = strIniFile & Get_AppExeName2() & ".ini"

        ret = WritePrivateProfileString("Option", "PrinterName", strPrinterName, strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell01", strPrintDataCell(1), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell02", strPrintDataCell(2), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell03", strPrintDataCell(3), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell04", strPrintDataCell(4), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell05", strPrintDataCell(5), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell06", strPrintDataCell(6), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell07", strPrintDataCell(7), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell08", strPrintDataCell(8), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell09", strPrintDataCell(9), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell10", strPrintDataCell(10), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell11", strPrintDataCell(11), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell12", strPrintDataCell(12), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell13", strPrintDataCell(13), strIniFile)
        ret = WritePrivateProfileString("Option", "PrinterCell14", strPrintDataCell(14), strIniFile)

        ' The line count is stored as text, and Get_Sys parses it back with Integer.Parse on the
        ' next load.
        ret = WritePrivateProfileString("Option", "SyohoLine", intSyohoLine.ToString.Trim, strIniFile)


        ' The unit pairs are saved under the same Moto and Saki key names that Get_Sys reads, so
        ' each slot keeps its position in the table after a save and reload.
        ret = WritePrivateProfileString("Option", "TaniConvertMoto01", strTaniConvert1(1), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki01", strTaniConvert2(1), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto02", strTaniConvert1(2), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki02", strTaniConvert2(2), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto03", strTaniConvert1(3), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki03", strTaniConvert2(3), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto04", strTaniConvert1(4), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki04", strTaniConvert2(4), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto05", strTaniConvert1(5), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki05", strTaniConvert2(5), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto06", strTaniConvert1(6), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki06", strTaniConvert2(6), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto07", strTaniConvert1(7), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki07", strTaniConvert2(7), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto08", strTaniConvert1(8), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki08", strTaniConvert2(8), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto09", strTaniConvert1(9), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki09", strTaniConvert2(9), strIniFile)

        ret = WritePrivateProfileString("Option", "TaniConvertMoto10", strTaniConvert1(10), strIniFile)
        ret = WritePrivateProfileString("Option", "TaniConvertSaki10", strTaniConvert2(10), strIniFile)

        Put_Sys = 0

    End Function

End Module
