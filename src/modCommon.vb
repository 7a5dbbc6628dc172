Module modCommon
    'かんたんパス関連
    Public intUserComplet As Integer
    Public intFreeDay As Integer
    Public strProductID1 As String = ""
    Public strProductID2 As String = ""
    Public intPassHoushiki As Integer
    Public strMemberHP As String = ""

    'ORCA接続設定 (Get_Sys_ORCA2 loads them from ORCA_SETTING_FILE; these are frmORCASetting2's defaults)
    Public Const ORCA_SETTING_FILE As String = "ORCASetting.txt"
    Public strORCAIPAddress As String = ""
    Public strORCAPort As String = "5432"
    Public strORCADBName As String = "orca"
    Public strORCAUser As String = "orca"
    Public strORCAPassword As String = ""

    Public strNpgsqlConnection As String
    Public NpgsqlConn As Npgsql.NpgsqlConnection
    Public NpgsqlCmd As Npgsql.NpgsqlCommand
    Public NpgsqlDataRdr As Npgsql.NpgsqlDataReader

    '診療科 (index 1 to intORCAKaCount)
    Public intORCAKaCount As Integer
    Public strORCAKaCode() As String
    Public strORCAKaName() As String

    ''' <summary>
    ''' The program's folder, without a trailing separator.
    ''' </summary>
    Public Function Get_AppPath2() As String
        Get_AppPath2 = System.AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c)
    End Function

    ''' <summary>
    ''' Loads the saved ORCA connection settings, one a line: address, port, database, user,
    ''' password. Returns 0; -1 when none are saved, leaving the globals as they are.
    ''' </summary>
    Public Function Get_Sys_ORCA2() As Integer
        Dim strLine() As String

        Try
            strLine = System.IO.File.ReadAllLines(System.IO.Path.Combine(Get_AppPath2(), ORCA_SETTING_FILE))
            strORCAIPAddress = strLine(0)
            strORCAPort = strLine(1)
            strORCADBName = strLine(2)
            strORCAUser = strLine(3)
            strORCAPassword = strLine(4)
            Get_Sys_ORCA2 = 0
        Catch ex As Exception
            Get_Sys_ORCA2 = -1
        End Try
    End Function

    Public Function Create_Connection_Npgsql() As String
        Dim sbConn As New Npgsql.NpgsqlConnectionStringBuilder

        sbConn.Host = strORCAIPAddress
        sbConn.Port = CInt(Val(strORCAPort))
        sbConn.Database = strORCADBName
        sbConn.Username = strORCAUser
        sbConn.Password = strORCAPassword
        Create_Connection_Npgsql = sbConn.ConnectionString
    End Function

    ''' <summary>
    ''' Runs strSQL on NpgsqlConn and sets NpgsqlDataRdr to its reader (intMode 1, the only mode
    ''' the callers use). The reader of the query before is closed first, since one connection
    ''' carries them all. Returns 0; -1 on failure, shown in a message, with NpgsqlDataRdr left
    ''' Nothing.
    ''' </summary>
    Public Function Execute_QueryNpgSQL(ByVal strSQL As String, ByVal intMode As Integer) As Integer
        Try
            If NpgsqlDataRdr IsNot Nothing Then NpgsqlDataRdr.Close()

            NpgsqlCmd.Connection = NpgsqlConn
            NpgsqlCmd.CommandText = strSQL
            NpgsqlDataRdr = NpgsqlCmd.ExecuteReader()
            Execute_QueryNpgSQL = 0
        Catch ex As Exception
            NpgsqlDataRdr = Nothing
            Execute_QueryNpgSQL = -1
            MessageBox.Show(ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Function

    ''' <summary>
    ''' Reads ORCA's department list (tbl_syskanri, kanricd '1005': kbncd is the code, kanritbl
    ''' begins with the name) into strORCAKaCode(1..n) and strORCAKaName(1..n). Returns n; 0 when
    ''' there are none or the query fails.
    ''' </summary>
    Public Function ORCA_Get_Ka_Data() As Integer
        Dim intCnt As Integer = 0
        Dim intRtn As Integer

        Try
            NpgsqlCmd.Parameters.AddWithValue("kanricd", "1005")
            intRtn = Execute_QueryNpgSQL("SELECT kbncd,kanritbl FROM tbl_syskanri WHERE kanricd=@kanricd ORDER BY kbncd", 1)
            NpgsqlCmd.Parameters.Clear()

            If intRtn = 0 Then
                Do Until NpgsqlDataRdr.Read = False
                    intCnt += 1
                    ReDim Preserve strORCAKaCode(intCnt)
                    ReDim Preserve strORCAKaName(intCnt)
                    strORCAKaCode(intCnt) = NpgsqlDataRdr.Item("kbncd").ToString.Trim
                    ' The name is kanritbl's first field, ended by a half- or full-width space.
                    strORCAKaName(intCnt) = NpgsqlDataRdr.Item("kanritbl").ToString.Split(" "c, "　"c)(0)
                Loop
            End If
        Catch ex As Exception
            intCnt = 0
        End Try
        ORCA_Get_Ka_Data = intCnt
    End Function

    ''' <summary>
    ''' The department's name for a code, from the arrays ORCA_Get_Ka_Data filled; "" if unknown.
    ''' </summary>
    Public Function ORCA_Get_KaName(ByVal strCode As String) As String
        Dim I As Integer

        ORCA_Get_KaName = ""
        For I = 1 To intORCAKaCount
            If strORCAKaCode(I) = strCode Then
                ORCA_Get_KaName = strORCAKaName(I)
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' "20261215" gives "2026/12/15"; "99999999" (none) and "" give "".
    ''' </summary>
    Public Function Convert_ORCADate(ByVal strDate As String) As String
        Convert_ORCADate = ""
        If strDate.Length = 8 AndAlso strDate <> "99999999" Then
            Convert_ORCADate = strDate.Substring(0, 4) & "/" & strDate.Substring(4, 2) & "/" & strDate.Substring(6, 2)
        End If
    End Function

    ''' <summary>
    ''' A date in the Japanese era: "19650412" gives "S40.04.12"; "" gives "".
    ''' </summary>
    Public Function Convert_ORCADate_Wareki2(ByVal strDate As String) As String
        Dim strEraStart() As String = {"20190501", "19890108", "19261225", "19120730", "18680101"}
        Dim strEra() As String = {"R", "H", "S", "T", "M"}
        Dim I As Integer

        Convert_ORCADate_Wareki2 = ""
        If strDate.Length = 8 Then
            For I = 0 To strEraStart.Length - 1
                If strDate >= strEraStart(I) Then
                    Convert_ORCADate_Wareki2 = strEra(I) & (CInt(strDate.Substring(0, 4)) - CInt(strEraStart(I).Substring(0, 4)) + 1).ToString("00") & _
                                               "." & strDate.Substring(4, 2) & "." & strDate.Substring(6, 2)
                    Exit For
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' PostgreSQL's DOW number ("0" Sunday to "6" Saturday) as the weekday combos write it;
    ''' "" (no discharge yet) gives "".
    ''' </summary>
    Public Function Convert_Yobi(ByVal strDOW As String) As String
        Dim strYobi() As String = {"日曜", "月曜", "火曜", "水曜", "木曜", "金曜", "土曜"}

        Convert_Yobi = ""
        If strDOW.Length > 0 Then
            Convert_Yobi = strYobi(CInt(Val(strDOW)))
        End If
    End Function

    ''' <summary>
    ''' Asks for the file to save to. Returns its path; "" when the dialog is cancelled.
    ''' </summary>
    Public Function Get_FileName(ByVal strFileName As String, ByVal strInitialDir As String, _
                                 ByVal strFilter As String, ByVal strTitle As String) As String
        Using dlgSave As New SaveFileDialog
            dlgSave.FileName = strFileName
            dlgSave.InitialDirectory = strInitialDir
            dlgSave.Filter = strFilter
            dlgSave.Title = strTitle

            Get_FileName = ""
            If dlgSave.ShowDialog() = DialogResult.OK Then
                Get_FileName = dlgSave.FileName
            End If
        End Using
    End Function

    ''' <summary>
    ''' Writes the grid as CSV in Shift_JIS: the header texts, then each row, every value in
    ''' double quotes. Returns 0; -1 when the file can't be written.
    ''' </summary>
    Public Function DGV2CSV(ByVal dgv As DataGridView, ByVal strPath As String) As Integer
        Try
            Using swCSV As New System.IO.StreamWriter(strPath, False, System.Text.Encoding.GetEncoding(932))
                swCSV.WriteLine(CSV_Line(dgv.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)))
                For Each dgvRow As DataGridViewRow In dgv.Rows
                    swCSV.WriteLine(CSV_Line(dgvRow.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value))))
                Next
            End Using
            DGV2CSV = 0
        Catch ex As Exception
            DGV2CSV = -1
        End Try
    End Function

    ' One CSV line: each value in double quotes (inner quotes doubled), comma-separated.
    Private Function CSV_Line(ByVal strValues As IEnumerable(Of String)) As String
        CSV_Line = String.Join(",", strValues.Select(Function(v) """" & v.Replace("""", """""") & """"))
    End Function

    ''' <summary>
    ''' Issues the grid through the report control: from strTemplate, a copy of its sheet strSheet
    ''' for every intPageRows rows, each holding the column headers and that page's rows.
    ''' Returns 0; -1, with a message, when the template is missing.
    ''' </summary>
    Public Function DGV2EXCEL(ByVal xlsReport As VBReport.XlsReportCtrl.XlsReportCtrl, ByVal dgv As DataGridView, _
                              ByVal strTemplate As String, ByVal strSheet As String, ByVal intPageRows As Integer) As Integer
        Dim intRow As Integer, intCol As Integer

        If System.IO.File.Exists(strTemplate) = False Then
            MessageBox.Show(strTemplate & "がありません。", "発行エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return -1
        End If

        xlsReport.Start(strTemplate)
        For intRow = 0 To dgv.Rows.Count - 1
            If intRow Mod intPageRows = 0 Then
                xlsReport.PageStart(strSheet)
                For intCol = 0 To dgv.Columns.Count - 1
                    xlsReport.Cell(0, intCol, dgv.Columns(intCol).HeaderText)
                Next
            End If
            For intCol = 0 To dgv.Columns.Count - 1
                xlsReport.Cell(intRow Mod intPageRows + 1, intCol, Convert.ToString(dgv.Rows(intRow).Cells(intCol).Value))
            Next
        Next
        xlsReport.Print()
        DGV2EXCEL = 0
    End Function
End Module
