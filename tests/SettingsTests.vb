''' <summary>The ini file and the ORCA connection settings.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub First_start_asks_for_the_ORCA_settings_saves_them_and_connects_with_them_and_a_bad_digit_count_saves_nothing()
        ' With no ini file, startup must go through the trial dialog, one message, and then the
        ' ORCA settings dialog.
        IO.File.Delete(Get_IniFileName())
        Dim f As New frmMain
        ' The handlers answer in order. The trial dialog gets 試用, the single message box gets OK,
        ' and the settings dialog is filled in and saved.
        Dim asked = Answering(Sub() f.Show(), Press("試用"), Press("OK"),
                              Sub(d)
                                  Dim s = CType(d, frmORCASetting2_2)
                                  s.txtIPAddress.Text = "127.0.0.1"
                                  s.txtPassword.Text = "orca"
                                  Press("保存")(d)
                              End Sub)
        Using f
            Assert.Equal({"ORCAの接続設定を行って下さい。"}, asked)
            ' Four items, the empty entry plus three wards, show that the program connected with
            ' the settings just saved.
            Assert.Equal(4, f.cmbSByoto.Items.Count)
        End Using

        ' Clearing the globals and calling Get_Sys_ORCA2 must reload them from the ini. The port,
        ' database name and user come back as 5432, orca and orca, and the digit count as 5.
        strORCAIPAddress = "" : strORCAPassword = ""
        Get_Sys_ORCA2()
        Assert.Equal({"127.0.0.1", "5432", "orca", "orca", "orca"}, {strORCAIPAddress, strORCAPort, strORCADBName, strORCAUser, strORCAPassword})
        Assert.Equal(5, intORCAKanjyaKeta)

        ' A digit count that is no whole number saves nothing.
        Using s As New frmORCASetting2_2
            s.Show()
            s.txtIPAddress.Text = "orca-server"
            s.txtKanjyaKeta.Text = ""
            Assert.Equal({"患者番号の桁数を数字で入力して下さい。"}, Answering(Sub() s.cmdSave.PerformClick(), Press("OK")))
            Assert.Equal("127.0.0.1", strORCAIPAddress)
        End Using
    End Sub

    <Fact>
    Public Sub An_address_where_no_database_answers_ends_in_the_load_message_and_the_program_runs_on()
        IO.File.Delete(Get_IniFileName())
        WritePrivateProfileString("ORCA", "IPAddress", "127.0.0.1", Get_IniFileName())
        ' Port 1 has nothing listening. Startup must show exactly one message, keep the window
        ' open and leave the ward list empty.
        WritePrivateProfileString("ORCA", "Port", "1", Get_IniFileName())
        Dim f As New frmMain
        Dim shown = Answering(Sub() f.Show(), Press("試用"), Press("OK"))
        Using f
            Assert.Single(shown)
            Assert.True(f.Visible)
            Assert.Empty(f.cmbSByoto.Items)
        End Using
    End Sub

    <Fact>
    Public Sub Ini_reads_give_the_default_for_what_is_missing_and_cut_long_values()
        Dim ini = IO.Path.GetTempFileName()
        ' GetTempFileName creates the file, so it is deleted to test a missing file. The read then
        ' returns the default "abc" and its length 3.
        IO.File.Delete(ini)
        Dim sb As New System.Text.StringBuilder
        Assert.Equal(3, GetPrivateProfileString("Option", "SyohoLine", "abc", sb, 256, ini))
        Assert.Equal("abc", sb.ToString)

        ' A key with an empty value returns "" rather than the default. A buffer size of 5 returns
        ' 4 characters. A missing section returns the default.
        IO.File.WriteAllLines(ini, {"[Option]", "Blank=", "Long=0123456789"}, System.Text.Encoding.UTF8)
        GetPrivateProfileString("Option", "Blank", "x", sb, 256, ini)
        Assert.Equal("", sb.ToString)
        Assert.Equal(4, GetPrivateProfileString("Option", "Long", "", sb, 5, ini))
        Assert.Equal("0123", sb.ToString)
        GetPrivateProfileString("Other", "Long", "x", sb, 256, ini)
        Assert.Equal("x", sb.ToString)
    End Sub

    <Fact>
    Public Sub Ini_writes_add_or_replace_a_key_and_keep_every_other_line()
        Dim ini = IO.Path.GetTempFileName()
        ' Worked result: k2 goes after the last key of [A], before the blank line. K1 replaces
        ' k1=1 regardless of case and keeps the new spelling. The missing [C] is appended at the
        ' end, and the comment and blank line are kept.
        IO.File.WriteAllLines(ini, {"; note", "[A]", "k1=1", "", "[B]", "k1=b"}, System.Text.Encoding.UTF8)
        WritePrivateProfileString("A", "k2", "2", ini)
        WritePrivateProfileString("A", "K1", "one", ini)
        WritePrivateProfileString("C", "k1", "c", ini)
        Assert.Equal({"; note", "[A]", "K1=one", "k2=2", "", "[B]", "k1=b", "[C]", "k1=c"}, IO.File.ReadAllLines(ini))
    End Sub

End Class
