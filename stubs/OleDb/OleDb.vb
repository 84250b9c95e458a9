' Jet (Access .mdb) エンジンの代替（スタブ）。Linux では Jet プロバイダーが動かないため、
' OleDbWrapper_for_Jet が呼ぶ System.Data.OleDb のクラスとメンバーだけを持ち、処理は
' Mono.Data.Sqlite を通して SQLite に任せる。Windows 以外のビルドでのみ S.vbproj に入る。
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>データベース接続（Data Source= のファイルを SQLite で開く）</summary>
    Public Class OleDbConnection
        Implements IDisposable

        Private _cn As SqliteConnection

        Public Property ConnectionString As String = ""

        ''' <summary>FORMAT と VAL の関数は SQLite 全体に一度だけ登録する（接続のたびに登録すると一覧が増え続ける）</summary>
        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            SqliteFunction.RegisterFunction(GetType(JetVal))
        End Sub

        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                Return Me._cn
            End Get
        End Property

        ''' <summary>接続を開く（Jet と同じく、ファイルが無ければ失敗する）</summary>
        Public Sub Open()
            Dim path As String = ""
            For Each part As String In Me.ConnectionString.Split(";"c)
                Dim kv As String() = part.Split(New Char() {"="c}, 2)
                If kv.Length = 2 AndAlso kv(0).Trim.Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then path = kv(1).Trim
            Next
            ' A missing file raises FileNotFoundException here, whereas the OLE DB provider
            ' reports an OleDbException.
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException("データベースファイルがありません。", path)
            Me._cn = New SqliteConnection("Data Source=" & path & ";Version=3")
            Me._cn.Open()
        End Sub

        Public Sub Close()
            If Me._cn IsNot Nothing Then Me._cn.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If Me._cn IsNot Nothing Then Me._cn.Dispose()
            Me._cn = Nothing
        End Sub

        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand(Me)
        End Function

        Public Function BeginTransaction() As OleDbTransaction
            Return New OleDbTransaction(Me, Me._cn.BeginTransaction())
        End Function

    End Class

    ''' <summary>トランザクション（終了後は Connection が Nothing になる）</summary>
    Public Class OleDbTransaction

        Private _connection As OleDbConnection
        Friend ReadOnly Sqlite As SqliteTransaction

        Friend Sub New(ByVal connection As OleDbConnection, ByVal tran As SqliteTransaction)
            Me._connection = connection
            Me.Sqlite = tran
        End Sub

        Public ReadOnly Property Connection As OleDbConnection
            Get
                Return Me._connection
            End Get
        End Property

        Public Sub Commit()
            Me.Sqlite.Commit()
            Me._connection = Nothing
        End Sub

        Public Sub Rollback()
            Me.Sqlite.Rollback()
            Me._connection = Nothing
        End Sub

    End Class

    ''' <summary>SQL コマンド（Jet の SQL を SQLite の SQL に直して実行する）</summary>
    Public Class OleDbCommand
        Implements IDisposable

        Friend ReadOnly Sqlite As SqliteCommand

        Friend Sub New(ByVal connection As OleDbConnection)
            ' This needs an open connection, because the SQLite connection only exists after Open.
            ' The real OleDbConnection.CreateCommand also works while the connection is closed.
            Me.Sqlite = connection.Sqlite.CreateCommand()
        End Sub

        Public Property CommandText As String
            Get
                ' Returns the rewritten SQLite text, not the Jet text that was set, unlike
                ' OleDbCommand.
                Return Me.Sqlite.CommandText
            End Get
            Set(ByVal value As String)
                Me.Sqlite.CommandText = JetSql.ToSqlite(value)
            End Set
        End Property

        Public WriteOnly Property Transaction As OleDbTransaction
            Set(ByVal value As OleDbTransaction)
                ' Setting Nothing fails here, while OleDbCommand accepts Nothing to run outside a
                ' transaction.
                Me.Sqlite.Transaction = value.Sqlite
            End Set
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Me.Sqlite.ExecuteNonQuery()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Me.Sqlite.Dispose()
        End Sub

    End Class

    ''' <summary>コマンドの結果を DataTable に読み込む</summary>
    Public Class OleDbDataAdapter
        Implements IDisposable

        Private ReadOnly _da As SqliteDataAdapter

        Public Sub New(ByVal command As OleDbCommand)
            Me._da = New SqliteDataAdapter(command.Sqlite)
        End Sub

        Public Function Fill(ByVal table As DataTable) As Integer
            Return Me._da.Fill(table)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Me._da.Dispose()
        End Sub

    End Class

    ''' <summary>Jet の SQL の方言を SQLite の SQL に直す（引用符の中はそのまま）</summary>
    Friend Module JetSql

        ''' <summary>日付の保存形式（Mono.Data.Sqlite が DATETIME 列を DateTime として読む形式）</summary>
        Friend Const DATE_FORMAT As String = "yyyy-MM-dd HH:mm:ss"

        Friend Function ToSqlite(ByVal sql As String) As String
            Dim sb As New Text.StringBuilder(sql.Length + 16)
            Dim i As Integer = 0
            Do While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c Then
                    ' 文字列リテラル（'' は引用符）
                    Dim j As Integer = i + 1
                    Do While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then
                                j += 2
                                Continue Do
                            End If
                            Exit Do
                        End If
                        j += 1
                    Loop
                    sb.Append(sql, i, Math.Min(j, sql.Length - 1) - i + 1)
                    i = j + 1
                ElseIf c = "&"c Then
                    ' 文字列の連結
                    sb.Append("||")
                    i += 1
                ElseIf c = "#"c AndAlso sql.IndexOf("#"c, i + 1) > 0 Then
                    ' 日付リテラル（現在のカルチャの日付文字列）
                    Dim j As Integer = sql.IndexOf("#"c, i + 1)
                    ' The text between the # signs is read in the current culture, whereas Jet
                    ' reads an ambiguous literal such as #6/1/2012# month first. The date is then
                    ' written as, for example, '2012-06-01 00:00:00'.
                    Dim d As Date = Date.Parse(sql.Substring(i + 1, j - i - 1), Globalization.CultureInfo.CurrentCulture)
                    sb.Append("'").Append(d.ToString(DATE_FORMAT, Globalization.CultureInfo.InvariantCulture)).Append("'")
                    i = j + 1
                Else
                    sb.Append(c)
                    i += 1
                End If
            Loop
            Return sb.ToString
        End Function

    End Module

    ''' <summary>Jet の FORMAT(日付, 'YYYY/MM/DD')</summary>
    <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Dim d As Date = Date.Parse(args(0).ToString, Globalization.CultureInfo.InvariantCulture)
            Dim fmt As String = args(1).ToString.Replace("YYYY", "yyyy").Replace("DD", "dd")
            Return d.ToString(fmt, Globalization.CultureInfo.CurrentCulture)
        End Function

    End Class

    ''' <summary>Jet の VAL(文字列)：先頭の数字を数値として読む（数字でなければ 0）</summary>
    <SqliteFunction(Name:="VAL", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetVal
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse args(0) Is DBNull.Value Then Return DBNull.Value
            Return Val(args(0).ToString)
        End Function

    End Class

End Namespace
