' Shows a map for the place table that the caller puts in the form's Tag, with the table listed in
' dgvMain and one marker per row drawn over the map. On first activation it sets up the grid and
' markers, then reads the map files for SELECTED_MAP: lines, railways, bullet-train lines,
' stations, roads and bounds. It fits a frame around the data whose height in km at least matches
' its width, and turns every coordinate into pixel points for a zoom ratio. The point lists are
' cached per ratio in the All*Data arrays and flagged in Calc_Point, so each ratio is converted
' once. Map_Paint then draws a background bitmap and places the markers, and Set_Station places
' station labels and hides overlapping ones. The zoom trackbar, redraw button, map dragging and
' grid selection all reuse these steps, sharing BarCnt for the progress bar and
' IsDragging/DiffPoint for panning.
Partial Public Class frmMain

#Region "定数"
    ''' <summary>
    ''' Side in pixels of the map square at ratio 1; at ratio r the picture box and the point space
    ''' are BASE_WH × r pixels, so ratio 3 gives 1500 × 1500.
    ''' </summary>
    Private Const BASE_WH As Integer = 500
#End Region

#Region "変数"

    ''' <summary>
    ''' 倍率別地図データ配列
    ''' </summary>
    ''' <remarks></remarks>
    Dim AllLineData(5) As ArrayList
    ''' <summary>
    ''' 倍率別路線（鉄道）データ配列
    ''' </summary>
    ''' <remarks></remarks>
    Dim AllLrrData(5) As ArrayList
    ''' <summary>
    ''' 倍率別路線（新幹線）データ配列
    ''' </summary>
    ''' <remarks></remarks>
    Dim AllLstData(5) As ArrayList
    ''' <summary>
    ''' Like the arrays above, these are indexed directly by zoom ratio (slots 0 to 5), and each
    ''' slot holds one entry per source line, station or marker once that ratio has been converted.
    ''' </summary>
    Dim AllStData(5) As ArrayList
    Dim AllRoadData(5) As ArrayList
    Dim AllTargetData(5) As ArrayList
    ''' <summary>
    ''' True once LineData_Change has filled every All*Data list for that ratio; AddLines only
    ''' appends, so this flag is what keeps a second conversion from doubling the lists.
    ''' </summary>
    Dim Calc_Point(5) As Boolean
    ''' <summary>
    ''' Raw point strings as read from the map files, one element per file line, kept so that any
    ''' ratio can be converted later.
    ''' </summary>
    Dim Line() As String
    Dim Lrr() As String
    Dim TrainKind() As String
    Dim Lst() As String
    Dim St_X() As String
    Dim St_Y() As String
    Dim StationName() As String
    Dim TrainName() As String
    Dim Road() As String
    Dim RoadID() As String
    Dim RoadName As New Hashtable
    ''' <summary>
    ''' 東西方向距離
    ''' </summary>
    ''' <remarks></remarks>
    Dim EW_Width As Single
    ''' <summary>
    ''' 南北方向距離
    ''' </summary>
    ''' <remarks></remarks>
    Dim NS_Height As Single
    Const EARTH_R As Single = 6378.1    '赤道半径(km)
    ''' <summary>
    ''' Y軸方向１度あたりの長さ
    ''' </summary>
    ''' <remarks>111.12km</remarks>
    Const Y_KM_PER_ONE As Single = 111.12


    ''' <summary>
    ''' Data bounds in degrees (X is longitude, Y is latitude), first read from NEWS.dat and then
    ''' widened by the places in the table.
    ''' </summary>
    Dim MinX = 0, MinY = 0
    Dim MaxX = 0, MaxY As Single = 0
    ''' <summary>
    ''' Frame actually mapped to pixels: X1/Y1 is the north-west corner and X2/Y2 the south-east
    ''' corner, all in degrees.
    ''' </summary>
    Dim X1 = 0, X2 = 0, Y1 = 0, Y2 As Single = 0

    ''' <summary>
    ''' 元の倍率
    ''' </summary>
    ''' <remarks></remarks>
    Dim MotoRatio As Integer = 1

    ''' <summary>
    ''' Station labels, in the same order as the St.dat lines and AllStData, so index i of each
    ''' refers to the same station.
    ''' </summary>
    Dim lblStations As New ArrayList
    Dim picTargets As New ArrayList
    '読込用プログレスバー用カウント
    Dim BarCnt As Integer = 0
    ''' <summary>
    ''' Shared by picMap and every station label, so a drag may start on either and move the map the
    ''' same way.
    ''' </summary>
    Dim IsDragging As Boolean
    Dim DiffPoint As Point

    ''' <summary>
    ''' Set only after the first full load; it stops Activated from reloading and stops grid cell
    ''' events from acting while the grid is still being filled.
    ''' </summary>
    Dim _Loaded As Boolean = False

