''' <summary>
''' Holds the state the forms share and the helpers they call: connection settings kept in an ini
''' file beside the executable, one shared Npgsql connection, command and reader, and code and name
''' lists cached from master tables. Ini access reads every line, finds the key inside its section
''' with Find_Ini_Key and, when writing, saves the whole file again; Get_Sys_ORCA2 and Put_Sys_ORCA2
''' go through it. Execute_QueryNpgSQL leaves rows in NpgsqlDataRdr for the caller to read and
''' close, while single-value lookups open a connection of their own from strNpgsqlConnection. Date,
''' age and padding helpers and a version check complete it.
''' </summary>
Module basNetKyoutuu
    '共通変数定義

    Public strNowORCAkanjyaCode As String = ""
    Public strStartUpCommand As String = ""
    Public intDedbugMode As Integer = 0

    '試用・ライセンス (frmKaniPass)
    ''' <summary>-1: 終了, 0: 試用中, 1: 完成版</summary>
    Public intUserComplet As Integer = -1
    ''' <summary>
    ''' Days of trial; frmKaniPass subtracts the days since the recorded first start from it to get
    ''' the days left.
    ''' </summary>
    Public intFreeDay As Integer
    ''' <summary>
    ''' With strProductID2, names the settings section frmKaniPass stores under and gives the parts
    ''' Check_ProductID looks for in an ID.
    ''' </summary>
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer
    Public strMemberHP As String = ""

    Public strUpdateURL As String = ""

    'ORCA接続設定 (Get_Sys_ORCA2)
    Public strORCAIPAddress As String = ""
    Public strORCAPort As String = ""
    Public strORCADBName As String = ""
    Public strORCAUser As String = ""
    Public strORCAPassword As String = ""
    ''' <summary>
    ''' Width that Create_OrcaKanjyaCode pads to, read by Get_Sys_ORCA2 with 5 as its default.
    ''' </summary>
    Public intORCAKanjyaKeta As Integer

    ''' <summary>
    ''' Get_Value_Npgsql2 opens a fresh connection from this string on each call, apart from
    ''' NpgsqlConn.
    ''' </summary>
    Public strNpgsqlConnection As String = ""
    Public NpgsqlConn As Npgsql.NpgsqlConnection
    Public NpgsqlCmd As Npgsql.NpgsqlCommand
    ''' <summary>
    ''' Shared reader left by Execute_QueryNpgSQL; whoever reads it closes it, and the next call
    ''' closes one left open.
    ''' </summary>
    Public NpgsqlDataRdr As Npgsql.NpgsqlDataReader
    Public NpgsqlConnOpen As Boolean

    'ORCAマスタ
    Public intORCAKaCount, intORCAByotoCount, intORCADoctorCount As Integer
    ''' <summary>
    ''' Code and name arrays pair by index; Get_Master_Data leaves one empty slot even with no rows,
    ''' so the count fields above, not the array lengths, bound the lookups.
    ''' </summary>
    Public strORCAKaCode(), strORCAKaName() As String
    Public strORCAByotoCode(), strORCAByotoName() As String
    Public strORCADoctorCode(), strORCADoctorName() As String

    ''' <summary>
    ''' Finds a key of an ini section in the file's lines, names case-insensitive: returns its line's
    ''' index, or -1. intInsert is the line after the section's last non-blank line, or -1 when the
    ''' section is missing.
    ''' </summary>
    Private Function Find_Ini_Key(ByVal lstLines As List(Of String), ByVal strSection As String, ByVal strKey As String, ByRef intInsert As Integer) As Integer

        Dim strWSection As String = ""

        intInsert = -1
        For i As Integer = 0 To lstLines.Count - 1
            Dim strWLine As String = lstLines(i).Trim
            If strWLine.StartsWith("[") AndAlso strWLine.EndsWith("]") Then
                strWSection = strWLine.Substring(1, strWLine.Length - 2).Trim
                ' A header of the wanted section sets intInsert just below it, so a section with
                ' no keys takes new keys right under its header, and a repeated header moves
                ' intInsert into the later copy. Example: [ORCA], Port=5432, a blank line, [X]
                ' leave intInsert at 2, before the blank line.
                If String.Compare(strWSection, strSection, True) = 0 Then intInsert = i + 1
            ElseIf String.Compare(strWSection, strSection, True) = 0 Then
                ' The key needs at least one character before the first =; it is trimmed and
                ' compared ignoring case, and the first match in the section wins over later
                ' duplicates.
                If strWLine.IndexOf("=") > 0 AndAlso String.Compare(strWLine.Substring(0, strWLine.IndexOf("=")).Trim, strKey, True) = 0 Then Return i
                If strWLine.Length > 0 Then intInsert = i + 1
            End If
        Next
        Return -1

    End Function

    Private Function Read_Ini_Lines(ByVal strFile As String) As List(Of String)
        ' A missing file reads as no lines, so reads give the default and the first write creates
        ' the file.
        If IO.File.Exists(strFile) Then Return IO.File.ReadAllLines(strFile, System.Text.Encoding.UTF8).ToList
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' Reads a key of an ini file: a missing file, section or key gives the default, a blank value
    ''' an empty string. The value is cut to nSize - 1 characters; returns the length copied.
    ''' </summary>
    Public Function GetPrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, _
                                            ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer

        Dim lstWLines As List(Of String) = Read_Ini_Lines(lpFileName)
        Dim intWInsert As Integer
        Dim intWKey As Integer = Find_Ini_Key(lstWLines, lpAppName, lpKeyName, intWInsert)
        Dim strWValue As String = lpDefault

        ' Everything after the first = is the value, so a line a = b=c gives b=c.
        If intWKey >= 0 Then strWValue = lstWLines(intWKey).Substring(lstWLines(intWKey).IndexOf("=") + 1).Trim

        ' An nSize below 1 makes Substring throw, even for an empty value; Get_Sys_ORCA2 passes
        ' 256.
        If strWValue.Length > nSize - 1 Then strWValue = strWValue.Substring(0, nSize - 1)
        lpReturnedString.Length = 0
        lpReturnedString.Append(strWValue)

        Return strWValue.Length

    End Function

    ''' <summary>
    ''' Writes a key of an ini file: creates the file, section or key, or replaces the value, and
    ''' keeps every other line.
    ''' </summary>
    Public Function WritePrivateProfileString(ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

        Dim lstWLines As List(Of String) = Read_Ini_Lines(lpFileName)
        Dim intWInsert As Integer
        Dim intWKey As Integer = Find_Ini_Key(lstWLines, lpAppName, lpKeyName, intWInsert)

        If intWKey >= 0 Then
            ' The line is rewritten with lpKeyName as given, so a key stored in other case or with
            ' spaces around = takes the caller's form.
            lstWLines(intWKey) = lpKeyName & "=" & lpString
        ElseIf intWInsert >= 0 Then
            lstWLines.Insert(intWInsert, lpKeyName & "=" & lpString)
        Else
            lstWLines.Add("[" & lpAppName & "]")
            lstWLines.Add(lpKeyName & "=" & lpString)
        End If

        ' The file is written in UTF-8 with a byte order mark; write errors are not caught, and 1
        ' is returned whenever the method returns.
        IO.File.WriteAllLines(lpFileName, lstWLines, System.Text.Encoding.UTF8)

        Return 1

    End Function

    ''' <summary>プログラムのフォルダ (末尾の区切りなし)</summary>
    Public Function Get_AppPath() As String
        Return System.Windows.Forms.Application.StartupPath.TrimEnd("\"c, "/"c)
    End Function

    Public Function Get_AppPath2() As String
        Return Get_AppPath()
    End Function

    ''' <summary>プログラムのファイル名 (拡張子なし)</summary>
    Public Function Get_AppExeName2() As String
        Return IO.Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath)
    End Function

    Public Function Get_CommandLine() As String
        Dim strWArgs() As String = Environment.GetCommandLineArgs()
        ' Element 0 is the program's path and is skipped; the rest are joined with single spaces,
        ' so quoting of an argument that held spaces is lost. No arguments give an empty string.
        Return String.Join(" ", strWArgs, 1, strWArgs.Length - 1)
    End Function

    ''' <summary>intTime ミリ秒待つ</summary>
    Public Function Sleep_Time(ByVal intTime As Integer) As Integer
        System.Threading.Thread.Sleep(intTime)
        Return 0
    End Function

    ''' <summary>満年齢</summary>
    Public Function Age(ByVal dtBirth As Date, ByVal dtToday As Date) As Integer
        Dim intWAge As Integer = dtToday.Year - dtBirth.Year
        ' One year is taken off while this year's birthday is still ahead. Example: born 1 March,
        ' on 28 February 26 years later the difference 26 drops to 25. For a 29 February birth
        ' AddYears gives 28 February in common years, so the year counts from then.
        If dtToday < dtBirth.AddYears(intWAge) Then intWAge = intWAge - 1
        Return intWAge
    End Function

    ''' <summary>患者番号を intORCAKanjyaKeta 桁まで左を 0 で埋める</summary>
    Public Function Create_OrcaKanjyaCode(ByVal strCode As String) As String
        ' PadLeft only lengthens: 123 becomes 00123 at width 5, and a longer code is returned as
        ' it is.
        Return strCode.PadLeft(intORCAKanjyaKeta, "0"c)
    End Function

    ''' <summary>
    ''' yyyyMMdd を和暦 (S45.01.02 の形、Date.Parse が ja-JP で読み戻せる) にする。空なら空。
    ''' </summary>
    Public Function Convert_ORCADate_Wareki2(ByVal strYMD As String) As String

        Dim strWEra() As String = {"M", "T", "S", "H", "R"}
        Dim dtWStart() As Date = {#9/8/1868#, #7/30/1912#, #12/25/1926#, #1/8/1989#, #5/1/2019#}
        Dim dtWDay As Date

        If strYMD.Trim.Length = 0 Then Return ""

        ' Text that is not eight digits of a real date throws FormatException to the caller.
        dtWDay = Date.ParseExact(strYMD.Trim, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture)
        For i As Integer = strWEra.Length - 1 To 0 Step -1
            If dtWDay >= dtWStart(i) Then
                ' Era years count calendar years from the era's start year, so the start year
                ' itself is 01; the loop goes newest first, so the latest start not after the day
                ' wins. Example: H in 2019 gives 2019 - 1989 + 1 = 31.
                Return strWEra(i) & (dtWDay.Year - dtWStart(i).Year + 1).ToString("00") & dtWDay.ToString(".MM.dd")
            End If
        Next

        ' Days before the earliest start listed fall back to a Western date.
        Return dtWDay.ToString("yyyy/MM/dd")

    End Function

    ''' <summary>
    ''' Runs a query on NpgsqlConn and leaves its reader in NpgsqlDataRdr (intMode 1, the only
    ''' mode used), closing first a reader still open. Returns 0, or -1 on failure.
    ''' </summary>
    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer

        Try
            ' Npgsql allows one open reader per connection, so a reader a caller left open would
            ' make ExecuteReader fail.
            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.IsClosed = False Then NpgsqlDataRdr.Close()
            ' Cleared before the query, so after a failure NpgsqlDataRdr is Nothing; callers must
            ' check for -1 before calling Read.
            NpgsqlDataRdr = Nothing

            ' Parameters already on NpgsqlCmd stay and are sent with this text; the caller adds
            ' them before and clears them after, as frmPatientSearchORCA does.
            NpgsqlCmd.Connection = NpgsqlConn
            NpgsqlCmd.CommandText = strSQL
            NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()

            Return 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Runs a query on a connection of its own (Set_Data2 keeps NpgsqlDataRdr open meanwhile) and
    ''' returns the first column of the first row, or an empty string. objParams: name, value, ...
    ''' </summary>
    Private Function Get_Value_Npgsql2(ByVal strSQL As String, ByVal ParamArray objParams() As Object) As String

        Using conn As New Npgsql.NpgsqlConnection(strNpgsqlConnection), cmd As New Npgsql.NpgsqlCommand(strSQL, conn)
            For i As Integer = 0 To objParams.Length - 1 Step 2
                ' Arguments go in name, value pairs; an odd count makes the last name's value
                ' index run past the array.
                cmd.Parameters.AddWithValue(objParams(i).ToString, objParams(i + 1))
            Next
            conn.Open()
            Dim objWValue As Object = cmd.ExecuteScalar()
            ' ExecuteScalar gives Nothing when there is no row and DBNull for a NULL column.
            ' Errors are not caught here and reach the caller.
            If objWValue Is Nothing OrElse IsDBNull(objWValue) Then Return ""
            Return objWValue.ToString.Trim
        End Using

    End Function

    ''' <summary>フリーコメントの内容</summary>
    Public Function ORCA_Get_Comment2(ByVal strPTID As String, ByVal strSRYCD As String, ByVal strZainum As String, _
                                      ByVal strRennum As String, ByVal strHospnum As String) As String

        ' CInt and CLng run before the query, so non-numeric or blank text throws
        ' InvalidCastException.
        Return Get_Value_Npgsql2("SELECT comment FROM tbl_srycmt WHERE hospnum=@hospnum AND ptid=@ptid AND zainum=@zainum" & _
                                 " AND rennum=@rennum AND srycd=@srycd", _
                                 "hospnum", CInt(strHospnum), "ptid", CLng(strPTID), "zainum", CLng(strZainum), _
                                 "rennum", CInt(strRennum), "srycd", strSRYCD)

    End Function

    ''' <summary>受診履歴から、その日以前で最新の、その科・入外区分の医師コード</summary>
    Public Function ORCA_GetRireki_DoctorCode2(ByVal strHospnum As String, ByVal strPTID As String, ByVal strYMD As String, _
                                               ByVal strSryka As String, ByVal strNyugaikbn As String) As String

        ' strYMD is sent as text; ORDER BY sryymd DESC LIMIT 1 keeps the row with the latest
        ' sryymd on or before it, and no such row gives an empty string.
        Return Get_Value_Npgsql2("SELECT drcd FROM tbl_jyurrk WHERE hospnum=@hospnum AND ptid=@ptid AND sryka=@sryka" & _
                                 " AND nyugaikbn=@nyugaikbn AND sryymd<=@sryymd ORDER BY sryymd DESC LIMIT 1", _
                                 "hospnum", CInt(strHospnum), "ptid", CLng(strPTID), "sryka", strSryka, _
                                 "nyugaikbn", strNyugaikbn, "sryymd", strYMD)

    End Function

    ''' <summary>コードと名称を読み、件数を返す</summary>
    Private Function Get_Master_Data(ByVal strSQL As String, ByRef strCode() As String, ByRef strName() As String) As Integer

        Dim intWCount As Integer = 0

        ' Reset to one empty slot first, so the arrays are never Nothing even after a failed
        ' query; the returned count tells how many slots are real.
        ReDim strCode(0), strName(0)
        If Execute_QueryNpgSQL(strSQL, 1) <> 0 Then Return 0

        Do While NpgsqlDataRdr.Read
            ReDim Preserve strCode(intWCount), strName(intWCount)
            strCode(intWCount) = NpgsqlDataRdr(0).ToString.Trim
            strName(intWCount) = NpgsqlDataRdr(1).ToString.Trim
            intWCount = intWCount + 1
        Loop
        NpgsqlDataRdr.Close()

        Return intWCount

    End Function

    ''' <summary>コードの名称、なければ空</summary>
    Private Function Get_Master_Name(ByVal strWCode As String, ByVal intCount As Integer, ByVal strCode() As String, ByVal strName() As String) As String

        For i As Integer = 0 To intCount - 1
            ' Stored codes were trimmed when loaded and the searched code is trimmed here, so a
            ' code with surrounding spaces still matches; the first match wins.
            If strCode(i) = strWCode.Trim Then Return strName(i)
        Next
        Return ""

    End Function

    Public Function ORCA_Get_Ka_Data2() As Integer
        ' This and the other two loaders return the row count without setting intORCAKaCount,
        ' intORCAByotoCount or intORCADoctorCount; the name lookups and the byoto combo see only
        ' as many rows as those fields hold.
        Return Get_Master_Data("SELECT kacd, kaname FROM tbl_ka ORDER BY kacd", strORCAKaCode, strORCAKaName)
    End Function

    Public Function ORCA_Get_Byoto_Data() As Integer
        Return Get_Master_Data("SELECT btunum, btuname FROM tbl_byoto ORDER BY btunum", strORCAByotoCode, strORCAByotoName)
    End Function

    Public Function ORCA_Get_Doctor() As Integer
        Return Get_Master_Data("SELECT drcd, drname FROM tbl_doctor ORDER BY drcd", strORCADoctorCode, strORCADoctorName)
    End Function

    Public Function ORCA_Get_ByotoName(ByVal strCode As String) As String
        Return Get_Master_Name(strCode, intORCAByotoCount, strORCAByotoCode, strORCAByotoName)
    End Function

    Public Function ORCA_Get_Doctor_Name2(ByVal strCode As String) As String
        Return Get_Master_Name(strCode, intORCADoctorCount, strORCADoctorCode, strORCADoctorName)
    End Function

    ''' <summary>病棟を「コード-名称」で入れる。先頭の空は全病棟</summary>
    Public Function Add_Byoto_Data2CombBox(ByVal cmbWByoto As ComboBox) As Integer

        cmbWByoto.Items.Clear()
        ' The blank first item shifts the byoto entries down by one: combo index i + 1 holds array
        ' entry i.
        cmbWByoto.Items.Add("")
        For i As Integer = 0 To intORCAByotoCount - 1
            cmbWByoto.Items.Add(strORCAByotoCode(i) & "-" & strORCAByotoName(i))
        Next
        Return intORCAByotoCount

    End Function

    Public Function Add_PrinterName2WAKOComb(ByVal cmbWPrinter As ComboBox) As Integer

        ' Items are appended without clearing, so a second call lists each printer again, and the
        ' count returned includes items already there.
        For Each strWPrinter As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            cmbWPrinter.Items.Add(strWPrinter)
        Next
        Return cmbWPrinter.Items.Count

    End Function

    Friend Function Get_IniFileName() As String
        Return Get_AppPath() & "\" & Get_AppExeName2() & ".ini"
    End Function

    ''' <summary>ORCA接続設定を ini ファイルの ORCA セクションから読む</summary>
    Public Function Get_Sys_ORCA2() As Integer

        Dim sb As New System.Text.StringBuilder
        ' Capacity is passed as nSize, so each value keeps at most 255 characters.
        sb.Capacity = 256
        Dim strIniFile As String = Get_IniFileName()

        GetPrivateProfileString("ORCA", "IPAddress", "", sb, sb.Capacity, strIniFile)
        strORCAIPAddress = sb.ToString
        GetPrivateProfileString("ORCA", "Port", "5432", sb, sb.Capacity, strIniFile)
        strORCAPort = sb.ToString
        GetPrivateProfileString("ORCA", "DBName", "orca", sb, sb.Capacity, strIniFile)
        strORCADBName = sb.ToString
        GetPrivateProfileString("ORCA", "User", "orca", sb, sb.Capacity, strIniFile)
        strORCAUser = sb.ToString
        GetPrivateProfileString("ORCA", "Password", "", sb, sb.Capacity, strIniFile)
        strORCAPassword = sb.ToString
        GetPrivateProfileString("ORCA", "KanjyaKeta", "5", sb, sb.Capacity, strIniFile)
        ' A value that is not a whole number makes Integer.Parse throw; frmORCASetting2_2 only
        ' saves whole numbers.
        intORCAKanjyaKeta = Integer.Parse(sb.ToString)

        Return 0

    End Function

    ''' <summary>ORCA接続設定を ini ファイルに書く</summary>
    Public Function Put_Sys_ORCA2() As Integer

        Dim strIniFile As String = Get_IniFileName()

        ' Each call reads and rewrites the whole file, keeping the other sections and keys.
        WritePrivateProfileString("ORCA", "IPAddress", strORCAIPAddress, strIniFile)
        WritePrivateProfileString("ORCA", "Port", strORCAPort, strIniFile)
        WritePrivateProfileString("ORCA", "DBName", strORCADBName, strIniFile)
        WritePrivateProfileString("ORCA", "User", strORCAUser, strIniFile)
        WritePrivateProfileString("ORCA", "Password", strORCAPassword, strIniFile)
        WritePrivateProfileString("ORCA", "KanjyaKeta", intORCAKanjyaKeta.ToString, strIniFile)

        Return 0

    End Function

    Public Function Create_Connection_Npgsql2() As String
        Return "Host=" & strORCAIPAddress & ";Port=" & strORCAPort & ";Database=" & strORCADBName & _
               ";Username=" & strORCAUser & ";Password=" & strORCAPassword
    End Function

    ''' <summary>
    ''' strUpdateURL のページから最新バージョンを読み、このプログラムのバージョンと比べる。
    ''' Returns 0, or 1 when the page can't be fetched or read.
    ''' </summary>
    Public Function Auto_Update() As Integer

        Dim strWVersion As String

        Try
            Using wc As New System.Net.WebClient
                wc.Encoding = System.Text.Encoding.UTF8
                ' Takes the first span with id version holding digits and dots; no match gives an
                ' empty string, which New Version rejects, so the catch below shows its message
                ' and returns 1.
                strWVersion = System.Text.RegularExpressions.Regex.Match(wc.DownloadString(strUpdateURL), _
                                  "<span id=""version"">([0-9.]+)</span>").Groups(1).Value
            End Using

            ' Version compares part by part as numbers, so 1.2.10 is newer than 1.2.9; a page
            ' version 1.2 has undefined build and revision and counts as older than 1.2.0.0.
            If New Version(strWVersion) > My.Application.Info.Version Then
                If MessageBox.Show("新しいバージョン " & strWVersion & " が公開されています。" & vbCrLf & "ページを開きますか？", _
                                   "バージョンアップ確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Process.Start(strUpdateURL)
                End If
            Else
                MessageBox.Show("最新バージョンです。", "バージョンアップ確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            Return 0

        Catch ex As Exception
            MessageBox.Show("バージョン情報を取得できませんでした。" & vbCrLf & ex.Message, "バージョンアップ確認", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return 1
        End Try

    End Function

End Module
