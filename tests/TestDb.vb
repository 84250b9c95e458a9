Imports Mono.Data.Sqlite

''' <summary>テスト用データベース（App.config の DbPath）を schema.sql から作り直し、郵便番号ファイルを ZipPath に置く</summary>
Public Module TestDb

    Public Sub Reset()
        ' Makes the test output folder the working directory, so the relative paths "zip" and
        ' "schema.sql" below resolve next to the test binaries.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim path As String = Configuration.ConfigurationManager.AppSettings("DbPath")
        Dim zip As String = Configuration.ConfigurationManager.AppSettings("ZipPath")
        IO.Directory.CreateDirectory(zip)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        ' Copies every file from the local "zip" folder into ZipPath and overwrites earlier
        ' copies, so each test starts with the same files.
        For Each f In IO.Directory.GetFiles("zip")
            IO.File.Copy(f, IO.Path.Combine(zip, IO.Path.GetFileName(f)), True)
        Next
        ' ファイルは消さずに表を作り直す（前のテストの画面が開いた接続があっても同じファイルを扱う）
        Using cn As New SqliteConnection("Data Source=" & path & ";Version=3")
            cn.Open()
            Using cmd = cn.CreateCommand
                ' Lets statements wait up to 5000 ms for a lock instead of failing at once,
                ' because screens from an earlier test may still hold a connection to this file.
                cmd.CommandText = "PRAGMA busy_timeout = 5000"
                cmd.ExecuteNonQuery()
                ' Collects the names first and drops them after the reader is closed, because the
                ' same command object runs the DROP statements.
                Dim tables As New List(Of String)
                cmd.CommandText = "SELECT name FROM sqlite_master WHERE type = 'table'"
                Using r = cmd.ExecuteReader
                    While r.Read
                        tables.Add(r.GetString(0))
                    End While
                End Using
                For Each t In tables
                    ' Wraps the name in double quotes, so a table name that is a keyword or
                    ' contains spaces is still dropped.
                    cmd.CommandText = "DROP TABLE """ & t & """"
                    cmd.ExecuteNonQuery()
                Next
                ' Sends the whole of schema.sql as one command text.
                cmd.CommandText = IO.File.ReadAllText("schema.sql")
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Module
