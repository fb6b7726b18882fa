Option Strict Off
Option Explicit On

Imports System.Globalization
Imports System.IO
Imports System.Text
Imports Npgsql

''' <summary>
''' Module members are reachable across the namespace without qualification.
''' </summary>
Module basKeika_Search_ORCA
    'レジストリのアプリケーション名
    Private Const strRegAppName As String = "Keika_Search_ORCA"

    '簡易パスワード
    Public intFreeDay As Integer
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer
    Public strMemberHP As String = ""
    Public intUserComplet As Integer
    Public strKaniPassword As String = ""
    Public strFirstDay As String = ""

    'ORCA接続
    Public strORCAIPAddress As String = ""
    Public intORCAKanjyaKeta As Integer
    Public strNpgsqlConnection As String = ""
    ''' <summary>
    ''' NpgsqlConn, NpgsqlCmd and NpgsqlDataRdr are shared by every query in this module; NpgsqlCmd
    ''' must already exist before Execute_QueryNpgSQL is called, because that function only sets its
    ''' Connection and CommandText.
    ''' </summary>
    Public NpgsqlConn As NpgsqlConnection
    Public NpgsqlCmd As NpgsqlCommand
    Public NpgsqlConnOpen As Boolean
    ''' <summary>
    ''' Holds at most one reader. Execute_QueryNpgSQL closes any previous reader before running a
    ''' new query, so a reader left open in mode 1 is released by the next call if the caller
    ''' forgets to.
    ''' </summary>
    Public NpgsqlDataRdr As NpgsqlDataReader

    '経過措置日
    Public intORCAKeikaCount As Integer
    ''' <summary>
    ''' The array is 1-based: ORCA_Get_KeikaDay leaves element 0 unused and fills elements 1 through
    ''' the returned count.
    ''' </summary>
    Public strORCAKeikaDay() As String

    '---------------------------------------------------------------------------------
    '   レジストリより取得（パスワード・初回起動日）
    '---------------------------------------------------------------------------------
    Function Get_Sys() As Integer
        ' If a key is missing, the empty default is returned, so a first run leaves both strings
        ' empty rather than Nothing.
        strKaniPassword = GetSetting(strRegAppName, "Pass", "Password", "")
        strFirstDay = GetSetting(strRegAppName, "Pass", "FirstDay", "")
        Return 0
    End Function
    '---------------------------------------------------------------------------------
    '   レジストリへ保存（パスワード・初回起動日）
    '---------------------------------------------------------------------------------
    Function Put_Sys() As Integer
        ' The values are written under the same application and section names that Get_Sys reads,
        ' so saving and then loading round-trips them.
        SaveSetting(strRegAppName, "Pass", "Password", strKaniPassword)
        SaveSetting(strRegAppName, "Pass", "FirstDay", strFirstDay)
        Return 0
    End Function
    '---------------------------------------------------------------------------------
    '   レジストリより取得（ORCA設定）
    '---------------------------------------------------------------------------------
    Function Get_Sys_ORCA2() As Integer
        strORCAIPAddress = GetSetting(strRegAppName, "ORCA", "IPAddress", "")
        ' The stored text goes through CInt, so a missing key yields 0, but a non-numeric value
        ' throws an InvalidCastException out of this function.
        intORCAKanjyaKeta = CInt(GetSetting(strRegAppName, "ORCA", "KanjyaKeta", "0"))
        Return 0
    End Function
    '---------------------------------------------------------------------------------
    '   レジストリへ保存（ORCA設定）
    '---------------------------------------------------------------------------------
    Function Put_Sys_ORCA2() As Integer
        SaveSetting(strRegAppName, "ORCA", "IPAddress", strORCAIPAddress)
        SaveSetting(strRegAppName, "ORCA", "KanjyaKeta", intORCAKanjyaKeta.ToString)
        Return 0
    End Function
    '---------------------------------------------------------------------------------
    '   Npgsqlの接続文字列作成
    '---------------------------------------------------------------------------------
    Function Create_Connection_Npgsql() As String
        ' The server part comes from strORCAIPAddress, so Get_Sys_ORCA2 or a form must set that
        ' address first; port 5432 is the PostgreSQL default.
        Return "Server=" & strORCAIPAddress & ";Port=5432;Database=orca;User Id=orca;"
    End Function
    '---------------------------------------------------------------------------------
    '   SQL実行（intMode=1：NpgsqlDataRdrを開いたまま返す）
    '---------------------------------------------------------------------------------
    Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Try
            '前回のリーダーを閉じる
            If NpgsqlDataRdr IsNot Nothing Then
                NpgsqlDataRdr.Close()
                NpgsqlDataRdr = Nothing
            End If
            NpgsqlCmd.Connection = NpgsqlConn
            NpgsqlCmd.CommandText = strSQL
            ' With intMode 1 the reader stays open for the caller to Read and then Close; any
            ' other mode runs the statement and closes the reader immediately.
            NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()
            If intMode <> 1 Then
                NpgsqlDataRdr.Close()
            End If
            Return 0
        Catch ex As Exception
            ' Errors are shown to the user and reported as -1, so callers must check for 0 before
            ' touching NpgsqlDataRdr.
            MessageBox.Show(ex.Message, "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End Try
    End Function
    '---------------------------------------------------------------------------------
    '   経過措置日の取得
    '---------------------------------------------------------------------------------
    Function ORCA_Get_KeikaDay() As Integer
        Dim intCount As Integer = 0
        Dim strDay As String

        ' The array is reset first, so a failed query leaves only the unused element 0 and the
        ' function returns 0.
        ReDim strORCAKeikaDay(0)
        If Execute_QueryNpgSQL("SELECT DISTINCT keikasochiymd FROM tbl_tensu" &
                               " WHERE keikasochiymd NOT IN ('', '99999999', '00000000')" &
                               " ORDER BY keikasochiymd", 1) <> 0 Then
            Return 0
        End If
        While NpgsqlDataRdr.Read() = True
            ' Values are trimmed and must be at least 8 characters, otherwise Substring throws;
            ' nothing in this function catches that.
            strDay = NpgsqlDataRdr("keikasochiymd").ToString.Trim
            intCount += 1
            ReDim Preserve strORCAKeikaDay(intCount)
            ' For example, "20180401" becomes "2018/04/01", the same format that Add_Month parses.
            strORCAKeikaDay(intCount) = strDay.Substring(0, 4) & "/" & strDay.Substring(4, 2) & "/" & strDay.Substring(6, 2)
        End While
        NpgsqlDataRdr.Close()
        Return intCount
    End Function
    '---------------------------------------------------------------------------------
    '   月の加算（yyyy/MM/dd）
    '---------------------------------------------------------------------------------
    Function Add_Month(ByVal strDate As String, ByVal intMonth As Integer) As String
        ' AddMonths clamps to the end of the target month: "2024/01/31" plus 1 gives "2024/02/29".
        ' Input not in exact yyyy/MM/dd form throws a FormatException.
        Return Date.ParseExact(strDate, "yyyy/MM/dd", CultureInfo.InvariantCulture).AddMonths(intMonth).ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
    End Function
    '---------------------------------------------------------------------------------
    '   ORCA日付（yyyyMMdd）を和暦に変換
    '---------------------------------------------------------------------------------
    Function Convert_ORCADate_Wareki2(ByVal strDate As String) As String
        Dim dtmDate As Date
        Dim culJapan As New CultureInfo("ja-JP")

        ' Input that is not an exact 8-digit date is returned unchanged instead of raising an
        ' error.
        If Date.TryParseExact(strDate, "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, dtmDate) = False Then
            Return strDate
        End If
        Try
            culJapan.DateTimeFormat.Calendar = New JapaneseCalendar
            ' The "gg" specifier gives the era name and "yy" gives the year within that era, so
            ' "20190501" becomes "令和01/05/01".
            Return dtmDate.ToString("ggyy/MM/dd", culJapan)
        Catch ex As ArgumentOutOfRangeException
            '明治より前
            Return strDate
        End Try
    End Function
    '---------------------------------------------------------------------------------
    '   保存ファイル名の指定
    '---------------------------------------------------------------------------------
    Function Get_FileName(ByVal strFileName As String, ByVal strPath As String, ByVal strFilter As String, ByVal strTitle As String) As String
        Using dlgSave As New SaveFileDialog
            dlgSave.FileName = strFileName
            dlgSave.InitialDirectory = strPath
            dlgSave.Filter = strFilter
            dlgSave.Title = strTitle
            '既存ファイルの確認はcmdOUT_Clickが行う
            dlgSave.OverwritePrompt = False
            If dlgSave.ShowDialog() = DialogResult.OK Then
                Return dlgSave.FileName
            End If
        End Using
        ' An empty string means the user cancelled the dialog.
        Return ""
    End Function
    '---------------------------------------------------------------------------------
    '   DataGridViewをCSV出力（既存ファイルには追記）
    '---------------------------------------------------------------------------------
    Function DGV2CSV(ByVal dgv As DataGridView, ByVal strFileName As String) As Integer
        Try
            ' The second argument True opens the file in append mode. Each call therefore adds
            ' another header line followed by the rows below any existing content.
            Using swCSV As New StreamWriter(strFileName, True, Encoding.GetEncoding("Shift_JIS"))
                ' Every header and cell passes through Quote_CSV, so commas and quotes inside
                ' values cannot split a field.
                swCSV.Write(String.Join(",", dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(col) Quote_CSV(col.HeaderText))) & vbCrLf)
                For Each dgvRow As DataGridViewRow In dgv.Rows
                    ' Every row in dgv.Rows is written, including the empty new-row line when the
                    ' grid allows adding rows.
                    swCSV.Write(String.Join(",", dgvRow.Cells.Cast(Of DataGridViewCell).Select(Function(cell) Quote_CSV(cell.Value))) & vbCrLf)
                Next
            End Using
            Return 0
        Catch ex As Exception
            ' I/O errors are swallowed and reported only as -1; the caller decides what to show
            ' the user.
            Return -1
        End Try
    End Function
    '---------------------------------------------------------------------------------
    '   CSVの項目をダブルクォートで囲む
    '---------------------------------------------------------------------------------
    Private Function Quote_CSV(ByVal objValue As Object) As String
        ' Embedded quotes are doubled before wrapping, so a"b becomes "a""b". Nothing and DBNull
        ' both convert to an empty field.
        Return """" & Convert.ToString(objValue).Replace("""", """""") & """"
    End Function
    '---------------------------------------------------------------------------------
    '   プログラムのフォルダ
    '---------------------------------------------------------------------------------
    Function Get_AppPath() As String
        Return My.Application.Info.DirectoryPath
    End Function
    '---------------------------------------------------------------------------------
    '   コマンドライン引数
    '---------------------------------------------------------------------------------
    Function Get_CommandLine() As String
        ' Command() returns only the argument text after the program name, not the executable
        ' path.
        Return Command()
    End Function
End Module
