Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テスト共通処理
''' </summary>
Friend Module TestHelper

    ''' <summary>
    ''' テストが作るファイルの置き場（実行ごとに作り直す。写真を選ぶ画面が読むフォルダを小さく保つ）
    ''' </summary>
    Public ReadOnly Work As String = NewWork()

    ''' <summary>
    ''' Deleting and recreating the folder starts each run empty, so leftovers do not pile up in the
    ''' folder the file dialog lists.
    ''' </summary>
    Private Function NewWork() As String
        Dim Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "WindowsApplication1.Tests")
        If IO.Directory.Exists(Path) Then IO.Directory.Delete(Path, True)
        Return IO.Directory.CreateDirectory(Path).FullName
    End Function

    ''' <summary>
    ''' 置き場の中の新しい名前
    ''' </summary>
    Public Function NewPath(ByVal Extension As String) As String
        Return IO.Path.Combine(Work, Guid.NewGuid().ToString("N") & Extension)
    End Function

    ''' <summary>
    ''' Database.sql から作った新しいデータベースを MDB_FILE にする
    ''' </summary>
    Public Sub UseNewDatabase()
        Dim Path As String = NewPath(".db")
        Using Cn As New SqliteConnection("Data Source=" & Path)
            Cn.Open()
            Using Cmd As SqliteCommand = Cn.CreateCommand()
                ' The whole Database.sql script runs as one batch on a new file, so every test
                ' starts from the same contents.
                Cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database.sql"))
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        ' Forms connect through MDB_FILE, so switching it redirects them to the new file.
        MDB_FILE = Path
        ' Drops watchers left by an earlier test so they cannot answer this test's dialogs.
        Modal.Forget()
    End Sub

    ''' <summary>
    ''' SQL を値つきで実行する
    ''' </summary>
    Public Sub Exec(ByVal Sql As String, ByVal ParamArray Values As Object())
        Using Cn As New SqliteConnection("Data Source=" & MDB_FILE)
            Cn.Open()
            Using Cmd As SqliteCommand = Cn.CreateCommand()
                Cmd.CommandText = Sql
                For Each Value As Object In Values
                    ' Values bind to ? placeholders in order.
                    Cmd.Parameters.Add(New SqliteParameter() With {.Value = Value})
                Next
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' 場所を1件登録する（到達日が Nothing なら未到達）
    ''' </summary>
    Public Sub AddPlace(ByVal Junle As Integer, ByVal No As Integer, ByVal Name As String, ByVal Pref As Integer, _
                        Optional ByVal ArriveDate As Object = Nothing, Optional ByVal Y As Object = Nothing, Optional ByVal X As Object = Nothing)
        ' 到達 is true exactly when a date is given; a missing date or coordinate is stored as NULL.
        Exec("INSERT INTO データ (ジャンル, No．, 名称, 都道府県, 到達, 到達日, 緯度, 経度) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", _
             Junle, No, Name, Pref, ArriveDate IsNot Nothing, If(ArriveDate, DBNull.Value), If(Y, DBNull.Value), If(X, DBNull.Value))
    End Sub

    ''' <summary>
    ''' 写真ファイルを作る
    ''' </summary>
    Public Function NewPhoto(ByVal Fill As Color) As String
        Dim Path As String = NewPath(".png")
        Using Photo As New Bitmap(40, 30)
            Graphics.FromImage(Photo).Clear(Fill)
            Photo.Save(Path, Imaging.ImageFormat.Png)
        End Using
        Return Path
    End Function

    ''' <summary>
    ''' 登録済みの場所（都道府県を指定しなければジャンルの全件）
    ''' </summary>
    Public Function Places(ByVal Junle As Integer, Optional ByVal Pref As Integer = 0) As DataTable
        Dim Dt As New DataTable
        ' Pref 0 means every prefecture; rows come back sorted by No.
        Using Da As New SqliteDataAdapter("SELECT * FROM データ WHERE ジャンル = " & Junle & If(Pref = 0, "", " AND 都道府県 = " & Pref) & " ORDER BY No．", "Data Source=" & MDB_FILE)
            Da.Fill(Dt)
        End Using
        Return Dt
    End Function

    ''' <summary>
    ''' 条件が満たされるまで画面の処理を進める
    ''' </summary>
    Public Sub Pump(ByVal Done As Func(Of Boolean))
        ' Waits at most 20 seconds, pumping messages every 10 ms, then fails with a message if the
        ' condition never held.
        Dim Limit As DateTime = DateTime.Now.AddSeconds(20)
        Do Until Done() OrElse DateTime.Now > Limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(Done(), "画面が時間内に応えませんでした")
    End Sub

    ''' <summary>
    ''' 利用者の操作と同じイベントを起こす（OnClick, OnMouseDown など）
    ''' </summary>
    Public Sub Raise(ByVal Target As Object, ByVal Method As String, Optional ByVal e As EventArgs = Nothing)
        ' Calls the protected On method so the control raises its event and handlers run as for
        ' real input; e defaults to EventArgs.Empty.
        Target.GetType().GetMethod(Method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' 非公開フィールドの値
    ''' </summary>
    Public Function Field(ByVal Target As Object, ByVal Name As String) As Object
        ' Only fields declared on the object's runtime type itself are found, not private fields
        ' of a base class.
        Return Target.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Target)
    End Function

End Module

''' <summary>
''' モーダル画面の相手をする。開いた画面に Check を行い、閉じる。Check の失敗は Verify で投げ直す
''' </summary>
Friend Class Modal
    ''' <summary>
    ''' Holds the first exception from a check or UI handler; later ones are ignored so the first
    ''' cause is reported.
    ''' </summary>
    Private Shared Failure As Exception
    ''' <summary>
    ''' Watch timers still waiting; their count tells Verify how many expected forms never appeared.
    ''' </summary>
    Private Shared ReadOnly Timers As New List(Of Timer)

    ''' <summary>
    ''' 画面の処理中の例外を、Mono の例外画面を出さずに覚える
    ''' </summary>
    Shared Sub New()
        ' Exceptions thrown in form handlers are stored instead of showing Mono's exception
        ' dialog.
        AddHandler Application.ThreadException, Sub(sender, e) If Failure Is Nothing Then Failure = e.Exception
    End Sub

    ''' <summary>
    ''' Match する画面が続けて見えてから Act を行う。Act の間はタイマーを止め、Act が False なら次の Tick でやり直す
    ''' </summary>
    Private Shared Sub Watch(ByVal Match As Func(Of Form, Boolean), ByVal Act As Func(Of Form, Boolean), ByVal Interval As Integer)
        Dim Tm As New Timer With {.Interval = Interval}
        Dim Seen As Integer = 0
        AddHandler Tm.Tick, _
            Sub()
                ' Takes the most recently opened visible match and needs a match on three
                ' consecutive ticks before acting, so the form has finished appearing.
                Dim Found As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Visible AndAlso Match(F))
                Seen = If(Found Is Nothing, 0, Seen + 1)
                If Seen < 3 Then Return
                ' Stopped and removed while Act runs, because Act may open a nested modal whose
                ' message loop would fire this timer again.
                Tm.Stop()
                Timers.Remove(Tm)
                If Act(Found) Then Return
                Timers.Add(Tm)
                Tm.Start()
            End Sub
        Timers.Add(Tm)
        Tm.Start()
    End Sub

    ''' <summary>
    ''' 画面が出て Ready になってから Check を行う。画面を出す途中で画面の処理を進めないよう、Check の中では待たない
    ''' </summary>
    Public Shared Sub Expect(ByVal Match As Func(Of Form, Boolean), ByVal Check As Action(Of Form), Optional ByVal Ready As Func(Of Form, Boolean) = Nothing)
        Watch(Match, _
              Function(Found)
                  If Ready IsNot Nothing AndAlso Not Ready(Found) Then Return False
                  Try
                      Check(Found)
                  Catch ex As Exception
                      If Failure Is Nothing Then Failure = ex
                  End Try
                  ' Closing ends the ShowDialog that opened the form, unless Check already closed
                  ' or disposed it.
                  If Not Found.IsDisposed AndAlso Found.Visible Then Found.Close()
                  Return True
              End Function, 50)
    End Sub

    Public Shared Sub Expect(Of T As Form)(ByVal Check As Action(Of T), Optional ByVal Ready As Func(Of T, Boolean) = Nothing)
        Expect(Function(F) TypeOf F Is T, Sub(F) Check(DirectCast(F, T)), If(Ready Is Nothing, Nothing, Function(F) Ready(DirectCast(F, T))))
    End Sub

    ''' <summary>
    ''' メッセージボックスに答える（本文を Check に渡す）
    ''' </summary>
    Public Shared Sub Answer(ByVal Result As DialogResult, Optional ByVal Check As Action(Of String) = Nothing)
        Expect(Function(F) F.GetType().Name = "MessageBoxForm", _
               Sub(F)
                   ' Mono's message box keeps its text in the private field msgbox_text; setting
                   ' DialogResult closes the box with that answer.
                   If Check IsNot Nothing Then Check(CStr(F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)))
                   F.DialogResult = Result
               End Sub)
    End Sub

    ''' <summary>
    ''' ファイル選択画面でファイルを選ぶ（画面がフォルダを読み終えるまで受け付けないことがあるため、閉じるまで繰り返す）
    ''' </summary>
    Public Shared Sub ChooseFile(ByVal Path As String)
        Watch(Function(F) F.GetType().Name = "DialogForm", _
              Function(Found)
                  ' Reaches the FileDialog that owns Mono's dialog form, types the path into its
                  ' file name box and presses its open/save button.
                  Dim Dialog As Object = Found.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Found)
                  Dim Find = Function(Name As String) GetType(FileDialog).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dialog)
                  DirectCast(Find("fileNameComboBox"), ComboBox).Text = Path
                  DirectCast(Find("openSaveButton"), Button).PerformClick()
                  ' Only an OK result counts; otherwise the click was refused and the next tick
                  ' retries.
                  Return Found.DialogResult = DialogResult.OK
              End Function, 100)
    End Sub

    ''' <summary>
    ''' まだ開いていない画面を待つのをやめ、開かなかった数を返す
    ''' </summary>
    Public Shared Function Forget() As Integer
        Forget = Timers.Count
        For Each Tm As Timer In Timers
            Tm.Dispose()
        Next
        Timers.Clear()
    End Function

    Public Shared Sub Verify()
        ' Forget runs first so no watcher outlives the test; Failure is cleared before throwing so
        ' the next test starts clean, and a missing form is reported ahead of a failed check.
        Dim Waiting As Integer = Forget()
        Dim ex As Exception = Failure
        Failure = Nothing
        If Waiting > 0 Then Throw New Exception("待っていた画面が開きませんでした")
        If ex IsNot Nothing Then Throw New Exception("モーダル画面の確認に失敗", ex)
    End Sub
End Class
