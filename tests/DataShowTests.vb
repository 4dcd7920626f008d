''' <summary>
''' 場所の一覧、詳細、到達履歴
''' </summary>
Public Class DataShowTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own freshly built database, and genre 1 is selected, so every list opened
    ''' here shows only rows whose ジャンル is 1.
    ''' </summary>
    Public Sub New()
        UseNewDatabase()
        SELECTED_JUNLE = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Fails the test if a dialog that a test waited for never appeared, or if a check run
        ' inside a modal form threw.
        Modal.Verify()
    End Sub

    ''' <summary>
    ''' 一覧を開き、最初の表示が終わるまで待つ（選択画面の決定と同じ開き方）
    ''' </summary>
    Private Function OpenList() As frmDataShow
        ' Show is modeless, so control returns to the test; Pump then runs the message loop until
        ' the private _Loaded flag turns true, and one more DoEvents lets messages queued by
        ' loading finish before controls are read.
        Dim Frm As New frmDataShow
        Frm.Show()
        Pump(Function() CBool(Field(Frm, "_Loaded")))
        Application.DoEvents()
        Return Frm
    End Function

    Private Function Names(ByVal Frm As frmDataShow) As String()
        ' Reads the 名称 cell of every grid row in display order, so assertions see sorting and
        ' filtering as the user does.
        Return Frm.dgvMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("名称").Value)).ToArray()
    End Function

    Private Sub Fill(ByVal Frm As frmDataShow, ByVal No As String, ByVal Name As String, Optional ByVal ArriveDate As String = "", Optional ByVal Y As String = "", Optional ByVal X As String = "")
        Frm.txtNo.Text = No
        Frm.txtName.Text = Name
        Frm.txtArriveDate.Text = ArriveDate
        Frm.txtY.Text = Y
        Frm.txtX.Text = X
    End Sub

    <Fact>
    Public Sub DecideListsGenreAndRefreshesMap()
        ' Place 1 is genre 1 in prefecture 13 with an arrival date; place 2 is genre 2, so it must
        ' stay out of the genre-1 list.
        AddPlace(1, 1, "江戸城", 13, #5/1/2024#, 35.6852, 139.7528)
        AddPlace(2, 1, "草津温泉", 10)
        Dim Photo As String = NewPhoto(Color.Blue)
        Exec("UPDATE データ SET 住所 = '千代田区', 備考1 = 'メモ1', 備考2 = 'メモ2', 写真2 = ? WHERE 名称 = '江戸城'", Photo)
        Dim Sel As New frmSelect
        Sel.Show()
        ' btnOk shows frmDataShow modally, so these checks run from a watcher timer inside that
        ' modal loop; the Ready function holds them back until _Loaded is true.
        Modal.Expect(Of frmDataShow)(
            Sub(F)
                ' The caption is the name of genre 1 and only 江戸城 is listed; its fields fill the
                ' detail boxes and both prefecture combos show 東京都 (13).
                Assert.Equal("城", F.Text)
                Assert.Equal(New String() {"No．", "名称", "到達", "住所"}, F.dgvMain.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.Name))
                Assert.Equal(New String() {"江戸城"}, Names(F))
                Assert.Equal(New String() {"1", "江戸城", "千代田区", "35.6852", "139.7528", "メモ1", "メモ2", "『江戸城』"}, {F.txtNo.Text, F.txtName.Text, F.txtAddress.Text, F.txtY.Text, F.txtX.Text, F.txtBikou1.Text, F.txtBikou2.Text, F.lblName.Text})
                Assert.True(F.chkArrive.Checked)
                Assert.Equal(#5/1/2024#, CDate(F.txtArriveDate.Text))
                Assert.Equal("東京都", F.cboPref.Text)
                Assert.Equal("東京都", F.cboPref2.Text)
                ' 写真1 is unset, so only the second picture box holds an image, with the file path
                ' kept in its Tag.
                Assert.Null(F.picPicture1.Image)
                Assert.NotNull(F.picPicture2.Image)
                Assert.Equal(Photo, F.picPicture2.Tag)
                ' 大阪府に1件足して保存すると、閉じた後の選択画面で大阪が点く
                Fill(F, "2", "大阪城")
                ' Prefecture ids come back from SQLite as Long, so the value must be 27L for the
                ' combo to match.
                F.cboPref2.SelectedValue = 27L
                F.btnAdd.PerformClick()
                ' Registered now but answered later: when Expect closes the form, the save
                ' question appears and Yes writes 大阪城 to the database.
                Modal.Answer(DialogResult.Yes)
            End Sub, Function(F) CBool(Field(F, "_Loaded")))
        ' PerformClick returns only after the modal list has closed, so the assertions below see
        ' the selection screen refreshed after saving: prefecture 27 now has a genre-1 place and
        ' is lit.
        Sel.btnOk.PerformClick()
        Assert.True(Sel.lblPref27.Enabled)
        Assert.Equal(Color.Moccasin, Sel.lblPref27.BackColor)
        Sel.Close()
    End Sub

    <Fact>
    Public Sub NarrowAndSort()
        For Each Pref As Integer In {1, 2, 15, 16, 19, 20, 47}
            AddPlace(1, Pref, "場所" & Pref, Pref)
        Next
        Dim Frm As frmDataShow = OpenList()
        Dim Prefs = Function() Frm.dgvMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CInt(r.Cells("都道府県").Value)).ToArray()
        ' Area index 3 is expected to keep prefectures 15, 19 and 20 of the seven seeded; index 5
        ' keeps only 16, and the detail boxes follow the first remaining row; index 8 matches
        ' none, so the list empties and the name label clears.
        Frm.cboArea.SelectedIndex = 3
        Frm.btnArea.PerformClick()
        Assert.Equal(New Integer() {15, 19, 20}, Prefs())
        Frm.cboArea.SelectedIndex = 5
        Frm.btnArea.PerformClick()
        Assert.Equal(New Integer() {16}, Prefs())
        Assert.Equal("場所16", Frm.txtName.Text)
        Frm.cboArea.SelectedIndex = 8
        Frm.btnArea.PerformClick()
        Assert.Empty(Prefs())
        Assert.Equal("", Frm.lblName.Text)
        Frm.cboPref.SelectedValue = 47L
        Frm.btnPref.PerformClick()
        Assert.Equal(New Integer() {47}, Prefs())
        Frm.btnAll.PerformClick()
        Assert.Equal(7, Prefs().Length)
        ' Row index -1 marks a header click; raising the protected OnColumnHeaderMouseClick lets
        ' the grid's own sort handling run.
        Dim Header As New DataGridViewCellMouseEventArgs(Frm.dgvMain.Columns("住所").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Raise(Frm.dgvMain, "OnColumnHeaderMouseClick", Header)
        ' The test expects the first click on the 住所 header to reverse the rows and the second to
        ' restore ascending order.
        Assert.Equal(New Integer() {47, 20, 19, 16, 15, 2, 1}, Prefs())
        Raise(Frm.dgvMain, "OnColumnHeaderMouseClick", Header)
        Assert.Equal(New Integer() {1, 2, 15, 16, 19, 20, 47}, Prefs())
        Frm.Close()
    End Sub

    <Fact>
    Public Sub AddChecksEachField()
        Dim Frm As frmDataShow = OpenList()
        Dim Message As String = Nothing
        ' Every field is invalid at once: No is not a number, the name is blank, 2024/13/45 is not
        ' a date, and both coordinates are text.
        Fill(Frm, "abc", "", "2024/13/45", "北", "東")
        ' The box is answered OK while its text is captured; Verify right after the click proves
        ' the box really appeared.
        Modal.Answer(DialogResult.OK, Sub(Text) Message = Text)
        Frm.btnAdd.PerformClick()
        Modal.Verify()
        ' All five failing labels are joined with CRLF into one message, in form order, and no row
        ' is added.
        Assert.Equal("『No．』" & vbCrLf & "『名称』" & vbCrLf & "『到達日』" & vbCrLf & "『緯度』" & vbCrLf & "『経度』" & vbCrLf & "を、確認してください。", Message)
        Assert.Empty(Names(Frm))
        Fill(Frm, "", "名前だけ")
        Modal.Answer(DialogResult.OK, Sub(Text) Message = Text)
        Frm.btnAdd.PerformClick()
        Modal.Verify()
        Assert.StartsWith("『No．』" & vbCrLf & "を", Message)

        Fill(Frm, "3", "江戸城", "2024/5/1", "35.6852", "139.7528")
        Frm.btnAdd.PerformClick()
        Assert.Equal(New String() {"江戸城"}, Names(Frm))
        Assert.Equal("", Frm.txtNo.Text & Frm.txtName.Text & Frm.txtY.Text)
        Assert.False(Frm.btnShowMap.Enabled)
        Assert.True(Frm.lblShowMap.Visible)
        ' Closing asks whether to save; No discards the added row, so genre 1 stays empty in the
        ' database.
        Modal.Answer(DialogResult.No)
        Frm.Close()
        Modal.Verify()
        Assert.Equal(0, Places(1).Rows.Count)
    End Sub

    <Fact>
    Public Sub ModifyDeleteClearAndSave()
        AddPlace(1, 1, "江戸城", 13, #5/1/2024#, 35.6852, 139.7528)
        AddPlace(1, 2, "八王子城", 13)
        AddPlace(1, 3, "滝山城", 13)
        Dim Frm As frmDataShow = OpenList()
        ' Modify writes the edited boxes back to the current row, which after loading is the first
        ' one.
        Frm.txtName.Text = "皇居"
        Frm.btnModify.PerformClick()
        Assert.Equal(New String() {"皇居", "八王子城", "滝山城"}, Names(Frm))
        Assert.Equal("『皇居』", Frm.lblName.Text)

        Frm.dgvMain.CurrentCell = Frm.dgvMain.Rows(1).Cells("名称")
        ' No cancels, so all three rows remain; the second attempt answers Yes and captures the
        ' confirmation text.
        Modal.Answer(DialogResult.No)
        Frm.btnDelete.PerformClick()
        Modal.Verify()
        Assert.Equal(3, Names(Frm).Length)
        Dim Question As String = Nothing
        Modal.Answer(DialogResult.Yes, Sub(Text) Question = Text)
        Frm.btnDelete.PerformClick()
        Modal.Verify()
        Assert.Equal("『八王子城』を" & vbCrLf & "抹消します。", Question)
        Assert.Equal(New String() {"皇居", "滝山城"}, Names(Frm))
        ' After a delete the detail boxes follow whichever row became current.
        Assert.Equal(Frm.dgvMain.CurrentRow.Cells("名称").Value, Frm.txtName.Text)
        Frm.dgvMain.CurrentCell = Frm.dgvMain.Rows(1).Cells("名称")
        Modal.Answer(DialogResult.Yes)
        Frm.btnDelete.PerformClick()
        Modal.Verify()
        Assert.Equal(New String() {"皇居"}, Names(Frm))

        Frm.btnSpace.PerformClick()
        Assert.Equal("", Frm.txtNo.Text & Frm.txtName.Text & Frm.txtArriveDate.Text & Frm.txtY.Text & Frm.txtX.Text)
        Assert.False(Frm.chkArrive.Checked)
        Fill(Frm, "5", "品川台場", "2024/6/2", "35.63", "139.77")
        Frm.btnAdd.PerformClick()

        ' The edits, both deletions and the new place reach the database only when the save
        ' question on close is answered Yes.
        Modal.Answer(DialogResult.Yes, Sub(Text) Question = Text)
        Frm.Close()
        Modal.Verify()
        Assert.Equal("データの変更点を保存しますか？", Question)
        Dim Saved As DataTable = Places(1)
        Assert.Equal(New String() {"皇居", "品川台場"}, Saved.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("名称"))))
        Assert.Equal(#6/2/2024#, Saved.Rows(1)("到達日"))
        ' The saved row is expected to carry prefecture 13 although the test never chose one.
        Assert.Equal(13L, Saved.Rows(1)("都道府県"))

        ' 変更がなければ何も聞かずに閉じる
        Frm = OpenList()
        ' With nothing changed no question appears, so this watcher never fires and Forget reports
        ' it as the one left.
        Modal.Answer(DialogResult.Yes)
        Frm.Close()
        Assert.Equal(1, Modal.Forget())
    End Sub

    <Fact>
    Public Sub PhotosSetClearAndSave()
        AddPlace(1, 1, "江戸城", 13)
        Dim Photo As String = NewPhoto(Color.Red)
        Dim Frm As frmDataShow = OpenList()
        ' ChooseFile fills the file dialog that btn_picSet1 opens; the path lands in the picture
        ' box's Tag and the image is loaded from it.
        Modal.ChooseFile(Photo)
        Frm.btn_picSet1.PerformClick()
        Modal.Verify()
        Assert.Equal(Photo, Frm.picPicture1.Tag)
        ' The photo is a 40x30 solid fill, so any interior pixel such as (5, 5) shows its colour.
        Assert.Equal(Color.Red.ToArgb(), DirectCast(Frm.picPicture1.Image, Bitmap).GetPixel(5, 5).ToArgb())
        Assert.True(Frm.btn_picCls1.Enabled)
        Modal.ChooseFile(Photo)
        Frm.btn_picSet3.PerformClick()
        Frm.btn_picCls3.PerformClick()
        Assert.Null(Frm.picPicture3.Image)
        Assert.False(Frm.btn_picCls3.Enabled)
        ' Modify copies the photo paths into the row, and the Yes on close saves them: 写真1 holds
        ' the path and the cleared 写真3 is null.
        Frm.btnModify.PerformClick()
        Modal.Answer(DialogResult.Yes)
        Frm.Close()
        Dim Saved As DataRow = Places(1).Rows(0)
        Assert.Equal(Photo, Saved("写真1"))
        Assert.True(IsDBNull(Saved("写真3")))

        ' ファイルが無くなった写真は表示しない
        Frm = OpenList()
        Assert.NotNull(Frm.picPicture1.Image)
        Frm.Close()
        ' The stored path no longer points at a file, so reopening shows no image and keeps the
        ' clear button disabled.
        Exec("UPDATE データ SET 写真1 = '/nonexistent/photo.png'")
        Frm = OpenList()
        Assert.Null(Frm.picPicture1.Image)
        Assert.False(Frm.btn_picCls1.Enabled)
        Frm.Close()
    End Sub

    <Fact>
    Public Sub DegreesMinutesSecondsToDecimal()
        Dim Frm As frmDataShow = OpenList()
        ' 35 + 40/60 + 30/3600 = 35.675; spaces around the units are accepted, so 139 + 45/60 =
        ' 139.75.
        Frm.txtY.Text = "35度40分30秒"
        Frm.btnChangeY.PerformClick()
        Assert.Equal("35.675", Frm.txtY.Text)
        Frm.txtX.Text = "139 度 45 分 0 秒"
        Frm.btnChangeX.PerformClick()
        Assert.Equal("139.75", Frm.txtX.Text)
        ' Without a seconds part the text is left as typed; a non-numeric degree part empties the
        ' box.
        Frm.txtY.Text = "35度40分"
        Frm.btnChangeY.PerformClick()
        Assert.Equal("35度40分", Frm.txtY.Text)
        Frm.txtX.Text = "東度45分0秒"
        Frm.btnChangeX.PerformClick()
        Assert.Equal("", Frm.txtX.Text)
        Frm.Close()
    End Sub

    <Fact>
    Public Sub DetailViewAndPhotoViewer()
        ' Nos 7 and 8 show that the detail screen prints the stored No, not the row position.
        AddPlace(1, 7, "江戸城", 13, #5/1/2024#)
        AddPlace(1, 8, "八王子城", 13)
        Exec("UPDATE データ SET 住所 = '千代田区', 備考1 = 'メモ1', 備考2 = 'メモ2', 写真3 = ? WHERE No． = 7", NewPhoto(Color.Green))
        Dim Frm As frmDataShow = OpenList()
        Modal.Expect(Of frmBig)(
            Sub(F)
                ' 2024-05-01 is a Wednesday, so the date carries 水.
                Assert.Equal(New String() {"No.7 江戸城", "千代田区", "到達日：2024年5月1日(水)", "メモ1", "メモ2"}, {F.lblName.Text, F.lblAddress.Text, F.lblArrive.Text, F.txtBikou1.Text, F.txtBikou2.Text})
                Assert.True(F.picArrive.Visible)
                Dim Viewed As Image = Nothing
                ' frmPicture displays the Image passed in its Tag; Assert.Same proves the clicked
                ' box's own image object was handed over.
                Modal.Expect(Of frmPicture)(Sub(P) Viewed = P.picPicture.Image)
                Raise(F.picPicture3, "OnClick")
                Assert.Same(F.picPicture3.Image, Viewed)
                ' Picture 1 has no image, so clicking it must open nothing; this watcher stays
                ' unfired and Forget counts it.
                Modal.Expect(Of frmPicture)(Sub(P) Viewed = Nothing)
                Raise(F.picPicture1, "OnClick")
                Assert.Equal(1, Modal.Forget())
            End Sub)
        Frm.btnBig.PerformClick()
        Modal.Verify()
        ' The second row has no arrival date or address, so those labels and the arrival mark are
        ' hidden.
        Frm.dgvMain.CurrentCell = Frm.dgvMain.Rows(1).Cells("名称")
        Modal.Expect(Of frmBig)(
            Sub(F)
                Assert.False(F.picArrive.Visible)
                Assert.False(F.lblArrive.Visible)
                Assert.False(F.lblAddress.Visible)
            End Sub)
        Frm.btnBig.PerformClick()
        Frm.Close()
    End Sub

    ''' <summary>
    ''' 到達履歴を開き、表示順と方式を選んで、並んだ文字を返す
    ''' </summary>
    Private Function History(ByVal Frm As frmDataShow, ByVal Check As Action(Of frmHistory, Func(Of String, Boolean, String()))) As Integer
        ' Check receives the history form and a Show function that picks a sort order, starts the
        ' scrolling or still layout, and returns the label texts from top to bottom.
        Modal.Expect(Of frmHistory)(
            Sub(F)
                Check(F, Function(Order, Scroll)
                             F.cboSort.Text = Order
                             If Scroll Then F.btnScroll.PerformClick() Else F.btnNoScroll.PerformClick()
                             Return F.pnlScroll.Controls.Cast(Of Label)().OrderBy(Function(l) l.Top).Select(Function(l) l.Text).ToArray()
                         End Function)
            End Sub)
        Frm.btnHistory.PerformClick()
        Modal.Verify()
        Return Frm.dgvMain.Rows.Count
    End Function

    <Fact>
    Public Sub ArrivalHistory()
        ' Two of four places are reached: 水戸城 in prefecture 8 on 5/1 and 江戸城 in prefecture 13 on
        ' 5/3; the other two prefecture-13 places are not.
        AddPlace(1, 2, "江戸城", 13, #5/3/2024#)
        AddPlace(1, 1, "水戸城", 8, #5/1/2024#)
        AddPlace(1, 3, "八王子城", 13)
        AddPlace(1, 4, "滝山城", 13)
        Dim Frm As frmDataShow = OpenList()
        Dim Rows As Integer = History(Frm,
            Sub(F, Show)
                Assert.Equal("2ヶ所 制覇！　残り 2ヶ所", F.lblTitle.Text)
                ' Prefecture 8 has one place, reached, so it gets a 制覇 line while 13 does not;
                ' sorting by prefecture adds a heading per prefecture and drops the prefecture
                ' from each entry.
                Assert.Equal(New String() {"No.1 水戸城" & vbCrLf & "　茨城県　　2024年5月1日(水)", "No.2 江戸城" & vbCrLf & "　東京都　　2024年5月3日(金)", "茨城県 制覇！"}, Show("No．", False))
                Assert.Equal(New String() {"茨城県", "No.1 水戸城" & vbCrLf & "　2024年5月1日(水)", "東京都", "No.2 江戸城" & vbCrLf & "　2024年5月3日(金)", "茨城県 制覇！"}, Show("都道府県", False))
                Dim Credits As String() = Show("到達日", True)
                Assert.Equal(3, Credits.Length)
                ' Scroll mode starts a timer with the panel 60 px below the screen; raising OnTick
                ' until the timer stops drives it until the panel's bottom is above the top edge.
                Assert.True(F.Timer.Enabled)
                Assert.Equal(F.pnlScreen.Height + 60, F.pnlScroll.Top)
                Do While F.Timer.Enabled
                    Raise(F.Timer, "OnTick")
                Loop
                Assert.True(F.pnlScroll.Bottom < 0)
                Assert.Equal(4, Frm.dgvMain.Rows.Count)
            End Sub)
        ' 履歴の抽出と並び替えは一覧に残らない
        Assert.Equal(New String() {"水戸城", "江戸城", "八王子城", "滝山城"}, Names(Frm))
        Assert.Equal(4, Rows)

        ' 抹消した場所は数えず、残りが全て到達すれば完全制覇と、両端の日を含めた期間
        Dim Choose = Sub(Name As String) Frm.dgvMain.CurrentCell = Frm.dgvMain.Rows.Cast(Of DataGridViewRow)().First(Function(r) r.Cells("名称").Value = Name).Cells("名称")
        Choose("滝山城")
        Modal.Answer(DialogResult.Yes)
        Frm.btnDelete.PerformClick()
        Modal.Verify()
        ' With 滝山城 deleted and 八王子城 reached on 5/2, all three remaining places are reached; the
        ' span 5/1 to 5/3 counts both end days, giving 3.
        Choose("八王子城")
        Frm.chkArrive.Checked = True
        Frm.txtArriveDate.Text = "2024/5/2"
        Frm.btnModify.PerformClick()
        History(Frm,
            Sub(F, Show)
                Assert.Equal("全 3ヶ所 完全制覇！！", F.lblTitle.Text)
                Dim Lines As String() = Show("No．", False)
                Assert.Contains("東京都 制覇！", Lines)
                Assert.Contains("Congratulations!!" & vbCrLf, Lines)
                Assert.EndsWith("計：3 日", Lines.Last())
            End Sub)
        ' No discards these edits, so the database still holds all four places and the update
        ' below clears every arrival.
        Modal.Answer(DialogResult.No)
        Frm.Close()
        Modal.Verify()

        Exec("UPDATE データ SET 到達 = 0")
        Frm = OpenList()
        History(Frm, Sub(F, Show) Assert.Equal("まだ1ヶ所も制覇していません！", F.lblTitle.Text))
        Frm.Close()
    End Sub

End Class
