' Searches a PostgreSQL database for patients whose action records use items with a chosen date,
' shows them in a grid and can export the grid to CSV. frmMain_Load runs a password dialog and
' reads settings. It then builds the grid columns, opens the shared Npgsql connection and fills
' the date list. cmdSearch_Click builds a five-way UNION ALL query, and Set_Data2 runs it through
' Execute_QueryNpgSQL, reading rows from the shared NpgsqlDataRdr. The order matters: Load must
' open the connection before any search, and a search must fill the grid before cmdOUT_Click will
' export. The shared flag intUserComplet controls whether the program quits and whether results
' are thinned for trial use.
Imports Npgsql
Imports System.IO

Public Class frmMain
    '---------------------------------------------------------------------------------
    '   終了
    '---------------------------------------------------------------------------------
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click

        Me.Close()

    End Sub
    '---------------------------------------------------------------------------------
    '   CSV出力
    '---------------------------------------------------------------------------------
    Private Sub cmdOUT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOUT.Click
        ' Holds DGV2CSV's result; 0 means success and any other value is reported as a failure.
        Dim intRtn As Integer = 0
        Dim strFileName As String

        ' An empty grid means no search has been run or it found nothing, so there is nothing to
        ' export.
        If dgvData2.Rows.Count = 0 Then
            MessageBox.Show("検索実行後にCSV出力を実行して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Suggests a name stamped with the current time as yyyyMMdd-HHmmss (8 digits, a dash, 6
        ' digits) in the application folder; an empty return is treated as a cancelled dialog.
        strFileName = Get_FileName("経過措置薬品使用患者検索結果" & Date.Now.ToString("yyyyMMdd-HHmmss") & ".csv", _
                        Get_AppPath, "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存先の指定")

        'キャンセル？
        If strFileName.Length = 0 Then
            MessageBox.Show("ファイル指定が必要です。", "ファイル名未指定", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Answering No leaves the existing file in place and cancels the export.
        If File.Exists(strFileName) = True Then
            If MessageBox.Show("同一名のファイルがあります。削除後に実施しますか？", "削除確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The existing file is deleted first so DGV2CSV writes to a fresh file rather than
                ' onto the old one.
                File.Delete(strFileName)
            Else
                Exit Sub
            End If
        End If
        ' The wait cursor stays on for the export and is put back after either result message.
        Cursor.Current = Cursors.WaitCursor

        intRtn = DGV2CSV(dgvData2, strFileName)

        If intRtn = 0 Then
            MessageBox.Show(strFileName & "で出力しました。", "CSVファイル出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("CSVファイルに失敗しました。", _
                            "エラー発生", _
                            System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)

        End If
        Cursor.Current = Cursors.Default
    End Sub
    '---------------------------------------------------------------------------------
    '   検索処理
    '---------------------------------------------------------------------------------
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim intRtn As Integer = 0
        Dim strWDate As String
        Dim strWDate2 As String = ""
        Dim strSort As String
        Dim strWSQL1 As String = ""
        Dim strWSQL2 As String = ""
        Dim strWSQL3 As String = ""
        Dim strWSQL4 As String = ""
        Dim strWSQL5 As String = ""
        Dim strKeikaSDay As String = ""

        strSort = ""

        '入力チェック
        If cmbSDay.Text.Length = 0 Then
            MessageBox.Show("経過措置日を選択して下さい。", "選択エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' In trial mode (intUserComplet = 0), Set_Data2 skips every second row it reads, so this
        ' warns that the count will be halved.
        If intUserComplet = 0 Then
            MessageBox.Show("試用中の場合は、検索結果を１行おきに表示しますので、件数が半分になります。", "試用中制限", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Turns the yyyy/MM/dd text in the combo into yyyyMMdd digits for comparison with
        ' keikasochiymd.
        strWDate = cmbSDay.Text.Replace("/", "")

        ' Single quotes are doubled so the value cannot end the SQL string literal early; this
        ' clause is appended to each of the five SELECTs.
        strKeikaSDay = " WHERE tbl_tensu.keikasochiymd='" & strWDate.Replace("'", "''") & "'"

        strWDate2 = ""
        '期間
        If cmbKikan.Text.Length > 0 Then
            ' Each period option maps to a number of months before today; any other text leaves
            ' strWDate2 empty, so no lower bound on sryym is added.
            If cmbKikan.Text = "１か月前" Then
                strWDate2 = Add_Month(Date.Today.ToString("yyyy/MM/dd"), -1)
            ElseIf cmbKikan.Text = "２か月前" Then
                strWDate2 = Add_Month(Date.Today.ToString("yyyy/MM/dd"), -2)
            ElseIf cmbKikan.Text = "３か月前" Then
                strWDate2 = Add_Month(Date.Today.ToString("yyyy/MM/dd"), -3)
            ElseIf cmbKikan.Text = "４か月前" Then
                strWDate2 = Add_Month(Date.Today.ToString("yyyy/MM/dd"), -4)
            ElseIf cmbKikan.Text = "５か月前" Then
                strWDate2 = Add_Month(Date.Today.ToString("yyyy/MM/dd"), -5)
            ElseIf cmbKikan.Text = "６か月前" Then
                strWDate2 = Add_Month(Date.Today.ToString("yyyy/MM/dd"), -6)
            ElseIf cmbKikan.Text = "１年前" Then
                strWDate2 = Add_Month(Date.Today.ToString("yyyy/MM/dd"), -12)
            End If
        End If

        If strWDate2.Length > 0 Then
            ' Removing the slashes and keeping six characters turns a yyyy/MM/dd value into
            ' yyyyMM, so the text comparison with sryym includes the whole starting month.
            strWDate2 = strWDate2.Replace("/", "").Substring(0, 6)
            strKeikaSDay &= " AND tbl_sryact.sryym>='" & strWDate2 & "'"
        End If

        ' The ORDER BY follows the last UNION ALL branch and so sorts the combined result by
        ' output column names; if no option is checked, no order is requested.
        If optSort1.Checked = True Then
            strSort = " ORDER BY ptnum"
        ElseIf optSort2.Checked = True Then
            ' NUMD holds the last two characters of ptnum, so this groups patients by their final
            ' two digits and then by full number.
            strSort = " ORDER BY NUMD,ptnum"
        ElseIf optSort3.Checked = True Then
            strSort = " ORDER BY kananame"
        ElseIf optSort4.Checked = True Then
            strSort = " ORDER BY DKANA"
        End If

        ' Each branch joins patient number, patient details and action rows, then looks up one
        ' code column in tbl_tensu. NUMD is SUBSTR from position LENGTH-1, so for a ptnum of 00123
        ' it starts at 4 and gives 23.
        strWSQL1 = "SELECT DISTINCT tbl_ptnum.ptnum, tbl_ptinf.kananame, tbl_ptinf.name, tbl_ptinf.sex, tbl_ptinf.birthday, " & _
                    "tbl_sryact.srycd1 AS RCODE, tbl_tensu.name AS DNAME," & _
                    "tbl_tensu.kananame AS DKANA," & _
                    "SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)) AS NUMD" & _
                    " FROM (tbl_ptnum" & _
                    " INNER JOIN tbl_ptinf ON tbl_ptnum.ptid = tbl_ptinf.ptid)" & _
                    " INNER JOIN (tbl_sryact" & _
                    " LEFT JOIN tbl_tensu ON tbl_sryact.srycd1 = tbl_tensu.srycd)" & _
                    " ON tbl_ptinf.ptid = tbl_sryact.ptid"

        ' Same shape as the first query but for srycd2; all five branches must keep identical
        ' column lists and order for UNION ALL to work.
        strWSQL2 = "SELECT DISTINCT tbl_ptnum.ptnum, tbl_ptinf.kananame, tbl_ptinf.name, tbl_ptinf.sex, tbl_ptinf.birthday, " & _
                    "tbl_sryact.srycd2 AS RCODE, tbl_tensu.name AS DNAME," & _
                    "tbl_tensu.kananame AS DKANA," & _
                    "SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)) AS NUMD" & _
                    " FROM (tbl_ptnum" & _
                    " INNER JOIN tbl_ptinf ON tbl_ptnum.ptid = tbl_ptinf.ptid)" & _
                    " INNER JOIN (tbl_sryact" & _
                    " LEFT JOIN tbl_tensu ON tbl_sryact.srycd2 = tbl_tensu.srycd)" & _
                    " ON tbl_ptinf.ptid = tbl_sryact.ptid"

        strWSQL3 = "SELECT DISTINCT tbl_ptnum.ptnum, tbl_ptinf.kananame, tbl_ptinf.name, tbl_ptinf.sex, tbl_ptinf.birthday, " & _
                    "tbl_sryact.srycd3 AS RCODE, tbl_tensu.name AS DNAME," & _
                    "tbl_tensu.kananame AS DKANA," & _
                    "SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)) AS NUMD" & _
                    " FROM (tbl_ptnum" & _
                    " INNER JOIN tbl_ptinf ON tbl_ptnum.ptid = tbl_ptinf.ptid)" & _
                    " INNER JOIN (tbl_sryact" & _
                    " LEFT JOIN tbl_tensu ON tbl_sryact.srycd3 = tbl_tensu.srycd)" & _
                    " ON tbl_ptinf.ptid = tbl_sryact.ptid"

        strWSQL4 = "SELECT DISTINCT tbl_ptnum.ptnum, tbl_ptinf.kananame, tbl_ptinf.name, tbl_ptinf.sex, tbl_ptinf.birthday, " & _
                    "tbl_sryact.srycd4 AS RCODE, tbl_tensu.name AS DNAME," & _
                    "tbl_tensu.kananame AS DKANA," & _
                    "SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)) AS NUMD" & _
                    " FROM (tbl_ptnum" & _
                    " INNER JOIN tbl_ptinf ON tbl_ptnum.ptid = tbl_ptinf.ptid)" & _
                    " INNER JOIN (tbl_sryact" & _
                    " LEFT JOIN tbl_tensu ON tbl_sryact.srycd4 = tbl_tensu.srycd)" & _
                    " ON tbl_ptinf.ptid = tbl_sryact.ptid"

        strWSQL5 = "SELECT DISTINCT tbl_ptnum.ptnum, tbl_ptinf.kananame, tbl_ptinf.name, tbl_ptinf.sex, tbl_ptinf.birthday, " & _
                    "tbl_sryact.srycd5 AS RCODE, tbl_tensu.name AS DNAME," & _
                    "tbl_tensu.kananame AS DKANA," & _
                    "SUBSTR(ptnum,LENGTH(ptnum)-2+1,LENGTH(ptnum)) AS NUMD" & _
                    " FROM (tbl_ptnum" & _
                    " INNER JOIN tbl_ptinf ON tbl_ptnum.ptid = tbl_ptinf.ptid)" & _
                    " INNER JOIN (tbl_sryact" & _
                    " LEFT JOIN tbl_tensu ON tbl_sryact.srycd5 = tbl_tensu.srycd)" & _
                    " ON tbl_ptinf.ptid = tbl_sryact.ptid"

        ' DISTINCT works only inside each branch, and UNION ALL keeps duplicates across branches,
        ' so a patient with the same code in two columns appears twice.
        intRtn = Set_Data2(strWSQL1 & strKeikaSDay & " UNION ALL " & _
                           strWSQL2 & strKeikaSDay & " UNION ALL " & _
                           strWSQL3 & strKeikaSDay & " UNION ALL " & _
                           strWSQL4 & strKeikaSDay & " UNION ALL " & _
                           strWSQL5 & strKeikaSDay & strSort)
    End Sub
    '---------------------------------------------------------------------------------
    '   オープン
    '---------------------------------------------------------------------------------
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intRtn As Integer = 0
        Dim strCmd As String
        Dim frmSub As frmKaniPass
        Dim intWCount As Integer

        ' Any exception skips the rest of the start-up steps and leaves the form open in whatever
        ' state it has reached.
        Try
            '簡易パスワード設定
            intFreeDay = 30
            strProductID1 = "IQ2"
            strProductID2 = "7Y"
            intPassHoushiki = 1
            strMemberHP = "http://www.vendor.example/pass/member_keika_search_orca.htm"

            '簡易パスワード認証
            frmSub = New frmKaniPass
            frmSub.ShowInTaskbar = False
            frmSub.ShowDialog(Me)
            frmSub.Dispose()

            If intUserComplet = -1 Then
                End
            End If

#If DEBUG Then
            ' Only in Debug builds does this command-line argument switch the program to full
            ' mode.
            strCmd = Get_CommandLine()
            If strCmd.Length > 0 Then
                If strCmd.Trim = "Debug55" Then
                    intUserComplet = 1
                End If
            End If
#End If

            'レジストリよりパス取得
            intRtn = Get_Sys()

            'カレントパスを求める
            intRtn = Get_Sys_ORCA2()

            '試用中？
            If intUserComplet = 0 Then
                Me.Text &= " - 試用中"
            End If
            'マニュアル
            mnuHelpManual.Enabled = File.Exists(Get_AppPath() & "\manual.pdf")

            'ORCAの接続設定を行なう
            If strORCAIPAddress.Length = 0 Then
                ' With no server address configured, the settings dialog is shown before the
                ' connection string is built, so any entry is used at once.
                MessageBox.Show("ORCAの接続設定を行って下さい。", "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmORCASetting2.ShowDialog(Me)
            End If

            ' Columns are created once here; Set_Data2 writes cells by index 0 to 6, which relies
            ' on this order.
            intRtn = Set_Grid2()

            'Npgsqlへの接続文字列を作成する
            strNpgsqlConnection = Create_Connection_Npgsql()

            'Postgresサーバと接続する
            NpgsqlConn = New NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New NpgsqlCommand()
            NpgsqlConn.Open()
            NpgsqlConnOpen = True

            ' The returned count drives a loop from 1, so the date array is read as 1-based; zero
            ' or a negative count leaves the combo empty.
            intORCAKeikaCount = ORCA_Get_KeikaDay()

            If intORCAKeikaCount > 0 Then
                For intWCount = 1 To intORCAKeikaCount
                    cmbSDay.Items.Add(strORCAKeikaDay(intWCount))
                Next
            End If

        Catch ex As Exception
            ' Connection failures are recognised by this phrase in the exception text; any other
            ' error shows its raw message instead.
            If ex.Message.IndexOf("接続の確立に失敗") >= 0 Then
                MessageBox.Show("ORCAに接続できません。", "ORCA接続エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                NpgsqlConnOpen = False
            Else
                MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Exit Sub
        End Try

    End Sub
    '---------------------------------------------------------------------------------
    '   ファイル　終了
    '---------------------------------------------------------------------------------
    Private Sub mnuFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEnd.Click

        Me.Close()

    End Sub
    '---------------------------------------------------------------------------------
    '   ヘルプ　バージョン情報
    '---------------------------------------------------------------------------------
    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        ' The About dialog is shown modally and disposed as soon as it closes.
        Dim frmSub As New frmAbout

        frmSub.ShowInTaskbar = False
        frmSub.ShowDialog(Me)
        frmSub.Dispose()


    End Sub
    '---------------------------------------------------------------------------------
    '   ヘルプ　マニュアル表示
    '--------------------------------------------------------------------------------- 
    Private Sub mnuHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpManual.Click
        ' Opens the PDF with whatever application the shell associates with it.
        System.Diagnostics.Process.Start(Get_AppPath() & "\manual.pdf")

    End Sub
    '---------------------------------------------------------------------------------
    '   設定　ORCAの設定
    '---------------------------------------------------------------------------------
    Private Sub mnuToolORCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolORCA.Click
        ' A new settings form is created here, while the first-run path at load uses the form's
        ' default instance.
        Dim frmSub As New frmORCASetting2

        frmSub.ShowInTaskbar = False
        frmSub.ShowDialog(Me)
        frmSub.Dispose()

    End Sub
    '---------------------------------------------------------------------------------
    '   オプション
    '---------------------------------------------------------------------------------
    Private Sub mnuToolOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolOption.Click

    End Sub
    '---------------------------------------------------------------------------------
    '   データグリッドビューにデータ設定する（一覧）
    '---------------------------------------------------------------------------------
    Private Function Set_Data2(ByVal strWSQL As String) As Integer
        ' Starts at -1 and becomes 0 only after the whole load succeeds, so an exception returns
        ' -1.
        Dim intRtn As Integer = -1
        Dim intRecCount As Integer = 0
        Dim intWCount As Integer = 0
        Dim strSex As String = ""
        Dim strBirthDay As String = ""
        Dim intColNo As Integer = 0
        ' Starts at 1, so in full mode every row is added; only trial mode changes it.
        Dim intReadFlg As Integer = 1

        Try
            'クリア
            With dgvData2
                ' The grid is hidden while clearing to avoid redrawing. The loop count is taken
                ' once at the start, and removing row 0 that many times empties the grid.
                .Visible = False
                If .Rows.Count > 0 Then
                    For intWCount = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If
                .Visible = True
            End With

            ' Mode 1 is expected to leave an open reader in the shared NpgsqlDataRdr; its return
            ' value is replaced later without being checked.
            intRtn = Execute_QueryNpgSQL(strWSQL, 1)

            Cursor.Current = Cursors.WaitCursor

            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows = True Then

                ' Starts at -1 so the first Rows.Add gives index 0. Because the grid was just
                ' cleared, intRecCount always matches the index of the row just added.
                intRecCount = -1

                With dgvData2
                    .Visible = False

                    While NpgsqlDataRdr.Read() = True
                        If intUserComplet = 0 Then
                            ' intColNo alternates 0 and 1, so reads 1, 3, 5 are kept and 2, 4 are
                            ' skipped; for example, 5 rows read gives 3 shown.
                            If intColNo = 0 Then
                                intReadFlg = 1
                                intColNo = 1
                            Else
                                intReadFlg = 0
                                intColNo = 0
                            End If
                        End If

                        If intReadFlg = 1 Then
                            intRecCount += 1

                            .Rows.Add()

                            .Rows(intRecCount).Cells(0).Value = NpgsqlDataRdr("ptnum").ToString.Trim
                            .Rows(intRecCount).Cells(1).Value = NpgsqlDataRdr("kananame").ToString.Trim
                            .Rows(intRecCount).Cells(2).Value = NpgsqlDataRdr("name").ToString.Trim

                            ' Only "2" shows as female; any other value, including blank, shows as
                            ' male.
                            strSex = "男"
                            If NpgsqlDataRdr("sex").ToString = "2" Then
                                strSex = "女"
                            End If
                            .Rows(intRecCount).Cells(3).Value = strSex

                            strBirthDay = Convert_ORCADate_Wareki2(NpgsqlDataRdr("birthday").ToString.Trim)
                            .Rows(intRecCount).Cells(4).Value = strBirthDay

                            .Rows(intRecCount).Cells(5).Value = NpgsqlDataRdr("RCODE").ToString.Trim
                            .Rows(intRecCount).Cells(6).Value = NpgsqlDataRdr("DNAME").ToString.Trim
                        End If

                        ' Lets the window process messages while many rows are read.
                        Application.DoEvents()

                    End While

                    .Visible = True
                End With

                NpgsqlDataRdr.Close()
            End If

            intRtn = 0

        Catch ex As Exception
            ' Makes the grid visible again in case the error happened while it was hidden.
            dgvData2.Visible = True
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, _
                            "エラー発生", _
                            System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End Try

        Cursor.Current = Cursors.Default

        Return intRtn

    End Function
    '---------------------------------------------------------------------------------
    '   DataGridViewの項目を設定
    '---------------------------------------------------------------------------------
    Private Function Set_Grid2() As Integer
        Dim intRtn As Integer
        Dim col As DataGridViewColumn

        intRtn = 0

        Cursor.Current = Cursors.WaitCursor

        Try
            With dgvData2
                .Visible = False

                '行の高さを設定する
                .RowTemplate.Height = 30
                '行ヘッダの書式を設定する
                '中央寄せにする
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                '******************************************************
                'ColumnItemを追加
                .Columns.Add("column1", "患者番号")
                ' The header text set here overrides the one given to Columns.Add; for column 3
                ' this makes the header a single character.
                .Columns(0).HeaderText = "患者番号"
                .Columns(0).Width = 90
                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column2", "フリガナ")
                .Columns(1).HeaderText = "フリガナ"
                .Columns(1).Width = 140
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column3", "患者名")
                .Columns(2).HeaderText = "患者名"
                .Columns(2).Width = 140
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column4", "性別")
                .Columns(3).HeaderText = "性"
                .Columns(3).Width = 30
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .Columns.Add("column5", "生年月日")
                .Columns(4).HeaderText = "生年月日"
                .Columns(4).Width = 90
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                ' The drug-code column keeps the grid's default alignment, unlike the other
                ' columns.
                .Columns.Add("column6", "薬品コード")
                .Columns(5).HeaderText = "薬品コード"
                .Columns(5).Width = 80

                .Columns.Add("column7", "薬品名")
                .Columns(6).HeaderText = "薬品名"
                .Columns(6).Width = 200
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            ' Sorting by clicking a column is turned off, so rows stay in the order chosen by the
            ' ORDER BY option.
            For Each col In dgvData2.Columns
                col.SortMode = DataGridViewColumnSortMode.NotSortable
            Next

            '行選択可能
            dgvData2.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            dgvData2.Visible = True

            intRtn = 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Any error while setting up the columns returns -1 after showing the message.
            intRtn = -1
        End Try

        Return intRtn

    End Function

End Class
