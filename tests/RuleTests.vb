''' <summary>
''' Checks the shared date rules directly, plus the About dialog. Add_Month keeps the yyyy/MM/dd
''' form and clamps to the month end, so 2026/03/31 minus one month gives 2026/02/28.
''' Convert_ORCADate_Wareki2 turns yyyyMMdd into an era, a two-digit year and month/day, switching
''' era on the era's first day: 19890107 gives 昭和64 and 19890108 gives 平成01. An empty string, an
''' impossible month such as 19701302, or a date as early as 18000101 comes back unchanged. The
''' About test expects the assembly title and version 1.0.0.0.
''' </summary>
Public Class RuleTests
    '---------------------------------------------------------------------------------
    '   月の加算
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Add_Month_Keeps_Form_And_Clamps_Month_End()
        Assert.Equal("2026/11/16", Add_Month("2026/12/16", -1))
        Assert.Equal("2025/12/16", Add_Month("2026/12/16", -12))
        Assert.Equal("2026/02/28", Add_Month("2026/03/31", -1))
    End Sub

    '---------------------------------------------------------------------------------
    '   和暦変換
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Wareki_Eras_Change_On_Their_First_Day_And_Other_Values_Stay()
        Assert.Equal("昭和45/01/02", Convert_ORCADate_Wareki2("19700102"))
        Assert.Equal("昭和64/01/07", Convert_ORCADate_Wareki2("19890107"))
        Assert.Equal("平成01/01/08", Convert_ORCADate_Wareki2("19890108"))
        Assert.Equal("令和01/05/01", Convert_ORCADate_Wareki2("20190501"))
        Assert.Equal("大正14/03/15", Convert_ORCADate_Wareki2("19250315"))
        Assert.Equal("", Convert_ORCADate_Wareki2(""))
        Assert.Equal("19701302", Convert_ORCADate_Wareki2("19701302"))
        Assert.Equal("18000101", Convert_ORCADate_Wareki2("18000101"))
    End Sub

    '---------------------------------------------------------------------------------
    '   バージョン情報
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub About_Shows_Name_And_Version_Of_Assembly()
        Using drv As New DialogDriver(KaniPassTests.Click("cmdOK"))
            Using frmSub As New frmAbout
                frmSub.ShowDialog()
                Assert.Equal("経過措置医薬品使用患者検索　ORCA版", frmSub.lblTitle.Text)
                Assert.Equal("バージョン 1.0.0.0", frmSub.lblVersion.Text)
            End Using
        End Using
    End Sub
End Class
