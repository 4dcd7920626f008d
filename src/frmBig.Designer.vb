<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBig))
        Me.lblName = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.picArrive = New System.Windows.Forms.PictureBox
        Me.lblArrive = New System.Windows.Forms.Label
        Me.lblBikou1 = New System.Windows.Forms.Label
        Me.lblBikou2 = New System.Windows.Forms.Label
        Me.txtBikou1 = New System.Windows.Forms.TextBox
        Me.txtBikou2 = New System.Windows.Forms.TextBox
        Me.picPicture1 = New System.Windows.Forms.PictureBox
        Me.picPicture2 = New System.Windows.Forms.PictureBox
        Me.picPicture3 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.picArrive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPicture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPicture3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Blue
        Me.lblName.Location = New System.Drawing.Point(6, 9)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(139, 37)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "lblName"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(8, 52)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(141, 27)
        Me.lblAddress.TabIndex = 1
        Me.lblAddress.Text = "lblAddress"
        '
        'picArrive
        '
        Me.picArrive.Image = CType(resources.GetObject("picArrive.Image"), System.Drawing.Image)
        Me.picArrive.Location = New System.Drawing.Point(12, 99)
        Me.picArrive.Name = "picArrive"
        Me.picArrive.Size = New System.Drawing.Size(78, 78)
        Me.picArrive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picArrive.TabIndex = 2
        Me.picArrive.TabStop = False
        '
        'lblArrive
        '
        Me.lblArrive.AutoSize = True
        Me.lblArrive.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblArrive.Location = New System.Drawing.Point(112, 158)
        Me.lblArrive.Name = "lblArrive"
        Me.lblArrive.Size = New System.Drawing.Size(88, 19)
        Me.lblArrive.TabIndex = 3
        Me.lblArrive.Text = "lblArrive"
        '
        'lblBikou1
        '
        Me.lblBikou1.AutoSize = True
        Me.lblBikou1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBikou1.Location = New System.Drawing.Point(12, 204)
        Me.lblBikou1.Name = "lblBikou1"
        Me.lblBikou1.Size = New System.Drawing.Size(71, 19)
        Me.lblBikou1.TabIndex = 4
        Me.lblBikou1.Text = "備考1："
        '
        'lblBikou2
        '
        Me.lblBikou2.AutoSize = True
        Me.lblBikou2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBikou2.Location = New System.Drawing.Point(451, 204)
        Me.lblBikou2.Name = "lblBikou2"
        Me.lblBikou2.Size = New System.Drawing.Size(71, 19)
        Me.lblBikou2.TabIndex = 5
        Me.lblBikou2.Text = "備考2："
        '
        'txtBikou1
        '
        Me.txtBikou1.BackColor = System.Drawing.Color.White
        Me.txtBikou1.Location = New System.Drawing.Point(12, 228)
        Me.txtBikou1.Multiline = True
        Me.txtBikou1.Name = "txtBikou1"
        Me.txtBikou1.ReadOnly = True
        Me.txtBikou1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBikou1.Size = New System.Drawing.Size(397, 156)
        Me.txtBikou1.TabIndex = 6
        '
        'txtBikou2
        '
        Me.txtBikou2.BackColor = System.Drawing.Color.White
        Me.txtBikou2.Location = New System.Drawing.Point(455, 228)
        Me.txtBikou2.Multiline = True
        Me.txtBikou2.Name = "txtBikou2"
        Me.txtBikou2.ReadOnly = True
        Me.txtBikou2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBikou2.Size = New System.Drawing.Size(397, 156)
        Me.txtBikou2.TabIndex = 7
        '
        'picPicture1
        '
        Me.picPicture1.BackColor = System.Drawing.Color.White
        Me.picPicture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPicture1.Location = New System.Drawing.Point(16, 418)
        Me.picPicture1.Name = "picPicture1"
        Me.picPicture1.Size = New System.Drawing.Size(266, 200)
        Me.picPicture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPicture1.TabIndex = 8
        Me.picPicture1.TabStop = False
        '
        'picPicture2
        '
        Me.picPicture2.BackColor = System.Drawing.Color.White
        Me.picPicture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPicture2.Location = New System.Drawing.Point(299, 418)
        Me.picPicture2.Name = "picPicture2"
        Me.picPicture2.Size = New System.Drawing.Size(270, 200)
        Me.picPicture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPicture2.TabIndex = 9
        Me.picPicture2.TabStop = False
        '
        'picPicture3
        '
        Me.picPicture3.BackColor = System.Drawing.Color.White
        Me.picPicture3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPicture3.Location = New System.Drawing.Point(586, 418)
        Me.picPicture3.Name = "picPicture3"
        Me.picPicture3.Size = New System.Drawing.Size(266, 200)
        Me.picPicture3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPicture3.TabIndex = 10
        Me.picPicture3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 399)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(306, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "※写真をクリックすると、さらに拡大されます。"
        '
        'frmBig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(864, 628)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picPicture3)
        Me.Controls.Add(Me.picPicture2)
        Me.Controls.Add(Me.picPicture1)
        Me.Controls.Add(Me.txtBikou2)
        Me.Controls.Add(Me.txtBikou1)
        Me.Controls.Add(Me.lblBikou2)
        Me.Controls.Add(Me.lblBikou1)
        Me.Controls.Add(Me.lblArrive)
        Me.Controls.Add(Me.picArrive)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "拡大表示"
        CType(Me.picArrive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPicture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPicture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPicture3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents picArrive As System.Windows.Forms.PictureBox
    Friend WithEvents lblArrive As System.Windows.Forms.Label
    Friend WithEvents lblBikou1 As System.Windows.Forms.Label
    Friend WithEvents lblBikou2 As System.Windows.Forms.Label
    Friend WithEvents txtBikou1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBikou2 As System.Windows.Forms.TextBox
    Friend WithEvents picPicture1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPicture2 As System.Windows.Forms.PictureBox
    Friend WithEvents picPicture3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
