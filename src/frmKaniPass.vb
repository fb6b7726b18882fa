Imports System.Globalization
Imports KaniPassService

''' <summary>
''' Gate shown before use: it closes with intUserComplet at 1 for a password Check_KaniPass accepts,
''' 0 for trial use while days remain, and -1 when the user quits or just closes the window.
''' </summary>
Public Class frmKaniPass
    '試用の残り日数
    Private intFreeDayRest As Integer

    '---------------------------------------------------------------------------------
    '   オープン
    '---------------------------------------------------------------------------------
    Private Sub frmKaniPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim intRtn As Integer
        Dim dtmFirstDay As Date

        'ウィンドウを閉じただけなら終了
        intUserComplet = -1

        ' Get_Sys runs before strFirstDay and strKaniPassword are read below, and Put_Sys is
        ' called after either one changes.
        intRtn = Get_Sys()

        '初回起動日を記録
        If strFirstDay.Length = 0 Then
            ' A fixed pattern with the invariant culture matches what TryParseExact below expects,
            ' whatever the machine's calendar.
            strFirstDay = Date.Today.ToString("yyyy/MM/dd", CultureInfo.InvariantCulture)
            intRtn = Put_Sys()
        End If

        '登録済みのパスワード
        If strKaniPassword.Length > 0 AndAlso Check_KaniPass(strProductID1, strProductID2, intPassHoushiki, strKaniPassword) = True Then
            intUserComplet = 1
            ' Closing inside Load lets the caller's ShowDialog return without any user input.
            Me.Close()
            Exit Sub
        End If

        '残り日数（読めない日付や未来の日付では試用できない）
        intFreeDayRest = 0
        If Date.TryParseExact(strFirstDay, "yyyy/MM/dd", CultureInfo.InvariantCulture, DateTimeStyles.None, dtmFirstDay) = True AndAlso dtmFirstDay <= Date.Today Then
            ' Example: intFreeDay 30 and a first day 31 days ago give -1, which refuses trial; a
            ' first day of today gives 30.
            intFreeDayRest = intFreeDay - CInt((Date.Today - dtmFirstDay).TotalDays)
        End If

        Me.lblProductID.Text = strProductID1 & "-" & strProductID2
        Me.lblMemberHP.Text = strMemberHP
        ' Only the display is floored at 0; cmdTrial_Click tests the raw count.
        Me.lblFreeDay.Text = "試用期間の残り " & Math.Max(intFreeDayRest, 0).ToString & " 日"
    End Sub
    '---------------------------------------------------------------------------------
    '   認証
    '---------------------------------------------------------------------------------
    Private Sub cmdPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPass.Click
        If Me.txtPass.TextLength = 0 Then
            MessageBox.Show("パスワードを入力して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Check_KaniPass(strProductID1, strProductID2, intPassHoushiki, Me.txtPass.Text) = False Then
            MessageBox.Show("パスワードが違います。", "認証エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Only a password that Check_KaniPass accepts is stored, so a later Load can skip the
        ' dialog.
        strKaniPassword = Me.txtPass.Text
        Dim intRtn As Integer = Put_Sys()
        intUserComplet = 1
        Me.Close()
    End Sub
    '---------------------------------------------------------------------------------
    '   試用
    '---------------------------------------------------------------------------------
    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        ' The count is also 0 when Load found the first day unreadable or in the future.
        If intFreeDayRest <= 0 Then
            MessageBox.Show("試用期間が終了しました。", "試用期間終了", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        intUserComplet = 0
        Me.Close()
    End Sub
    '---------------------------------------------------------------------------------
    '   終了
    '---------------------------------------------------------------------------------
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        intUserComplet = -1
        Me.Close()
    End Sub
End Class
