' スタンドイン: Jet OLE DB (System.Data.OleDb) の代わり。
' Mono の System.Data.OleDb は未実装で Jet は Windows 専用のため、フォームが使う名前とメンバーだけを
' 同じ名前空間に置き、接続文字列の Data Source を SQLite データベースとして Mono.Data.Sqlite に処理を渡す。
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' 接続（Data Source だけを使う）
    ''' </summary>
    Public Class OleDbConnection
        Friend ReadOnly Inner As SqliteConnection

        Public Sub New(ByVal ConnectionString As String)
            Dim Builder As New System.Data.Common.DbConnectionStringBuilder
            Builder.ConnectionString = ConnectionString
            ' Only Data Source is kept and opened as a SQLite file; Provider and other keys are
            ' dropped, whereas OleDbConnection passes the whole string to the named OLE DB
            ' provider.
            Inner = New SqliteConnection("Data Source=" & CStr(Builder("Data Source")))
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand(Inner.CreateCommand())
        End Function
    End Class

    ''' <summary>
    ''' コマンド
    ''' </summary>
    Public Class OleDbCommand
        Friend ReadOnly Inner As SqliteCommand
        Private ReadOnly _Parameters As OleDbParameterCollection

        Friend Sub New(ByVal Command As SqliteCommand)
            Inner = Command
            _Parameters = New OleDbParameterCollection(Command.Parameters)
        End Sub

        Public Property CommandText() As String
            Get
                Return Inner.CommandText
            End Get
            Set(ByVal value As String)
                Inner.CommandText = value
            End Set
        End Property

        Public ReadOnly Property Parameters() As OleDbParameterCollection
            Get
                Return _Parameters
            End Get
        End Property

        Public Function ExecuteScalar() As Object
            Return Inner.ExecuteScalar()
        End Function
    End Class

    ''' <summary>
    ''' パラメータ（OLE DB と同じく「?」に位置で対応し、名前は使わない）
    ''' </summary>
    Public Class OleDbParameterCollection
        Private ReadOnly Inner As SqliteParameterCollection

        Friend Sub New(ByVal Parameters As SqliteParameterCollection)
            Inner = Parameters
        End Sub

        Public Sub Clear()
            Inner.Clear()
        End Sub

        ''' <summary>
        ''' ParameterName is dropped and a SqliteParameter is returned, whereas
        ''' OleDbParameterCollection keeps the name on the OleDbParameter it returns.
        ''' </summary>
        Public Function AddWithValue(ByVal ParameterName As String, ByVal Value As Object) As Object
            Dim Parameter As New SqliteParameter()
            Parameter.Value = Value
            Inner.Add(Parameter)
            Return Parameter
        End Function
    End Class

    ''' <summary>
    ''' データアダプタ
    ''' </summary>
    Public Class OleDbDataAdapter
        Friend ReadOnly Inner As SqliteDataAdapter

        Public Sub New(ByVal SelectCommand As OleDbCommand)
            Inner = New SqliteDataAdapter(SelectCommand.Inner)
        End Sub

        Public Function Fill(ByVal Table As DataTable) As Integer
            Return Inner.Fill(Table)
        End Function

        Public Function Update(ByVal Table As DataTable) As Integer
            Return Inner.Update(Table)
        End Function
    End Class

    ''' <summary>
    ''' コマンドビルダー（アダプタの最後の SELECT から INSERT・UPDATE・DELETE を作る）
    ''' </summary>
    Public Class OleDbCommandBuilder
        Private ReadOnly Inner As SqliteCommandBuilder

        Public Sub New(ByVal Adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(Adapter.Inner)
        End Sub
    End Class

End Namespace
