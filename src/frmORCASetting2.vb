Public Class frmORCASetting2

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Leaves the globals untouched, so edits are discarded.
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Only empty fields are rejected; whitespace or a non-numeric digit count still passes.
        If Me.txtKeta.TextLength = 0 OrElse Me.txtIPAdd.Text.Length = 0 Then
            MessageBox.Show("全て指定して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        strORCAIPAddress = Me.txtIPAdd.Text
        ' Non-numeric text throws here, before Put_Sys_ORCA2 runs.
        intORCAKanjyaKeta = System.Convert.ToInt32(Me.txtKeta.Text)
        Dim lngRes As Integer
        lngRes = Put_Sys_ORCA2()
        Me.Close()
    End Sub

    Private Sub frmORCASetting2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.txtKeta.Text = intORCAKanjyaKeta.ToString
        Me.txtIPAdd.Text = strORCAIPAddress
    End Sub
End Class