#End Region


#Region "画面"

    Public Sub New()
        InitializeComponent()
        ' Wired here rather than with Handles; station labels get their own handlers that share
        ' the same drag state.
        AddHandler picMap.MouseDown, AddressOf picMap_MouseDown
    End Sub

    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the load runs only once.
        If _Loaded Then Exit Sub
        ' Lets pending messages run first so the form and its loading label can paint before the
        ' long load starts.
        Application.DoEvents()
        'データの取得とかの初期処理
        Data_Init()
        '地図関連の初期処理
        Map_Init()
        '駅名ラベル作成＿
        Load_Station()
        'プログレスバー設定
        ProgressBar.Minimum = 0
        ' Totals the items that LineData_Change and Set_Station each advance the bar by: one per
        ' line, railway, bullet-train line, station and road, plus one per station label. It can
        ' only be set after Load_Station has filled lblStations.
        ProgressBar.Maximum = _
            Line.Length + _
            Lrr.Length + _
            Lst.Length + _
            St_X.Length + _
            Road.Length + _
            lblStations.Count
        '等倍の地図座標を作成
        LineData_Change(1)
        '基準地図を描画
        Map_Paint(1)
        '駅名ラベルの表示位置設定
        Set_Station(1)
        ' Set before focusing the grid, so the CellEnter raised by that focus already highlights
        ' the marker for the current row.
        _Loaded = True
        dgvMain.Focus()
        lblLoad.Visible = False
        ProgressBar.Visible = False
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

#End Region

#Region "データ処理"

    ''' <summary>
    ''' データ初期処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Data_Init()

        ' The caller must have set Tag to a DataTable with the columns used in this form (ID, 名称,
        ' 到達, 住所, 緯度, 経度 and No．) before the form is activated.
        Dim DT As DataTable = Me.Tag
        Dim DV As DataView = DT.DefaultView

        Me.Text = SELECTED_MAP

        With dgvMain
            .DataSource = DT

            Dim intCnt As Integer
            ' Hides every bound column first, so only the four listed below are shown whatever
            ' else the table holds.
            For intCnt = 0 To .Columns.Count - 1
                .Columns(intCnt).Visible = False
            Next

            .Columns("No．").Visible = True
            .Columns("名称").Visible = True
            .Columns("到達").Visible = True
            .Columns("住所").Visible = True
            .ReadOnly = True
            .AllowUserToAddRows = False
            .Columns("住所").SortMode = DataGridViewColumnSortMode.Programmatic
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        End With

        '全制覇チェック
        Dim VisitCnt As Integer = 0
        ' Counts visited rows from the top and stops at the first unvisited one, so the count
        ' equals the row count only when every row has been visited.
        For Each dr As DataGridViewRow In dgvMain.Rows
            If CBool(dr.Cells("到達").Value) = False Then Exit For
            VisitCnt += 1
        Next
        ' The VisitCnt > 0 test keeps an empty table from being reported as complete.
        If VisitCnt > 0 AndAlso VisitCnt = dgvMain.Rows.Count Then
            lblComplete.Text = SELECTED_MAP & vbCrLf & "制覇"
            lblComplete.Visible = True
        End If

        '目標ピクチャ作成
        For intCnt As Integer = 0 To DV.Count - 1

            ' One marker per DataView row, created in view order; Map_Paint looks markers up by
            ' the name given here, and LineData_Change orders its points by picTargets.
            Dim picTarget As New PictureBox
            With picTarget
                ' The index suffix ties this marker to slot i of AllTargetData, which
                ' LineData_Change fills in picTargets order, that is, in this same creation order.
                .Name = "picTarget" & intCnt
                ' The row's ID is what links a marker to its table row in LineData_Change,
                ' Cell_Event and the hover handler.
                .Tag = DV.Item(intCnt)("ID")
                .BackColor = Color.Transparent
                ' Uses the genre's own icon if present and falls back to 0.gif otherwise.
                If IO.File.Exists(PICTURE_PATH & SELECTED_JUNLE & ".gif") Then
                    .Image = Image.FromFile(PICTURE_PATH & SELECTED_JUNLE & ".gif")
                Else
                    .Image = Image.FromFile(PICTURE_PATH & "0.gif")
                End If
                .SizeMode = PictureBoxSizeMode.AutoSize
                .Visible = True
                ToolTip.SetToolTip(picTarget, DV.Item(intCnt)("名称"))
            End With

            picMap.Controls.Add(picTarget)
            AddHandler picTarget.MouseHover, AddressOf Me.picTarget_MouseHover
            AddHandler picTarget.MouseLeave, AddressOf Me.picTarget_MouseLeave

            picTargets.Add(picTarget)

        Next

    End Sub

#End Region

