''' <summary>
''' Shows the application's title and version, both read from the assembly information through
''' My.Application.Info, when the dialog loads, with a Japanese label before the version; the OK
''' button only closes the dialog.
''' </summary>
Public Class frmAbout
    '---------------------------------------------------------------------------------
    '   オープン
    '---------------------------------------------------------------------------------
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.lblTitle.Text = My.Application.Info.Title
        Me.lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString
    End Sub
    '---------------------------------------------------------------------------------
    '   OK
    '---------------------------------------------------------------------------------
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
