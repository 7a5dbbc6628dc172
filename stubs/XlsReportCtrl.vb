' Stand-in for the outside Excel report control VBReport.XlsReportCtrl.XlsReportCtrl, which can't
' be had. It has only the members that frmMain's designer and DGV2EXCEL call, and does the
' spreadsheet work through NPOI. Where the control would send the report to the printer or its
' preview (a device), this stand-in writes the finished book as an .xls file beside the template.
Namespace Global.VBReport.XlsReportCtrl
    Public Enum xlCtrlMode
        xlCtrlEdit
    End Enum

    Public Class XlsReportCtrl
        Inherits UserControl

        Private m_strTemplate As String
        Private m_strSheet As String
        Private m_wbBook As HSSFWorkbook
        Private m_shPage As ISheet

        Public Property CtrlMode As xlCtrlMode

        ' Opens the template book that the pages are copied from.
        Public Sub Start(ByVal strTemplate As String)
            m_strTemplate = strTemplate
            Using fs As New System.IO.FileStream(strTemplate, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                m_wbBook = New HSSFWorkbook(fs)
            End Using
        End Sub

        ' Starts a new page: a copy of the template's sheet strSheet, named with its page number.
        Public Sub PageStart(ByVal strSheet As String)
            m_strSheet = strSheet
            m_shPage = m_wbBook.CloneSheet(m_wbBook.GetSheetIndex(strSheet))
            m_wbBook.SetSheetName(m_wbBook.GetSheetIndex(m_shPage), strSheet & " " & (m_wbBook.NumberOfSheets - 1))
        End Sub

        ' Writes a value into the current page; intRow and intCol count from 0.
        Public Sub Cell(ByVal intRow As Integer, ByVal intCol As Integer, ByVal strValue As String)
            Dim rwRow As IRow = m_shPage.GetRow(intRow)

            If rwRow Is Nothing Then rwRow = m_shPage.CreateRow(intRow)
            rwRow.CreateCell(intCol).SetCellValue(strValue)
        End Sub

        ' Issues the report: the pages, without the template's own sheet, are written to
        ' "<sheet>-yyyyMMdd-HHmmss.xls" beside the template.
        Public Sub Print()
            Dim strPath As String = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(m_strTemplate), _
                                    m_strSheet & "-" & Date.Now.ToString("yyyyMMdd-HHmmss") & ".xls")

            m_wbBook.RemoveSheetAt(m_wbBook.GetSheetIndex(m_strSheet))
            Using fs As New System.IO.FileStream(strPath, System.IO.FileMode.Create)
                m_wbBook.Write(fs)
            End Using
            MessageBox.Show(strPath & "に出力しました。", "発行", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Sub
    End Class
End Namespace
