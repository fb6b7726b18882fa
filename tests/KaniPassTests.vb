Imports System.Globalization

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests drive frmKaniPass through DialogDriver steps and check intUserComplet and the captured
''' message box captions; the assembly attribute turns off parallel runs because the tests share
''' globals and saved settings.
''' </summary>
Public Class KaniPassTests
    '---------------------------------------------------------------------------------
    '   ボタン押下の手順
    '---------------------------------------------------------------------------------
    Friend Shared Function Click(ByVal strButton As String) As Action(Of Form)
        ' Find also searches child containers; index 0 throws if no control has that name.
        Return Sub(frm) CType(frm.Controls.Find(strButton, True)(0), Button).PerformClick()
    End Function

    '---------------------------------------------------------------------------------
    '   簡易パスワード画面の表示
    '---------------------------------------------------------------------------------
    Private Shared Function Run_KaniPass() As String
        ' Set on every run so that results do not hang on a value left by another test.
        intFreeDay = 30
        Using frmSub As New frmKaniPass
            frmSub.ShowDialog()
            ' The label is read after the dialog closes but before Using disposes it.
            Return frmSub.lblFreeDay.Text
        End Using
    End Function

    '---------------------------------------------------------------------------------
    '   試用期間内の試用
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Trial_Within_FreeDays_Gives_Trial_Mode()
        Using drv As New DialogDriver(Click("cmdTrial"))
            Dim strFreeDay = Run_KaniPass()
            Assert.Equal(0, intUserComplet)
            Assert.Empty(drv.lstCaption)
            ' 30 days remain only while the recorded first day is today, as Load sets it on a
            ' first run.
            Assert.Contains(" 30 日", strFreeDay)
        End Using
    End Sub

    '---------------------------------------------------------------------------------
    '   試用期間終了後の試用と終了
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Trial_After_FreeDays_Is_Refused_And_End_Gives_Minus1()
        Dim strSaved = GetSetting("Keika_Search_ORCA", "Pass", "FirstDay", "")
        ' 31 days back with intFreeDay 30 leaves -1 days, so the first cmdTrial click brings a
        ' message box and the next step clicks cmdEnd.
        SaveSetting("Keika_Search_ORCA", "Pass", "FirstDay", Date.Today.AddDays(-31).ToString("yyyy/MM/dd", CultureInfo.InvariantCulture))
        Try
            Using drv As New DialogDriver(Click("cmdTrial"), Click("cmdEnd"))
                Run_KaniPass()
                Assert.Equal(-1, intUserComplet)
                Assert.Equal({"試用期間終了"}, drv.lstCaption)
            End Using
        Finally
            ' Finally restores the earlier first day even when an assertion fails.
            SaveSetting("Keika_Search_ORCA", "Pass", "FirstDay", strSaved)
        End Try
    End Sub

    '---------------------------------------------------------------------------------
    '   空と誤りのパスワード
    '---------------------------------------------------------------------------------
    <Fact>
    Public Sub Empty_And_MadeUp_Passwords_Are_Refused()
        ' An empty box is refused before any check, then a typed password fails Check_KaniPass;
        ' with no step left DialogDriver closes the form, so intUserComplet keeps -1 from Load.
        Using drv As New DialogDriver(Click("cmdPass"),
                                      Sub(frm) CType(frm, frmKaniPass).txtPass.Text = "ABCD-1234",
                                      Click("cmdPass"))
            Run_KaniPass()
            Assert.Equal(-1, intUserComplet)
            Assert.Equal({"指定エラー", "認証エラー"}, drv.lstCaption)
            ' A refused password is never written, so the saved value stays empty.
            Assert.Equal("", GetSetting("Keika_Search_ORCA", "Pass", "Password", ""))
        End Using
    End Sub
End Class
