''' <summary>
''' Searches inpatient admission history by admission date range, optional admission weekday and
''' department, and either a discharge date range or still-admitted status, then lists the hits in
''' dgvData for CSV export or an Excel report. On load the form shows the pass dialog, whose result
''' in intUserComplet decides whether the program ends, runs with capped results or runs fully. It
''' then opens the Npgsql connection, builds the ten grid columns and fills the department combo.
''' cmdSearch_Click assembles one SQL string and passes it to Set_Data, which writes each reader row
''' into cells 0–9 in the order Set_Grid created the columns. Export and print both refuse an empty
''' grid, so a search has to come first.
''' </summary>
Public Class frmMain
    Private Sub cmdEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEnd.Click
        Me.Close()
    End Sub

    Private Sub cmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOut.Click
        Dim intRtn As Integer
        Dim strFullPath As String

        ' The grid is empty before any search and also after a search with no hits, so both cases
        ' get this message.
        If dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索実行後にCSV出力を実行して下さい。", _
                            "指定エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The suggested name carries a yyyyMMdd-HHmmss timestamp, so repeated exports suggest
        ' different names unless two happen in the same second.
        strFullPath = Get_FileName("入退院日検索-" & Date.Now.ToString("yyyyMMdd-HHmmss") & ".csv", Get_AppPath2(), _
                                   "CSVファイル(*.csv)|*.csv|すべてのファイル(*.*)|*.*", "保存するファイル名の指定")
        ' An existing file is deleted before writing, so DGV2CSV always starts from no file;
        ' answering No abandons the export without writing anything.
        If System.IO.File.Exists(strFullPath) = True Then
            If MessageBox.Show("同一名のファイルがあります。削除後に実施しますか？", "削除確認", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                System.IO.File.Delete(strFullPath)
            Else
                Exit Sub
            End If
        End If

        Cursor.Current = Cursors.WaitCursor

        intRtn = DGV2CSV(dgvData, strFullPath)

        ' DGV2CSV returning 0 counts as success; any other value shows the failure message.
        If intRtn = 0 Then
            MessageBox.Show(strFullPath & "で出力しました。", "CSVファイル出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("CSVファイルに失敗しました。", "エラー発生", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Dim intRtn As Integer

        If dgvData.Rows.Count = 0 Then
            MessageBox.Show("検索を行って実行して下さい。", _
                            "入退院日曜日検索発行不可", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The report uses the .xls template beside the application, and its return value is not
        ' checked here.
        intRtn = DGV2EXCEL(XlsReportCtrl1, dgvData, Get_AppPath2() & "\入退院日曜日検索.xls", "入退院日曜日検索", 40)
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        Dim intRtn As Integer
        Dim strSQL, strSTable As String, strItem() As String
        Dim strWhere, strWSQL, strOrder As String
        Dim strZWhere As String

        ' EXTRACT(DOW) yields 0 for Sunday through 6 for Saturday; the case expression leaves
        ' tyoubi null when taiinymd is '99999999', the same value the in-hospital filter below
        ' matches.
        strSQL = "SELECT ptnum,name,kananame,sex,birthday,tbl_ptnyuinrrk.*," & _
                 "EXTRACT(DOW FROM to_date(nyuinymd,'YYYYMMDD')) as nyoubi," & _
                 "case when taiinymd<>'99999999' then EXTRACT(DOW FROM to_date(taiinymd,'YYYYMMDD')) end as tyoubi"
        strSTable = " FROM (tbl_ptnyuinrrk INNER JOIN tbl_ptinf ON tbl_ptnyuinrrk.ptid = tbl_ptinf.ptid)" & _
                    " INNER JOIN tbl_ptnum ON tbl_ptinf.ptid = tbl_ptnum.ptid"
        strOrder = ""

        'WHERE句
        strWhere = " WHERE nyuinymd>='" & txtNDay1.Value.ToString("yyyyMMdd") & _
                   "' AND nyuinymd<='" & txtNDay2.Value.ToString("yyyyMMdd") & "'"
        ' Dates are compared as yyyyMMdd text, which sorts in date order. Val reads only the
        ' combo's first character, so an entry beginning with "3" filters to DOW 3, Wednesday.
        If cmbNDay.Text.Length > 0 Then
            strWhere = strWhere & " AND EXTRACT(DOW FROM to_date(nyuinymd,'YYYYMMDD'))=" & Val(cmbNDay.Text.Substring(0, 1))
        End If
        If cmbKa.Text.Length > 0 Then
            ' Department entries are built by Set_Ka_Data as "code-name", so the text before the
            ' first hyphen is the code; single quotes are doubled to keep the SQL literal intact.
            strItem = cmbKa.Text.Split("-"c)
            strWhere = strWhere & " AND nyuinka='" & strItem(0).Replace("'", "''") & "'"

            strOrder = " ORDER BY nyuinka "
        End If
        ' Unchecked applies the discharge date range and optional discharge weekday; '99999999'
        ' sorts above any real date, so those rows fall outside the range. Checked ignores the
        ' discharge pickers and keeps only rows where both taiinymd and tenstuymd are '99999999'.
        If chkZaiin.Checked = False Then
            strWhere = strWhere & " AND taiinymd>='" & txtTDay1.Value.ToString("yyyyMMdd") & _
                       "' AND taiinymd<='" & txtTDay2.Value.ToString("yyyyMMdd") & "'"
            If cmbTDay.Text.Length > 0 Then
                strWhere = strWhere & " AND EXTRACT(DOW FROM to_date(taiinymd,'YYYYMMDD'))=" & Val(cmbTDay.Text.Substring(0, 1))
            End If
        Else
            strWhere = strWhere & " AND taiinymd='99999999' AND tenstuymd='99999999'"
        End If
        ' kananame is always the last sort key. With a department and chkOrder checked the order
        ' is nyuinka, nyuinymd, kananame; with neither it is kananame alone.
        If chkOrder.Checked = True Then
            If strOrder.Length > 0 Then
                strOrder = strOrder & " ,nyuinymd,kananame"
            Else
                strOrder = " ORDER BY nyuinymd,kananame"
            End If
        Else
            If strOrder.Length > 0 Then
                strOrder = strOrder & " ,kananame"
            Else
                strOrder = " ORDER BY kananame"
            End If
        End If
        strZWhere = ""
        ' When intUserComplet is 0, the same state in which load marks the title as a trial,
        ' results are capped at 15 rows.
        If intUserComplet = 0 Then
            strZWhere = " LIMIT 15"
        End If
        strWSQL = strSQL & strSTable & strWhere & strOrder & strZWhere
        intRtn = Set_Data(strWSQL)

        ' The count is taken from the grid after Set_Data, so it shows the rows actually loaded.
        GroupBox2.Text = "検索結果 - " & dgvData.RowCount & "件"
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Dim intRtn As Integer
            Dim ofrmKPass As frmKaniPass

            intRtn = Get_Sys_ORCA2()

            ' The manual menu item is enabled only when manual.pdf sits in the application folder,
            ' which mnuHelpManual_Click then opens.
            mnuHelpManual.Enabled = System.IO.File.Exists(Get_AppPath2() & "\manual.pdf")

            'かんたんパス関連設定
            intFreeDay = 20
            strProductID1 = "PRODUCT_ID_1"
            strProductID2 = "PRODUCT_ID_2"
            intPassHoushiki = 1
            strMemberHP = "http://www.vendor.example/pass/member_orca_nyuinday.htm"

            '簡単パス認証画面呼出
            ofrmKPass = New frmKaniPass
            ofrmKPass.ShowInTaskbar = False
            ofrmKPass.ShowDialog(Me)
            ofrmKPass.Dispose()

            ' A value of -1 ends the whole program at once with End, so nothing below runs.
            If intUserComplet = -1 Then
                End
            End If

            If intUserComplet = 0 Then
                Me.Text = Me.Text & " - 試用中"
            End If

            ' An empty address makes the settings dialog appear before the connection string is
            ' built from it.
            If strORCAIPAddress.Length = 0 Then
                MessageBox.Show("ORCAの接続設定を行って下さい。", _
                                "初回起動", MessageBoxButtons.OK, MessageBoxIcon.Information)
                frmORCASetting2.ShowDialog(Me)
            End If

            ' A failure anywhere in this sequence, including opening the connection, goes to the
            ' catch below and the form still opens.
            strNpgsqlConnection = Create_Connection_Npgsql()
            NpgsqlConn = New Npgsql.NpgsqlConnection(strNpgsqlConnection)
            NpgsqlCmd = New Npgsql.NpgsqlCommand
            NpgsqlConn.Open()

            ' All four pickers default to today, so a first search with chkZaiin unchecked looks
            ' for admissions and discharges dated today.
            txtNDay1.Value = Date.Today
            txtNDay2.Value = Date.Today
            txtTDay1.Value = Date.Today
            txtTDay2.Value = Date.Today

            ' Set_Grid must run before any search, since Set_Data writes cells by index 0 to 9.
            intRtn = Set_Grid()

            intRtn = Set_Ka_Data()

        Catch ex As Exception
            MessageBox.Show(ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub mnuFileEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFileEnd.Click
        Me.Close()
    End Sub

    Private Sub mnuToolORCA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolORCA.Click
        Dim frmORCASetting As New frmORCASetting2

        frmORCASetting.ShowInTaskbar = False
        frmORCASetting.ShowDialog(Me)
        frmORCASetting.Dispose()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim ofrmAbout As New frmAbout

        ofrmAbout.ShowInTaskbar = False
        ofrmAbout.ShowDialog(Me)
        ofrmAbout.Dispose()
    End Sub

    Private Sub mnuHelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpManual.Click
        System.Diagnostics.Process.Start(Get_AppPath2() & "\manual.pdf")
    End Sub

    Private Function Set_Data(ByVal strWSQL As String) As Integer
        Dim I As Integer, intRow As Integer
        Dim strWork As String
        Dim intRtn As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            With dgvData
                .Visible = False

                ' DataGrid クリア
                If .Rows.Count > 0 Then
                    ' Rows.Count is read once when the loop starts, and removing index 0 that many
                    ' times empties the grid; the grid stays hidden while it is emptied.
                    For I = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True
            End With

            ' The grid is emptied before the query runs, so an error or an empty result leaves no
            ' stale rows behind.
            intRtn = Execute_QueryNpgSQL(strWSQL, 1)

            Cursor.Current = Cursors.WaitCursor
            ' When the reader is Nothing or has no rows, the grid stays empty.
            If NpgsqlDataRdr IsNot Nothing AndAlso NpgsqlDataRdr.HasRows Then
                ' intRow starts at -1, so after each Rows.Add it holds the index of the row just
                ' added.
                intRow = -1
                With dgvData
                    Do Until NpgsqlDataRdr.Read = False
                        intRow += 1
                        ' DataGrid セット
                        .Rows.Add()

                        .Rows(intRow).Cells(0).Value = NpgsqlDataRdr.Item("ptnum").ToString.Trim
                        .Rows(intRow).Cells(1).Value = NpgsqlDataRdr.Item("name").ToString.Trim
                        .Rows(intRow).Cells(2).Value = NpgsqlDataRdr.Item("kananame").ToString.Trim
                        strWork = "男"
                        ' Only "2" gives 女; any other value, blank included, is shown as 男.
                        If NpgsqlDataRdr.Item("sex").ToString.Trim = "2" Then
                            strWork = "女"
                        End If
                        .Rows(intRow).Cells(3).Value = strWork
                        ' Birthday and dates go through the Convert_ORCADate helpers and weekdays
                        ' through Convert_Yobi, so the cells hold display text rather than raw
                        ' column values.
                        .Rows(intRow).Cells(4).Value = Convert_ORCADate_Wareki2(NpgsqlDataRdr.Item("birthday").ToString.Trim)

                        .Rows(intRow).Cells(5).Value = ORCA_Get_KaName(NpgsqlDataRdr.Item("nyuinka").ToString.Trim)

                        .Rows(intRow).Cells(6).Value = Convert_ORCADate(NpgsqlDataRdr.Item("nyuinymd").ToString.Trim)
                        .Rows(intRow).Cells(7).Value = Convert_ORCADate(NpgsqlDataRdr.Item("taiinymd").ToString.Trim)

                        .Rows(intRow).Cells(8).Value = Convert_Yobi(NpgsqlDataRdr.Item("nyoubi").ToString.Trim)
                        .Rows(intRow).Cells(9).Value = Convert_Yobi(NpgsqlDataRdr.Item("tyoubi").ToString.Trim)

                        ' DoEvents after each row keeps the window repainting while large results
                        ' load.
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                End With
            End If

        Catch ex As Exception
            ' On an exception, rows already added remain in the grid and the error text is shown.
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, _
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        Cursor.Current = Cursors.Default
    End Function

    ''' <summary>
    ''' Returns 0 when all ten columns are added and -1 if anything throws; column order and count
    ''' must match the cell indexes used in Set_Data.
    ''' </summary>
    Private Function Set_Grid() As Integer
        Dim intRtn As Integer = -1
        Dim intCnt As Integer

        Try
            Cursor.Current = Cursors.WaitCursor

            With dgvData
                .Visible = False

                ' DataGrid クリア
                If .Rows.Count > 0 Then
                    For intCnt = 1 To .Rows.Count
                        .Rows.RemoveAt(0)
                    Next
                End If

                .Visible = True
            End With

            With dgvData
                .Visible = False
                ' Hiding the grid while columns are added avoids repainting after each addition.
                .RowHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

                .Columns.Add("column1", "患者番号")
                .Columns(0).HeaderText = "患者番号"
                .Columns(0).Width = 100

                .Columns.Add("column2", "氏名")
                .Columns(1).HeaderText = "氏名"
                .Columns(1).Width = 160

                .Columns.Add("column3", "カナ氏名")
                .Columns(2).HeaderText = "カナ氏名"
                .Columns(2).Width = 140

                .Columns.Add("column4", "性")
                .Columns(3).HeaderText = "性"
                .Columns(3).Width = 40

                .Columns.Add("column5", "生年月日")
                .Columns(4).HeaderText = "生年月日"
                .Columns(4).Width = 100

                .Columns.Add("column6", "診療科")
                .Columns(5).HeaderText = "診療科"
                .Columns(5).Width = 100

                .Columns.Add("column7", "入院日")
                .Columns(6).HeaderText = "入院日"
                .Columns(6).Width = 100

                .Columns.Add("column8", "退院日")
                .Columns(7).HeaderText = "退院日"
                .Columns(7).Width = 100

                .Columns.Add("column9", "入院曜日")
                .Columns(8).HeaderText = "入院曜日"
                .Columns(8).Width = 100

                .Columns.Add("column10", "退院曜日")
                .Columns(9).HeaderText = "退院曜日"
                .Columns(9).Width = 100

                .Visible = True
            End With
            Cursor.Current = Cursors.Default

            intRtn = 0

        Catch ex As Exception
            intRtn = -1
        End Try

        Set_Grid = intRtn
    End Function

    ''' <summary>
    ''' The code and name arrays are read from index 1 up to intORCAKaCount. The combo is cleared
    ''' only when the count is positive, so a zero count leaves existing items, and any exception
    ''' leaves the combo as it was.
    ''' </summary>
    Private Function Set_Ka_Data() As Integer
        Dim I As Integer

        Try
            intORCAKaCount = ORCA_Get_Ka_Data()
            If intORCAKaCount > 0 Then
                cmbKa.Items.Clear()

                For I = 1 To intORCAKaCount
                    cmbKa.Items.Add(strORCAKaCode(I) & "-" & strORCAKaName(I))
                Next
            End If

        Catch ex As Exception

        End Try
    End Function
End Class
