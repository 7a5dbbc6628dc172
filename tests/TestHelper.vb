Module TestHelper
    ''' <summary>
    ''' Runs actRun while a timer, every 100 ms, closes an open message box (keeping its caption)
    ''' or, when none is open, posts the next of actDialog to the form opened last.
    ''' Returns the captions of the message boxes it closed.
    ''' </summary>
    Public Function RunDialogs(ByVal actRun As Action, ByVal ParamArray actDialog() As Action(Of Form)) As List(Of String)
        Dim lstCaption As New List(Of String)
        Dim intNext As Integer = 0

        Using tmrAnswer As New Timer
            tmrAnswer.Interval = 100
            AddHandler tmrAnswer.Tick, _
                Sub()
                    Dim frmLast As Form = Application.OpenForms.Cast(Of Form).LastOrDefault()
                    If frmLast Is Nothing Then Return
                    If frmLast.GetType.Name.Contains("MessageBox") Then
                        lstCaption.Add(frmLast.Text)
                        frmLast.Close()
                    ElseIf intNext < actDialog.Length Then
                        Dim actStep As Action(Of Form) = actDialog(intNext)
                        intNext += 1
                        frmLast.BeginInvoke(Sub() actStep(frmLast))
                    End If
                End Sub
            tmrAnswer.Start()
            actRun()
        End Using
        Return lstCaption
    End Function

    ''' <summary>
    ''' Fills frmORCASetting2 with the stand-in ORCA database's settings and saves them.
    ''' </summary>
    Public Sub SaveStandInSettings(ByVal frmDialog As Form)
        With DirectCast(frmDialog, frmORCASetting2)
            .txtIPAddress.Text = "127.0.0.1"
            .txtPort.Text = "5432"
            .txtDBName.Text = "orca"
            .txtUser.Text = "orca"
            .txtPassword.Text = "orca"
            .cmdOK.PerformClick()
        End With
    End Sub

    ''' <summary>
    ''' Starts frmMain as on the program's first start: 試用 on the licence screen, then the stand-in
    ''' database's settings in the ORCA settings dialog. Returns the message boxes' captions.
    ''' </summary>
    Public Function StartMain(ByVal frmStart As frmMain) As List(Of String)
        System.IO.File.Delete(System.IO.Path.Combine(Get_AppPath2(), ORCA_SETTING_FILE))
        strORCAIPAddress = ""

        Return RunDialogs(Sub() frmStart.Show(), _
                          Sub(f) DirectCast(f, frmKaniPass).cmdTrial.PerformClick(), _
                          AddressOf SaveStandInSettings)
    End Function

    ''' <summary>
    ''' Sets the admission dates to the stand-in's sample month, with a weekday and a department.
    ''' </summary>
    Public Sub SetAdmission(ByVal frmStart As frmMain, ByVal strWeekday As String, ByVal strKa As String)
        frmStart.txtNDay1.Value = #11/1/2026#
        frmStart.txtNDay2.Value = #11/30/2026#
        frmStart.cmbNDay.Text = strWeekday
        frmStart.cmbKa.Text = strKa
    End Sub

    ''' <summary>
    ''' Presses 検索 and returns the 患者番号 of each row of the grid.
    ''' </summary>
    Public Function Search(ByVal frmStart As frmMain) As String()
        Assert.Empty(RunDialogs(Sub() frmStart.cmdSearch.PerformClick()))
        Return frmStart.dgvData.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    Public Function RowCells(ByVal frmStart As frmMain, ByVal intRow As Integer) As String()
        Return frmStart.dgvData.Rows(intRow).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()
    End Function
End Module
