' Shows the データ rows of one genre from a Jet database file in a grid, and lets the user edit them,
' add rows and mark rows deleted through text boxes and three photo slots. All pending changes are
' written to the database only when the form closes. Load fills a shared adapter and the grid's
' DataTable. The first Activated sets _Loaded, which lets Cell_Event start copying the current
' grid row into the editing controls. Filter, sort and delete actions change the table's
' DefaultView and then call ActiveData_Show, which re-runs Cell_Event; Err validates the controls
' before Data_Update copies them back into a DataRow, and FormClosing checks RowState and calls
' Adapter.Update.
Imports System.IO
Imports System.ComponentModel
Imports System.Data.OleDb

Public Class frmDataShow

    'テーブルアダプター
    Private Adapter As OleDbDataAdapter

    'ソート方向
    Private _direction As ListSortDirection = ListSortDirection.Descending

    'フォームロード中を判断するフラグ
    Private _Loaded As Boolean = False

    'フォームロード
    Private Sub frmDataShow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'データベースからデータを読み込む
        Dim ConStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & MDB_FILE
        Dim ActiveConnection As New OleDbConnection(ConStr)
        Dim ActiveCommand As OleDbCommand = ActiveConnection.CreateCommand
        Dim Builder As OleDbCommandBuilder
        ' One command object is reused and only its CommandText changes between queries. The
        ' adapter wraps that same command, so the last text set here (the データ query) is the one
        ' the command builder uses to generate the INSERT, UPDATE and DELETE commands when
        ' Adapter.Update runs at closing.
        Adapter = New OleDbDataAdapter(ActiveCommand)
        Builder = New OleDbCommandBuilder(Adapter)

        Dim dtb As New DataTable
        Dim dtbPref As New DataTable

        '選択ジャンル設定（フォームタイトル）
        ActiveCommand.CommandText = _
            "SELECT ジャンル FROM ジャンル WHERE ID = " & SELECTED_JUNLE
        ' The connection is opened explicitly for ExecuteScalar, while each Adapter.Fill below
        ' opens the closed connection itself and closes it again.
        ActiveConnection.Open()
        Me.Text = ActiveCommand.ExecuteScalar
        ActiveConnection.Close()

        '都道府県のロード
        Dim i As Integer
        ActiveCommand.CommandText = _
            "SELECT * FROM 都道府県 ORDER BY ID"
        Adapter.Fill(dtbPref)
        cboPref.DataSource = dtbPref
        cboPref.DisplayMember = "都道府県"
        cboPref.ValueMember = "ID"
        cboPref.SelectedIndex = 0

        'データベースからデータを読み込む
        ActiveCommand.CommandText = _
            "SELECT * FROM データ WHERE ジャンル = " & SELECTED_JUNLE & " ORDER BY 都道府県,No．"
        ' Rows arrive ordered by 都道府県 and then No．, and that is the order the grid first shows.
        Adapter.Fill(dtb)
        With dgvMain
            .DataSource = dtb
            '表示列設定
            For i = 0 To .Columns.Count - 1
                .Columns(i).Visible = False
            Next
            .Columns("No．").Visible = True
            .Columns("名称").Visible = True
            .Columns("到達").Visible = True
            .Columns("住所").Visible = True
            '読み取り専用で追加不可
            .ReadOnly = True
            .AllowUserToAddRows = False
            ' Programmatic sort mode stops the grid from sorting by the address text itself, so
            ' that dgvMain_ColumnHeaderMouseClick can sort by the hidden 都道府県 column instead.
            .Columns("住所").SortMode = DataGridViewColumnSortMode.Programmatic
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With

        '地方は手動入力
        Dim str As String() = _
            New String() {"北海道", "東北", "関東", "甲信越", "東海", "北陸", "近畿", "中国", "四国", "九州"}
        ' btnArea_Click maps each index of this array to a 都道府県 ID condition, so reordering these
        ' names requires changing its Select Case as well.
        cboArea.Items.AddRange(str)
        cboArea.SelectedIndex = 0


        With cboPref2
            .DataSource = dtbPref
            .DisplayMember = "都道府県"
            .ValueMember = "ID"
            .SelectedIndex = 0
        End With
    End Sub

    'アクティブ後実行
    Private Sub frmDataShow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        'アクティブ後1度のみ通る
        If _Loaded = True Then Exit Sub
        ' The flag is set before ActiveData_Show so that Cell_Event, which returns while _Loaded
        ' is False, fills the controls. CellEnter events raised while the grid was bound during
        ' Load were ignored by that same check.
        _Loaded = True

        dgvMain.Focus()

        'データ表示
        ActiveData_Show()

    End Sub


    '終了時の処理（データ更新）
    Private Sub frmDataShow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' This is the DataTable assigned in Load. Filters change only its DefaultView, so this
        ' loop still sees every row, including rows marked Deleted by btnDelete_Click.
        Dim TBL As DataTable = dgvMain.DataSource
        Dim Row As DataRow

        Dim boolean_Data As Boolean = False

        For Each Row In TBL.Rows
            ' Added, Modified and Deleted all count as a change, and the loop stops at the first
            ' one it finds.
            If Not Row.RowState = DataRowState.Unchanged Then

                boolean_Data = True
                Exit For
            End If
        Next

        If boolean_Data = True Then
            ' Answering No does not cancel the close, so the form closes without writing anything.
            ' Answering Yes sends each changed row through the builder-generated commands.
            If vbYes = MsgBox("データの変更点を保存しますか？", _
                    vbQuestion + vbYesNo, "保存") Then

                'データベース更新
                Adapter.Update(dgvMain.DataSource)
            End If
        End If
    End Sub

    '（データ更新）
    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnModify.Click

        '何もなければ終了
        If dgvMain.Rows.Count = 0 Then Exit Sub

        '不備チェック
        If Not Err() = "" Then
            ' Err returns the label of each invalid field followed by a line break. For example,
            ' when No． and 名称 are both blank, the message lists 『No．』 and 『名称』 above the prompt.
            MsgBox(Err() & "を、確認してください。", vbExclamation)
            Exit Sub
        End If

        ' The grid row is mapped back to its DataRow through the bound DataRowView. The edit
        ' therefore lands in the DataTable, where it is marked Modified (a row still Added stays
        ' Added) and is saved at closing.
        Dim CRow As DataGridViewRow = dgvMain.CurrentRow
        Dim CRowView As DataRowView = CRow.DataBoundItem
        Dim Row As DataRow = CRowView.Row
        'アップデートに更新
        Data_Update(Row, False)
        ' Mono の一覧は値が変わっても列幅を合わせ直さないため、ここで合わせる
        dgvMain.AutoResizeColumns()

        lblName.Text = "『" & txtName.Text & "』"
    End Sub


    '白紙にする。
    Private Sub btnSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnSpace.Click

        ' Every editing control is cleared except cboPref2, so the next add keeps the last chosen
        ' prefecture. Emptying each Tag makes Data_Update store DBNull for that photo.
        txtNo.Text = ""
        txtName.Text = ""
        chkArrive.Checked = False
        txtArriveDate.Text = ""
        txtAddress.Text = ""
        txtY.Text = ""
        txtX.Text = ""
        txtBikou1.Text = ""
        txtBikou2.Text = ""
        picPicture1.Image = Nothing
        picPicture1.Tag = ""
        btn_picCls1.Enabled = False
        picPicture2.Image = Nothing
        picPicture2.Tag = ""
        btn_picCls2.Enabled = False
        picPicture3.Image = Nothing
        picPicture3.Tag = ""
        btn_picCls3.Enabled = False

    End Sub


    '新規追加
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnAdd.Click

        '不備チェック
        If Not Err() = "" Then
            MsgBox(Err() & "を、確認してください。", vbExclamation)
            Exit Sub
        End If

        Dim Row As DataRow
        Dim TBL As DataTable = dgvMain.DataSource
        Dim TBLView As DataView = TBL.DefaultView

        ' NewRow returns a detached row with the table's schema. FormClosing only counts it after
        ' Rows.Add marks it Added.
        Row = TBL.NewRow
        'Rowに値を格納
        Data_Update(Row, True)
        'TBLに中身(Row)を追加
        TBL.Rows.Add(Row)
        dgvMain.AutoResizeColumns()

        ' Sorting the default view by No． puts the new row among the others by its number in the
        ' view the grid shows.
        TBLView.Sort = "No．"

        '全県表示
        btnAll_Click(Nothing, Nothing)
        '白紙
        btnSpace_Click(Nothing, Nothing)
        lblShowMap.Visible = True
        btnShowMap.Enabled = False

        txtNo.Focus()
    End Sub

    ''' <summary>
    ''' Returns the labels of invalid fields, each followed by a line break; an empty result means
    ''' the input may be written. No． and 名称 are required, while 到達日, 緯度 and 経度 may be blank but
    ''' must parse as a date or a number when filled. For example, txtNo "12a" together with txtY
    ''' "35.6" yields only 『No．』.
    ''' </summary>
    Private Function Err() As String

        Err = ""
        '必要な項目に有効な数値がない場合
        If txtNo.Text = "" OrElse Not IsNumeric(txtNo.Text) Then
            Err &= "『No．』" & vbCrLf
        End If
        '必要な項目に有効な文字がない場合
        If txtName.Text = "" Then
            Err &= "『名称』" & vbCrLf
        End If
        '必要な項目に有効な日付がない場合
        If Not txtArriveDate.Text = "" AndAlso Not IsDate(txtArriveDate.Text) Then
            Err &= "『到達日』" & vbCrLf
        End If
        '必要な項目に有効な文字がない場合（緯度）
        If Not txtY.Text = "" AndAlso Not IsNumeric(txtY.Text) Then
            Err &= "『緯度』" & vbCrLf
        End If
        '必要な項目に有効な文字がない場合（経度）
        If Not txtX.Text = "" AndAlso Not IsNumeric(txtX.Text) Then
            Err &= "『経度』" & vbCrLf
        End If

    End Function
    ''' <summary>
    ''' Copies the editing controls into Row, turning blank optional text boxes and empty photo Tags
    ''' into DBNull so the database receives NULL rather than an empty string. ジャンル is set only for
    ''' new rows, so an existing row keeps its genre. Text is assigned as strings and left to the
    ''' DataColumn to convert to its type, which is why Err must pass first: a No． of "abc" would
    ''' fail at this point.
    ''' </summary>
    Private Sub Data_Update(ByVal Row As DataRow, ByVal NewAdd As Boolean)

        If NewAdd = True Then
            Row("ジャンル") = SELECTED_JUNLE
        End If

        Row("No．") = txtNo.Text '必須(数字)
        Row("名称") = txtName.Text '必須
        Row("到達") = chkArrive.Checked
        If txtArriveDate.Text = "" Then
            Row("到達日") = DBNull.Value
        Else
            Row("到達日") = txtArriveDate.Text
        End If
        ' The prefecture is taken from cboPref2, which Cell_Event moves to the current row's
        ' value, and not from the filter combo cboPref.
        Row("都道府県") = cboPref2.SelectedValue
        If txtAddress.Text = "" Then
            Row("住所") = DBNull.Value
        Else
            Row("住所") = txtAddress.Text
        End If

        If txtY.Text = "" Then
            Row("緯度") = DBNull.Value
        Else
            Row("緯度") = txtY.Text
        End If

        If txtX.Text = "" Then
            Row("経度") = DBNull.Value
        Else
            Row("経度") = txtX.Text
        End If

        If txtBikou1.Text = "" Then
            Row("備考1") = DBNull.Value
        Else
            Row("備考1") = txtBikou1.Text
        End If

        If txtBikou2.Text = "" Then
            Row("備考2") = DBNull.Value
        Else
            Row("備考2") = txtBikou2.Text
        End If


        ' Tag holds the photo path set by Cell_Event or btn_picSet_Click. In VB a Tag that is
        ' still Nothing also compares equal to "", so it counts as no photo.
        If picPicture1.Tag = "" Then
            Row("写真1") = DBNull.Value
        Else
            Row("写真1") = picPicture1.Tag.ToString
        End If

        If picPicture2.Tag = "" Then
            Row("写真2") = DBNull.Value
        Else
            Row("写真2") = picPicture2.Tag.ToString
        End If

        If picPicture3.Tag = "" Then
            Row("写真3") = DBNull.Value
        Else
            Row("写真3") = picPicture3.Tag.ToString
        End If

    End Sub

    'データの削除
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
           Handles btnDelete.Click

        Dim Num As Integer

        '何もなければ終了
        If dgvMain.Rows.Count = 0 Then Exit Sub


        ' The name is read before the delete so the confirmation can show it, and the second
        ' button (No) is the default.
        Dim d_Name As String = CType(dgvMain.CurrentRow.Cells("名称").Value, String)

        If vbNo = MsgBox("『" & d_Name & "』を" & vbCrLf & "抹消します。", _
                    vbQuestion + vbYesNo + vbDefaultButton2, "確認") Then
            Exit Sub
        End If

        ' This index is the position in the grid, which shows the filtered and sorted view, so it
        ' addresses the same DataRowView that is displayed.
        Num = dgvMain.CurrentRow.Index

        ' Deleting the bound row's view marks its DataRow as Deleted, as the grid's RemoveAt does on
        ' Windows (Mono's RemoveAt leaves the data source as it is). The database row is deleted
        ' only when changes are saved at closing. Cell_Event stays off while the grid drops the row,
        ' since Mono raises CellEnter for a row that no longer has a bound item.
        _Loaded = False
        CType(dgvMain.Rows(Num).DataBoundItem, DataRowView).Delete()
        _Loaded = True
        ' Once the row has left the view, the grid's new current row is copied into the controls;
        ' if no rows remain, the controls are blanked instead.
        ActiveData_Show()

    End Sub

    '地方で絞り込む
    Private Sub btnArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnArea.Click

        Dim TBLView As DataView = _
            CType(dgvMain.DataSource, DataTable).DefaultView
        Dim RowFilterStr As String = ""

        ' Each case is the position of an area name in the array added to cboArea at load, tested
        ' against 都道府県 ID values. For example, index 1 keeps IDs 2 through 7 inclusive, and index
        ' 3 joins 15, 19 and 20, which are not contiguous. An index outside 0 to 9 leaves the
        ' filter empty, which shows all rows.
        Select Case cboArea.SelectedIndex
            Case 0 '北海道
                RowFilterStr = "都道府県 = 1"
            Case 1 '東北
                RowFilterStr = "都道府県 >= 2 AND 都道府県 <= 7"
            Case 2 '関東
                RowFilterStr = "都道府県 >= 8 AND 都道府県 <= 14"
            Case 3 '甲信越
                RowFilterStr = "都道府県 = 15 OR 都道府県 = 19 OR 都道府県 = 20"
            Case 4 '東海
                RowFilterStr = "都道府県 >= 21 AND 都道府県 <= 24"
            Case 5 '北陸
                RowFilterStr = "都道府県 >= 16 AND 都道府県 <= 18"
            Case 6 '近畿
                RowFilterStr = "都道府県 >= 25 AND 都道府県 <= 30"
            Case 7 '中国
                RowFilterStr = "都道府県 >= 31 AND 都道府県 <= 35"
            Case 8 '四国
                RowFilterStr = "都道府県 >= 36 AND 都道府県 <= 39"
            Case 9 '九州
                RowFilterStr = "都道府県 >= 40 AND 都道府県 <= 47"
        End Select
        ' The new RowFilter replaces any earlier filter rather than narrowing it.
        TBLView.RowFilter = RowFilterStr

        ActiveData_Show()

    End Sub

    Private Sub btnPref_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnPref.Click

        Dim TBLView As DataView = _
            CType(dgvMain.DataSource, DataTable).DefaultView
        Dim RowFilterStr As String

        ' SelectedValue is the chosen prefecture's ID, so ID 13 gives the filter "都道府県 = 13".
        RowFilterStr = "都道府県 = " & cboPref.SelectedValue
        TBLView.RowFilter = RowFilterStr

        ActiveData_Show()

    End Sub

    '地図表示
    Private Sub btnShowMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnShowMap.Click
        ' The grid is filtered to the chosen prefecture first, so the DataTable passed to frmMain
        ' through Tag carries that filter in its DefaultView.
        btnPref_Click(Nothing, Nothing)

        Dim ConStr As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & MDB_FILE
        Dim Connection As New OleDbConnection(ConStr)
        Dim frm As frmMain
        Dim Command As OleDbCommand = Connection.CreateCommand

        Command.CommandText = _
            "SELECT 都道府県 FROM 都道府県 WHERE ID = " & cboPref.SelectedValue

        Connection.Open()
        ' The prefecture's name is stored in the shared SELECTED_MAP before frmMain is created.
        SELECTED_MAP = Command.ExecuteScalar
        Connection.Close()
        frm = New frmMain
        frm.Tag = CType(dgvMain.DataSource, DataTable)
        frm.ShowDialog()


    End Sub

    '全県表示
    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnAll.Click

        Dim TBLView As DataView = _
            CType(dgvMain.DataSource, DataTable).DefaultView
        Dim RowFilterStr As String = ""

        TBLView.RowFilter = RowFilterStr

        ActiveData_Show()
    End Sub

    Private Sub dgvMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMain.ColumnHeaderMouseClick

        'クリックされた列のソート
        If dgvMain.Columns(e.ColumnIndex).Name = "住所" Then
            ' A click on 住所 sorts by 都道府県 instead. _direction starts as Descending, so the first
            ' click sorts descending and each later click flips the direction.
            dgvMain.Sort(dgvMain.Columns("都道府県"), _direction)

            If _direction = ListSortDirection.Ascending Then
                _direction = ListSortDirection.Descending
            Else
                _direction = ListSortDirection.Ascending
            End If

        End If

    End Sub

    '基本ソート
    Private Sub dgvMain_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMain.Sorted
        ' After any sort the current row may sit elsewhere, so the controls are refilled from it.
        ActiveData_Show()
    End Sub

    ''' <summary>
    ''' Refreshes the editing controls after the visible rows change. An empty view blanks them;
    ''' otherwise the current row goes to Cell_Event through dgvMain_CellClick, as if its column 0
    ''' had been clicked.
    ''' </summary>
    Private Sub ActiveData_Show()
        Dim RowCount As Integer
        Dim CellEventArgs As DataGridViewCellEventArgs
        Dim Row_Num As Integer

        '行数を取得
        RowCount = dgvMain.Rows.Count
        If RowCount = 0 Then
            btnSpace_Click(Nothing, Nothing)
            lblName.Text = ""

        ElseIf RowCount > 0 Then
            'アクティブ行の番号
            Row_Num = dgvMain.CurrentRow.Index
            CellEventArgs = New DataGridViewCellEventArgs(0, Row_Num)

            dgvMain_CellClick(dgvMain, CellEventArgs)
        End If


    End Sub

    'セルクリック時
    Private Sub dgvMain_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellClick
        Cell_Event(e)
    End Sub

    'セルエンター時
    Private Sub dgvMain_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles dgvMain.CellEnter
        Cell_Event(e)
    End Sub

    ''' <summary>
    ''' Copies grid row e.RowIndex into every editing control and reloads its three photos, turning
    ''' null cells into empty text. It does nothing before the first Activated, while
    ''' btnDelete_Click has _Loaded switched off, or for a header (RowIndex -1).
    ''' </summary>
    Private Sub Cell_Event(ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim s_path As String

        '一度もロードされていない場合は終了
        If _Loaded = False Then Exit Sub

        'ヘッダが選択された場合は何も返さない
        If e.RowIndex = -1 Then Exit Sub

        '表示値を変更（データ変更ではない）
        cboPref.SelectedValue = dgvMain.Rows(e.RowIndex).Cells("都道府県").Value
        cboPref2.SelectedValue = dgvMain.Rows(e.RowIndex).Cells("都道府県").Value

        '表示データ変更（一覧からテキストボックス）
        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("No．").Value) Then
            txtNo.Text = ""
        Else
            txtNo.Text = dgvMain.Rows(e.RowIndex).Cells("No．").Value
        End If

        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("名称").Value) Then
            txtName.Text = ""
        Else
            txtName.Text = dgvMain.Rows(e.RowIndex).Cells("名称").Value
        End If

        chkArrive.Checked = dgvMain.Rows(e.RowIndex).Cells("到達").Value


        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("到達日").Value) Then
            txtArriveDate.Text = ""
        Else
            txtArriveDate.Text = dgvMain.Rows(e.RowIndex).Cells("到達日").Value
        End If

        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("住所").Value) Then
            txtAddress.Text = ""
        Else
            txtAddress.Text = dgvMain.Rows(e.RowIndex).Cells("住所").Value
        End If

        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("緯度").Value) Then
            txtY.Text = ""
        Else
            txtY.Text = dgvMain.Rows(e.RowIndex).Cells("緯度").Value
        End If

        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("経度").Value) Then
            txtX.Text = ""
        Else
            txtX.Text = dgvMain.Rows(e.RowIndex).Cells("経度").Value
        End If

        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("備考1").Value) Then
            txtBikou1.Text = ""
        Else
            txtBikou1.Text = dgvMain.Rows(e.RowIndex).Cells("備考1").Value
        End If

        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("備考2").Value) Then
            txtBikou2.Text = ""
        Else
            txtBikou2.Text = dgvMain.Rows(e.RowIndex).Cells("備考2").Value
        End If

        '前の写真（読み込み直した後で解放する）
        Dim OldImages As Image() = {picPicture1.Image, picPicture2.Image, picPicture3.Image}
        s_path = ""
        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("写真1").Value) Then
            picPicture1.Tag = ""
            picPicture1.Image = Nothing
            btn_picCls1.Enabled = False
        Else
            s_path = dgvMain.Rows(e.RowIndex).Cells("写真1").Value

            ' A stored path whose file no longer exists is treated like an empty one and its Tag
            ' is cleared. Saving this row afterwards through Data_Update therefore writes DBNull
            ' for that photo.
            If File.Exists(s_path) Then
                picPicture1.Tag = s_path
                picPicture1.Image = System.Drawing.Bitmap.FromFile(s_path)
                btn_picCls1.Enabled = True
            Else
                picPicture1.Tag = ""
                picPicture1.Image = Nothing
                btn_picCls1.Enabled = False
            End If
        End If

        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("写真2").Value) Then
            picPicture2.Tag = ""
            picPicture2.Image = Nothing
            btn_picCls2.Enabled = False
        Else
            s_path = dgvMain.Rows(e.RowIndex).Cells("写真2").Value

            If File.Exists(s_path) Then
                picPicture2.Tag = s_path
                picPicture2.Image = System.Drawing.Bitmap.FromFile(s_path)
                btn_picCls2.Enabled = True
            Else
                picPicture2.Tag = ""
                picPicture2.Image = Nothing
                btn_picCls2.Enabled = False
            End If
        End If


        If IsDBNull(dgvMain.Rows(e.RowIndex).Cells("写真3").Value) Then
            picPicture3.Tag = ""
            picPicture3.Image = Nothing
            btn_picCls3.Enabled = False
        Else
            s_path = dgvMain.Rows(e.RowIndex).Cells("写真3").Value

            If File.Exists(s_path) Then
                picPicture3.Tag = s_path
                picPicture3.Image = System.Drawing.Bitmap.FromFile(s_path)
                btn_picCls3.Enabled = True
            Else
                picPicture3.Tag = ""
                picPicture3.Image = Nothing
                btn_picCls3.Enabled = False
            End If
        End If
        For Each Old As Image In OldImages
            If Old IsNot Nothing Then Old.Dispose()
        Next

        lblName.Text = "『" & dgvMain.CurrentRow.Cells("名称").Value & "』"


    End Sub

    Private Sub btn_picSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btn_picSet1.Click, btn_picSet2.Click, btn_picSet3.Click

        Dim n_Number As Integer
        Dim btn As Button
        Dim pic As PictureBox


        ' The slot number is the suffix of the clicked button's name: btn_picSet2 gives 2, which
        ' then finds btn_picCls2 and picPicture2. These lookups work only while the controls keep
        ' these names and stay directly in SplitContainer1.Panel2.
        n_Number = CType(Replace(CType(sender, Button).Name, "btn_picSet", ""), Integer)

        btn = CType(SplitContainer1.Panel2.Controls("btn_picCls" & n_Number), Button)

        With OpenFileDialog
            .Title = "写真登録"
            .Filter = _
                "イメージファイル(*.BMP;*.JPG;*.GIF;*.PNG)|*.bmp;*.jpg;*.gif;*.png"
            .RestoreDirectory = True
        End With

        ' Cancelling the dialog, or picking a file that does not exist, leaves the slot untouched.
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK AndAlso IO.File.Exists(OpenFileDialog.FileName) Then

            pic = CType(SplitContainer1.Panel2.Controls("picPicture" & n_Number), PictureBox)

            Dim Old As Image = pic.Image '前の写真（差し替えてから解放）
            pic.Image = System.Drawing.Bitmap.FromFile(OpenFileDialog.FileName)
            If Old IsNot Nothing Then Old.Dispose()
            ' Data_Update stores the path held in Tag, so the row changes only when btnModify or
            ' btnAdd runs Data_Update.
            pic.Tag = OpenFileDialog.FileName
            btn.Enabled = True

        End If
    End Sub

    Private Sub btn_picCls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles btn_picCls1.Click, btn_picCls2.Click, btn_picCls3.Click

        Dim n_Number As Integer
        Dim pic As PictureBox

        ' The slot number comes from the button's name suffix in the same way as in
        ' btn_picSet_Click, for example btn_picCls3 gives 3.
        n_Number = CType(Replace(CType(sender, Button).Name, "btn_picCls", ""), Integer)

        pic = CType(SplitContainer1.Panel2.Controls("picPicture" & n_Number), PictureBox)
        pic.Image = Nothing
        pic.Tag = ""

        ' Focus moves to the previous control in tab order before the button is disabled, so it
        ' does not stay on a disabled control.
        SelectNextControl(sender, False, True, True, True)
        CType(sender, Button).Enabled = False

    End Sub


    '拡大表示
    Private Sub btnBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBig.Click

        If dgvMain.Rows.Count > 0 Then
            Dim frm As New frmBig
            ' The current DataGridViewRow itself is handed to frmBig through Tag. Dispose is
            ' called afterwards because a form shown with ShowDialog is not disposed when it
            ' closes.
            frm.Tag = dgvMain.CurrentRow
            frm.ShowDialog()
            frm.Dispose()
        End If

    End Sub

    Private Sub btnHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHistory.Click

        If dgvMain.Rows.Count > 0 Then
            Dim frm As New frmHistory
            Dim TBLView As DataView
            Dim RowFilterStr As String
            ' Once the history dialog closes, any row filter is removed so that all rows show.
            frm.ShowDialog(Me)

            TBLView = CType(dgvMain.DataSource, DataTable).DefaultView
            RowFilterStr = ""
            TBLView.RowFilter = RowFilterStr
        End If

    End Sub

    Private Sub btnChangeY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeY.Click
        If txtY.Text = "" Then Exit Sub

        ' Conversion runs only when the text contains 度, 分 and 秒, so a plain decimal value is left
        ' as it is. InStr returns a 1-based position or 0, and any nonzero position counts as
        ' True.
        If InStr(txtY.Text, "度") Then
            If InStr(txtY.Text, "分") = 0 Then Exit Sub
            If InStr(txtY.Text, "秒") = 0 Then Exit Sub

            txtY.Text = Coordinate_Change(txtY.Text)
        End If


    End Sub

    Private Sub btnChangeX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeX.Click
        If txtX.Text = "" Then Exit Sub

        If InStr(txtX.Text, "度") Then
            If InStr(txtX.Text, "分") = 0 Then Exit Sub
            If InStr(txtX.Text, "秒") = 0 Then Exit Sub

            txtX.Text = Coordinate_Change(txtX.Text)
        End If
    End Sub

    ''' <summary>
    ''' Converts a degrees-minutes-seconds text to decimal degrees rounded to five places, after
    ''' removing half-width and full-width spaces. For example, "35度 40分 30秒" splits into 35, 40 and
    ''' 30, giving 35 + (40 + 30/60)/60 = 35.675. If any part is not numeric the function returns
    ''' "", and that empty text replaces the text box contents. Each part is converted to Integer,
    ''' so fractional values are rounded to whole numbers.
    ''' </summary>
    Private Function Coordinate_Change(ByVal txt As String) As String
        Dim intDeg As Integer
        Dim intMin As Integer
        Dim intSec As Integer
        Dim dblCoordinate As Double

        Dim tary As String()

        txt = Replace(txt, " ", "")
        txt = Replace(txt, "　", "")

        tary = Split(txt, "度")
        If Not IsNumeric(tary(0)) Then Return ("")
        intDeg = CType(tary(0), Integer)

        tary = Split(tary(1), "分")
        If Not IsNumeric(tary(0)) Then Return ("")
        intMin = CType(tary(0), Integer)

        txt = Replace(tary(1), "秒", "")
        If Not IsNumeric(txt) Then Return ("")
        intSec = CType(txt, Integer)

        dblCoordinate = intDeg + (intMin + intSec / 60) / 60
        Return (Math.Round(dblCoordinate, 5).ToString())
    End Function
End Class
