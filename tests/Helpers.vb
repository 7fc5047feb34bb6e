''' <summary>Starts the program's forms as a user would and answers the dialogs they open.</summary>
Module Helpers

    ''' <summary>
    ''' Runs act; each modal form that opens meanwhile (a dialog or a message box) is handed to the
    ''' next answer, and one past the answers is closed. Returns the text of each message box shown.
    ''' </summary>
    Function Answering(ByVal act As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim shown As New List(Of String), seen As New List(Of Form)
        Dim t As New Timer With {.Interval = 30}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If f.Modal AndAlso Not seen.Contains(f) Then
                                       seen.Add(f)
                                       Dim text = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       If text IsNot Nothing Then shown.Add(CStr(text.GetValue(f)))
                                       If seen.Count <= answers.Length Then answers(seen.Count - 1)(f) Else f.BeginInvoke(Sub() f.Close())
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return shown
    End Function

    ''' <summary>
    ''' An answer that presses the button whose text begins with the given text, or closes a form
    ''' that has none.
    ''' </summary>
    Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f) f.BeginInvoke(Sub()
                                        Dim b = FindButton(f, text)
                                        If b Is Nothing Then f.Close() Else b.PerformClick()
                                    End Sub)
    End Function

    Private Function FindButton(ByVal parent As Control, ByVal text As String) As Button
        For Each c As Control In parent.Controls
            If TypeOf c Is Button AndAlso c.Text.StartsWith(text) Then Return CType(c, Button)
            Dim b = FindButton(c, text)
            If b IsNot Nothing Then Return b
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A fresh ini holding the README's ORCA settings, then the main window as the program starts
    ''' it: the trial dialog answered with 試用, the stand-in database connected, the sample day set.
    ''' </summary>
    Function StartMain() As frmMain
        IO.File.Delete(Get_IniFileName())
        strORCAIPAddress = "127.0.0.1" : strORCAPort = "5432" : strORCADBName = "orca"
        strORCAUser = "orca" : strORCAPassword = "orca" : intORCAKanjyaKeta = 5
        Put_Sys_ORCA2()
        Dim f As New frmMain
        Answering(Sub() f.Show(), Press("試用"))
        f.txtSDay1.Value = New Date(2026, 12, 1)
        Return f
    End Function

    ''' <summary>The report that Out.DoPrint wrote: one list of "cell value" lines a page.</summary>
    Function PrintedPages() As List(Of List(Of String))
        Dim pages As New List(Of List(Of String))
        For Each line In IO.File.ReadAllLines(Get_AppPath2() & "\syoho.txt")
            If line.StartsWith("page ") Then pages.Add(New List(Of String)) Else pages.Last.Add(line.Replace(vbTab, " "))
        Next
        Return pages
    End Function

    Function Column(ByVal grid As DataGridView, ByVal index As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(index).Value.ToString).ToArray
    End Function

End Module
