<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHistory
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHistory))
        Me.pnlTitle = New System.Windows.Forms.Panel()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlScroll = New System.Windows.Forms.Panel()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlButtom = New System.Windows.Forms.Panel()
        Me.btnNoScroll = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboSort = New System.Windows.Forms.ComboBox()
        Me.btnScroll = New System.Windows.Forms.Button()
        Me.pnlScreen = New System.Windows.Forms.Panel()
        Me.pnlTitle.SuspendLayout()
        Me.pnlButtom.SuspendLayout()
        Me.pnlScreen.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTitle
        '
        Me.pnlTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlTitle.Controls.Add(Me.lblTitle)
        Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(825, 75)
        Me.pnlTitle.TabIndex = 0
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("HGP創英角ﾎﾟｯﾌﾟ体", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Blue
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(825, 75)
        Me.lblTitle.TabIndex = 15
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlScroll
        '
        Me.pnlScroll.BackColor = System.Drawing.Color.Black
        Me.pnlScroll.Location = New System.Drawing.Point(0, 0)
        Me.pnlScroll.Name = "pnlScroll"
        Me.pnlScroll.Size = New System.Drawing.Size(347, 264)
        Me.pnlScroll.TabIndex = 1
        '
        'Timer
        '
        Me.Timer.Interval = 10
        '
        'pnlButtom
        '
        Me.pnlButtom.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlButtom.Controls.Add(Me.btnNoScroll)
        Me.pnlButtom.Controls.Add(Me.Label1)
        Me.pnlButtom.Controls.Add(Me.cboSort)
        Me.pnlButtom.Controls.Add(Me.btnScroll)
        Me.pnlButtom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtom.Location = New System.Drawing.Point(0, 504)
        Me.pnlButtom.Name = "pnlButtom"
        Me.pnlButtom.Size = New System.Drawing.Size(825, 48)
        Me.pnlButtom.TabIndex = 2
        '
        'btnNoScroll
        '
        Me.btnNoScroll.Location = New System.Drawing.Point(272, 13)
        Me.btnNoScroll.Name = "btnNoScroll"
        Me.btnNoScroll.Size = New System.Drawing.Size(75, 23)
        Me.btnNoScroll.TabIndex = 7
        Me.btnNoScroll.Text = "一括表示"
        Me.btnNoScroll.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "表示順"
        '
        'cboSort
        '
        Me.cboSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSort.FormattingEnabled = True
        Me.cboSort.Location = New System.Drawing.Point(59, 15)
        Me.cboSort.Name = "cboSort"
        Me.cboSort.Size = New System.Drawing.Size(126, 20)
        Me.cboSort.TabIndex = 5
        '
        'btnScroll
        '
        Me.btnScroll.Location = New System.Drawing.Point(191, 13)
        Me.btnScroll.Name = "btnScroll"
        Me.btnScroll.Size = New System.Drawing.Size(75, 23)
        Me.btnScroll.TabIndex = 4
        Me.btnScroll.Text = "スクロール"
        Me.btnScroll.UseVisualStyleBackColor = True
        '
        'pnlScreen
        '
        Me.pnlScreen.BackColor = System.Drawing.Color.Black
        Me.pnlScreen.Controls.Add(Me.pnlScroll)
        Me.pnlScreen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlScreen.Location = New System.Drawing.Point(0, 75)
        Me.pnlScreen.Name = "pnlScreen"
        Me.pnlScreen.Size = New System.Drawing.Size(825, 429)
        Me.pnlScreen.TabIndex = 3
        '
        'frmHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(825, 552)
        Me.Controls.Add(Me.pnlScreen)
        Me.Controls.Add(Me.pnlButtom)
        Me.Controls.Add(Me.pnlTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "到達履歴"
        Me.pnlTitle.ResumeLayout(False)
        Me.pnlButtom.ResumeLayout(False)
        Me.pnlButtom.PerformLayout()
        Me.pnlScreen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlTitle As System.Windows.Forms.Panel
    Friend WithEvents pnlScroll As System.Windows.Forms.Panel
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents pnlButtom As System.Windows.Forms.Panel
    Friend WithEvents btnNoScroll As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSort As System.Windows.Forms.ComboBox
    Friend WithEvents btnScroll As System.Windows.Forms.Button
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlScreen As System.Windows.Forms.Panel
End Class
