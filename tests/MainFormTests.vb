Imports System.IO
Imports System.Text

''' <summary>
''' The ORCA settings, the start and the search, run against the stand-in ORCA database
''' (stubs/orca-db.sh) as a user runs them: past frmKaniPass in trial mode.
''' </summary>
Public Class MainFormTests
    '---------------------------------------------------------------------------------
    '   ORCA設定の保存
    '---------------------------------------------------------------------------------
    Private Shared Sub Save_ORCASetting(ByVal strIPAdd As String, ByVal strKeta As String)
        Using frmSub As New frmORCASetting2
            frmSub.Show()
            frmSub.txtIPAdd.Text = strIPAdd
            frmSub.txtKeta.Text = strKeta
            ' Show comes first so the form's Load runs before the fields are filled; cmdSave's
            ' handler then validates and stores them.
            frmSub.cmdSave.PerformClick()
        End Using
    End Sub

    '---------------------------------------------------------------------------------
    '   メイン画面の表示
    '---------------------------------------------------------------------------------
    Private Shared Function Show_Main() As frmMain
        ' Every test starts from the same address, digit count and 30-day trial before frmMain
        ' opens.
        Save_ORCASetting("127.0.0.1", "5")
        intFreeDay = 30
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    '---------------------------------------------------------------------------------
    '   検索実行
    '---------------------------------------------------------------------------------
    Private Shared Function Search(ByVal frm As frmMain, ByVal strDay As String, ByVal strKikan As String, ByVal optSort As RadioButton, ByVal intCol As Integer) As String()
        frm.cmbSDay.Text = strDay
        frm.cmbKikan.Text = strKikan
        optSort.Checked = True
        frm.cmdSearch.PerformClick()
        ' Cell intCol of each grid row is read as text; per the assertions below, column 0 holds
        ' the patient number and column 5 the drug code.
        Return frm.dgvData2.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(intCol).Value)).ToArray()
    End Function

    '---------------------------------------------------------------------------------
    '   ORCA設定の保存と取消
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub ORCASetting_Save_Lasts_And_Empty_Field_Bad_Digits_Or_Cancel_Keep_Old_Values()
        Using drv As New DialogDriver()
            Save_ORCASetting("127.0.0.1", "7")
            Save_ORCASetting("", "8")
            Save_ORCASetting("localhost", "abc")
            Assert.Equal("127.0.0.1", strORCAIPAddress)
            Using frmSub As New frmORCASetting2
                frmSub.Show()
                frmSub.txtIPAdd.Text = "192.0.2.1"
                frmSub.cmdCancel.PerformClick()
            End Using
            ' Clearing the globals and reloading with Get_Sys_ORCA2 proves the values were stored,
            ' not just held in memory, and that Cancel stored nothing.
            strORCAIPAddress = ""
            intORCAKanjyaKeta = 0
            Get_Sys_ORCA2()
            Assert.Equal("127.0.0.1", strORCAIPAddress)
            Assert.Equal(7, intORCAKanjyaKeta)
            Assert.Equal({"指定エラー", "指定エラー"}, drv.lstCaption)
        End Using
    End Sub

    '---------------------------------------------------------------------------------
    '   起動時の経過措置日一覧
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Start_Lists_KeikaDays_Of_Stand_In_In_Trial_Mode()
        ' drv is built first, so its timer is already running when Show_Main opens frm and the
        ' dialogs it shows; the combo lists both dates in ascending order.
        Using drv As New DialogDriver(KaniPassTests.Click("cmdTrial")), frm = Show_Main()
            Assert.Equal({"2027/03/31", "2027/09/30"}, frm.cmbSDay.Items.Cast(Of String))
            Assert.EndsWith(" - 試用中", frm.Text)
            Assert.Empty(drv.lstCaption)
        End Using
    End Sub

    '---------------------------------------------------------------------------------
    '   検索結果（試用中は１行おき）
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Search_Shows_Every_Other_Row_In_Seven_Columns()
        Using drv As New DialogDriver(KaniPassTests.Click("cmdTrial")), frm = Show_Main()
            ' In trial mode the grid keeps every other row, and each search brings one 試用中制限 box,
            ' which the last assertion counts.
            Assert.Equal({"00001", "00021", "00103"}, Search(frm, "2027/03/31", "", frm.optSort1, 0))
            Assert.Equal({"00001", "ヤマダ タロウ", "山田 太郎", "男", "昭和45/01/02", "620000001", "アムロ錠５ｍｇ"},
                         frm.dgvData2.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
            ' Under sort 1, row 2 is patient 00103, shown as female.
            Assert.Equal("女", frm.dgvData2.Rows(2).Cells(3).Value)
            ' The later date yields a single row after the trial cut.
            Assert.Equal({"00001"}, Search(frm, "2027/09/30", "", frm.optSort1, 0))
            Assert.Equal({"試用中制限", "試用中制限"}, drv.lstCaption)
        End Using
    End Sub

    '---------------------------------------------------------------------------------
    '   検索期間と表示順
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Search_Periods_Narrow_And_Sorts_Hold()
        Using drv As New DialogDriver(KaniPassTests.Click("cmdTrial")), frm = Show_Main()
            ' ３か月前 and then １か月前 narrow the period back from the chosen date, dropping 00103 and
            ' then 00021.
            Assert.Equal({"00001", "00021"}, Search(frm, "2027/03/31", "３か月前", frm.optSort1, 0))
            Assert.Equal({"00001"}, Search(frm, "2027/03/31", "１か月前", frm.optSort1, 0))
            Assert.Equal({"00001", "00103", "00021"}, Search(frm, "2027/03/31", "", frm.optSort2, 0))
            ' Sort 3 returns 00032, which sort 1 leaves out, so which rows the trial cut keeps
            ' depends on the chosen order.
            Assert.Equal({"00032", "00103", "00021"}, Search(frm, "2027/03/31", "", frm.optSort3, 0))
            ' Column 5 shows that sort 4 orders by drug code.
            Assert.Equal({"620000001", "620000001", "620000002"}, Search(frm, "2027/03/31", "", frm.optSort4, 5))
        End Using
    End Sub

    '---------------------------------------------------------------------------------
    '   経過措置日なしの検索
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Search_Without_Date_Is_Refused()
        Using drv As New DialogDriver(KaniPassTests.Click("cmdTrial")), frm = Show_Main()
            ' An empty date stops the search with a 選択エラー box and leaves the grid empty.
            Assert.Empty(Search(frm, "", "", frm.optSort1, 0))
            Assert.Equal({"選択エラー"}, drv.lstCaption)
        End Using
    End Sub

    '---------------------------------------------------------------------------------
    '   CSV出力
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub CSV_Export_Writes_Header_And_Rows_In_Shift_JIS_And_Appends()
        ' A random name in the temp folder keeps runs apart.
        Dim strFile = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".csv")
        Using drv As New DialogDriver(KaniPassTests.Click("cmdTrial")), frm = Show_Main()
            Search(frm, "2027/09/30", "", frm.optSort1, 0)
            ' DGV2CSV returns 0 on success; every field is quoted, each line ends in CRLF, and a
            ' header line comes before the rows.
            Assert.Equal(0, DGV2CSV(frm.dgvData2, strFile))
            Dim strExpected = """患者番号"",""フリガナ"",""患者名"",""性"",""生年月日"",""薬品コード"",""薬品名""" & vbCrLf &
                              """00001"",""ヤマダ タロウ"",""山田 太郎"",""男"",""昭和45/01/02"",""620000003"",""カルボ細粒１０％""" & vbCrLf
            Assert.Equal(strExpected, File.ReadAllText(strFile, Encoding.GetEncoding("Shift_JIS")))
            ' A second call appends rather than overwrites, so the expected text appears twice.
            Assert.Equal(0, DGV2CSV(frm.dgvData2, strFile))
            Assert.Equal(strExpected & strExpected, File.ReadAllText(strFile, Encoding.GetEncoding("Shift_JIS")))
            ' A folder path cannot be opened as a file, and DGV2CSV reports this with -1 instead
            ' of throwing.
            Assert.Equal(-1, DGV2CSV(frm.dgvData2, Path.GetTempPath()))
        End Using
        File.Delete(strFile)
    End Sub
End Class
