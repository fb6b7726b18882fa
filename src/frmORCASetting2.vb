''' <summary>
''' A dialog for editing the shared values strORCAIPAddress and intORCAKanjyaKeta. Load copies them
''' into the text boxes. Save validates the input, writes the values back and then calls
''' Put_Sys_ORCA2. Cancel closes the dialog without changing anything.
''' </summary>
Public Class frmORCASetting2

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Empty fields and a digit count that is not a number are rejected before any global changes.
        Dim intKeta As Integer
        If Me.txtKeta.TextLength = 0 OrElse Me.txtIPAdd.Text.Length = 0 OrElse Integer.TryParse(Me.txtKeta.Text, intKeta) = False Then
            MessageBox.Show("全て指定して下さい。", "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        strORCAIPAddress = Me.txtIPAdd.Text
        ' This line is reached only after TryParse succeeds, so "8" stores 8. Any integer text
        ' passes, including "-3" or "0".
        intORCAKanjyaKeta = intKeta
        Dim intRtn As Integer
        ' Both shared values are assigned before Put_Sys_ORCA2 runs.
        intRtn = Put_Sys_ORCA2()
        Me.Close()
    End Sub

    Private Sub frmORCASetting2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.txtKeta.Text = intORCAKanjyaKeta.ToString
        Me.txtIPAdd.Text = strORCAIPAddress
    End Sub
End Class
