<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataShow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataShow))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.dgvMain = New System.Windows.Forms.DataGridView
        Me.lblShowMap = New System.Windows.Forms.Label
        Me.btnHistory = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblName = New System.Windows.Forms.Label
        Me.btnBig = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnArea = New System.Windows.Forms.Button
        Me.cboArea = New System.Windows.Forms.ComboBox
        Me.btnShowMap = New System.Windows.Forms.Button
        Me.btnAll = New System.Windows.Forms.Button
        Me.btnPref = New System.Windows.Forms.Button
        Me.cboPref = New System.Windows.Forms.ComboBox
        Me.btnChangeX = New System.Windows.Forms.Button
        Me.btnChangeY = New System.Windows.Forms.Button
        Me.btn_picCls3 = New System.Windows.Forms.Button
        Me.btn_picCls2 = New System.Windows.Forms.Button
        Me.btn_picCls1 = New System.Windows.Forms.Button
        Me.btn_picSet3 = New System.Windows.Forms.Button
        Me.btn_picSet2 = New System.Windows.Forms.Button
        Me.btn_picSet1 = New System.Windows.Forms.Button
        Me.btnSpace = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.cboPref2 = New System.Windows.Forms.ComboBox
        Me.chkArrive = New System.Windows.Forms.CheckBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.picPicture3 = New System.Windows.Forms.PictureBox
        Me.picPicture2 = New System.Windows.Forms.PictureBox
        Me.picPicture1 = New System.Windows.Forms.PictureBox
        Me.txtBikou2 = New System.Windows.Forms.TextBox
        Me.txtBikou1 = New System.Windows.Forms.TextBox
        Me.txtX = New System.Windows.Forms.TextBox
        Me.txtY = New System.Windows.Forms.TextBox
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.txtArriveDate = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNo = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.picPicture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPicture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPicture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SplitContainer2)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnChangeX)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnChangeY)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_picCls3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_picCls2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_picCls1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_picSet3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_picSet2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btn_picSet1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnSpace)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnDelete)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnModify)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label16)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cboPref2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.chkArrive)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnAdd)
        Me.SplitContainer1.Panel2.Controls.Add(Me.picPicture3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.picPicture2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.picPicture1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtBikou2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtBikou1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtX)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtY)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtAddress)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtArriveDate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label15)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label14)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label13)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtNo)
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtName)
        Me.SplitContainer1.Size = New System.Drawing.Size(775, 648)
        Me.SplitContainer1.SplitterDistance = 413
        Me.SplitContainer1.TabIndex = 1
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.dgvMain)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.AutoScroll = True
        Me.SplitContainer2.Panel2.Controls.Add(Me.lblShowMap)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnHistory)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer2.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnArea)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cboArea)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnShowMap)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnAll)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btnPref)
        Me.SplitContainer2.Panel2.Controls.Add(Me.cboPref)
        Me.SplitContainer2.Size = New System.Drawing.Size(775, 413)
        Me.SplitContainer2.SplitterDistance = 553
        Me.SplitContainer2.TabIndex = 0
        '
        'dgvMain
        '
        Me.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvMain.Location = New System.Drawing.Point(0, 0)
        Me.dgvMain.Name = "dgvMain"
        Me.dgvMain.RowHeadersVisible = False
        Me.dgvMain.RowTemplate.Height = 21
        Me.dgvMain.Size = New System.Drawing.Size(551, 411)
        Me.dgvMain.TabIndex = 1
        '
        'lblShowMap
        '
        Me.lblShowMap.AutoSize = True
        Me.lblShowMap.Location = New System.Drawing.Point(97, 124)
        Me.lblShowMap.Name = "lblShowMap"
        Me.lblShowMap.Size = New System.Drawing.Size(108, 36)
        Me.lblShowMap.TabIndex = 2
        Me.lblShowMap.Text = "地図を表示するには、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "１度閉じてデータを" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保存してください。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lblShowMap.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblShowMap.Visible = False
        '
        'btnHistory
        '
        Me.btnHistory.Location = New System.Drawing.Point(123, 233)
        Me.btnHistory.Name = "btnHistory"
        Me.btnHistory.Size = New System.Drawing.Size(75, 23)
        Me.btnHistory.TabIndex = 10
        Me.btnHistory.Text = "到達履歴"
        Me.btnHistory.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightYellow
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.btnBig)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 271)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 140)
        Me.Panel1.TabIndex = 9
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("ＭＳ Ｐ明朝", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.Location = New System.Drawing.Point(16, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(183, 71)
        Me.lblName.TabIndex = 8
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBig
        '
        Me.btnBig.Location = New System.Drawing.Point(70, 95)
        Me.btnBig.Name = "btnBig"
        Me.btnBig.Size = New System.Drawing.Size(75, 23)
        Me.btnBig.TabIndex = 8
        Me.btnBig.Text = "拡大表示"
        Me.btnBig.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "都道府県で検索"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "地方で検索"
        '
        'btnArea
        '
        Me.btnArea.Location = New System.Drawing.Point(123, 21)
        Me.btnArea.Name = "btnArea"
        Me.btnArea.Size = New System.Drawing.Size(75, 23)
        Me.btnArea.TabIndex = 3
        Me.btnArea.Text = "絞り込む"
        Me.btnArea.UseVisualStyleBackColor = True
        '
        'cboArea
        '
        Me.cboArea.DropDownHeight = 200
        Me.cboArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboArea.FormattingEnabled = True
        Me.cboArea.IntegralHeight = False
        Me.cboArea.ItemHeight = 12
        Me.cboArea.Location = New System.Drawing.Point(17, 23)
        Me.cboArea.Name = "cboArea"
        Me.cboArea.Size = New System.Drawing.Size(100, 20)
        Me.cboArea.TabIndex = 2
        '
        'btnShowMap
        '
        Me.btnShowMap.Location = New System.Drawing.Point(123, 98)
        Me.btnShowMap.Name = "btnShowMap"
        Me.btnShowMap.Size = New System.Drawing.Size(75, 23)
        Me.btnShowMap.TabIndex = 6
        Me.btnShowMap.Text = "地図表示"
        Me.btnShowMap.UseVisualStyleBackColor = True
        '
        'btnAll
        '
        Me.btnAll.Location = New System.Drawing.Point(123, 181)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(75, 23)
        Me.btnAll.TabIndex = 7
        Me.btnAll.Text = "全県表示"
        Me.btnAll.UseVisualStyleBackColor = True
        '
        'btnPref
        '
        Me.btnPref.Location = New System.Drawing.Point(123, 69)
        Me.btnPref.Name = "btnPref"
        Me.btnPref.Size = New System.Drawing.Size(75, 23)
        Me.btnPref.TabIndex = 5
        Me.btnPref.Text = "絞り込む"
        Me.btnPref.UseVisualStyleBackColor = True
        '
        'cboPref
        '
        Me.cboPref.DropDownHeight = 200
        Me.cboPref.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPref.FormattingEnabled = True
        Me.cboPref.IntegralHeight = False
        Me.cboPref.ItemHeight = 12
        Me.cboPref.Location = New System.Drawing.Point(17, 71)
        Me.cboPref.Name = "cboPref"
        Me.cboPref.Size = New System.Drawing.Size(100, 20)
        Me.cboPref.TabIndex = 4
        '
        'btnChangeX
        '
        Me.btnChangeX.Location = New System.Drawing.Point(224, 200)
        Me.btnChangeX.Name = "btnChangeX"
        Me.btnChangeX.Size = New System.Drawing.Size(39, 23)
        Me.btnChangeX.TabIndex = 18
        Me.btnChangeX.Text = "変換"
        Me.ToolTip.SetToolTip(Me.btnChangeX, "「○○○度○○分○○秒」" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "の値を変換します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnChangeX.UseVisualStyleBackColor = True
        '
        'btnChangeY
        '
        Me.btnChangeY.Location = New System.Drawing.Point(224, 175)
        Me.btnChangeY.Name = "btnChangeY"
        Me.btnChangeY.Size = New System.Drawing.Size(39, 23)
        Me.btnChangeY.TabIndex = 16
        Me.btnChangeY.Text = "変換"
        Me.ToolTip.SetToolTip(Me.btnChangeY, "「○○度○○分○○秒」" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "の値を変換します。")
        Me.btnChangeY.UseVisualStyleBackColor = True
        '
        'btn_picCls3
        '
        Me.btn_picCls3.Enabled = False
        Me.btn_picCls3.Location = New System.Drawing.Point(519, 192)
        Me.btn_picCls3.Name = "btn_picCls3"
        Me.btn_picCls3.Size = New System.Drawing.Size(39, 23)
        Me.btn_picCls3.TabIndex = 26
        Me.btn_picCls3.Text = "消去"
        Me.btn_picCls3.UseVisualStyleBackColor = True
        '
        'btn_picCls2
        '
        Me.btn_picCls2.Enabled = False
        Me.btn_picCls2.Location = New System.Drawing.Point(519, 118)
        Me.btn_picCls2.Name = "btn_picCls2"
        Me.btn_picCls2.Size = New System.Drawing.Size(39, 23)
        Me.btn_picCls2.TabIndex = 24
        Me.btn_picCls2.Text = "消去"
        Me.btn_picCls2.UseVisualStyleBackColor = True
        '
        'btn_picCls1
        '
        Me.btn_picCls1.Enabled = False
        Me.btn_picCls1.Location = New System.Drawing.Point(519, 44)
        Me.btn_picCls1.Name = "btn_picCls1"
        Me.btn_picCls1.Size = New System.Drawing.Size(39, 23)
        Me.btn_picCls1.TabIndex = 22
        Me.btn_picCls1.Text = "消去"
        Me.btn_picCls1.UseVisualStyleBackColor = True
        '
        'btn_picSet3
        '
        Me.btn_picSet3.Location = New System.Drawing.Point(519, 166)
        Me.btn_picSet3.Name = "btn_picSet3"
        Me.btn_picSet3.Size = New System.Drawing.Size(39, 23)
        Me.btn_picSet3.TabIndex = 25
        Me.btn_picSet3.Text = "登録"
        Me.btn_picSet3.UseVisualStyleBackColor = True
        '
        'btn_picSet2
        '
        Me.btn_picSet2.Location = New System.Drawing.Point(519, 92)
        Me.btn_picSet2.Name = "btn_picSet2"
        Me.btn_picSet2.Size = New System.Drawing.Size(39, 23)
        Me.btn_picSet2.TabIndex = 23
        Me.btn_picSet2.Text = "登録"
        Me.btn_picSet2.UseVisualStyleBackColor = True
        '
        'btn_picSet1
        '
        Me.btn_picSet1.Location = New System.Drawing.Point(519, 18)
        Me.btn_picSet1.Name = "btn_picSet1"
        Me.btn_picSet1.Size = New System.Drawing.Size(39, 23)
        Me.btn_picSet1.TabIndex = 21
        Me.btn_picSet1.Text = "登録"
        Me.btn_picSet1.UseVisualStyleBackColor = True
        '
        'btnSpace
        '
        Me.btnSpace.Location = New System.Drawing.Point(680, 92)
        Me.btnSpace.Name = "btnSpace"
        Me.btnSpace.Size = New System.Drawing.Size(75, 23)
        Me.btnSpace.TabIndex = 28
        Me.btnSpace.Text = "白紙"
        Me.btnSpace.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.ForeColor = System.Drawing.Color.Red
        Me.btnDelete.Location = New System.Drawing.Point(680, 195)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 30
        Me.btnDelete.Text = "抹消"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(680, 9)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 23)
        Me.btnModify.TabIndex = 27
        Me.btnModify.Text = "更新"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(172, 62)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 12)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "(y/m/d)"
        '
        'cboPref2
        '
        Me.cboPref2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPref2.FormattingEnabled = True
        Me.cboPref2.Location = New System.Drawing.Point(76, 102)
        Me.cboPref2.Name = "cboPref2"
        Me.cboPref2.Size = New System.Drawing.Size(142, 20)
        Me.cboPref2.TabIndex = 13
        '
        'chkArrive
        '
        Me.chkArrive.AutoSize = True
        Me.chkArrive.Location = New System.Drawing.Point(76, 54)
        Me.chkArrive.Name = "chkArrive"
        Me.chkArrive.Size = New System.Drawing.Size(15, 14)
        Me.chkArrive.TabIndex = 11
        Me.chkArrive.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(680, 119)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 29
        Me.btnAdd.Text = "新規"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'picPicture3
        '
        Me.picPicture3.BackColor = System.Drawing.Color.White
        Me.picPicture3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPicture3.Location = New System.Drawing.Point(564, 151)
        Me.picPicture3.Name = "picPicture3"
        Me.picPicture3.Size = New System.Drawing.Size(90, 68)
        Me.picPicture3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPicture3.TabIndex = 25
        Me.picPicture3.TabStop = False
        '
        'picPicture2
        '
        Me.picPicture2.BackColor = System.Drawing.Color.White
        Me.picPicture2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPicture2.Location = New System.Drawing.Point(564, 77)
        Me.picPicture2.Name = "picPicture2"
        Me.picPicture2.Size = New System.Drawing.Size(90, 68)
        Me.picPicture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPicture2.TabIndex = 24
        Me.picPicture2.TabStop = False
        '
        'picPicture1
        '
        Me.picPicture1.BackColor = System.Drawing.Color.White
        Me.picPicture1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picPicture1.Location = New System.Drawing.Point(564, 3)
        Me.picPicture1.Name = "picPicture1"
        Me.picPicture1.Size = New System.Drawing.Size(90, 68)
        Me.picPicture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPicture1.TabIndex = 23
        Me.picPicture1.TabStop = False
        '
        'txtBikou2
        '
        Me.txtBikou2.Location = New System.Drawing.Point(280, 114)
        Me.txtBikou2.MaxLength = 255
        Me.txtBikou2.Multiline = True
        Me.txtBikou2.Name = "txtBikou2"
        Me.txtBikou2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBikou2.Size = New System.Drawing.Size(220, 105)
        Me.txtBikou2.TabIndex = 20
        Me.txtBikou2.WordWrap = False
        '
        'txtBikou1
        '
        Me.txtBikou1.Location = New System.Drawing.Point(280, 3)
        Me.txtBikou1.MaxLength = 255
        Me.txtBikou1.Multiline = True
        Me.txtBikou1.Name = "txtBikou1"
        Me.txtBikou1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtBikou1.Size = New System.Drawing.Size(220, 105)
        Me.txtBikou1.TabIndex = 19
        Me.txtBikou1.WordWrap = False
        '
        'txtX
        '
        Me.txtX.Location = New System.Drawing.Point(76, 202)
        Me.txtX.Name = "txtX"
        Me.txtX.Size = New System.Drawing.Size(142, 19)
        Me.txtX.TabIndex = 17
        '
        'txtY
        '
        Me.txtY.Location = New System.Drawing.Point(76, 177)
        Me.txtY.Name = "txtY"
        Me.txtY.Size = New System.Drawing.Size(142, 19)
        Me.txtY.TabIndex = 15
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(76, 127)
        Me.txtAddress.MaxLength = 50
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAddress.Size = New System.Drawing.Size(142, 43)
        Me.txtAddress.TabIndex = 14
        '
        'txtArriveDate
        '
        Me.txtArriveDate.Location = New System.Drawing.Point(76, 77)
        Me.txtArriveDate.Name = "txtArriveDate"
        Me.txtArriveDate.Size = New System.Drawing.Size(142, 19)
        Me.txtArriveDate.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(517, 151)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(41, 12)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "写真3："
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(517, 77)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(41, 12)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "写真2："
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(233, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 24)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "備考2：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(255)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(517, 3)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "写真1："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(233, 3)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 24)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "備考1：" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(255)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(35, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 12)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "経度："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(35, 180)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 12)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "緯度："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(15, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 12)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "住所(50)："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "都道府県："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 12)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "到達日："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(35, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "到達："
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 12)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "名称(50)："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(37, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 12)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "No．："
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(76, 3)
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(142, 19)
        Me.txtNo.TabIndex = 9
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(76, 27)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(142, 19)
        Me.txtName.TabIndex = 10
        '
        'frmDataShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(775, 648)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDataShow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmDataShow"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.Panel2.PerformLayout()
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.dgvMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.picPicture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPicture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPicture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvMain As System.Windows.Forms.DataGridView
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents btnPref As System.Windows.Forms.Button
    Friend WithEvents cboPref As System.Windows.Forms.ComboBox
    Friend WithEvents btnShowMap As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnArea As System.Windows.Forms.Button
    Friend WithEvents cboArea As System.Windows.Forms.ComboBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNo As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtX As System.Windows.Forms.TextBox
    Friend WithEvents txtY As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtArriveDate As System.Windows.Forms.TextBox
    Friend WithEvents txtBikou1 As System.Windows.Forms.TextBox
    Friend WithEvents txtBikou2 As System.Windows.Forms.TextBox
    Friend WithEvents picPicture1 As System.Windows.Forms.PictureBox
    Friend WithEvents picPicture3 As System.Windows.Forms.PictureBox
    Friend WithEvents picPicture2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents chkArrive As System.Windows.Forms.CheckBox
    Friend WithEvents cboPref2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnSpace As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnBig As System.Windows.Forms.Button
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_picSet1 As System.Windows.Forms.Button
    Friend WithEvents btn_picCls3 As System.Windows.Forms.Button
    Friend WithEvents btn_picCls2 As System.Windows.Forms.Button
    Friend WithEvents btn_picCls1 As System.Windows.Forms.Button
    Friend WithEvents btn_picSet3 As System.Windows.Forms.Button
    Friend WithEvents btn_picSet2 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnHistory As System.Windows.Forms.Button
    Friend WithEvents btnChangeX As System.Windows.Forms.Button
    Friend WithEvents btnChangeY As System.Windows.Forms.Button
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents lblShowMap As System.Windows.Forms.Label
End Class
