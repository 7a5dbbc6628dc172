''' <summary>
''' Tests frmMain's start: the first start as a trial with saved database settings, and a login the
''' database refuses. Also tests saving and cancelling the ORCA settings dialog and the version in
''' the About box.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_FirstStartAsTrial_LoadsGridDepartmentsAndDates()
        Using frmStart As New frmMain
            Assert.Equal({"初回起動"}, StartMain(frmStart))
            ' 0 shows that 試用 was chosen on the licence screen.
            Assert.Equal(0, intUserComplet)
            Assert.EndsWith(" - 試用中", frmStart.Text)
            Assert.Equal(10, frmStart.dgvData.Columns.Count)
            ' Each item pairs a department code with its name, as in 01-内科.
            Assert.Equal({"01-内科", "10-外科", "13-整形外科"}, frmStart.cmbKa.Items.Cast(Of String).ToArray())
            For Each dtpDay As DateTimePicker In {frmStart.txtNDay1, frmStart.txtNDay2, frmStart.txtTDay1, frmStart.txtTDay2}
                Assert.Equal(Date.Today, dtpDay.Value.Date)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Start_WhenOrcaRefusesTheLogin_ShowsTheErrorAndSearchShowsItToo()
        ' A settings file with a wrong password is in place, so the only dialog step answers the
        ' licence screen.
        System.IO.File.WriteAllLines(System.IO.Path.Combine(Get_AppPath2(), ORCA_SETTING_FILE), {"127.0.0.1", "5432", "orca", "orca", "wrong"})

        Using frmStart As New frmMain
            Assert.Equal({"エラー"}, RunDialogs(Sub() frmStart.Show(), Sub(f) DirectCast(f, frmKaniPass).cmdTrial.PerformClick()))
            ' A search on the failed connection also gives エラー, the caption Execute_QueryNpgSQL
            ' uses for a failed query.
            Assert.Equal({"エラー"}, RunDialogs(Sub() frmStart.cmdSearch.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub Settings_SaveIsReadBackAndCancelChangesNothing()
        Using frmSetting As New frmORCASetting2
            RunDialogs(Sub() frmSetting.ShowDialog(), AddressOf SaveStandInSettings)
        End Using
        ' Clearing the address shows that the value comes back from the file and not from the
        ' global set by OK.
        strORCAIPAddress = ""
        Assert.Equal(0, Get_Sys_ORCA2())
        Assert.Equal({"127.0.0.1", "5432", "orca", "orca", "orca"}, {strORCAIPAddress, strORCAPort, strORCADBName, strORCAUser, strORCAPassword})
        ' Opening a connection built from the read-back values checks that they reach the
        ' database.
        Using connORCA As New Npgsql.NpgsqlConnection(Create_Connection_Npgsql())
            connORCA.Open()
        End Using

        Using frmSetting As New frmORCASetting2
            RunDialogs(Sub() frmSetting.ShowDialog(), _
                       Sub(f)
                           DirectCast(f, frmORCASetting2).txtIPAddress.Text = "orca-server"
                           DirectCast(f, frmORCASetting2).cmdCancel.PerformClick()
                       End Sub)
        End Using
        ' Cancel leaves both the global and the saved file at 127.0.0.1.
        Assert.Equal("127.0.0.1", strORCAIPAddress)
        Get_Sys_ORCA2()
        Assert.Equal("127.0.0.1", strORCAIPAddress)
    End Sub

    <Fact>
    Public Sub About_ShowsTheAssemblyVersion()
        Dim strVersion As String = ""

        Using frmStart As New frmMain
            StartMain(frmStart)
            RunDialogs(Sub() frmStart.mnuHelpAbout.PerformClick(), _
                       Sub(f)
                           strVersion = DirectCast(f, frmAbout).lblVersion.Text
                           DirectCast(f, frmAbout).cmdOK.PerformClick()
                       End Sub)
        End Using
        ' frmAbout reads the version from its own assembly, which is the same assembly frmMain is
        ' in.
        Assert.Equal("バージョン " & GetType(frmMain).Assembly.GetName().Version.ToString, strVersion)
    End Sub
End Class
