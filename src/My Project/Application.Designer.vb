Namespace My
    Partial Friend Class MyApplication
        '---------------------------------------------------------------------------------
        '   メインフォーム作成
        '---------------------------------------------------------------------------------
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Keika_Search_ORCA.frmMain
        End Sub
    End Class
End Namespace
