<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelect))
        Me.pnlMap = New System.Windows.Forms.Panel
        Me.lblPref47 = New System.Windows.Forms.Label
        Me.lblPref46 = New System.Windows.Forms.Label
        Me.lblPref45 = New System.Windows.Forms.Label
        Me.lblPref43 = New System.Windows.Forms.Label
        Me.lblPref44 = New System.Windows.Forms.Label
        Me.lblPref42 = New System.Windows.Forms.Label
        Me.lblPref41 = New System.Windows.Forms.Label
        Me.lblPref40 = New System.Windows.Forms.Label
        Me.lblPref39 = New System.Windows.Forms.Label
        Me.lblPref38 = New System.Windows.Forms.Label
        Me.lblPref37 = New System.Windows.Forms.Label
        Me.lblPref36 = New System.Windows.Forms.Label
        Me.lblPref35 = New System.Windows.Forms.Label
        Me.lblPref34 = New System.Windows.Forms.Label
        Me.lblPref33 = New System.Windows.Forms.Label
        Me.lblPref32 = New System.Windows.Forms.Label
        Me.lblPref31 = New System.Windows.Forms.Label
        Me.lblPref28 = New System.Windows.Forms.Label
        Me.lblPref27 = New System.Windows.Forms.Label
        Me.lblPref30 = New System.Windows.Forms.Label
        Me.lblPref26 = New System.Windows.Forms.Label
        Me.lblPref29 = New System.Windows.Forms.Label
        Me.lblPref24 = New System.Windows.Forms.Label
        Me.lblPref25 = New System.Windows.Forms.Label
        Me.lblPref23 = New System.Windows.Forms.Label
        Me.lblPref21 = New System.Windows.Forms.Label
        Me.lblPref18 = New System.Windows.Forms.Label
        Me.lblPref22 = New System.Windows.Forms.Label
        Me.lblPref19 = New System.Windows.Forms.Label
        Me.lblPref16 = New System.Windows.Forms.Label
        Me.lblPref14 = New System.Windows.Forms.Label
        Me.lblPref20 = New System.Windows.Forms.Label
        Me.lblPref13 = New System.Windows.Forms.Label
        Me.lblPref11 = New System.Windows.Forms.Label
        Me.lblPref10 = New System.Windows.Forms.Label
        Me.lblPref12 = New System.Windows.Forms.Label
        Me.lblPref8 = New System.Windows.Forms.Label
        Me.lblPref9 = New System.Windows.Forms.Label
        Me.lblPref17 = New System.Windows.Forms.Label
        Me.lblPref15 = New System.Windows.Forms.Label
        Me.lblPref7 = New System.Windows.Forms.Label
        Me.lblPref6 = New System.Windows.Forms.Label
        Me.lblPref4 = New System.Windows.Forms.Label
        Me.lblPref5 = New System.Windows.Forms.Label
        Me.lblPref3 = New System.Windows.Forms.Label
        Me.lblPref2 = New System.Windows.Forms.Label
        Me.lblPref1 = New System.Windows.Forms.Label
        Me.btnOk = New System.Windows.Forms.Button
        Me.cboJunle = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlMap.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMap
        '
        Me.pnlMap.BackColor = System.Drawing.Color.White
        Me.pnlMap.BackgroundImage = CType(resources.GetObject("pnlMap.BackgroundImage"), System.Drawing.Image)
        Me.pnlMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pnlMap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMap.Controls.Add(Me.lblPref47)
        Me.pnlMap.Controls.Add(Me.lblPref46)
        Me.pnlMap.Controls.Add(Me.lblPref45)
        Me.pnlMap.Controls.Add(Me.lblPref43)
        Me.pnlMap.Controls.Add(Me.lblPref44)
        Me.pnlMap.Controls.Add(Me.lblPref42)
        Me.pnlMap.Controls.Add(Me.lblPref41)
        Me.pnlMap.Controls.Add(Me.lblPref40)
        Me.pnlMap.Controls.Add(Me.lblPref39)
        Me.pnlMap.Controls.Add(Me.lblPref38)
        Me.pnlMap.Controls.Add(Me.lblPref37)
        Me.pnlMap.Controls.Add(Me.lblPref36)
        Me.pnlMap.Controls.Add(Me.lblPref35)
        Me.pnlMap.Controls.Add(Me.lblPref34)
        Me.pnlMap.Controls.Add(Me.lblPref33)
        Me.pnlMap.Controls.Add(Me.lblPref32)
        Me.pnlMap.Controls.Add(Me.lblPref31)
        Me.pnlMap.Controls.Add(Me.lblPref28)
        Me.pnlMap.Controls.Add(Me.lblPref27)
        Me.pnlMap.Controls.Add(Me.lblPref30)
        Me.pnlMap.Controls.Add(Me.lblPref26)
        Me.pnlMap.Controls.Add(Me.lblPref29)
        Me.pnlMap.Controls.Add(Me.lblPref24)
        Me.pnlMap.Controls.Add(Me.lblPref25)
        Me.pnlMap.Controls.Add(Me.lblPref23)
        Me.pnlMap.Controls.Add(Me.lblPref21)
        Me.pnlMap.Controls.Add(Me.lblPref18)
        Me.pnlMap.Controls.Add(Me.lblPref22)
        Me.pnlMap.Controls.Add(Me.lblPref19)
        Me.pnlMap.Controls.Add(Me.lblPref16)
        Me.pnlMap.Controls.Add(Me.lblPref14)
        Me.pnlMap.Controls.Add(Me.lblPref20)
        Me.pnlMap.Controls.Add(Me.lblPref13)
        Me.pnlMap.Controls.Add(Me.lblPref11)
        Me.pnlMap.Controls.Add(Me.lblPref10)
        Me.pnlMap.Controls.Add(Me.lblPref12)
        Me.pnlMap.Controls.Add(Me.lblPref8)
        Me.pnlMap.Controls.Add(Me.lblPref9)
        Me.pnlMap.Controls.Add(Me.lblPref17)
        Me.pnlMap.Controls.Add(Me.lblPref15)
        Me.pnlMap.Controls.Add(Me.lblPref7)
        Me.pnlMap.Controls.Add(Me.lblPref6)
        Me.pnlMap.Controls.Add(Me.lblPref4)
        Me.pnlMap.Controls.Add(Me.lblPref5)
        Me.pnlMap.Controls.Add(Me.lblPref3)
        Me.pnlMap.Controls.Add(Me.lblPref2)
        Me.pnlMap.Controls.Add(Me.lblPref1)
        Me.pnlMap.Location = New System.Drawing.Point(67, 87)
        Me.pnlMap.Name = "pnlMap"
        Me.pnlMap.Size = New System.Drawing.Size(512, 523)
        Me.pnlMap.TabIndex = 0
        '
        'lblPref47
        '
        Me.lblPref47.AutoSize = True
        Me.lblPref47.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref47.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref47.Location = New System.Drawing.Point(136, 89)
        Me.lblPref47.Name = "lblPref47"
        Me.lblPref47.Size = New System.Drawing.Size(29, 12)
        Me.lblPref47.TabIndex = 47
        Me.lblPref47.Text = "沖縄"
        '
        'lblPref46
        '
        Me.lblPref46.AutoSize = True
        Me.lblPref46.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref46.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref46.Location = New System.Drawing.Point(78, 438)
        Me.lblPref46.Name = "lblPref46"
        Me.lblPref46.Size = New System.Drawing.Size(41, 12)
        Me.lblPref46.TabIndex = 46
        Me.lblPref46.Text = "鹿児島"
        '
        'lblPref45
        '
        Me.lblPref45.AutoSize = True
        Me.lblPref45.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref45.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref45.Location = New System.Drawing.Point(112, 415)
        Me.lblPref45.Name = "lblPref45"
        Me.lblPref45.Size = New System.Drawing.Size(29, 12)
        Me.lblPref45.TabIndex = 45
        Me.lblPref45.Text = "宮崎"
        '
        'lblPref43
        '
        Me.lblPref43.AutoSize = True
        Me.lblPref43.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref43.Location = New System.Drawing.Point(85, 400)
        Me.lblPref43.Name = "lblPref43"
        Me.lblPref43.Size = New System.Drawing.Size(29, 12)
        Me.lblPref43.TabIndex = 44
        Me.lblPref43.Text = "熊本"
        '
        'lblPref44
        '
        Me.lblPref44.AutoSize = True
        Me.lblPref44.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref44.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref44.Location = New System.Drawing.Point(112, 373)
        Me.lblPref44.Name = "lblPref44"
        Me.lblPref44.Size = New System.Drawing.Size(29, 12)
        Me.lblPref44.TabIndex = 43
        Me.lblPref44.Text = "大分"
        '
        'lblPref42
        '
        Me.lblPref42.AutoSize = True
        Me.lblPref42.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref42.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref42.Location = New System.Drawing.Point(50, 390)
        Me.lblPref42.Name = "lblPref42"
        Me.lblPref42.Size = New System.Drawing.Size(29, 12)
        Me.lblPref42.TabIndex = 42
        Me.lblPref42.Text = "長崎"
        '
        'lblPref41
        '
        Me.lblPref41.AutoSize = True
        Me.lblPref41.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref41.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref41.Location = New System.Drawing.Point(66, 373)
        Me.lblPref41.Name = "lblPref41"
        Me.lblPref41.Size = New System.Drawing.Size(29, 12)
        Me.lblPref41.TabIndex = 41
        Me.lblPref41.Text = "佐賀"
        '
        'lblPref40
        '
        Me.lblPref40.AutoSize = True
        Me.lblPref40.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref40.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref40.Location = New System.Drawing.Point(78, 357)
        Me.lblPref40.Name = "lblPref40"
        Me.lblPref40.Size = New System.Drawing.Size(29, 12)
        Me.lblPref40.TabIndex = 40
        Me.lblPref40.Text = "福岡"
        '
        'lblPref39
        '
        Me.lblPref39.AutoSize = True
        Me.lblPref39.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref39.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref39.Location = New System.Drawing.Point(159, 386)
        Me.lblPref39.Name = "lblPref39"
        Me.lblPref39.Size = New System.Drawing.Size(29, 12)
        Me.lblPref39.TabIndex = 39
        Me.lblPref39.Text = "高知"
        '
        'lblPref38
        '
        Me.lblPref38.AutoSize = True
        Me.lblPref38.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref38.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref38.Location = New System.Drawing.Point(143, 357)
        Me.lblPref38.Name = "lblPref38"
        Me.lblPref38.Size = New System.Drawing.Size(29, 12)
        Me.lblPref38.TabIndex = 38
        Me.lblPref38.Text = "愛媛"
        '
        'lblPref37
        '
        Me.lblPref37.AutoSize = True
        Me.lblPref37.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref37.Location = New System.Drawing.Point(194, 360)
        Me.lblPref37.Name = "lblPref37"
        Me.lblPref37.Size = New System.Drawing.Size(29, 12)
        Me.lblPref37.TabIndex = 37
        Me.lblPref37.Text = "香川"
        '
        'lblPref36
        '
        Me.lblPref36.AutoSize = True
        Me.lblPref36.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref36.Location = New System.Drawing.Point(171, 345)
        Me.lblPref36.Name = "lblPref36"
        Me.lblPref36.Size = New System.Drawing.Size(29, 12)
        Me.lblPref36.TabIndex = 36
        Me.lblPref36.Text = "徳島"
        '
        'lblPref35
        '
        Me.lblPref35.AutoSize = True
        Me.lblPref35.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref35.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref35.Location = New System.Drawing.Point(112, 345)
        Me.lblPref35.Name = "lblPref35"
        Me.lblPref35.Size = New System.Drawing.Size(29, 12)
        Me.lblPref35.TabIndex = 35
        Me.lblPref35.Text = "山口"
        '
        'lblPref34
        '
        Me.lblPref34.AutoSize = True
        Me.lblPref34.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref34.Location = New System.Drawing.Point(143, 333)
        Me.lblPref34.Name = "lblPref34"
        Me.lblPref34.Size = New System.Drawing.Size(29, 12)
        Me.lblPref34.TabIndex = 34
        Me.lblPref34.Text = "広島"
        '
        'lblPref33
        '
        Me.lblPref33.AutoSize = True
        Me.lblPref33.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref33.Location = New System.Drawing.Point(171, 326)
        Me.lblPref33.Name = "lblPref33"
        Me.lblPref33.Size = New System.Drawing.Size(29, 12)
        Me.lblPref33.TabIndex = 33
        Me.lblPref33.Text = "岡山"
        '
        'lblPref32
        '
        Me.lblPref32.AutoSize = True
        Me.lblPref32.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref32.Location = New System.Drawing.Point(136, 315)
        Me.lblPref32.Name = "lblPref32"
        Me.lblPref32.Size = New System.Drawing.Size(29, 12)
        Me.lblPref32.TabIndex = 32
        Me.lblPref32.Text = "島根"
        '
        'lblPref31
        '
        Me.lblPref31.AutoSize = True
        Me.lblPref31.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref31.Location = New System.Drawing.Point(171, 301)
        Me.lblPref31.Name = "lblPref31"
        Me.lblPref31.Size = New System.Drawing.Size(29, 12)
        Me.lblPref31.TabIndex = 31
        Me.lblPref31.Text = "鳥取"
        '
        'lblPref28
        '
        Me.lblPref28.AutoSize = True
        Me.lblPref28.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref28.Location = New System.Drawing.Point(203, 321)
        Me.lblPref28.Name = "lblPref28"
        Me.lblPref28.Size = New System.Drawing.Size(29, 12)
        Me.lblPref28.TabIndex = 30
        Me.lblPref28.Text = "兵庫"
        '
        'lblPref27
        '
        Me.lblPref27.AutoSize = True
        Me.lblPref27.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref27.Location = New System.Drawing.Point(203, 338)
        Me.lblPref27.Name = "lblPref27"
        Me.lblPref27.Size = New System.Drawing.Size(29, 12)
        Me.lblPref27.TabIndex = 29
        Me.lblPref27.Text = "大阪"
        '
        'lblPref30
        '
        Me.lblPref30.AutoSize = True
        Me.lblPref30.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref30.Location = New System.Drawing.Point(229, 373)
        Me.lblPref30.Name = "lblPref30"
        Me.lblPref30.Size = New System.Drawing.Size(41, 12)
        Me.lblPref30.TabIndex = 28
        Me.lblPref30.Text = "和歌山"
        '
        'lblPref26
        '
        Me.lblPref26.AutoSize = True
        Me.lblPref26.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref26.Location = New System.Drawing.Point(217, 305)
        Me.lblPref26.Name = "lblPref26"
        Me.lblPref26.Size = New System.Drawing.Size(29, 12)
        Me.lblPref26.TabIndex = 27
        Me.lblPref26.Text = "京都"
        '
        'lblPref29
        '
        Me.lblPref29.AutoSize = True
        Me.lblPref29.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref29.Location = New System.Drawing.Point(238, 338)
        Me.lblPref29.Name = "lblPref29"
        Me.lblPref29.Size = New System.Drawing.Size(29, 12)
        Me.lblPref29.TabIndex = 26
        Me.lblPref29.Text = "奈良"
        '
        'lblPref24
        '
        Me.lblPref24.AutoSize = True
        Me.lblPref24.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref24.Location = New System.Drawing.Point(241, 357)
        Me.lblPref24.Name = "lblPref24"
        Me.lblPref24.Size = New System.Drawing.Size(29, 12)
        Me.lblPref24.TabIndex = 25
        Me.lblPref24.Text = "三重"
        '
        'lblPref25
        '
        Me.lblPref25.AutoSize = True
        Me.lblPref25.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref25.Location = New System.Drawing.Point(238, 321)
        Me.lblPref25.Name = "lblPref25"
        Me.lblPref25.Size = New System.Drawing.Size(29, 12)
        Me.lblPref25.TabIndex = 24
        Me.lblPref25.Text = "滋賀"
        '
        'lblPref23
        '
        Me.lblPref23.AutoSize = True
        Me.lblPref23.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref23.Location = New System.Drawing.Point(270, 321)
        Me.lblPref23.Name = "lblPref23"
        Me.lblPref23.Size = New System.Drawing.Size(29, 12)
        Me.lblPref23.TabIndex = 23
        Me.lblPref23.Text = "愛知"
        '
        'lblPref21
        '
        Me.lblPref21.AutoSize = True
        Me.lblPref21.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref21.Location = New System.Drawing.Point(252, 301)
        Me.lblPref21.Name = "lblPref21"
        Me.lblPref21.Size = New System.Drawing.Size(29, 12)
        Me.lblPref21.TabIndex = 22
        Me.lblPref21.Text = "岐阜"
        '
        'lblPref18
        '
        Me.lblPref18.AutoSize = True
        Me.lblPref18.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref18.Location = New System.Drawing.Point(226, 284)
        Me.lblPref18.Name = "lblPref18"
        Me.lblPref18.Size = New System.Drawing.Size(29, 12)
        Me.lblPref18.TabIndex = 21
        Me.lblPref18.Text = "福井"
        '
        'lblPref22
        '
        Me.lblPref22.AutoSize = True
        Me.lblPref22.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref22.Location = New System.Drawing.Point(285, 338)
        Me.lblPref22.Name = "lblPref22"
        Me.lblPref22.Size = New System.Drawing.Size(29, 12)
        Me.lblPref22.TabIndex = 20
        Me.lblPref22.Text = "静岡"
        '
        'lblPref19
        '
        Me.lblPref19.AutoSize = True
        Me.lblPref19.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref19.Location = New System.Drawing.Point(285, 305)
        Me.lblPref19.Name = "lblPref19"
        Me.lblPref19.Size = New System.Drawing.Size(29, 12)
        Me.lblPref19.TabIndex = 19
        Me.lblPref19.Text = "山梨"
        '
        'lblPref16
        '
        Me.lblPref16.AutoSize = True
        Me.lblPref16.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref16.Location = New System.Drawing.Point(265, 267)
        Me.lblPref16.Name = "lblPref16"
        Me.lblPref16.Size = New System.Drawing.Size(29, 12)
        Me.lblPref16.TabIndex = 18
        Me.lblPref16.Text = "富山"
        '
        'lblPref14
        '
        Me.lblPref14.AutoSize = True
        Me.lblPref14.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref14.Location = New System.Drawing.Point(317, 321)
        Me.lblPref14.Name = "lblPref14"
        Me.lblPref14.Size = New System.Drawing.Size(41, 12)
        Me.lblPref14.TabIndex = 17
        Me.lblPref14.Text = "神奈川"
        '
        'lblPref20
        '
        Me.lblPref20.AutoSize = True
        Me.lblPref20.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref20.Location = New System.Drawing.Point(281, 284)
        Me.lblPref20.Name = "lblPref20"
        Me.lblPref20.Size = New System.Drawing.Size(29, 12)
        Me.lblPref20.TabIndex = 16
        Me.lblPref20.Text = "長野"
        '
        'lblPref13
        '
        Me.lblPref13.AutoSize = True
        Me.lblPref13.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref13.Location = New System.Drawing.Point(317, 305)
        Me.lblPref13.Name = "lblPref13"
        Me.lblPref13.Size = New System.Drawing.Size(29, 12)
        Me.lblPref13.TabIndex = 15
        Me.lblPref13.Text = "東京"
        '
        'lblPref11
        '
        Me.lblPref11.AutoSize = True
        Me.lblPref11.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref11.Location = New System.Drawing.Point(313, 289)
        Me.lblPref11.Name = "lblPref11"
        Me.lblPref11.Size = New System.Drawing.Size(29, 12)
        Me.lblPref11.TabIndex = 14
        Me.lblPref11.Text = "埼玉"
        '
        'lblPref10
        '
        Me.lblPref10.AutoSize = True
        Me.lblPref10.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref10.Location = New System.Drawing.Point(300, 267)
        Me.lblPref10.Name = "lblPref10"
        Me.lblPref10.Size = New System.Drawing.Size(29, 12)
        Me.lblPref10.TabIndex = 13
        Me.lblPref10.Text = "群馬"
        '
        'lblPref12
        '
        Me.lblPref12.AutoSize = True
        Me.lblPref12.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref12.Location = New System.Drawing.Point(352, 305)
        Me.lblPref12.Name = "lblPref12"
        Me.lblPref12.Size = New System.Drawing.Size(29, 12)
        Me.lblPref12.TabIndex = 12
        Me.lblPref12.Text = "千葉"
        '
        'lblPref8
        '
        Me.lblPref8.AutoSize = True
        Me.lblPref8.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref8.Location = New System.Drawing.Point(352, 284)
        Me.lblPref8.Name = "lblPref8"
        Me.lblPref8.Size = New System.Drawing.Size(29, 12)
        Me.lblPref8.TabIndex = 11
        Me.lblPref8.Text = "茨城"
        '
        'lblPref9
        '
        Me.lblPref9.AutoSize = True
        Me.lblPref9.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref9.Location = New System.Drawing.Point(335, 267)
        Me.lblPref9.Name = "lblPref9"
        Me.lblPref9.Size = New System.Drawing.Size(29, 12)
        Me.lblPref9.TabIndex = 10
        Me.lblPref9.Text = "栃木"
        '
        'lblPref17
        '
        Me.lblPref17.AutoSize = True
        Me.lblPref17.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref17.Location = New System.Drawing.Point(250, 241)
        Me.lblPref17.Name = "lblPref17"
        Me.lblPref17.Size = New System.Drawing.Size(29, 12)
        Me.lblPref17.TabIndex = 9
        Me.lblPref17.Text = "石川"
        '
        'lblPref15
        '
        Me.lblPref15.AutoSize = True
        Me.lblPref15.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref15.Location = New System.Drawing.Point(285, 241)
        Me.lblPref15.Name = "lblPref15"
        Me.lblPref15.Size = New System.Drawing.Size(29, 12)
        Me.lblPref15.TabIndex = 8
        Me.lblPref15.Text = "新潟"
        '
        'lblPref7
        '
        Me.lblPref7.AutoSize = True
        Me.lblPref7.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref7.Location = New System.Drawing.Point(356, 250)
        Me.lblPref7.Name = "lblPref7"
        Me.lblPref7.Size = New System.Drawing.Size(29, 12)
        Me.lblPref7.TabIndex = 7
        Me.lblPref7.Text = "福島"
        '
        'lblPref6
        '
        Me.lblPref6.AutoSize = True
        Me.lblPref6.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref6.Location = New System.Drawing.Point(313, 208)
        Me.lblPref6.Name = "lblPref6"
        Me.lblPref6.Size = New System.Drawing.Size(29, 12)
        Me.lblPref6.TabIndex = 6
        Me.lblPref6.Text = "山形"
        '
        'lblPref4
        '
        Me.lblPref4.AutoSize = True
        Me.lblPref4.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref4.Location = New System.Drawing.Point(366, 219)
        Me.lblPref4.Name = "lblPref4"
        Me.lblPref4.Size = New System.Drawing.Size(29, 12)
        Me.lblPref4.TabIndex = 5
        Me.lblPref4.Text = "宮城"
        '
        'lblPref5
        '
        Me.lblPref5.AutoSize = True
        Me.lblPref5.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref5.Location = New System.Drawing.Point(329, 171)
        Me.lblPref5.Name = "lblPref5"
        Me.lblPref5.Size = New System.Drawing.Size(29, 12)
        Me.lblPref5.TabIndex = 4
        Me.lblPref5.Text = "秋田"
        '
        'lblPref3
        '
        Me.lblPref3.AutoSize = True
        Me.lblPref3.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref3.Location = New System.Drawing.Point(376, 180)
        Me.lblPref3.Name = "lblPref3"
        Me.lblPref3.Size = New System.Drawing.Size(29, 12)
        Me.lblPref3.TabIndex = 3
        Me.lblPref3.Text = "岩手"
        '
        'lblPref2
        '
        Me.lblPref2.AutoSize = True
        Me.lblPref2.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref2.Location = New System.Drawing.Point(347, 143)
        Me.lblPref2.Name = "lblPref2"
        Me.lblPref2.Size = New System.Drawing.Size(29, 12)
        Me.lblPref2.TabIndex = 2
        Me.lblPref2.Text = "青森"
        '
        'lblPref1
        '
        Me.lblPref1.AutoSize = True
        Me.lblPref1.BackColor = System.Drawing.Color.Moccasin
        Me.lblPref1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPref1.Location = New System.Drawing.Point(394, 64)
        Me.lblPref1.Name = "lblPref1"
        Me.lblPref1.Size = New System.Drawing.Size(41, 12)
        Me.lblPref1.TabIndex = 1
        Me.lblPref1.Text = "北海道"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(286, 32)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "決定"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'cboJunle
        '
        Me.cboJunle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJunle.FormattingEnabled = True
        Me.cboJunle.Location = New System.Drawing.Point(71, 6)
        Me.cboJunle.Name = "cboJunle"
        Me.cboJunle.Size = New System.Drawing.Size(564, 20)
        Me.cboJunle.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "項目選択"
        '
        'frmSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(647, 624)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.cboJunle)
        Me.Controls.Add(Me.pnlMap)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "選択"
        Me.pnlMap.ResumeLayout(False)
        Me.pnlMap.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlMap As System.Windows.Forms.Panel
    Friend WithEvents lblPref1 As System.Windows.Forms.Label
    Friend WithEvents lblPref14 As System.Windows.Forms.Label
    Friend WithEvents lblPref20 As System.Windows.Forms.Label
    Friend WithEvents lblPref13 As System.Windows.Forms.Label
    Friend WithEvents lblPref11 As System.Windows.Forms.Label
    Friend WithEvents lblPref10 As System.Windows.Forms.Label
    Friend WithEvents lblPref12 As System.Windows.Forms.Label
    Friend WithEvents lblPref8 As System.Windows.Forms.Label
    Friend WithEvents lblPref9 As System.Windows.Forms.Label
    Friend WithEvents lblPref17 As System.Windows.Forms.Label
    Friend WithEvents lblPref15 As System.Windows.Forms.Label
    Friend WithEvents lblPref7 As System.Windows.Forms.Label
    Friend WithEvents lblPref6 As System.Windows.Forms.Label
    Friend WithEvents lblPref4 As System.Windows.Forms.Label
    Friend WithEvents lblPref5 As System.Windows.Forms.Label
    Friend WithEvents lblPref3 As System.Windows.Forms.Label
    Friend WithEvents lblPref2 As System.Windows.Forms.Label
    Friend WithEvents lblPref28 As System.Windows.Forms.Label
    Friend WithEvents lblPref27 As System.Windows.Forms.Label
    Friend WithEvents lblPref30 As System.Windows.Forms.Label
    Friend WithEvents lblPref26 As System.Windows.Forms.Label
    Friend WithEvents lblPref29 As System.Windows.Forms.Label
    Friend WithEvents lblPref24 As System.Windows.Forms.Label
    Friend WithEvents lblPref25 As System.Windows.Forms.Label
    Friend WithEvents lblPref23 As System.Windows.Forms.Label
    Friend WithEvents lblPref21 As System.Windows.Forms.Label
    Friend WithEvents lblPref18 As System.Windows.Forms.Label
    Friend WithEvents lblPref22 As System.Windows.Forms.Label
    Friend WithEvents lblPref19 As System.Windows.Forms.Label
    Friend WithEvents lblPref16 As System.Windows.Forms.Label
    Friend WithEvents lblPref35 As System.Windows.Forms.Label
    Friend WithEvents lblPref34 As System.Windows.Forms.Label
    Friend WithEvents lblPref33 As System.Windows.Forms.Label
    Friend WithEvents lblPref32 As System.Windows.Forms.Label
    Friend WithEvents lblPref31 As System.Windows.Forms.Label
    Friend WithEvents lblPref36 As System.Windows.Forms.Label
    Friend WithEvents lblPref47 As System.Windows.Forms.Label
    Friend WithEvents lblPref46 As System.Windows.Forms.Label
    Friend WithEvents lblPref45 As System.Windows.Forms.Label
    Friend WithEvents lblPref43 As System.Windows.Forms.Label
    Friend WithEvents lblPref44 As System.Windows.Forms.Label
    Friend WithEvents lblPref42 As System.Windows.Forms.Label
    Friend WithEvents lblPref41 As System.Windows.Forms.Label
    Friend WithEvents lblPref40 As System.Windows.Forms.Label
    Friend WithEvents lblPref39 As System.Windows.Forms.Label
    Friend WithEvents lblPref38 As System.Windows.Forms.Label
    Friend WithEvents lblPref37 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents cboJunle As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
