<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKaniPass
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblProductID1 = New System.Windows.Forms.Label()
        Me.lblProductID2 = New System.Windows.Forms.Label()
        Me.lblFreeDay = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.cmdPass = New System.Windows.Forms.Button()
        Me.lnkMemberHP = New System.Windows.Forms.LinkLabel()
        Me.cmdTrial = New System.Windows.Forms.Button()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblProductID1
        '
        Me.lblProductID1.Location = New System.Drawing.Point(12, 12)
        Me.lblProductID1.Name = "lblProductID1"
        Me.lblProductID1.Size = New System.Drawing.Size(380, 20)
        Me.lblProductID1.TabIndex = 0
        '
        'lblProductID2
        '
        Me.lblProductID2.Location = New System.Drawing.Point(12, 36)
        Me.lblProductID2.Name = "lblProductID2"
        Me.lblProductID2.Size = New System.Drawing.Size(380, 20)
        Me.lblProductID2.TabIndex = 1
        '
        'lblFreeDay
        '
        Me.lblFreeDay.Location = New System.Drawing.Point(12, 60)
        Me.lblFreeDay.Name = "lblFreeDay"
        Me.lblFreeDay.Size = New System.Drawing.Size(380, 20)
        Me.lblFreeDay.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 95)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 20)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "パス"
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(64, 92)
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(210, 22)
        Me.txtPass.TabIndex = 4
        '
        'cmdPass
        '
        Me.cmdPass.Location = New System.Drawing.Point(282, 86)
        Me.cmdPass.Name = "cmdPass"
        Me.cmdPass.Size = New System.Drawing.Size(111, 34)
        Me.cmdPass.TabIndex = 5
        Me.cmdPass.Text = "認証(&A)"
        Me.cmdPass.UseVisualStyleBackColor = True
        '
        'lnkMemberHP
        '
        Me.lnkMemberHP.Location = New System.Drawing.Point(12, 130)
        Me.lnkMemberHP.Name = "lnkMemberHP"
        Me.lnkMemberHP.Size = New System.Drawing.Size(380, 20)
        Me.lnkMemberHP.TabIndex = 6
        Me.lnkMemberHP.TabStop = True
        Me.lnkMemberHP.Text = "パスの取得は会員ページへ"
        '
        'cmdTrial
        '
        Me.cmdTrial.Location = New System.Drawing.Point(160, 160)
        Me.cmdTrial.Name = "cmdTrial"
        Me.cmdTrial.Size = New System.Drawing.Size(111, 38)
        Me.cmdTrial.TabIndex = 7
        Me.cmdTrial.Text = "試用(&T)"
        Me.cmdTrial.UseVisualStyleBackColor = True
        '
        'cmdEnd
        '
        Me.cmdEnd.Location = New System.Drawing.Point(282, 160)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(111, 38)
        Me.cmdEnd.TabIndex = 8
        Me.cmdEnd.Text = "終了(&X)"
        Me.cmdEnd.UseVisualStyleBackColor = True
        '
        'frmKaniPass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(405, 210)
        Me.Controls.Add(Me.lblProductID1)
        Me.Controls.Add(Me.lblProductID2)
        Me.Controls.Add(Me.lblFreeDay)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.cmdPass)
        Me.Controls.Add(Me.lnkMemberHP)
        Me.Controls.Add(Me.cmdTrial)
        Me.Controls.Add(Me.cmdEnd)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKaniPass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "かんたんパス認証"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProductID1 As System.Windows.Forms.Label
    Friend WithEvents lblProductID2 As System.Windows.Forms.Label
    Friend WithEvents lblFreeDay As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents cmdPass As System.Windows.Forms.Button
    Friend WithEvents lnkMemberHP As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdTrial As System.Windows.Forms.Button
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
End Class
