Public Class OutputTests
    ''' <summary>
    ''' No weekday or department is chosen, so only the month's admission dates filter the search.
    ''' </summary>
    Private Function SearchMonth(ByVal frmStart As frmMain) As String()
        StartMain(frmStart)
        SetAdmission(frmStart, "", "")
        Return Search(frmStart)
    End Function

    ''' <summary>
    ''' The stream closes on return, so the file can be deleted while the returned book is still in
    ''' use.
    ''' </summary>
    Private Function ReadBook(ByVal strPath As String) As NPOI.HSSF.UserModel.HSSFWorkbook
        Using fs As New System.IO.FileStream(strPath, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Return New NPOI.HSSF.UserModel.HSSFWorkbook(fs)
        End Using
    End Function

    <Fact>
    Public Sub CsvAndPrint_BeforeSearch_AreRefused()
        Using frmStart As New frmMain
            StartMain(frmStart)
            ' Before any search, each button answers with its own message: 指定エラー for CSV and
            ' 入退院日曜日検索発行不可 for print.
            Assert.Equal({"指定エラー"}, RunDialogs(Sub() frmStart.cmdOut.PerformClick()))
            Assert.Equal({"入退院日曜日検索発行不可"}, RunDialogs(Sub() frmStart.cmdPrint.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub Csv_OntoAnExistingFile_AnsweredNo_LeavesTheFile()
        Dim strPath As String = ""

        Using frmStart As New frmMain
            SearchMonth(frmStart)
            ' In the save dialog, the suggested name is made to exist and Mono's own overwrite
            ' question is turned off, as if answered OK; the program's 削除確認 is then closed unanswered.
            Assert.Equal({"削除確認"}, RunDialogs(Sub() frmStart.cmdOut.PerformClick(), _
                Sub(f)
                    ' On Mono the save dialog's form keeps its SaveFileDialog in a private field
                    ' named owner; reflection reaches it to read the suggested name.
                    Dim dlgSave As SaveFileDialog = f.GetType.GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
                    strPath = System.IO.Path.Combine(Get_AppPath2(), dlgSave.FileName)
                    ' The file has to exist for the overwrite question; its content old later
                    ' shows that nothing was written over it.
                    System.IO.File.WriteAllText(strPath, "old")
                    dlgSave.OverwritePrompt = False
                    ' Accepting returns OK from the save dialog, so frmMain goes on to its own
                    ' question.
                    f.AcceptButton.PerformClick()
                End Sub))
        End Using
        Assert.Equal("old", System.IO.File.ReadAllText(strPath))
        System.IO.File.Delete(strPath)
    End Sub

    <Fact>
    Public Sub DGV2CSV_WritesHeaderAndRowsInShiftJis()
        ' GetTempFileName creates an empty file, and DGV2CSV overwrites it because it opens the
        ' file without appending.
        Dim strPath As String = System.IO.Path.GetTempFileName()
        Dim strLine() As String

        Using frmStart As New frmMain
            SearchMonth(frmStart)
            Assert.Equal(0, DGV2CSV(frmStart.dgvData, strPath))
            ' An empty path makes the StreamWriter constructor throw, which DGV2CSV turns into -1.
            Assert.Equal(-1, DGV2CSV(frmStart.dgvData, ""))
        End Using
        strLine = System.IO.File.ReadAllLines(strPath, System.Text.Encoding.GetEncoding(932))
        System.IO.File.Delete(strPath)

        ' One header line plus the 15 rows the search returns.
        Assert.Equal(16, strLine.Length)
        Assert.Equal("""患者番号"",""氏名"",""カナ氏名"",""性"",""生年月日"",""診療科"",""入院日"",""退院日"",""入院曜日"",""退院曜日""", strLine(0))
        ' The empty 退院日 and 退院曜日 still appear as "" because every value is quoted.
        Assert.Equal("""00002"",""鈴木　花子"",""スズキ　ハナコ"",""女"",""S01.12.25"",""内科"",""2026/11/02"","""",""月曜"",""""", strLine(1))
    End Sub

    <Fact>
    Public Sub Print_AfterSearch_WritesTheGridAsReport()
        Dim strDir As String = Get_AppPath2()
        Dim strBook As String
        Dim shPage As NPOI.SS.UserModel.ISheet

        ' Old books are removed first so that Single finds only the one this print writes, named
        ' after the sheet and the time.
        For Each strOld As String In System.IO.Directory.GetFiles(strDir, "入退院日曜日検索-*.xls")
            System.IO.File.Delete(strOld)
        Next
        Using frmStart As New frmMain
            SearchMonth(frmStart)
            Assert.Equal({"発行"}, RunDialogs(Sub() frmStart.cmdPrint.PerformClick()))
        End Using
        strBook = System.IO.Directory.GetFiles(strDir, "入退院日曜日検索-*.xls").Single()
        ' Sheet 0 is the first page, because Print removed the template's own sheet before
        ' writing.
        shPage = ReadBook(strBook).GetSheetAt(0)
        System.IO.File.Delete(strBook)

        ' LastRowNum 15 is the header in row 0 and the 15 rows in rows 1 to 15, all on the first
        ' sheet.
        Assert.Equal(15, shPage.LastRowNum)
        Assert.Equal("患者番号", shPage.GetRow(0).GetCell(0).StringCellValue)
        Assert.Equal("鈴木　花子", shPage.GetRow(1).GetCell(1).StringCellValue)
        Assert.Equal("月曜", shPage.GetRow(1).GetCell(8).StringCellValue)
    End Sub

    <Fact>
    Public Sub DGV2EXCEL_PagesEveryFortyRowsAndNeedsTheTemplate()
        Dim strDir As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), System.IO.Path.GetRandomFileName())
        Dim strTemplate As String = System.IO.Path.Combine(strDir, "入退院日曜日検索.xls")
        Dim wbBook As NPOI.HSSF.UserModel.HSSFWorkbook
        Dim I As Integer

        System.IO.Directory.CreateDirectory(strDir)
        System.IO.File.Copy(System.IO.Path.Combine(Get_AppPath2(), "入退院日曜日検索.xls"), strTemplate)
        Using dgvGrid As New DataGridView, xlsReport As New VBReport.XlsReportCtrl.XlsReportCtrl
            dgvGrid.AllowUserToAddRows = False
            dgvGrid.Columns.Add("column1", "患者番号")
            dgvGrid.Columns.Add("column2", "氏名")
            For I = 1 To 41
                dgvGrid.Rows.Add(I.ToString("00000"), "患者" & I)
            Next
            ' 41 rows at 40 a page: rows 0 to 39 fill sheet rows 1 to 40 of the first copy, and
            ' row 40 starts a second copy at row 40 Mod 40 + 1 = 1.
            Assert.Equal({"発行"}, RunDialogs(Sub() Assert.Equal(0, DGV2EXCEL(xlsReport, dgvGrid, strTemplate, "入退院日曜日検索", 40))))
            ' The missing template is caught before Start, so no second book is written and Single
            ' below still finds one file.
            Assert.Equal({"発行エラー"}, RunDialogs(Sub() Assert.Equal(-1, DGV2EXCEL(xlsReport, dgvGrid, strDir & "/none.xls", "入退院日曜日検索", 40))))
        End Using
        wbBook = ReadBook(System.IO.Directory.GetFiles(strDir, "入退院日曜日検索-*.xls").Single())
        System.IO.Directory.Delete(strDir, True)

        ' Two sheets, one for each page copy; the template sheet was removed by Print.
        Assert.Equal(2, wbBook.NumberOfSheets)
        Assert.Equal(40, wbBook.GetSheetAt(0).LastRowNum)
        Assert.Equal("00040", wbBook.GetSheetAt(0).GetRow(40).GetCell(0).StringCellValue)
        Assert.Equal(1, wbBook.GetSheetAt(1).LastRowNum)
        Assert.Equal("氏名", wbBook.GetSheetAt(1).GetRow(0).GetCell(1).StringCellValue)
        Assert.Equal("患者41", wbBook.GetSheetAt(1).GetRow(1).GetCell(1).StringCellValue)
    End Sub
End Class
