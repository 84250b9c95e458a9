' Holds one Jet database connection for the object's lifetime and runs SQL text through it, with
' at most one stored transaction. The constructor opens the connection at once. Fill and Execute
' each create a short-lived command and enlist it in the current transaction when one is active,
' while BeginTran, CommitTran and RollbackTran act on the single stored transaction. Disposing
' rolls back a transaction that is still pending and then closes the connection, so work must be
' committed before disposal to persist.
Option Strict On
Imports System.Data.OleDb
Imports System.Configuration
Imports System.IO
Imports System.Text

Public Class OleDbWrapper_for_Jet
    Implements IDisposable

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            ' IsTrans turns False after Commit or Rollback, because a finished OleDbTransaction
            ' reports no Connection, so only an uncommitted transaction is rolled back here.
            If IsTrans Then
                RollbackTran()
            End If
            If IsConnect Then
                Disconnect()
            End If
        End If
        ' The flag is set after the first call, so a second Dispose does nothing.
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>接続キー：DBパス</summary>
    Private Const CONNECTION_DBPASS As String = "DbPath"
    ''' <summary>デフォルト設定：パス１（common app data）</summary>
    Private Const CONNECTION_DBFOLDER As String = "契約書管理システム"
    ''' <summary>デフォルト設定：mdbファイル名</summary>
    Private Const CONNECTION_DBNAME As String = "契約書管理システムDB.mdb"
    ''' <summary>デフォルト設定：区切文字列</summary>
    Private Const CONNECTION_SEPARATOR As String = ";"
    ''' <summary>デフォルト設定：プロバイダ</summary>
    Private Const CONNECTION_PROVIDER As String = "Provider=Microsoft.Jet.OLEDB.4.0"
    ''' <summary>デフォルト設定：データソース</summary>
    Private Const CONNECTION_DATASOURCE As String = "Data Source="
    ''' <summary>デフォルト設定：パスワード</summary>
    Private Const CONNECTION_PASSWORD As String = "Jet OLEDB:Database Password=<DB_PASSWORD>"


    ''' <summary>接続されているオレデーコネクション</summary>
    Private _cn As OleDbConnection = Nothing
    ''' <summary>実行中のトランスレーダクション</summary>
    Private _trans As OleDbTransaction = Nothing

    Public ReadOnly Property GetConnect As OleDbConnection
        Get
            Return _cn
        End Get
    End Property
    Public ReadOnly Property IsConnect As Boolean
        Get
            ' True once Connect has assigned _cn; it tells that a connection object exists, not
            ' whether it is open.
            Return Not IsNothing(_cn)
        End Get
    End Property
    ''' <summary>トランザクション状態を取得します</summary>
    ''' <value>bool</value>
    Public ReadOnly Property IsTrans As Boolean
        Get
            If _trans Is Nothing Then Return False
            If _trans.Connection Is Nothing Then Return False
            Return True
        End Get
    End Property

    ''' <summary>Constructor</summary>
    Public Sub New()
        ' Connection failures are shown as a message and then thrown, so no new instance is
        ' returned with a connection that is not open.
        Connect()
    End Sub

    ''' <summary>トランザクションの開始</summary>
    Public Sub BeginTran()
        ' Needs the connection opened by the constructor; the new transaction replaces any one
        ' stored before.
        _trans = _cn.BeginTransaction
    End Sub

    ''' <summary>トランザクションのコミット</summary>
    Public Sub CommitTran()
        ' Valid only after BeginTran; while _trans is Nothing this call throws.
        _trans.Commit()
    End Sub

    Public Sub RollbackTran()
        _trans.Rollback()
    End Sub

    ''' <summary>レコード取得</summary>
    ''' <param name="vSql">Select文</param>
    Public Function Fill(ByVal vSql As String) As DataTable
        Dim r As New DataTable()
        Dim cm As OleDbCommand = _cn.CreateCommand()
        ' OleDb refuses to run a command on a connection with a pending transaction unless the
        ' command is enlisted in it, so the transaction is attached whenever IsTrans is True.
        If IsTrans = True Then cm.Transaction = _trans
        cm.CommandText = vSql
        Dim da As New OleDbDataAdapter(cm)
        ' _cn is already open, so the adapter uses it as it is and leaves it open after filling.
        da.Fill(r)
        da.Dispose()
        cm.Dispose()
        Return r
    End Function

    ''' <summary>レコードに影響を与える更新</summary>
    ''' <param name="vSql">sql</param>
    ''' <returns>effect rows counter.</returns>
    Public Function Execute(ByVal vSql As String) As Integer
        Dim r As Integer
        Dim rr As DataTable = Nothing
        Dim cm As OleDbCommand = _cn.CreateCommand()
        If IsTrans = True Then cm.Transaction = _trans
        cm.CommandText = vSql
        ' Returns the number of rows affected by an INSERT, UPDATE or DELETE statement.
        r = cm.ExecuteNonQuery()
        cm.Dispose()
        Return r
    End Function

    ''' <summary>コネクション接続</summary>
    Private Sub Connect()
        Try
            _cn = New OleDbConnection
            Dim dbpath As String
            dbpath = ConfigurationManager.AppSettings(CONNECTION_DBPASS)

            ' An absent or empty DbPath setting falls back to
            ' CommonApplicationData\契約書管理システム\契約書管理システムDB.mdb.
            If dbpath Is Nothing OrElse dbpath.Length = 0 Then
                dbpath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
                dbpath = Path.Combine(dbpath, CONNECTION_DBFOLDER)
                dbpath = Path.Combine(dbpath, CONNECTION_DBNAME)
            End If

            Dim sb As New StringBuilder(300)
            sb.Append(CONNECTION_PROVIDER).Append(CONNECTION_SEPARATOR)
            ' The string is built as Provider, then Data Source with the chosen path, then the
            ' database password setting, each separated by a semicolon.
            sb.Append(CONNECTION_DATASOURCE).Append(dbpath).Append(CONNECTION_SEPARATOR)
            sb.Append(CONNECTION_PASSWORD) 'データベースパスワード

            _cn.ConnectionString = sb.ToString()
            _cn.Open()
        Catch ex As Exception
            MessageBox.Show("データベースに接続できません。管理者に連絡してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            If _cn IsNot Nothing Then _cn.Dispose()
            ' Throw without an argument rethrows the original exception with its stack trace after
            ' the user has seen the message.
            Throw
        End Try
    End Sub

    ''' <summary>データベース切断</summary>
    Private Sub Disconnect()
        Try
            _cn.Close()
            _cn.Dispose()
        Catch ex As Exception
            ' Errors from Close or Dispose are wrapped, so callers see Disconnect Error with the
            ' cause as the inner exception.
            Throw New Exception("Disconnect Error", ex)
        End Try
    End Sub

End Class
