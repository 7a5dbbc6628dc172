''' <summary>
''' Shows the program's assembly version in a label when it loads, prefixed with バージョン, and closes
''' when OK is pressed.
''' </summary>
Public Class frmAbout
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblVersion.Text = "バージョン " & GetType(frmAbout).Assembly.GetName().Version.ToString
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
