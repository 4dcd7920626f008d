Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' テスト共通処理
''' </summary>
Friend Module TestHelper

    ''' <summary>
    ''' Database.sql から作った新しいデータベースを MDB_FILE にする
    ''' </summary>
    Public Sub UseNewDatabase()
        Dim Path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".db")
        Using Cn As New SqliteConnection("Data Source=" & Path)
            Cn.Open()
            Using Cmd As SqliteCommand = Cn.CreateCommand()
                Cmd.CommandText = IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Database.sql"))
                Cmd.ExecuteNonQuery()
            End Using
        End Using
        MDB_FILE = Path
    End Sub

    ''' <summary>
    ''' 場所を1件登録する（到達日が Nothing なら未到達）
    ''' </summary>
    Public Sub AddPlace(ByVal Junle As Integer, ByVal No As Integer, ByVal Name As String, ByVal Pref As Integer, _
                        Optional ByVal ArriveDate As Object = Nothing, Optional ByVal Y As Object = Nothing, Optional ByVal X As Object = Nothing)
        Using Cn As New SqliteConnection("Data Source=" & MDB_FILE)
            Cn.Open()
            Using Cmd As SqliteCommand = Cn.CreateCommand()
                Cmd.CommandText = "INSERT INTO データ (ジャンル, No．, 名称, 都道府県, 到達, 到達日, 緯度, 経度) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
                For Each Value As Object In New Object() {Junle, No, Name, Pref, ArriveDate IsNot Nothing, If(ArriveDate, DBNull.Value), If(Y, DBNull.Value), If(X, DBNull.Value)}
                    Cmd.Parameters.Add(New SqliteParameter() With {.Value = Value})
                Next
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' 非公開フィールドの値
    ''' </summary>
    Public Function Field(ByVal Target As Object, ByVal Name As String) As Object
        Return Target.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Target)
    End Function

End Module

''' <summary>
''' モーダル画面の相手をする。開いた画面に Check を行い、閉じる。Check の失敗は Verify で投げ直す
''' </summary>
Friend Class Modal
    Private Shared Failure As Exception
    Private Shared ReadOnly Timers As New List(Of Timer)

    Public Shared Sub Expect(ByVal Match As Func(Of Form, Boolean), ByVal Check As Action(Of Form))
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, _
            Sub()
                Dim Found As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(F) F.Visible AndAlso Match(F))
                If Found Is Nothing Then Return
                Tm.Stop()
                Application.DoEvents()
                Try
                    Check(Found)
                Catch ex As Exception
                    If Failure Is Nothing Then Failure = ex
                End Try
                If Not Found.IsDisposed AndAlso Found.Visible Then Found.Close()
            End Sub
        Timers.Add(Tm)
        Tm.Start()
    End Sub

    Public Shared Sub Expect(Of T As Form)(ByVal Check As Action(Of T))
        Expect(Function(F) TypeOf F Is T, Sub(F) Check(DirectCast(F, T)))
    End Sub

    ''' <summary>
    ''' メッセージボックスに答える（本文を Check に渡す）
    ''' </summary>
    Public Shared Sub Answer(ByVal Result As DialogResult, Optional ByVal Check As Action(Of String) = Nothing)
        Expect(Function(F) F.GetType().Name = "MessageBoxForm", _
               Sub(F)
                   If Check IsNot Nothing Then Check(CStr(F.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)))
                   F.DialogResult = Result
               End Sub)
    End Sub

    Public Shared Sub Verify()
        For Each Tm As Timer In Timers
            Tm.Dispose()
        Next
        Timers.Clear()
        Dim ex As Exception = Failure
        Failure = Nothing
        If ex IsNot Nothing Then Throw New Exception("モーダル画面の確認に失敗", ex)
    End Sub
End Class
