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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlMap = New System.Windows.Forms.Panel
        Me.picMap = New System.Windows.Forms.Panel
        Me.btnRedraw = New System.Windows.Forms.Button
        Me.trbZoom = New System.Windows.Forms.TrackBar
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chkRoad = New System.Windows.Forms.CheckBox
        Me.chkTrain = New System.Windows.Forms.CheckBox
        Me.chkStation = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.dgvMain = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblName = New System.Windows.Forms.Label
        Me.btnBig = New System.Windows.Forms.Button
        Me.lblLoad = New System.Windows.Forms.Label
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.lblComplete = New System.Windows.Forms.Label
        Me.pnlMap.SuspendLayout()
        CType(Me.trbZoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMap
        '
        Me.pnlMap.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlMap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMap.Controls.Add(Me.picMap)
        Me.pnlMap.Location = New System.Drawing.Point(0, 0)
        Me.pnlMap.Name = "pnlMap"
        Me.pnlMap.Size = New System.Drawing.Size(500, 500)
        Me.pnlMap.TabIndex = 0
        '
        'picMap
        '
        Me.picMap.BackColor = System.Drawing.Color.White
        Me.picMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picMap.Location = New System.Drawing.Point(0, 0)
        Me.picMap.Name = "picMap"
        Me.picMap.Size = New System.Drawing.Size(500, 500)
        Me.picMap.TabIndex = 0
        '
        'btnRedraw
        '
        Me.btnRedraw.ForeColor = System.Drawing.Color.Blue
        Me.btnRedraw.Location = New System.Drawing.Point(29, 221)
        Me.btnRedraw.Name = "btnRedraw"
        Me.btnRedraw.Size = New System.Drawing.Size(75, 23)
        Me.btnRedraw.TabIndex = 1
        Me.btnRedraw.Text = "再描画"
        Me.btnRedraw.UseVisualStyleBackColor = True
        '
        'trbZoom
        '
        Me.trbZoom.LargeChange = 0
        Me.trbZoom.Location = New System.Drawing.Point(3, 24)
        Me.trbZoom.Maximum = 5
        Me.trbZoom.Minimum = 1
        Me.trbZoom.Name = "trbZoom"
        Me.trbZoom.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.trbZoom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.trbZoom.Size = New System.Drawing.Size(45, 123)
        Me.trbZoom.TabIndex = 1
        Me.trbZoom.TabStop = False
        Me.trbZoom.Value = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkRoad)
        Me.Panel1.Controls.Add(Me.chkTrain)
        Me.Panel1.Controls.Add(Me.chkStation)
        Me.Panel1.Controls.Add(Me.btnRedraw)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.trbZoom)
        Me.Panel1.Location = New System.Drawing.Point(507, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(135, 259)
        Me.Panel1.TabIndex = 2
        '
        'chkRoad
        '
        Me.chkRoad.AutoSize = True
        Me.chkRoad.ForeColor = System.Drawing.Color.Blue
        Me.chkRoad.Location = New System.Drawing.Point(3, 199)
        Me.chkRoad.Name = "chkRoad"
        Me.chkRoad.Size = New System.Drawing.Size(48, 16)
        Me.chkRoad.TabIndex = 6
        Me.chkRoad.Text = "道路"
        Me.chkRoad.UseVisualStyleBackColor = True
        '
        'chkTrain
        '
        Me.chkTrain.AutoSize = True
        Me.chkTrain.ForeColor = System.Drawing.Color.Blue
        Me.chkTrain.Location = New System.Drawing.Point(3, 177)
        Me.chkTrain.Name = "chkTrain"
        Me.chkTrain.Size = New System.Drawing.Size(48, 16)
        Me.chkTrain.TabIndex = 5
        Me.chkTrain.Text = "鉄道"
        Me.chkTrain.UseVisualStyleBackColor = True
        '
        'chkStation
        '
        Me.chkStation.AutoSize = True
        Me.chkStation.Location = New System.Drawing.Point(67, 177)
        Me.chkStation.Name = "chkStation"
        Me.chkStation.Size = New System.Drawing.Size(48, 16)
        Me.chkStation.TabIndex = 4
        Me.chkStation.Text = "駅名"
        Me.chkStation.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "縮小"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "拡大"
        '
        'dgvMain
        '
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.Location = New System.Drawing.Point(507, 266)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.RowTemplate.Height = 21
        Me.dgvMain.Size = New System.Drawing.Size(309, 234)
        Me.dgvMain.TabIndex = 3
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightYellow
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblName)
        Me.Panel2.Controls.Add(Me.btnBig)
        Me.Panel2.Location = New System.Drawing.Point(648, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(168, 140)
        Me.Panel2.TabIndex = 10
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(3, 24)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(160, 71)
        Me.lblName.TabIndex = 8
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBig
        '
        Me.btnBig.Location = New System.Drawing.Point(46, 101)
        Me.btnBig.Name = "btnBig"
        Me.btnBig.Size = New System.Drawing.Size(75, 23)
        Me.btnBig.TabIndex = 2
        Me.btnBig.Text = "拡大表示"
        Me.btnBig.UseVisualStyleBackColor = True
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLoad.Location = New System.Drawing.Point(12, 514)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.Size = New System.Drawing.Size(168, 19)
        Me.lblLoad.TabIndex = 11
        Me.lblLoad.Text = "データ読み込み中..."
        '
        'ProgressBar
        '
        Me.ProgressBar.Location = New System.Drawing.Point(186, 514)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(623, 19)
        Me.ProgressBar.TabIndex = 12
        '
        'lblComplete
        '
        Me.lblComplete.BackColor = System.Drawing.Color.Aquamarine
        Me.lblComplete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblComplete.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblComplete.ForeColor = System.Drawing.Color.Blue
        Me.lblComplete.Location = New System.Drawing.Point(648, 1)
        Me.lblComplete.Name = "lblComplete"
        Me.lblComplete.Size = New System.Drawing.Size(168, 116)
        Me.lblComplete.TabIndex = 13
        Me.lblComplete.Text = "鹿児島県" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "制覇"
        Me.lblComplete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblComplete.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(821, 542)
        Me.Controls.Add(Me.lblComplete)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.lblLoad)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.dgvMain)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlMap)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Form1"
        Me.pnlMap.ResumeLayout(False)
        CType(Me.trbZoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMap As System.Windows.Forms.Panel
    Friend WithEvents btnRedraw As System.Windows.Forms.Button
    Friend WithEvents trbZoom As System.Windows.Forms.TrackBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents picMap As System.Windows.Forms.Panel
    Friend WithEvents chkStation As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrain As System.Windows.Forms.CheckBox
    Friend WithEvents chkRoad As System.Windows.Forms.CheckBox
    Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents btnBig As System.Windows.Forms.Button
    Friend WithEvents lblLoad As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents lblComplete As System.Windows.Forms.Label

End Class
