<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileEnd = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolORCA = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmdOut = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.chkZaiin = New System.Windows.Forms.CheckBox()
        Me.cmbTDay = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTDay2 = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTDay1 = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbNDay = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNDay2 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNDay1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.cmbKa = New WakoCombBoxEx.WakoComboBoxEx()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkOrder = New System.Windows.Forms.CheckBox()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.XlsReportCtrl1 = New VBReport.XlsReportCtrl.XlsReportCtrl()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTool, Me.mnuHelp})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(805, 26)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileEnd})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(85, 22)
        Me.mnuFile.Text = "ファイル(&F)"
        '
        'mnuFileEnd
        '
        Me.mnuFileEnd.Name = "mnuFileEnd"
        Me.mnuFileEnd.Size = New System.Drawing.Size(118, 22)
        Me.mnuFileEnd.Text = "終了(&X)"
        '
        'mnuTool
        '
        Me.mnuTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolORCA})
        Me.mnuTool.Name = "mnuTool"
        Me.mnuTool.Size = New System.Drawing.Size(74, 22)
        Me.mnuTool.Text = "ツール(&T)"
        '
        'mnuToolORCA
        '
        Me.mnuToolORCA.Name = "mnuToolORCA"
        Me.mnuToolORCA.Size = New System.Drawing.Size(152, 22)
        Me.mnuToolORCA.Text = "ORCA設定(&O)"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpManual, Me.ToolStripMenuItem1, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(75, 22)
        Me.mnuHelp.Text = "ヘルプ(&H)"
        '
        'mnuHelpManual
        '
        Me.mnuHelpManual.Name = "mnuHelpManual"
        Me.mnuHelpManual.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpManual.Text = "オンラインマニュアル(&M)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(213, 6)
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(216, 22)
        Me.mnuHelpAbout.Text = "バージョン情報(&A)"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 125.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 127.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(805, 549)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.cmdPrint)
        Me.Panel2.Controls.Add(Me.cmdOut)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(683, 130)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(119, 416)
        Me.Panel2.TabIndex = 3
        '
        'cmdOut
        '
        Me.cmdOut.Location = New System.Drawing.Point(3, 18)
        Me.cmdOut.Name = "cmdOut"
        Me.cmdOut.Size = New System.Drawing.Size(111, 38)
        Me.cmdOut.TabIndex = 0
        Me.cmdOut.Text = "CSV出力(&O)"
        Me.cmdOut.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkOrder)
        Me.GroupBox1.Controls.Add(Me.cmbKa)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.cmdSearch)
        Me.GroupBox1.Controls.Add(Me.chkZaiin)
        Me.GroupBox1.Controls.Add(Me.cmbTDay)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtTDay2)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtTDay1)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cmbNDay)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtNDay2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtNDay1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 4)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(672, 119)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'cmdSearch
        '
        Me.cmdSearch.Location = New System.Drawing.Point(554, 74)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(111, 38)
        Me.cmdSearch.TabIndex = 15
        Me.cmdSearch.Text = "検索(&S)"
        Me.cmdSearch.UseVisualStyleBackColor = True
        '
        'chkZaiin
        '
        Me.chkZaiin.AutoSize = True
        Me.chkZaiin.Checked = True
        Me.chkZaiin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZaiin.Location = New System.Drawing.Point(318, 91)
        Me.chkZaiin.Name = "chkZaiin"
        Me.chkZaiin.Size = New System.Drawing.Size(127, 19)
        Me.chkZaiin.TabIndex = 14
        Me.chkZaiin.Text = "在院患者を対象"
        Me.chkZaiin.UseVisualStyleBackColor = True
        '
        'cmbTDay
        '
        Me.cmbTDay.BackColor = System.Drawing.Color.White
        Me.cmbTDay.FormattingEnabled = True
        Me.cmbTDay.Items.AddRange(New Object() {"1-月曜", "2-火曜", "3-水曜", "4-木曜", "5-金曜", "6-土曜", "0-日曜"})
        Me.cmbTDay.Location = New System.Drawing.Point(460, 58)
        Me.cmbTDay.Name = "cmbTDay"
        Me.cmbTDay.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbTDay.OutBackColor = System.Drawing.Color.White
        Me.cmbTDay.Size = New System.Drawing.Size(84, 23)
        Me.cmbTDay.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(409, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 24)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "曜日"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTDay2
        '
        Me.txtTDay2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtTDay2.Location = New System.Drawing.Point(267, 55)
        Me.txtTDay2.Name = "txtTDay2"
        Me.txtTDay2.Size = New System.Drawing.Size(126, 22)
        Me.txtTDay2.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(234, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(36, 24)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "から"
        '
        'txtTDay1
        '
        Me.txtTDay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtTDay1.Location = New System.Drawing.Point(102, 55)
        Me.txtTDay1.Name = "txtTDay1"
        Me.txtTDay1.Size = New System.Drawing.Size(126, 22)
        Me.txtTDay1.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 24)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "退院日"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbNDay
        '
        Me.cmbNDay.BackColor = System.Drawing.Color.White
        Me.cmbNDay.FormattingEnabled = True
        Me.cmbNDay.Items.AddRange(New Object() {"1-月曜", "2-火曜", "3-水曜", "4-木曜", "5-金曜", "6-土曜", "0-日曜"})
        Me.cmbNDay.Location = New System.Drawing.Point(460, 20)
        Me.cmbNDay.Name = "cmbNDay"
        Me.cmbNDay.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbNDay.OutBackColor = System.Drawing.Color.White
        Me.cmbNDay.Size = New System.Drawing.Size(84, 23)
        Me.cmbNDay.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(409, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 24)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "曜日"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNDay2
        '
        Me.txtNDay2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtNDay2.Location = New System.Drawing.Point(267, 17)
        Me.txtNDay2.Name = "txtNDay2"
        Me.txtNDay2.Size = New System.Drawing.Size(126, 22)
        Me.txtNDay2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(234, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 24)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "から"
        '
        'txtNDay1
        '
        Me.txtNDay1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtNDay1.Location = New System.Drawing.Point(102, 17)
        Me.txtNDay1.Name = "txtNDay1"
        Me.txtNDay1.Size = New System.Drawing.Size(126, 22)
        Me.txtNDay1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "入院日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.XlsReportCtrl1)
        Me.Panel1.Controls.Add(Me.cmdEnd)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(683, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(119, 121)
        Me.Panel1.TabIndex = 1
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(3, 12)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(111, 38)
        Me.cmdEnd.TabIndex = 0
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvData)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 130)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(674, 416)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検索結果"
        '
        'dgvData
        '
        Me.dgvData.AllowUserToAddRows = False
        Me.dgvData.AllowUserToDeleteRows = False
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(3, 18)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.ReadOnly = True
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvData.Size = New System.Drawing.Size(668, 395)
        Me.dgvData.TabIndex = 0
        '
        'cmbKa
        '
        Me.cmbKa.BackColor = System.Drawing.Color.White
        Me.cmbKa.FormattingEnabled = True
        Me.cmbKa.Location = New System.Drawing.Point(102, 89)
        Me.cmbKa.Name = "cmbKa"
        Me.cmbKa.OnBackColor = System.Drawing.Color.LemonChiffon
        Me.cmbKa.OutBackColor = System.Drawing.Color.White
        Me.cmbKa.Size = New System.Drawing.Size(187, 23)
        Me.cmbKa.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(24, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 24)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "診療科"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkOrder
        '
        Me.chkOrder.AutoSize = True
        Me.chkOrder.Checked = True
        Me.chkOrder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOrder.Location = New System.Drawing.Point(460, 93)
        Me.chkOrder.Name = "chkOrder"
        Me.chkOrder.Size = New System.Drawing.Size(86, 19)
        Me.chkOrder.TabIndex = 16
        Me.chkOrder.Text = "入院日順"
        Me.chkOrder.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(3, 85)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(111, 38)
        Me.cmdPrint.TabIndex = 1
        Me.cmdPrint.Text = "発行(&P)"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'XlsReportCtrl1
        '
        Me.XlsReportCtrl1.BackColor = System.Drawing.SystemColors.Window
        Me.XlsReportCtrl1.CtrlMode = VBReport.XlsReportCtrl.xlCtrlMode.xlCtrlEdit
        Me.XlsReportCtrl1.Location = New System.Drawing.Point(26, 56)
        Me.XlsReportCtrl1.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.XlsReportCtrl1.Name = "XlsReportCtrl1"
        Me.XlsReportCtrl1.Size = New System.Drawing.Size(64, 50)
        Me.XlsReportCtrl1.TabIndex = 8
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 575)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ORCA入退院日　曜日検索"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolORCA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
    Friend WithEvents txtNDay1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtNDay2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbNDay As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbTDay As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTDay2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTDay1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents chkZaiin As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cmdOut As System.Windows.Forms.Button
    Friend WithEvents cmbKa As WakoCombBoxEx.WakoComboBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkOrder As System.Windows.Forms.CheckBox
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents XlsReportCtrl1 As VBReport.XlsReportCtrl.XlsReportCtrl
End Class
