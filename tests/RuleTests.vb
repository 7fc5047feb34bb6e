''' <summary>The rules the search and the print rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub Era_dates_change_era_on_the_first_day_and_read_back_with_Date_Parse()
        ' Each pair is an ORCA yyyyMMdd date and its expected era form. The era changes on its
        ' first day: 19890107 is still S64, while 19890108 is already H01. Date.Parse must also
        ' read the era form back to the same date.
        For Each d In {"19890107 S64.01.07", "19890108 H01.01.08", "20190430 H31.04.30", "20190501 R01.05.01", "19120730 T01.07.30"}
            Dim p = d.Split(" "c)
            Assert.Equal(p(1), Convert_ORCADate_Wareki2(p(0)))
            Assert.Equal(Date.ParseExact(p(0), "yyyyMMdd", Nothing), Date.Parse(p(1)))
        Next
        ' Blank input gives an empty string.
        Assert.Equal("", Convert_ORCADate_Wareki2(" "))
    End Sub

    <Fact>
    Public Sub Age_counts_a_year_only_from_the_birthday_on()
        ' A birthday of 1945-01-02 gives 80 on 2026-01-01 and 81 on 2026-01-02.
        Assert.Equal(80, Age(New Date(1945, 1, 2), New Date(2026, 1, 1)))
        Assert.Equal(81, Age(New Date(1945, 1, 2), New Date(2026, 1, 2)))
    End Sub

End Class
