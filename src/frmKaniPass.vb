''' <summary>
''' Licence screen shown at start. On load it records the first-start date in KaniPass.dat if that
''' file is absent, counts the trial days left from that date, and shows the product IDs. Each way
''' out leaves its answer in the shared intUserComplet before the form closes: 0 for 試用 and 1 for a
''' pass that Verify accepts. Any other close keeps the -1 set on load.
''' </summary>
Public Class frmKaniPass
    ' Holds the date (yyyyMMdd) of the first start, from which the trial days are counted.
    Private Const KANIPASS_FILE As String = "KaniPass.dat"

    Private Sub frmKaniPass_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strFile As String = System.IO.Path.Combine(Get_AppPath2(), KANIPASS_FILE)
        Dim intRest As Integer

        ' Closing the window by any way but 試用 or a passed 認証 ends the program.
        intUserComplet = -1

        ' Only the first start writes the date, so later starts keep counting from that same day.
        If System.IO.File.Exists(strFile) = False Then
            System.IO.File.WriteAllText(strFile, Date.Today.ToString("yyyyMMdd"))
        End If
        ' Example: intFreeDay 20 and a stored date 21 days ago give 20 - 21 = -1, so the trial has
        ' ended; a stored date of today gives 20 days left. A stored text not in yyyyMMdd form
        ' makes ParseExact throw.
        intRest = intFreeDay - Date.Today.Subtract(Date.ParseExact(System.IO.File.ReadAllText(strFile).Trim, "yyyyMMdd", Nothing)).Days

        lblProductID1.Text = "製品ID1：" & strProductID1
        lblProductID2.Text = "製品ID2：" & strProductID2
        ' Zero counts as ended, so with 20 free days the trial is closed on the 20th day after the
        ' first start.
        If intRest > 0 Then
            lblFreeDay.Text = "試用期間：残り" & intRest & "日（" & intFreeDay & "日間）"
        Else
            lblFreeDay.Text = "試用期間は終了しました。"
            cmdTrial.Enabled = False
        End If
    End Sub

    Private Sub cmdTrial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTrial.Click
        intUserComplet = 0
        Me.Close()
    End Sub

    Private Sub cmdPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPass.Click
        ' An empty pass is refused before Verify is called, and the form stays open.
        If txtPass.Text.Length = 0 Then
            MessageBox.Show("パスを入力して下さい。", "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Only True from Verify sets 1 and closes the form; a refusal leaves it open so another
        ' pass can be tried.
        If PassAuth.PassAuthClient.Verify(txtPass.Text, strProductID1, strProductID2, intPassHoushiki) = True Then
            intUserComplet = 1
            Me.Close()
        Else
            MessageBox.Show("パスの認証ができませんでした。", "認証エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Leaves intUserComplet at the -1 set on load.
    ''' </summary>
    Private Sub cmdEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    Private Sub lnkMemberHP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMemberHP.LinkClicked
        Try
            ' If the shell can't open strMemberHP, the message shows the address so it can be
            ' opened by hand.
            System.Diagnostics.Process.Start(strMemberHP)
        Catch ex As Exception
            MessageBox.Show("ブラウザを起動できません。" & vbCrLf & strMemberHP, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
End Class
