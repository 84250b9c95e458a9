Imports Mono.Data.Sqlite

''' <summary>テスト用データベース（App.config の DbPath）を schema.sql から作り直し、郵便番号ファイルを ZipPath に置く</summary>
Public Module TestDb

    Public Sub Reset()
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim path As String = Configuration.ConfigurationManager.AppSettings("DbPath")
        SqliteConnection.ClearAllPools()
        If IO.File.Exists(path) Then IO.File.Delete(path)
        Dim zip As String = Configuration.ConfigurationManager.AppSettings("ZipPath")
        IO.Directory.CreateDirectory(zip)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        For Each f In IO.Directory.GetFiles("zip")
            IO.File.Copy(f, IO.Path.Combine(zip, IO.Path.GetFileName(f)), True)
        Next
        Using cn As New SqliteConnection("Data Source=" & path & ";Version=3")
            cn.Open()
            Using cmd = cn.CreateCommand
                cmd.CommandText = IO.File.ReadAllText("schema.sql")
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Module
