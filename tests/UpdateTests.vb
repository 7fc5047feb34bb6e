''' <summary>The version check against pages on this machine.</summary>
Public Class UpdateTests

    ''' <summary>
    ''' Writes a temp HTML page with the version inside span id="version" and returns its file URI,
    ''' so Auto_Update reads it without a network.
    ''' </summary>
    Private Function Page(ByVal version As String) As String
        Dim path = IO.Path.GetTempFileName()
        IO.File.WriteAllText(path, "<p>最新バージョン <span id=""version"">" & version & "</span></p>")
        Return New Uri(path).AbsoluteUri
    End Function

    ''' <summary>
    ''' The source argument is filled in at the call site with this file's path. The stub page is
    ''' found relative to that path.
    ''' </summary>
    Private Function StubPage(<Runtime.CompilerServices.CallerFilePath> Optional source As String = "") As String
        Return New Uri(IO.Path.Combine(IO.Path.GetDirectoryName(source), "..", "stubs", "update", "ORCA_NyuinSyoho_Print.html")).AbsoluteUri
    End Function

    <Fact>
    Public Sub A_newer_version_on_the_page_offers_to_open_it()
        strUpdateURL = StubPage()
        Dim ret As Integer = -1
        ' The stub lists 1.1.0. The message must offer it, and answering No still returns 0.
        Dim shown = Answering(Sub() ret = Auto_Update(), Press("No"))
        Assert.Equal(0, ret)
        Assert.StartsWith("新しいバージョン 1.1.0 が公開されています。", shown.Single)
    End Sub

    <Fact>
    Public Sub The_programs_own_version_is_the_newest()
        ' A page listing the program's own assembly version must give the "latest version" message
        ' and return 0.
        strUpdateURL = Page(GetType(frmMain).Assembly.GetName().Version.ToString)
        Dim ret As Integer = -1
        Dim shown = Answering(Sub() ret = Auto_Update(), Press("OK"))
        Assert.Equal(0, ret)
        Assert.Equal({"最新バージョンです。"}, shown)
    End Sub

    <Fact>
    Public Sub A_page_that_cannot_be_fetched_or_read_gives_an_error()
        ' Both an address where nothing listens and a page with an empty version must return 1 and
        ' show the error message.
        For Each url In {"http://127.0.0.1:1/ORCA_NyuinSyoho_Print.html", Page("")}
            strUpdateURL = url
            Dim ret As Integer = 0
            Dim shown = Answering(Sub() ret = Auto_Update(), Press("OK"))
            Assert.Equal(1, ret)
            Assert.StartsWith("バージョン情報を取得できませんでした。", shown.Single)
        Next
    End Sub

End Class
