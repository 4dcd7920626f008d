Imports System.Reflection

''' <summary>
''' 都道府県の地図
''' </summary>
Public Class MapTests
    Implements IDisposable

    ''' <summary>
    ''' Base directory of the test run; the constructor points MAP_PATH and PICTURE_PATH there so
    ''' the forms read the map and picture folders found beside the tests.
    ''' </summary>
    Private ReadOnly Output As String = AppDomain.CurrentDomain.BaseDirectory

    Public Sub New()
        UseNewDatabase()
        MAP_PATH = IO.Path.Combine(Output, "Map") & IO.Path.DirectorySeparatorChar
        PICTURE_PATH = IO.Path.Combine(Output, "Picture") & IO.Path.DirectorySeparatorChar
        ' These are module fields shared with the forms, so each test resets them together with
        ' the database.
        SELECTED_JUNLE = 1
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Modal.Verify()
    End Sub

    ''' <summary>
    ''' テスト用の地図ファイルを書き、その都道府県を選ぶ
    ''' </summary>
    Private Sub UseTestMap()
        ' A fresh folder per call keeps each test's map apart; SELECTED_MAP names both the
        ' prefecture and its subfolder.
        MAP_PATH = NewPath("") & IO.Path.DirectorySeparatorChar
        SELECTED_MAP = "テスト県"
        Dim Folder As String = IO.Directory.CreateDirectory(MAP_PATH & SELECTED_MAP).FullName
        ' NEWS.dat gives the values 139.0, 140.0, 35.0 and 36.0; stations 東駅 and 西駅 are 0.0001°
        ' apart so their labels overlap, and the two roads carry types 1 and 9.
        Dim Files As New Dictionary(Of String, String) From {
            {"RoadName.dat", "1@1"},
            {SELECTED_MAP & "/NEWS.dat", "139.0" & vbCrLf & "140.0" & vbCrLf & "35.0" & vbCrLf & "36.0"},
            {SELECTED_MAP & "/L.dat", "1,139.0 35.0 140.0 35.0 140.0 36.0 139.0 36.0 139.0 35.0"},
            {SELECTED_MAP & "/L_rr.dat", "1,139.1 35.1 139.9 35.9,11" & vbCrLf & "2,139.1 35.9 139.9 35.1,12"},
            {SELECTED_MAP & "/L_st.dat", "1,139.0 35.5 140.0 35.5"},
            {SELECTED_MAP & "/St.dat", "東駅,139.5,35.5,本線" & vbCrLf & "西駅,139.5001,35.5,本線" & vbCrLf & "北駅,139.5,35.9,本線"},
            {SELECTED_MAP & "/Road.dat", "1@139.2 35.2 139.8 35.2;" & vbCrLf & "9@139.2 35.8 139.8 35.8;"}}
        For Each File In Files
            ' Written in Shift_JIS, each file ending with a CRLF.
            IO.File.WriteAllText(MAP_PATH & File.Key, File.Value & vbCrLf, Text.Encoding.GetEncoding("Shift_JIS"))
        Next
    End Sub

    ''' <summary>
    ''' 地図画面を開き、読み込みが終わるまで待つ
    ''' </summary>
    Private Function OpenMap(ByVal Dt As DataTable) As frmMain
        Dim Frm As New frmMain
        ' The place table reaches frmMain through Tag; Pump waits until the progress bar hides,
        ' which marks the end of loading.
        Frm.Tag = Dt
        Frm.Show()
        Pump(Function() Not Frm.ProgressBar.Visible)
        Return Frm
    End Function

    Private Function Points(ByVal Frm As frmMain, ByVal Name As String, ByVal Ratio As Integer) As ArrayList
        ' Each point field is an array of ArrayList indexed by zoom ratio, so index 1 is the
        ' unzoomed layout.
        Return DirectCast(Field(Frm, Name), ArrayList())(Ratio)
    End Function

    Private Sub Zoom(ByVal Frm As frmMain, ByVal Ratio As Integer)
        Frm.trbZoom.Value = Ratio
        ' Sets the slider, then raises the mouse-up that applies the new zoom.
        Raise(Frm.trbZoom, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    <Fact>
    Public Sub PrefectureClickOpensItsMap()
        ' Three genre-1 places, two in prefecture 13, plus a genre-2 place in 13 that must stay
        ' off this map.
        AddPlace(1, 1, "江戸城", 13, #5/1/2024#, 35.6852, 139.7528)
        AddPlace(1, 2, "八王子城", 13, Nothing, 35.6547, 139.258)
        AddPlace(1, 3, "水戸城", 8, #6/1/2024#, 36.375, 140.4786)
        AddPlace(2, 1, "草津温泉", 13, Nothing, 35.6, 139.5)
        Dim Sel As New frmSelect
        Sel.Show()
        Modal.Expect(Of frmMain)(
            Sub(F)
                Assert.Equal("東京都", F.Text)
                Assert.False(F.lblLoad.Visible)
                Assert.Equal(New String() {"江戸城", "八王子城"}, F.dgvMain.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("名称").Value)))
                Dim Marker As Control = F.picMap.Controls("picTarget0")
                ' Marker 0 is centred on the computed ratio-1 point of the first place, which lies
                ' inside the 500-pixel frame.
                Assert.Equal(DirectCast(Points(F, "AllTargetData", 1)(0), Point), New Point(Marker.Left + Marker.Width \ 2, Marker.Top + Marker.Height \ 2))
                Assert.InRange(Marker.Left, 0, 500)
                Assert.InRange(Marker.Top, 0, 500)
                Assert.False(F.lblComplete.Visible)
            End Sub, Function(F) Not F.ProgressBar.Visible)
        ' Clicking the label for 13 opens frmMain modally; the Ready function waits for loading to
        ' finish.
        Raise(Sel.lblPref13, "OnClick")
        Sel.Close()
    End Sub

    <Fact>
    Public Sub BannerOnlyWhenEveryPlaceReached()
        SELECTED_MAP = "東京都"
        AddPlace(1, 1, "江戸城", 13, #5/1/2024#, 35.6852, 139.7528)
        Dim Frm As frmMain = OpenMap(Places(1))
        ' With its only place reached, 東京都 shows the banner with 制覇 on a second line; an extra
        ' unreached place, or genre 2's empty table, hides it.
        Assert.True(Frm.lblComplete.Visible)
        Assert.Equal("東京都" & vbCrLf & "制覇", Frm.lblComplete.Text)
        Frm.Close()
        AddPlace(1, 2, "八王子城", 13)
        Frm = OpenMap(Places(1))
        Assert.False(Frm.lblComplete.Visible)
        Frm.Close()
        Frm = OpenMap(Places(2))
        Assert.False(Frm.lblComplete.Visible)
        Frm.Close()
    End Sub

    <Fact>
    Public Sub PlaceOutsideExtentWidensFrame()
        SELECTED_MAP = "東京都"
        ' 141.0 E lies east of the map extent, yet the point must still project inside 0 to 500,
        ' so the frame has to widen to include it.
        AddPlace(1, 1, "遠い城", 13, Nothing, 35.0, 141.0)
        Dim Frm As frmMain = OpenMap(Places(1))
        Dim P As Point = DirectCast(Points(Frm, "AllTargetData", 1)(0), Point)
        Assert.InRange(P.X, 0, 500)
        Assert.InRange(P.Y, 0, 500)
        Frm.Close()
    End Sub

    <Fact>
    Public Sub PointsLandOnFramePixels()
        UseTestMap()
        AddPlace(1, 1, "北西", 1, Nothing, 36.0, 139.0)
        AddPlace(1, 2, "南東", 1, Nothing, 35.0, 140.0)
        AddPlace(1, 3, "座標なし", 1)
        Dim Frm As frmMain = OpenMap(Places(1))
        Dim X1 As Double = Field(Frm, "X1"), Y1 As Double = Field(Frm, "Y1")
        Dim EW As Double = Field(Frm, "EW_Width"), NS As Double = Field(Frm, "NS_Height")
        ' Pixel = offset from the frame's west edge X1 or north edge Y1, divided by its width or
        ' height, times 500 and the ratio.
        Dim Expected = Function(X As Double, Y As Double, R As Integer) New Point(CInt((X - X1) / EW * 500 * R), CInt((Y1 - Y) / NS * 500 * R))
        Assert.Equal(Expected(139.0, 36.0, 1), Points(Frm, "AllTargetData", 1)(0))
        Assert.Equal(Expected(140.0, 35.0, 1), Points(Frm, "AllTargetData", 1)(1))
        ' The place without coordinates still takes a slot, so the count stays 3 and indexes match
        ' rows.
        Assert.Equal(3, Points(Frm, "AllTargetData", 1).Count)
        ' Index 2 is 北駅 at 139.5, 35.9; the outline's second vertex is 140.0, 35.0.
        Assert.Equal(Expected(139.5, 35.9, 1), Points(Frm, "AllStData", 1)(2))
        Assert.Equal(Expected(140.0, 35.0, 1), DirectCast(Points(Frm, "AllLineData", 1)(0), Point())(1))

        ' 枠の角と中心にある場所は、倍率3でちょうど角と中心の画素になる
        Dim Dt As DataTable = Frm.Tag
        ' Ratio 3 has not been computed yet and is worked out from the Tag table at the Zoom
        ' below, so these coordinates apply: (X1 + EW - X1) / EW × 500 × 3 = 1500, and the centre
        ' gives 750.
        Dt.Rows(0)("経度") = X1 : Dt.Rows(0)("緯度") = Y1
        Dt.Rows(1)("経度") = X1 + EW : Dt.Rows(1)("緯度") = Y1 - NS
        Dt.Rows(2)("経度") = X1 + EW / 2 : Dt.Rows(2)("緯度") = Y1 - NS / 2
        Zoom(Frm, 3)
        Assert.Equal(New Object() {New Point(0, 0), New Point(1500, 1500), New Point(750, 750)}, Points(Frm, "AllTargetData", 3).ToArray())
        Frm.Close()
    End Sub

    <Fact>
    Public Sub ZoomDragLayersAndStations()
        UseTestMap()
        AddPlace(1, 1, "城", 1, Nothing, 35.5, 139.5)
        Dim Frm As frmMain = OpenMap(Places(1))
        Dim Calc As Boolean() = Field(Frm, "Calc_Point")

        ' 拡大しても中心は同じ位置、各倍率の点は1度だけ計算する
        Frm.chkTrain.Checked = True
        Frm.chkRoad.Checked = True
        Zoom(Frm, 3)
        Assert.Equal(New Size(1500, 1500), Frm.picMap.Size)
        ' The 500-px map becomes 1500 px; moving it to (-500, -500) puts the old centre, now at
        ' 750, back at 250, where it sat before zooming.
        Assert.Equal(New Point(-500, -500), Frm.picMap.Location)
        ' Calc_Point marks ratios already computed; returning to 3 reuses them, so the single
        ' outline in L.dat is not appended again.
        Assert.True(Calc(3))
        Zoom(Frm, 1)
        Zoom(Frm, 3)
        Assert.Equal(1, Points(Frm, "AllLineData", 3).Count)
        Zoom(Frm, 1)
        Assert.Equal(New Point(0, 0), Frm.picMap.Location)

        ' 鉄道（新幹線）と道路をそれぞれのペンで描く
        Frm.btnRedraw.PerformClick()
        Dim Map As Bitmap = Frm.picMap.BackgroundImage
        Dim Color = Function(Name As String, i As Integer)
                        Dim Line As Point() = Points(Frm, Name, 1)(i)
                        Return Map.GetPixel(Line(0).X + (Line(1).X - Line(0).X) \ 4, Line(0).Y + (Line(1).Y - Line(0).Y) \ 4).ToArgb()
                    End Function
        Assert.Equal(Drawing.Color.Black.ToArgb(), Color("AllLrrData", 0))
        Assert.Equal(Drawing.Color.Black.ToArgb(), Color("AllLrrData", 1))
        Assert.Equal(Drawing.Color.Lime.ToArgb(), Color("AllLstData", 0))
        Assert.Equal(Drawing.Color.Purple.ToArgb(), Color("AllRoadData", 0))
        Assert.Equal(Drawing.Color.Green.ToArgb(), Color("AllRoadData", 1))

        ' 地図と駅名のドラッグで地図が動く
        Raise(Frm.picMap, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0))
        Raise(Frm.picMap, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 130, 110, 0))
        Raise(Frm.picMap, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 130, 110, 0))
        Assert.Equal(New Point(30, 10), Frm.picMap.Location)
        Dim Stations As ArrayList = Field(Frm, "lblStations")
        Raise(Stations(2), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Raise(Stations(2), "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 12, 7, 0))
        Raise(Stations(2), "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 12, 7, 0))
        Assert.Equal(New Point(40, 15), Frm.picMap.Location)

        ' 駅名は重なるものを隠して表示し、外すと全て隠す
        Frm.chkStation.Checked = True
        ' Of the overlapping pair 東駅 is hidden and 西駅 shown; 北駅 overlaps neither.
        Assert.Equal(New Boolean() {False, True, True}, Stations.Cast(Of Label)().Select(Function(l) l.Visible))
        Frm.chkStation.Checked = False
        Assert.DoesNotContain(Stations.Cast(Of Label)(), Function(l) l.Visible)
        Frm.Close()
    End Sub

    <Fact>
    Public Sub RowAndMarkerPickThePlace()
        SELECTED_MAP = "東京都"
        AddPlace(1, 1, "江戸城", 13, #5/1/2024#, 35.6852, 139.7528)
        AddPlace(1, 2, "八王子城", 13, Nothing, 35.6547, 139.258)
        Dim Frm As frmMain = OpenMap(Places(1))
        Dim Marker = Function(i As Integer) Frm.picMap.Controls("picTarget" & i)
        ' Selecting a row lights its marker yellow and clears the others; hovering a marker
        ' selects its place in turn.
        Frm.dgvMain.CurrentCell = Frm.dgvMain.Rows(1).Cells("名称")
        Assert.Equal(Color.Yellow, Marker(1).BackColor)
        Assert.Equal(Color.Transparent, Marker(0).BackColor)
        Assert.Equal("『八王子城』", Frm.lblName.Text)
        Raise(Marker(0), "OnMouseHover")
        Assert.Equal(Color.Yellow, Marker(0).BackColor)
        Assert.Equal(Color.Transparent, Marker(1).BackColor)
        Assert.Equal("『江戸城』", Frm.lblName.Text)
        Dim Shown As String = Nothing
        Modal.Expect(Of frmBig)(Sub(F) Shown = F.lblName.Text)
        Frm.btnBig.PerformClick()
        Modal.Verify()
        ' The detail screen shows the place picked by hovering, not the row selected before.
        Assert.Equal("No.1 江戸城", Shown)

        ' 名称で並べ替えた（2度目で降順）後に初めての倍率にしても、各目標は自分の場所に立つ
        Dim Header As New DataGridViewCellMouseEventArgs(Frm.dgvMain.Columns("名称").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        ' Two clicks sort by name descending, so rows no longer follow insertion order when ratio
        ' 2 is computed for the first time.
        Raise(Frm.dgvMain, "OnColumnHeaderMouseClick", Header)
        Raise(Frm.dgvMain, "OnColumnHeaderMouseClick", Header)
        Assert.Equal("八王子城", Frm.dgvMain.Rows(0).Cells("名称").Value)
        Zoom(Frm, 2)
        Dim X1 As Double = Field(Frm, "X1"), Y1 As Double = Field(Frm, "Y1")
        Dim EW As Double = Field(Frm, "EW_Width"), NS As Double = Field(Frm, "NS_Height")
        For Each Row As DataGridViewRow In Frm.dgvMain.Rows
            Frm.dgvMain.CurrentCell = Row.Cells("名称")
            Dim Lit As Control = Frm.picMap.Controls.Cast(Of Control)().Single(Function(c) c.BackColor = Color.Yellow)
            ' At ratio 2 the frame is 1000 px, so each lit marker's centre must equal its own
            ' row's projection.
            Assert.Equal(New Point(CInt((Row.Cells("経度").Value - X1) / EW * 1000), CInt((Y1 - Row.Cells("緯度").Value) / NS * 1000)), New Point(Lit.Left + Lit.Width \ 2, Lit.Top + Lit.Height \ 2))
            Raise(Lit, "OnMouseHover")
            Assert.Equal("『" & Row.Cells("名称").Value & "』", Frm.lblName.Text)
        Next
        Frm.Close()
    End Sub

End Class