#Region "地図読込"
    
    ''' <summary>
    ''' 地図初期処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Map_Init()

        ' Each map has its own folder under MAP_PATH; RoadName.dat is read from MAP_PATH itself.
        Dim MapPath As String = MAP_PATH & SELECTED_MAP & "\"

        Dim intCnt As Integer

        'データ読込

        For intCnt = 0 To 5
            ' Resets the cache for every ratio slot before the point strings are loaded.
            Calc_Point(intCnt) = False
            AllLineData(intCnt) = New ArrayList
            AllLrrData(intCnt) = New ArrayList
            AllLstData(intCnt) = New ArrayList
            AllStData(intCnt) = New ArrayList
            AllRoadData(intCnt) = New ArrayList
            AllTargetData(intCnt) = New ArrayList
        Next

        ' Each line is "road ID@pen number"; Map_Paint uses the number as an index into a pen
        ' array filled at 1 to 3. Hashtable.Add throws on a repeated ID.
        Dim sr5 As New IO.StreamReader(MAP_PATH & "RoadName.dat", System.Text.Encoding.GetEncoding("Shift-JIS"))
        While sr5.Peek <> -1
            Dim aryStr5 As String() = Split(sr5.ReadLine, "@")
            RoadName.Add(aryStr5(0), aryStr5(1))
        End While
        sr5.Close()

        ' Each line is "ID@point list", and the ID selects the road's pen in Map_Paint.
        Dim sr4 As New IO.StreamReader(MapPath & "Road.dat", System.Text.Encoding.GetEncoding("Shift-JIS"))
        intCnt = 0
        While sr4.Peek <> -1
            Dim strLine As String = sr4.ReadLine
            Dim aryStr4 As String() = Split(strLine, "@")
            ReDim Preserve Road(intCnt)
            ReDim Preserve RoadID(intCnt)
            RoadID(intCnt) = aryStr4(0)
            ' Drops the last character of the point list before keeping it.
            Road(intCnt) = Strings.Left(aryStr4(1), Len(aryStr4(1)) - 1)
            intCnt += 1
        End While
        sr4.Close()

        ' L.dat, L_rr.dat and L_st.dat are comma-separated with the space-separated point list in
        ' field 1; L_rr.dat also carries the train kind in field 2.
        Dim sr As New IO.StreamReader(MapPath & "L.dat", System.Text.Encoding.GetEncoding("Shift-JIS"))
        intCnt = 0
        While sr.Peek <> -1
            Dim aryStr As String() = Split(sr.ReadLine, ",")
            ReDim Preserve Line(intCnt)
            Line(intCnt) = aryStr(1)
            intCnt += 1
        End While
        sr.Close()

        Dim sr2 As New IO.StreamReader(MapPath & "L_rr.dat", System.Text.Encoding.GetEncoding("Shift-JIS"))
        intCnt = 0
        While sr2.Peek <> -1
            Dim aryStr As String() = Split(sr2.ReadLine, ",")
            ReDim Preserve Lrr(intCnt)
            ReDim Preserve TrainKind(intCnt)
            Lrr(intCnt) = aryStr(1)
            TrainKind(intCnt) = aryStr(2)
            intCnt += 1
        End While
        sr2.Close()

        Dim sr3 As New IO.StreamReader(MapPath & "L_st.dat", System.Text.Encoding.GetEncoding("Shift-JIS"))
        intCnt = 0
        While sr3.Peek <> -1
            Dim aryStr As String() = Split(sr3.ReadLine, ",")
            ReDim Preserve Lst(intCnt)
            Lst(intCnt) = aryStr(1)
            intCnt += 1
        End While
        sr3.Close()

        ' Fields are station name, longitude, latitude and line name; the coordinates stay strings
        ' until LineData_Change converts them.
        Dim sr6 As New IO.StreamReader(MapPath & "St.dat", System.Text.Encoding.GetEncoding("Shift-JIS"))
        intCnt = 0
        While sr6.Peek <> -1
            Dim aryStr As String() = Split(sr6.ReadLine, ",")
            ReDim Preserve St_X(intCnt)
            ReDim Preserve St_Y(intCnt)
            ReDim Preserve StationName(intCnt)
            ReDim Preserve TrainName(intCnt)
            StationName(intCnt) = aryStr(0)
            St_X(intCnt) = aryStr(1)
            St_Y(intCnt) = aryStr(2)
            TrainName(intCnt) = aryStr(3)
            intCnt += 1
        End While
        sr6.Close()

        ' Four lines in the order minimum longitude, maximum longitude, minimum latitude, maximum
        ' latitude.
        Dim sr7 As New IO.StreamReader(MapPath & "NEWS.dat", System.Text.Encoding.GetEncoding("Shift_JIS"))
        MinX = sr7.ReadLine
        MaxX = sr7.ReadLine
        MinY = sr7.ReadLine
        MaxY = sr7.ReadLine
        sr7.Close()
        '1度/度は約111.12km
        Dim Dat As Single
        Dim DT3 As DataTable = dgvMain.DataSource
        Dim DV3 As DataView = DT3.DefaultView
        ' Widens the bounds to cover every place with coordinates, with a 0.2° margin on the side
        ' that is exceeded; places already inside the bounds change nothing.
        For intCnt = 0 To DV3.Count - 1
            If Not IsDBNull(DV3(intCnt)("緯度")) Then
                Dat = CSng(DV3(intCnt)("緯度"))
                Select Case Dat
                    Case Is < MinY
                        MinY = Dat - 0.2
                    Case Is > MaxY
                        MaxY = Dat + 0.2
                End Select
            End If
            If Not IsDBNull(DV3(intCnt)("経度")) Then
                Dat = CSng(DV3(intCnt)("経度"))
                Select Case Dat
                    Case Is < MinX
                        MinX = Dat - 0.2
                    Case Is > MaxX
                        MaxX = Dat + 0.2
                End Select
            End If
        Next

        ' Temporary spans used only to measure the data in km; both are reset from the frame
        ' below.
        EW_Width = MaxX - MinX
        NS_Height = MaxY - MinY

        ' Km per degree of longitude at the middle latitude, 2πR·cos(lat)/360: at 35° this is
        ' about 91.2 km, against 111.12 km per degree of latitude.
        Dim Y_TO_X As Single = 2 * Math.PI * EARTH_R * Math.Cos((MinY + MaxY) / 2 * Math.PI / 180) / 360
        ' Both distances are converted to whole km; for a 1.0° by 0.5° area at 35° that gives
        ' EW_km = 91 and NS_km = 56.
        Dim EW_km As Long = Y_TO_X * EW_Width               '東西距離(km)
        Dim NS_km As Long = NS_Height * Y_KM_PER_ONE        '南北距離(km)

        '東西南北距離の大きい方に合わせて地図の範囲を求める
        If EW_km >= NS_km Then
            ' Wider than tall: the frame spans the bounds east–west with 0.02° margins, and Keta_H
            ' is that 0.02° margin in km (about 1.82 km at 35°).
            Dim Keta_H As Single = 0.02 * Y_TO_X
            X1 = MinX - 0.02
            Y1 = MaxY + Keta_H / Y_KM_PER_ONE
            X2 = MaxX + 0.02
            ' Puts the south edge EW_km plus two margins south of the north edge, so the frame is
            ' as tall in km as it is wide; in the example, Y2 ≈ MaxY − 0.852°.
            Y2 = MaxY - (EW_km + Keta_H * 2) / Y_KM_PER_ONE
        Else
            ' 2.2224 km equals 0.02° of latitude, the same margin as the north and south edges use
            ' here.
            Dim Keta_W As Single = 2.2224
            X1 = MinX - Keta_W / Y_TO_X
            Y1 = MaxY + 0.02
            ' Taller than wide: the east edge is measured from MinX so the frame is as wide in km
            ' as NS_km plus both margins.
            X2 = MinX + (NS_km + Keta_W * 2) / Y_TO_X
            Y2 = MinY - 0.02
        End If

        ' The degree spans of the frame itself; ToPoint stretches these onto the square pixel
        ' area.
        EW_Width = X2 - X1
        NS_Height = Y1 - Y2

    End Sub

    ''' <summary>
    ''' 座標変換（経度・緯度から倍率別の地図上の点へ）
    ''' </summary>
    ''' <param name="Ratio"></param>
    ''' <remarks>点の並びは「経度 緯度 経度 緯度 …」の空白区切り</remarks>
    Private Sub LineData_Change(ByVal Ratio As Integer)
        Dim intCnt As Integer

        ' Appends to the ratio's lists, so this must run only while Calc_Point(Ratio) is False.
        AddLines(AllLineData(Ratio), Line, Ratio)
        AddLines(AllLrrData(Ratio), Lrr, Ratio)
        AddLines(AllLstData(Ratio), Lst, Ratio)
        For intCnt = 0 To St_X.Length - 1
            AllStData(Ratio).Add(ToPoint(CSng(St_X(intCnt)), CSng(St_Y(intCnt)), Ratio))
            BarCnt += 1
            ProgressBar.Value = BarCnt
        Next
        AddLines(AllRoadData(Ratio), Road, Ratio)

        ' 目標は picTargets の順（Tag が場所の ID）に置く。一覧の並べ替えで DataView の行順が変わっても
        ' i 番目の点は picTarget i の場所になる。座標のない場所も枠を残し、地図の外に置く
        For Each Pic As PictureBox In picTargets
            ' Finds the marker's row in the full table by its ID and takes the first match.
            Dim Row As DataRow = CType(Me.Tag, DataTable).Select("ID = " & Pic.Tag)(0)
            If IsDBNull(Row("経度")) OrElse IsDBNull(Row("緯度")) Then
                AllTargetData(Ratio).Add(New Point(-BASE_WH, -BASE_WH))
            Else
                AllTargetData(Ratio).Add(ToPoint(CSng(Row("経度")), CSng(Row("緯度")), Ratio))
            End If
        Next

        ' Marks this ratio as converted so trbZoom_MouseUp skips this work the next time.
        Calc_Point(Ratio) = True

    End Sub

    ''' <summary>
    ''' 線の一覧を点列にして加える（1本ごとに読込バーを進める）
    ''' </summary>
    Private Sub AddLines(ByVal Target As ArrayList, ByVal Data As String(), ByVal Ratio As Integer)
        ' Adds one point array per source line, keeping the source order that TrainKind and RoadID
        ' rely on in Map_Paint.
        For Each Item As String In Data
            Target.Add(ToPoints(Item, Ratio))
            BarCnt += 1
            ProgressBar.Value = BarCnt
        Next
    End Sub

    ''' <summary>
    ''' 点列変換
    ''' </summary>
    Private Function ToPoints(ByVal Data As String, ByVal Ratio As Integer) As Point()
        ' Repeated spaces produce no empty entries, so the values alternate longitude, latitude.
        Dim Values As String() = Data.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        ' Uses integer division, so an odd trailing value is ignored: 5 values give 2 points and
        ' an empty string gives an empty array.
        Dim Points(Values.Length \ 2 - 1) As Point
        For intCnt As Integer = 0 To Points.Length - 1
            Points(intCnt) = ToPoint(CSng(Values(intCnt * 2)), CSng(Values(intCnt * 2 + 1)), Ratio)
        Next
        Return Points
    End Function

    ''' <summary>
    ''' 点変換（X1, Y1 が左上、EW_Width × NS_Height 度が BASE_WH × Ratio ピクセル四方）
    ''' </summary>
    Private Function ToPoint(ByVal X As Single, ByVal Y As Single, ByVal Ratio As Integer) As Point
        ' Latitude is subtracted from Y1 because screen Y grows downward. Example: X1 = 139.0,
        ' EW_Width = 1.0, X = 139.5, Ratio 2 gives x = 0.5 × 500 × 2 = 500. CInt rounds to the
        ' nearest integer.
        Return New Point(CInt((X - X1) / EW_Width * BASE_WH * Ratio), _
                         CInt((Y1 - Y) / NS_Height * BASE_WH * Ratio))
    End Function

    ''' <summary>
    ''' 駅名作成
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Load_Station()

        ' One 8-point font in the form's font family is shared by every station label.
        Dim StationFont As New Font(Font.FontFamily, 8, FontStyle.Regular)


        ' Labels are created without a position; Set_Station places them for each ratio.
        For intCnt As Integer = 0 To St_X.Length - 1
            Dim lblStation As New Label
            With lblStation
                .BackColor = Color.Transparent
                .ForeColor = Color.DimGray
                .Font = StationFont
                .Text = StationName(intCnt)
                .AutoSize = True
                ToolTip.SetToolTip(lblStation, TrainName(intCnt))
            End With

            picMap.Controls.Add(lblStation)
            lblStations.Add(lblStation)

            AddHandler lblStation.MouseDown, AddressOf Me.lblStation_MouseDown
            AddHandler lblStation.MouseUp, AddressOf Me.lblStation_MouseUp
            AddHandler lblStation.MouseMove, AddressOf Me.lblStation_MouseMove
        Next

    End Sub

    ''' <summary>
    ''' 地図描画
    ''' </summary>
    ''' <param name="Ratio"></param>
    ''' <remarks></remarks>
    Private Sub Map_Paint(ByVal Ratio As Integer)
        Dim Paint As Graphics
        With picMap
            ' Hidden while the bitmap is rebuilt; Set_Station or btnRedraw_Click shows it again
            ' afterwards.
            .Visible = False
            ' The old image is released only after the new one is assigned, so the control never
            ' holds a disposed image; the new bitmap takes picMap's current size, so trbZoom
            ' resizes before calling this.
            Dim OldMap As Image = .BackgroundImage '前の地図（差し替えてから解放）
            .BackgroundImage = New Bitmap(.Width, .Height)
            If OldMap IsNot Nothing Then OldMap.Dispose()
            Paint = Graphics.FromImage(.BackgroundImage)
        End With

        Dim intCnt As Integer
        Dim LinePen As New Pen(Color.Blue, 3)
        For intCnt = 0 To AllLineData(Ratio).Count - 1
            Paint.DrawLines(LinePen, AllLineData(Ratio).Item(intCnt))
        Next
        LinePen.Dispose()

        If chkTrain.Checked Then
            Dim LrrPen As New Pen(Color.Black, 3)
            Dim LrrPen2 As New Pen(Color.Black, 2)
            For intCnt = 0 To AllLrrData(Ratio).Count - 1
                BarCnt += 1
                ProgressBar.Value = BarCnt
                ' TrainKind runs parallel to AllLrrData, so index i gives that line's kind; kind
                ' 11 gets the 3-pixel pen and every other kind gets 2 pixels.
                If CDbl(TrainKind(intCnt)) = 11 Then
                    Paint.DrawLines(LrrPen, AllLrrData(Ratio).Item(intCnt))
                Else
                    Paint.DrawLines(LrrPen2, AllLrrData(Ratio).Item(intCnt))
                End If
            Next
            Dim LstPen As New Pen(Color.Lime, 3)
            For intCnt = 0 To AllLstData(Ratio).Count - 1
                BarCnt += 1
                ProgressBar.Value = BarCnt
                Paint.DrawLines(LstPen, AllLstData(Ratio).Item(intCnt))
            Next
            LrrPen.Dispose()
            LrrPen2.Dispose()
            LstPen.Dispose()
        End If

        If chkRoad.Checked Then
            ' Slot 0 stays empty, so the RoadName.dat values must be 1, 2 or 3; roads with no
            ' RoadName entry use pen 3.
            Dim RoadPen(3) As Pen
            RoadPen(1) = New Pen(Color.Purple, 3)
            RoadPen(2) = New Pen(Color.Orange, 2)
            RoadPen(3) = New Pen(Color.Green, 1)

            For intCnt = 0 To AllRoadData(Ratio).Count - 1
                BarCnt += 1
                ProgressBar.Value = BarCnt
                ' RoadID runs parallel to AllRoadData, so index i gives that road's ID.
                If RoadName.ContainsKey(RoadID(intCnt)) Then
                    Paint.DrawLines(RoadPen(RoadName.Item(RoadID(intCnt))), AllRoadData(Ratio).Item(intCnt))
                Else
                    Paint.DrawLines(RoadPen(3), AllRoadData(Ratio).Item(intCnt))
                End If
            Next
            For intCnt = 1 To 3
                RoadPen(intCnt).Dispose()
            Next
        End If

        ' Markers without coordinates sit at (-500, -500) at every ratio and stay off the visible
        ' map.
        For intCnt = 0 To AllTargetData(Ratio).Count - 1
            Dim Point As Point = AllTargetData(Ratio).Item(intCnt)
            With picMap.Controls("picTarget" & intCnt)
                .Location = Point
                ' Centres the marker image on its point rather than putting its corner there.
                .Left -= .Width \ 2
                .Top -= .Height \ 2
            End With
        Next

        Paint.Dispose()

    End Sub

    ''' <summary>
    ''' 駅設定
    ''' </summary>
    ''' <param name="Ratio"></param>
    ''' <remarks></remarks>
    Private Sub Set_Station(ByVal Ratio As Integer)
        Dim intCnt As Integer
        ' Each label is moved to its station point, and Tag = True marks it as shown, which resets
        ' the labels hidden at the previous ratio.
        For intCnt = 0 To AllStData(Ratio).Count - 1
            Dim Point As Point = AllStData(Ratio).Item(intCnt)
            With CType(lblStations.Item(intCnt), Label)
                .Visible = True
                .Location = Point
                .Tag = True
            End With
        Next

        Dim left1, top1, width1, heigth1 As Integer
        Dim left2, top2, width2, heigth2 As Integer

        ' Greedy overlap pass in list order: a label is hidden if its left or right edge lies
        ' within another still-shown label's horizontal span and its top or top − height lies in
        ' that label's band from top2 − heigth2 to top2. Example: with lbl2 at top 100 and height
        ' 12 the band is 88 to 100, so lbl1 at top 95 is hidden.
        For Each lbl1 As Label In lblStations
            BarCnt += 1
            ProgressBar.Value = BarCnt
            left1 = lbl1.Left
            top1 = lbl1.Top
            width1 = lbl1.Width
            heigth1 = lbl1.Height
            For Each lbl2 As Label In lblStations
                ' Labels already hidden are skipped, so when two labels overlap the earlier one in
                ' the list is hidden and the later one stays.
                If CBool(lbl2.Tag) = True AndAlso lbl1 IsNot lbl2 Then
                    left2 = lbl2.Left
                    top2 = lbl2.Top
                    width2 = lbl2.Width
                    heigth2 = lbl2.Height
                    If left1 >= left2 AndAlso left1 <= left2 + width2 Then   '左１の範囲 
                        If (top1 <= top2 AndAlso top1 >= top2 - heigth2) Then '左１上１ 
                            lbl1.Visible = False
                            lbl1.Tag = False
                            Exit For
                        ElseIf (top1 - heigth1 <= top2 AndAlso top1 - heigth1 >= top2 - heigth2) Then '左１下１  
                            lbl1.Visible = False
                            lbl1.Tag = False
                            Exit For
                        End If
                    ElseIf left1 + width1 >= left2 AndAlso left1 + width1 <= left2 + width2 Then '右１の範囲 
                        If top1 <= top2 AndAlso top1 >= top2 - heigth2 Then '右１上１ 
                            lbl1.Visible = False
                            lbl1.Tag = False
                            Exit For
                        ElseIf top1 - heigth1 <= top2 AndAlso top1 - heigth1 >= top2 - heigth2 Then '右１下１  
                            lbl1.Visible = False
                            lbl1.Tag = False
                            Exit For
                        End If
                    End If
                End If
            Next
        Next

        ' Applies the station checkbox to the result, so labels stay hidden when it is unchecked.
        chkStation_CheckedChanged(Nothing, Nothing)

        picMap.Visible = True

    End Sub

    ''' <summary>
    ''' 縮尺変更
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub trbZoom_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trbZoom.MouseUp
        ' Runs only on mouse release, so one drag of the trackbar rebuilds the map once.
        Dim Ratio = trbZoom.Value
        Dim intCnt As Integer

        ' MotoRatio is the ratio now shown; releasing without a change does nothing.
        If MotoRatio = Ratio Then
            Exit Sub
        End If

        ' The picture box must reach the new size before Map_Paint, which sizes its bitmap from
        ' it.
        picMap.Size = New Size(Ratio * BASE_WH, Ratio * BASE_WH)

        ' Ratio 1 fits the whole map, so the offset is reset rather than carried over.
        If Ratio = 1 Then
            picMap.Location = New Point(0, 0)
        Else
            ' Moves by half the size change to keep the same centre: from ratio 1 to 3 the side
            ' grows by 1000 pixels, so the box moves 500 left and 500 up.
            picMap.Location = New Point(picMap.Left - ((Ratio - MotoRatio) / 2 * BASE_WH), _
                                        picMap.Top - ((Ratio - MotoRatio) / 2 * BASE_WH))
        End If

        ' Adds up the same counts that Set_Station, LineData_Change (when not cached) and
        ' Map_Paint (per checked layer) advance, so the bar ends at its maximum.
        intCnt = lblStations.Count
        If Calc_Point(Ratio) = False Then
            intCnt += _
            Line.Length + _
            Lrr.Length + _
            Lst.Length + _
            St_X.Length + _
            Road.Length
        End If
        If chkTrain.Checked Then
            ' Ratio-1 counts are used because every converted ratio holds one entry per source
            ' line.
            intCnt += AllLrrData(1).Count + AllLstData(1).Count
        End If
        If chkRoad.Checked Then
            intCnt += AllRoadData(1).Count
        End If
        ' BarCnt is shared by every loading step, so it must restart at zero together with the
        ' bar.
        BarCnt = 0
        ProgressBar.Value = 0
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = intCnt
        ProgressBar.Visible = True
        ' Converts a ratio only the first time it is shown.
        If Calc_Point(Ratio) = False Then
            LineData_Change(Ratio)
        End If
        Map_Paint(Ratio)
        Set_Station(Ratio)
        ProgressBar.Visible = False

        MotoRatio = Ratio
        ' Moves focus off the trackbar to the next control.
        SelectNextControl(ActiveControl, True, True, True, True)

    End Sub

    ''' <summary>
    ''' 地図移動開始
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picMap_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only the left button starts a drag.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' 押した点を押したコントロール自身の座標で覚える
            IsDragging = True
            ' e.Location is relative to the control pressed, so the move handler can compare later
            ' positions with it directly.
            DiffPoint = e.Location
        End If
    End Sub

    ''' <summary>
    ''' 地図移動終了
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picMap_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMap.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsDragging = False
        End If
    End Sub

    ''' <summary>
    ''' 地図移動中
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub picMap_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMap.MouseMove
        If IsDragging Then
            ' The map and the label move together, so the cursor's offset from DiffPoint is how
            ' far to move the map to keep the grabbed point under the cursor.
            Dim NewX As Integer = picMap.Location.X + e.X - DiffPoint.X
            Dim NewY As Integer = picMap.Location.Y + e.Y - DiffPoint.Y
            picMap.Location = New Point(NewX, NewY)
        End If
    End Sub

