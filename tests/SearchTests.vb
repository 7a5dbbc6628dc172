''' <summary>
''' Tests frmMain's search over the month's admissions: its 15-row result, its weekday, department
''' and discharge filters and their order. Also tests the era, date and weekday conversions at their
''' edges.
''' </summary>
Public Class SearchTests
    <Fact>
    Public Sub Search_InpatientsOfMonth_AreCappedAtFifteenForTrial()
        Using frmStart As New frmMain
            StartMain(frmStart)
            SetAdmission(frmStart, "", "")

            ' Started as a trial, the search gives exactly 15 rows, and the group box caption
            ' shows that count.
            Assert.Equal(15, Search(frmStart).Length)
            Assert.Equal("検索結果 - 15件", frmStart.GroupBox2.Text)
            Assert.Equal({"00002", "鈴木　花子", "スズキ　ハナコ", "女", "S01.12.25", "内科", "2026/11/02", "", "月曜", ""}, RowCells(frmStart, 0))
            Assert.Equal({"00007", "渡辺　健", "ワタナベ　ケン", "男", "H31.04.30", "内科", "2026/11/07", "", "土曜", ""}, RowCells(frmStart, 2))
        End Using
    End Sub

    <Fact>
    Public Sub Search_WeekdayDepartmentAndDischargeFiltersNarrowIt()
        Using frmStart As New frmMain
            StartMain(frmStart)

            ' Current inpatients admitted on a Monday; the transferred patient 00005 is left out.
            SetAdmission(frmStart, "1-月曜", "")
            Assert.Equal({"00002", "00009", "00023", "00018"}, Search(frmStart))
            Assert.Equal("検索結果 - 4件", frmStart.GroupBox2.Text)

            ' Adding department 01 keeps only the two Monday admissions that are in 内科.
            SetAdmission(frmStart, "1-月曜", "01-内科")
            Assert.Equal({"00002", "00023"}, Search(frmStart))

            ' Discharged in the month on a Friday, in kana order.
            SetAdmission(frmStart, "", "")
            ' With chkZaiin off, discharged patients are included; the discharge range and 金曜 then
            ' pick those who left on a Friday.
            frmStart.chkZaiin.Checked = False
            frmStart.chkOrder.Checked = False
            frmStart.txtTDay1.Value = #11/1/2026#
            frmStart.txtTDay2.Value = #11/30/2026#
            frmStart.cmbTDay.Text = "5-金曜"
            Assert.Equal({"00014", "00010", "00003"}, Search(frmStart))
            Assert.Equal({"00003", "佐藤　一郎", "サトウ　イチロウ", "男", "T15.12.24", "外科", "2026/11/03", "2026/11/13", "火曜", "金曜"}, RowCells(frmStart, 2))
        End Using
    End Sub

    ''' <summary>
    ''' Each pair straddles an era change. Example: 19890108 gives H01 because 1989 - 1989 + 1 = 1,
    ''' while 19890107 falls back to Shōwa, 1989 - 1926 + 1 = 64.
    ''' </summary>
    <Theory>
    <InlineData("19120729", "M45.07.29")>
    <InlineData("19120730", "T01.07.30")>
    <InlineData("19261224", "T15.12.24")>
    <InlineData("19261225", "S01.12.25")>
    <InlineData("19890107", "S64.01.07")>
    <InlineData("19890108", "H01.01.08")>
    <InlineData("20190430", "H31.04.30")>
    <InlineData("20190501", "R01.05.01")>
    <InlineData("", "")>
    Public Sub Wareki_ChangesEraOnItsFirstDay(ByVal strDate As String, ByVal strWareki As String)
        Assert.Equal(strWareki, Convert_ORCADate_Wareki2(strDate))
    End Sub

    <Fact>
    Public Sub DatesAndWeekdays_ConvertAtTheirEdges()
        ' Convert_Yobi is checked at 0 and 6, the two ends of its seven-entry table; an empty
        ' string gives "".
        Assert.Equal("2026/12/15", Convert_ORCADate("20261215"))
        Assert.Equal("", Convert_ORCADate("99999999"))
        Assert.Equal("", Convert_ORCADate(""))
        Assert.Equal("日曜", Convert_Yobi("0"))
        Assert.Equal("土曜", Convert_Yobi("6"))
        Assert.Equal("", Convert_Yobi(""))
    End Sub
End Class
