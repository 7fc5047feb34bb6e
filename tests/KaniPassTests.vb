''' <summary>
''' The trial dialog, with the program's trial days and pass method. Each test takes a product ID
''' of its own, so that its trial record starts empty.
''' </summary>
Public Class KaniPassTests

    ''' <summary>
    ''' Sets a 7-day trial and pass method 1, then builds a fresh random pair of product IDs. The
    ''' settings key is the two IDs joined together, so each test starts with no stored record. When
    ''' firstDay is given, it is saved as FirstDay before the dialog is created, so the dialog sees
    ''' it when it loads. The dialog is returned already shown, and the caller disposes of it.
    ''' </summary>
    Private Function ShowDialogFor(ByVal firstDay As String) As frmKaniPass
        intFreeDay = 7
        intPassHoushiki = 1
        strProductID1 = "T" & Guid.NewGuid.ToString("N").Substring(0, 2)
        strProductID2 = "Z" & Guid.NewGuid.ToString("N").Substring(0, 4)
        If firstDay IsNot Nothing Then SaveSetting("KaniPass", strProductID1 & strProductID2, "FirstDay", firstDay)
        Dim k As New frmKaniPass
        k.Show()
        Return k
    End Function

    <Fact>
    Public Sub First_start_is_a_trial_with_all_its_days_left()
        ' With no FirstDay stored, the dialog must store today as the first day and show all 7
        ' days. Choosing the trial must then set intUserComplet to 0.
        Using k = ShowDialogFor(Nothing)
            Assert.Equal("試用期間の残りは 7 日です。", k.lblDays.Text)
            Assert.Equal(Date.Today.ToString("yyyy/MM/dd"), GetSetting("KaniPass", strProductID1 & strProductID2, "FirstDay"))
            k.cmdTrial.PerformClick()
            Assert.Equal(0, intUserComplet)
        End Using
    End Sub

    <Fact>
    Public Sub A_start_the_trial_days_after_the_first_is_refused()
        ' Worked numbers: a first day 7 days back with 7 trial days leaves 0 days, so the trial is
        ' over, its button is disabled and closing leaves intUserComplet at -1. A first day 6 days
        ' back leaves 1 day.
        Using k = ShowDialogFor(Date.Today.AddDays(-7).ToString("yyyy/MM/dd"))
            Assert.Equal("試用期間が終了しました。", k.lblDays.Text)
            Assert.False(k.cmdTrial.Enabled)
            k.Close()
            Assert.Equal(-1, intUserComplet)
        End Using
        Using k = ShowDialogFor(Date.Today.AddDays(-6).ToString("yyyy/MM/dd"))
            Assert.Equal("試用期間の残りは 1 日です。", k.lblDays.Text)
        End Using
    End Sub

    <Fact>
    Public Sub An_empty_or_wrong_product_ID_is_refused_and_the_dialog_stays()
        Using k = ShowDialogFor(Nothing)
            ' Two inputs are tried: the empty string, and an ID made from the current pair with
            ' "00000" in the middle, the "Z" dropped and an "X" added.
            For Each id In {"", strProductID1 & "00000" & strProductID2.Substring(1) & "X"}
                k.txtProductID.Text = id
                Dim shown = Answering(Sub() k.cmdEntry.PerformClick(), Press("OK"))
                Assert.Equal({"プロダクトIDが正しくありません。"}, shown)
                Assert.True(k.Visible)
                Assert.Equal(-1, intUserComplet)
            Next
            ' A refused ID must never be stored under ProductID.
            Assert.Equal("", GetSetting("KaniPass", strProductID1 & strProductID2, "ProductID"))
            ' Ending the dialog without a valid ID keeps intUserComplet at -1.
            k.cmdEnd.PerformClick()
            Assert.Equal(-1, intUserComplet)
        End Using
    End Sub

End Class