#End Region

#Region "見出し"
    
    ''' <summary>
    ''' Same as picMap_MouseDown but wired to each station label, so a drag started on a label still
    ''' pans the map.
    ''' </summary>
    Private Sub lblStation_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsDragging = True
            DiffPoint = e.Location
        End If
    End Sub

    Private Sub lblStation_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsDragging = False
        End If
    End Sub

    ''' <summary>
    ''' Uses picMap's location, not the label's, because the label moves with the map.
    ''' </summary>
    Private Sub lblStation_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If IsDragging Then
            Dim NewX As Integer = picMap.Location.X + e.X - DiffPoint.X
            Dim NewY As Integer = picMap.Location.Y + e.Y - DiffPoint.Y
            picMap.Location = New Point(NewX, NewY)
        End If
    End Sub

    ''' <summary>
    ''' 駅名チェック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkStation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStation.CheckedChanged
        ' Hides the map while many labels change so it is not redrawn once per label.
        picMap.Visible = False
        ' Restores only the labels that Set_Station left shown, and raises them above the marker
        ' images.
        If chkStation.Checked Then
            For Each lblStation As Label In lblStations
                lblStation.Visible = CBool(lblStation.Tag)
                lblStation.BringToFront()
            Next
        Else
            For Each lblStation As Label In lblStations
                lblStation.Visible = False
            Next
        End If
        picMap.Visible = True
    End Sub

#End Region

#Region "再描画"
    
    ''' <summary>
    ''' 再描画
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRedraw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRedraw.Click

        '再描画
        Dim intCnt As Integer
        ' Counts only the layers that Map_Paint advances the bar for, which are the checked
        ' railway and road layers.
        intCnt = 0
        If chkTrain.Checked Then
            intCnt += AllLrrData(1).Count + AllLstData(1).Count
        End If
        If chkRoad.Checked Then
            intCnt += AllRoadData(1).Count
        End If
        BarCnt = 0
        ProgressBar.Value = 0
        ProgressBar.Minimum = 0
        ProgressBar.Maximum = intCnt
        ProgressBar.Visible = True
        ' Repaints at the current ratio with the cached points, so a checkbox change takes effect
        ' without any conversion.
        Map_Paint(MotoRatio)
        ProgressBar.Visible = False
        ' Map_Paint leaves the map hidden, and no Set_Station follows here, so it is shown
        ' directly.
        picMap.Visible = True
    End Sub
#End Region

#Region "ターゲットピクチャー"

    Private Sub picTarget_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears every marker's highlight first so only the hovered one is yellow.
        For Each Pic As PictureBox In picTargets
            Pic.BackColor = Color.Transparent
        Next
        With CType(sender, PictureBox)
            .BringToFront()
            .BackColor = Color.Yellow
            ' Links the name label to this marker's ID, which btnBig_Click uses to find the row.
            lblName.Tag = .Tag
        End With
        lblName.Text = "『" & ToolTip.GetToolTip(sender) & "』"
    End Sub
    Private Sub picTarget_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the highlight is cleared; lblName keeps the last hovered place for btnBig_Click.
        CType(sender, PictureBox).BackColor = Color.Transparent
    End Sub

#End Region

#Region "一覧"

    Private Sub dgvMain_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellClick
        Cell_Event(e)
    End Sub

    Private Sub dgvMain_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellEnter
        Cell_Event(e)
    End Sub

    Private Sub Cell_Event(ByVal e As DataGridViewCellEventArgs)
        ' Ignores cell events raised while the grid is bound and filled, before markers and map
        ' exist.
        If _Loaded Then
            ' RowIndex −1 is the header row, which has no place.
            If e.RowIndex = -1 Then Exit Sub

            For Each Pic As PictureBox In picTargets
                With Pic
                    ' Highlights the marker whose ID matches the row's ID and clears all others.
                    If .Tag = dgvMain.Rows(e.RowIndex).Cells("ID").Value Then
                        .BringToFront()
                        .BackColor = Color.Yellow
                    Else
                        .BackColor = Color.Transparent
                    End If
                End With
            Next
            lblName.Text = "『" & dgvMain.CurrentRow.Cells("名称").Value & "』"
            ' Stores the current row's ID for btnBig_Click, as the hover handler does.
            lblName.Tag = dgvMain.CurrentRow.Cells("ID").Value
        End If
    End Sub

    ''' <summary>
    ''' 詳細画面
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBig.Click
        If dgvMain.Rows.Count > 0 Then
            For Each dgvr As DataGridViewRow In dgvMain.Rows
                ' Compares each row's ID with the ID last stored in lblName.Tag by a grid
                ' selection or a marker hover.
                If dgvr.Cells("ID").Value = CInt(lblName.Tag) Then
                    Dim frm As New frmBig()
                    ' The detail form receives the whole grid row; the loop goes on after the
                    ' modal form closes, so every row with that ID opens its own dialog in turn.
                    frm.Tag = dgvr
                    frm.ShowDialog()
                End If
            Next
        End If
    End Sub


#End Region

End Class
