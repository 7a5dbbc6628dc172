''' <summary>
''' Tests the licence screen through RunDialogs. An ended trial disables 試用, and closing with 終了
''' leaves intUserComplet at -1. An empty pass is asked for, and a filled pass is refused.
''' </summary>
Public Class KaniPassTests
    ''' <summary>
    ''' Shows frmKaniPass as frmMain_Load does, with frmMain's licence settings.
    ''' </summary>
    Private Function ShowKaniPass(ByVal ParamArray actDialog() As Action(Of Form)) As List(Of String)
        ' 20 free days, so a first-start date 21 days back is one day past the end.
        intFreeDay = 20
        strProductID1 = "PRODUCT_ID_1"
        strProductID2 = "PRODUCT_ID_2"
        intPassHoushiki = 1
        Using frmPass As New frmKaniPass
            frmPass.ShowInTaskbar = False
            Return RunDialogs(Sub() frmPass.ShowDialog(), actDialog)
        End Using
    End Function

    <Fact>
    Public Sub Trial_StartedLongerAgoThanFreeDays_IsDisabledAndQuitEnds()
        Dim strFile As String = System.IO.Path.Combine(Get_AppPath2(), "KaniPass.dat")
        Dim strLabel As String = ""

        ' Writing the date before the form loads makes Load keep it instead of writing today's
        ' date.
        System.IO.File.WriteAllText(strFile, Date.Today.AddDays(-21).ToString("yyyyMMdd"))
        Try
            ShowKaniPass(Sub(f)
                             strLabel = DirectCast(f, frmKaniPass).lblFreeDay.Text
                             ' PerformClick does nothing on the disabled button, so the form stays
                             ' open for the next step, 終了.
                             DirectCast(f, frmKaniPass).cmdTrial.PerformClick()
                         End Sub, _
                         Sub(f) DirectCast(f, frmKaniPass).cmdEnd.PerformClick())
            Assert.Equal("試用期間は終了しました。", strLabel)
            Assert.Equal(-1, intUserComplet)
        Finally
            System.IO.File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub Pass_EmptyIsAskedForAndFilledIsRefused()
        Dim lstCaption As List(Of String)

        ' The first click, with the box empty, gives 入力エラー. Verify returns False for every input,
        ' so the filled pass gives 認証エラー, and the plain close keeps -1.
        lstCaption = ShowKaniPass(Sub(f) DirectCast(f, frmKaniPass).cmdPass.PerformClick(), _
                                  Sub(f)
                                      DirectCast(f, frmKaniPass).txtPass.Text = "ABCD-1234"
                                      DirectCast(f, frmKaniPass).cmdPass.PerformClick()
                                  End Sub, _
                                  Sub(f) f.Close())
        Assert.Equal({"入力エラー", "認証エラー"}, lstCaption)
        Assert.Equal(-1, intUserComplet)
    End Sub
End Class
