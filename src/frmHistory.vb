' Lists the reached rows of the owner form's grid table as labels stacked on a panel, either
' rolled upward like end credits or left for the user to scroll by hand. Load counts reached rows
' against all current rows to set the title and the Complete flag. Each button rebuilds the panel
' through Setting, which reads prefecture names from the Jet database and appends per-prefecture
' and full-conquest sections. Setting reads Complete, so it relies on Load having run first. When
' rolling is chosen, the timer moves the panel up one pixel per tick.
Option Explicit On
Imports System.Data.OleDb

Public Class frmHistory

    ''' <summary>
    ''' Set only in Load, when every current row is reached; Setting reads it to decide whether to
    ''' add the congratulation section.
    ''' </summary>
    Dim Complete As Boolean = False '達成フラグ

    Private Sub frmHistory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim dt As DataTable '到達データセット用
        Dim dv As DataView '到達データセット用
        Dim Filter As String '抽出条件
        Dim Frm As frmDataShow 'データ表示フォーム
        Dim AllCount As Integer '全体の数（一覧で抹消した保存前の行は含まない）

        'スクロールバーの幅をフォームの幅に合わせる
        pnlScroll.Width = Me.ClientSize.Width - 50

        ' These texts are matched by Setting's Select Case. "No．" and "到達日" are also column names
        ' and are used there as the sort key.
        cboSort.Items.Add("No．")
        cboSort.Items.Add("都道府県")
        cboSort.Items.Add("到達日")
        cboSort.SelectedIndex = 0

        '到達データセットの作成
        Frm = DirectCast(Me.Owner, frmDataShow)
        ' Owner must be a frmDataShow whose grid is bound to a DataTable, or the casts throw.
        ' RowFilter acts on a view of its own, so the list keeps its rows, order and current row.
        dt = DirectCast(Frm.dgvMain.DataSource, DataTable)
        dv = New DataView(dt)
        Filter = "到達 = True"
        dv.RowFilter = Filter
        ' Select() with no filter returns only current rows, so the total and the filtered view
        ' count on the same basis.
        AllCount = dt.Select().Length
        ' Case 0 is tested first, so an empty table shows the "none reached" title instead of full
        ' conquest, even though 0 equals AllCount.
        Select Case dv.Count
            Case 0
                lblTitle.Text = "まだ1ヶ所も制覇していません！"
            Case AllCount
                lblTitle.Text = "全 " & AllCount & "ヶ所 完全制覇！！"
                Complete = True
            Case Else
                lblTitle.Text = dv.Count & "ヶ所 制覇！　残り " & _
                                AllCount - dv.Count & "ヶ所"
        End Select

    End Sub

    Private Sub btnNoScroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoScroll.Click
        Call Setting(False)
    End Sub

    Private Sub btnScroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScroll.Click
        Call Setting(True)
    End Sub

    '各種設定
    Private Sub Setting(ByVal Scroll As Boolean)

        ' MDB_FILE is not declared in this class; the connection is opened later and used only for
        ' prefecture-name lookups.
        Dim Cn As OleDbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                                                        "Data Source=" & MDB_FILE)
        Dim Filter As String '抽出条件
        Dim Frm As frmDataShow 'データ表示フォーム
        Dim dt As DataTable '到達データセット用
        Dim dv As DataView '到達データセット用
        Dim fntSmall As Font
        Dim fntMiddle As Font
        Dim fntLarge As Font
        Dim fntBig As Font
        Dim Cmd As OleDbCommand = Cn.CreateCommand
        ' Fonts are made anew on each call and end up on the labels; the next call frees them
        ' after removing those labels.
        fntSmall = New Font("ＭＳ Ｐ明朝", 14, FontStyle.Bold)
        fntMiddle = New Font("ＭＳ Ｐ明朝", 24 * 2, FontStyle.Bold Or FontStyle.Italic)
        fntLarge = New Font("ＭＳ Ｐ明朝", 18 * 2, FontStyle.Bold)
        fntBig = New Font("ＭＳ Ｐ明朝", 12 * 2, FontStyle.Bold)

        Frm = DirectCast(Me.Owner, frmDataShow)
        dt = DirectCast(Frm.dgvMain.DataSource, DataTable)
        dv = New DataView(dt)

        'フォームの初期設定
        pnlScreen.AutoScroll = False
        ' For rolling, the panel starts 60 pixels below the visible screen so it enters from the
        ' bottom. For manual mode it sits at the top, and the screen panel's auto scroll is
        ' switched on instead.
        If Scroll Then
            pnlScroll.Top = Me.pnlScreen.Height + 60
        Else
            pnlScroll.Top = 0
        End If
        ' Height is the layout cursor: each label is placed at Height + 60, and Height then grows.
        pnlScroll.Height = 0
        pnlScreen.AutoScroll = Not Scroll

        'スクロール・パネル上のすべてのコントロールを削除
        Dim OldFonts As New List(Of Font) '前回のフォント（ラベルを削除してから解放）
        ' Fonts are collected first and freed only after their labels are gone, so no live label
        ' keeps a disposed font.
        For i As Integer = pnlScroll.Controls.Count - 1 To 0 Step -1
            ' Removing from the end keeps the remaining indices valid. Dispose also removes it.
            OldFonts.Add(pnlScroll.Controls(i).Font)
            pnlScroll.Controls(i).Dispose()
        Next
        OldFonts.ForEach(Sub(f) f.Dispose())

        Cn.Open()

        Dim lbl As Label
        Select Case cboSort.Text
            Case "No．", "到達日"
                Dim Str As String
                '到達データの抽出と並び替え
                Filter = "到達 = True"
                dv.RowFilter = Filter
                dv.Sort = cboSort.Text
                ' OleDb binds "?" placeholders by position, so the parameter name does not matter.
                ' Parameters are cleared each pass so only one value is bound.
                For i As Integer = 0 To dv.Count - 1
                    Cmd.Parameters.Clear()
                    Cmd.CommandText = "SELECT 都道府県 FROM 都道府県 WHERE ID = ?"
                    Cmd.Parameters.AddWithValue("ID", dv.Item(i)("都道府県"))
                    Str = CStr(Cmd.ExecuteScalar)
                    'ラベル表示設定
                    lbl = New Label
                    With lbl
                        .ForeColor = System.Drawing.Color.White
                        .Font = fntSmall
                        .Text = "No." & dv.Item(i)("No．") & " " & dv.Item(i)("名称") & _
                                        vbCrLf & "　" & Str
                        If Not IsDBNull(dv.Item(i)("到達日")) Then
                            .Text = .Text & "　　" & CDate(dv.Item(i)("到達日")).ToString("yyyy年M月d日(ddd)")
                        End If
                        .Visible = True
                        ' With two rows, the labels go to y = 60 and y = 120 and Height ends at
                        ' 120. The extra 60 after the loop brings it to 180, so the last label
                        ' fits inside the panel.
                        .Location = New System.Drawing.Point(10, pnlScroll.Height + 60)
                        .AutoSize = True
                    End With
                    pnlScroll.Controls.Add(lbl)
                    '改行
                    pnlScroll.Height = pnlScroll.Height + 60
                Next
                ' Later queries in this call build the ID into the text, so no parameter may be
                ' left over.
                Cmd.Parameters.Clear()
                '改行
                pnlScroll.Height = pnlScroll.Height + 60
            Case "都道府県"
                Dim Str As String
                '到達データの抽出と並び替え
                For i As Integer = 1 To 47
                    ' Prefecture IDs are walked as 1 to 47. Each ID with any reached row gets a
                    ' yellow heading, then its rows in No. order, indented to x = 30.
                    Filter = "到達 = True AND 都道府県 = " & i
                    dv.RowFilter = Filter
                    dv.Sort = "No．"

                    '該当データが１件以上見つかったら
                    If dv.Count > 0 Then
                        ' The command is local to this call and its parameter list is empty here,
                        ' so the ID is concatenated directly.
                        Cmd.CommandText = "SELECT 都道府県 FROM 都道府県 WHERE ID = " & i
                        Str = CStr(Cmd.ExecuteScalar)
                        '都道府県を表示
                        'ラベル表示設定
                        lbl = New Label
                        With lbl
                            .ForeColor = System.Drawing.Color.Yellow
                            .Font = fntSmall
                            .Text = Str
                            .Visible = True
                            .Location = New System.Drawing.Point(10, pnlScroll.Height + 60)
                            .AutoSize = True
                        End With
                        pnlScroll.Controls.Add(lbl)
                        '改行
                        pnlScroll.Height = pnlScroll.Height + 30

                        'No.順に並べ別のラベルに表示
                        For j As Integer = 0 To dv.Count - 1
                            'ラベル表示設定
                            lbl = New Label
                            With lbl
                                .ForeColor = System.Drawing.Color.White
                                .Font = fntSmall
                                .Text = "No." & dv.Item(j)("No．") & " " & dv.Item(j)("名称") & vbCrLf
                                If Not IsDBNull(dv.Item(j)("到達日")) Then
                                    .Text = .Text & "　" & CDate(dv.Item(j)("到達日")).ToString("yyyy年M月d日(ddd)")
                                End If
                                .Visible = True
                                .Location = New System.Drawing.Point(30, pnlScroll.Height + 60)
                                .AutoSize = True
                            End With
                            pnlScroll.Controls.Add(lbl)
                            '改行
                            pnlScroll.Height = pnlScroll.Height + 60
                        Next

                    End If
                Next
                '改行
                pnlScroll.Height = pnlScroll.Height + 60

        End Select

        'その都道府県全制覇かどうか
        Dim AllCount As Integer = 0
        Dim Count As Integer = 0
        ' A second pass over the 47 IDs compares all rows of a prefecture with its reached rows,
        ' reusing the view with a new filter each time.
        For i As Integer = 1 To 47

            '今回の都道府県が含まれているデータの数
            Filter = "都道府県 = " & i
            dv.RowFilter = Filter
            AllCount = dv.Count

            '今回の都道府県を制覇しているデータの数
            Filter = "到達 = True AND 都道府県 = " & i
            dv.RowFilter = Filter
            Count = dv.Count


            '全て制覇している場合にはアピール
            If AllCount > 0 AndAlso AllCount = Count Then
                'ラベル表示設定
                lbl = New Label
                Cmd.CommandText = "SELECT 都道府県 FROM 都道府県 WHERE ID = " & i
                With lbl
                    .ForeColor = System.Drawing.Color.Red
                    .Font = fntSmall
                    .Text = CStr(Cmd.ExecuteScalar) & " 制覇！"
                    .Visible = True
                    .Location = New System.Drawing.Point(10, (pnlScroll.Height + 60))
                    .AutoSize = True
                End With
                pnlScroll.Controls.Add(lbl)
                '改行
                pnlScroll.Height = pnlScroll.Height + 30
            End If
        Next
        '改行
        pnlScroll.Height = pnlScroll.Height + 60

        Cn.Close()

        ' Complete comes from Load, so this section reflects the counts taken when the form
        ' opened, not any change since.
        If Complete Then
            '完全踏破
            lbl = New Label
            With lbl
                .ForeColor = System.Drawing.Color.SkyBlue
                .Font = fntMiddle
                .Text = "Congratulations!!" & vbCrLf
                .Visible = True
                .Location = New System.Drawing.Point(20, (pnlScroll.Height + 60))
                .AutoSize = True
            End With
            pnlScroll.Controls.Add(lbl)
            '改行
            pnlScroll.Height = pnlScroll.Height + 120
            lbl = New Label
            With lbl
                .ForeColor = System.Drawing.Color.Violet
                .Font = fntLarge
                .Text = "　　完全制覇！！"
                .Visible = True
                .Location = New System.Drawing.Point(20, (pnlScroll.Height + 60))
                .AutoSize = True
            End With
            pnlScroll.Controls.Add(lbl)
            '改行
            pnlScroll.Height = pnlScroll.Height + 120

            '完全踏破までの期間
            Dim Early As DateTime    '一番早い到達日
            Dim Late As DateTime     '一番遅い到達日
            Dim flag As Boolean = True
            ' The earliest and latest dates are scanned over every non-deleted row that has a
            ' date. The flag marks that no date has been taken yet.
            For i As Integer = 0 To dt.Rows.Count - 1
                '抹消した行は読めないため飛ばす
                If dt.Rows(i).RowState = DataRowState.Deleted Then Continue For
                If Not IsDBNull(dt.Rows(i).Item("到達日")) Then
                    If flag Then
                        Early = CDate(dt.Rows(i).Item("到達日"))
                        Late = Early
                        flag = False
                    Else
                        ' ElseIf is enough because Early never exceeds Late, so one date cannot be
                        ' below the first and above the second.
                        If CDate(dt.Rows(i).Item("到達日")) < Early Then
                            '到達日がすでにセットされている最も早い日時よりも早い場合
                            Early = CDate(dt.Rows(i).Item("到達日"))
                        ElseIf CDate(dt.Rows(i).Item("到達日")) > Late Then
                            '到達日がすでにセットされている最も遅い日時よりも遅い場合
                            Late = CDate(dt.Rows(i).Item("到達日"))
                        End If
                    End If
                End If
            Next
            ' If no row has a date, the flag stays True and the period label is left out.
            If Not flag Then
                Dim Span As Long
                ' Adding 1 counts both end days: a last visit two days after the first gives 2 + 1
                ' = 3 days.
                Span = DateDiff(DateInterval.Day, Early, Late) + 1
                'ラベル表示設定
                lbl = New Label
                With lbl
                    .ForeColor = System.Drawing.Color.Lime
                    .Font = fntBig
                    .Text = "達成に要した期間：" & vbCrLf
                    ' On a single day, only one date is shown instead of a range.
                    If Early = Late Then
                        .Text = .Text & "　" & Early
                    Else
                        .Text = .Text & "　" & Early & "　～　" & Late
                    End If
                    .Text = .Text & vbCrLf & "　　計：" & Span & " 日"
                    .Visible = True
                    .Location = New System.Drawing.Point(20, (pnlScroll.Height + 60))
                    .AutoSize = True
                End With
                pnlScroll.Controls.Add(lbl)
                '改行
                pnlScroll.Height = pnlScroll.Height + (60 + lbl.Height)
            End If
        End If

        '改行
        pnlScroll.Height = pnlScroll.Height + 60

        '背景のタイマーを使用する？
        Timer.Enabled = Scroll

        pnlScreen.Focus() 'パネルにフォーカスがあるとスクロールがバグるための処置

    End Sub

    '設定したタイマーに合わせてスクロール
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick

        ' The panel rises one pixel per tick. It stops once its bottom edge is above the top of
        ' the screen: with Height 600, that is when Top drops below -600.
        pnlScroll.Top = pnlScroll.Top - 1

        '表示が最後まで実行されたらタイマーを停止
        If pnlScroll.Top + pnlScroll.Height < 0 Then
            Timer.Enabled = False
        End If

    End Sub

End Class
