' Handles file and folder work for one contract's storage area. The dialogs let the user pick
' source files or a folder. The copy methods place those sources under the folder returned by
' Get_SavePath, optionally inside a named subfolder, and the delete methods remove them again.
' Each copy builds its target from that root, the optional subfolder and the source's last path
' segment, and creates the target folder first when it is absent. Each delete returns silently
' when its folder is absent and otherwise passes a path to DeleteFile or DeleteDirectory. Errors
' inside the Try blocks are shown in an error box rather than thrown, so copy callers learn the
' outcome only from the Boolean result.
Option Strict On
Option Explicit On

Imports System.IO

''' <summary>
''' 契約書番号に紐づくファイル操作を行う為のクラス。
''' </summary>
Public Class FilesAgreement
    Inherits Files
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' ファイル読込ダイアログを表示するメソッド
    ''' </summary>
    ''' <returns>選択されたファイル名</returns>
    Public Function Show_OpenFileDialog() As String()

        Dim r_ofd As New System.Windows.Forms.OpenFileDialog()

        r_ofd.AddExtension = True                   ' 拡張子追加
        ' The wildcard file name together with the single all-files filter lists every file in the
        ' folder the dialog opens on.
        r_ofd.FileName = "*.*"                    ' 初期値のファイル名を指定
        r_ofd.Filter = "すべてのファイル(*.*)|*.*"    ' １番目を表示
        r_ofd.Title = "ファイル指定"
        ' With Multiselect on, FileNames holds one full path per chosen file, so a single pick
        ' still comes back as a one-element array.
        r_ofd.Multiselect = True

        ' Any close other than OK returns Nothing instead of an empty array, so callers must test
        ' for Nothing before iterating.
        If r_ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return r_ofd.FileNames

        Else
            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' フォルダ選択ダイアログを表示するメソッド
    ''' </summary>
    ''' <returns>選択されたフォルダ名</returns>
    Public Function Show_FolderBrowserDialog() As String

        Dim r_fbd As New System.Windows.Forms.FolderBrowserDialog()

        ' Hiding the new-folder button limits the choice to folders that already exist.
        r_fbd.ShowNewFolderButton = False

        ' SelectedPath is returned only on OK; cancelling or closing the dialog yields Nothing.
        If r_fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return r_fbd.SelectedPath
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' 保存ファイルを指定されたパスへコピーするメソッド
    ''' </summary>
    ''' <param name="source">コピー元ファイル名</param>
    ''' <returns>ファイルコピー結果</returns>
    Public Overloads Function Copy_File(
                            ByVal source As String
                            ) _
                            As Boolean

        Dim r_filename As String
        Dim r_desination As String
        Dim r_path As String

        ' Only the last path segment is kept, so C:\work\a.pdf becomes a.pdf and lands directly in
        ' the save root, whatever folder it came from.
        r_filename = Path.GetFileName(source)
        ' Get_SavePath is read once, and the existence check, the creation and the combine below
        ' all use this same value.
        r_path = Get_SavePath

        ' フォルダがない場合は作る
        If My.Computer.FileSystem.DirectoryExists(r_path) = False Then
            ' CreateDirectory also builds any missing parent folders, and it runs outside the Try,
            ' so a failure here reaches the caller as an exception instead of a message box.
            Directory.CreateDirectory(r_path)
        End If

        r_desination = Path.Combine(r_path, r_filename)


        Try
            ' Overwrite is True, so a file of the same name in the save folder is replaced without
            ' a prompt, and two sources with equal names from different folders end up as one
            ' file.
            File.Copy(source, r_desination, True)
            Return True

        Catch ex As Exception
            ' Any copy error, such as a missing source, a locked target or no permission, is shown
            ' to the user and turned into False.
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' 保存ファイルを指定されたパスへコピーするメソッド
    ''' </summary>
    ''' <param name="source">コピー元ファイル名</param>
    ''' <param name="subfolder">サブフォルダ</param>
    ''' <returns>ファイルコピー結果</returns>
    Public Overloads Function Copy_File(
                            ByVal source As String,
                            ByVal subfolder As String
                            ) _
                            As Boolean

        Dim r_path As String
        Dim r_subfolderpath As String


        r_path = Get_SavePath
        ' subfolder is meant to be relative to the save root; Path.Combine returns an absolute
        ' second argument as is, e.g. Combine(root, "D:\x") gives D:\x.
        r_subfolderpath = Path.Combine(r_path, subfolder)

        ' フォルダがない場合は作る
        If My.Computer.FileSystem.DirectoryExists(r_subfolderpath) = False Then
            ' Creating the subfolder also creates the save root if that does not exist yet.
            Directory.CreateDirectory(r_subfolderpath)
        End If


        Try
            ' Unlike the one-argument overload, name extraction and combining happen inside the
            ' Try, so an invalid source path ends in the message box and False.
            Dim r_filename As String = Path.GetFileName(source)
            Dim r_desination As String = Path.Combine(r_subfolderpath, r_filename)
            File.Copy(source, r_desination, True)
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

    End Function


    ''' <summary>
    ''' 指定したファイルを削除するメソッド
    ''' </summary>
    ''' <param name="source">ファイル名</param>
    Public Overloads Sub Delete_File(
                             ByVal source As String
                             )
        Dim r_path As String

        ' The save root is only checked for existence here; source is handed to DeleteFile exactly
        ' as given, not combined with this folder, so the caller supplies the full path.
        r_path = Get_SavePath()

        ' フォルダがない場合は抜ける
        If My.Computer.FileSystem.DirectoryExists(r_path) = False Then
            ' With no save root there is nothing to delete, so the method leaves without any
            ' message.
            Return
        End If


        Try
            ' Nothing is returned, so the caller cannot tell success from a failure that was only
            ' shown in the message box.
            DeleteFile(source)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' 指定サブフォルダの配下にある指定したファイルを削除するメソッド
    ''' </summary>
    ''' <param name="source">ファイル名</param>
    ''' <param name="subfolder">サブフォルダ</param>
    Public Overloads Sub Delete_File(
                             ByVal source As String,
                             ByVal subfolder As String
                             )
        Dim r_path As String
        Dim r_subfolderpath As String
        Dim r_filepath As String


        r_path = Get_SavePath()
        r_subfolderpath = Path.Combine(r_path, subfolder)

        ' フォルダがない場合は抜ける
        If My.Computer.FileSystem.DirectoryExists(r_subfolderpath) = False Then
            Return
        End If

        ' Here source is a bare name resolved inside the subfolder, e.g. source a.pdf and
        ' subfolder docs give root\docs\a.pdf.
        r_filepath = Path.Combine(r_subfolderpath, source)

        Try
            DeleteFile(r_filepath)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' 指定フォルダを保存ファイルの任意の場所に保存するメソッド
    ''' </summary>
    ''' <param name="source">コピー元フォルダ名</param>
    ''' <returns>フォルダコピー結果</returns>
    Public Overloads Function Copy_Folder(
                            ByVal source As String
                            ) _
                            As Boolean

        Dim r_foldername As String
        Dim r_desination As String
        Dim r_path As String

        ' For a folder path GetFileName keeps the last segment, e.g. C:\in\scan gives scan; a path
        ' ending in a separator gives an empty name, and the target then becomes the save root
        ' itself.
        r_foldername = Path.GetFileName(source)
        r_path = Get_SavePath

        ' フォルダがない場合は作る
        If My.Computer.FileSystem.DirectoryExists(r_path) = False Then
            Directory.CreateDirectory(r_path)
        End If

        r_desination = Path.Combine(r_path, r_foldername)

        Try
            ' CopyDirectory without the overwrite argument merges into an existing target, but a
            ' file that already exists there makes it throw, which ends in the message box and
            ' False.
            My.Computer.FileSystem.CopyDirectory(source, r_desination)
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' 指定フォルダを保存ファイルの指定されたフォルダに保存するメソッド
    ''' </summary>
    ''' <param name="source">コピー元フォルダ名</param>
    ''' <param name="subfolder">サブフォルダ</param>
    ''' <returns>フォルダコピー結果</returns>
    Public Overloads Function Copy_Folder(
                            ByVal source As String,
                            ByVal subfolder As String
                            ) _
                            As Boolean

        Dim r_foldername As String
        Dim r_desination As String
        Dim r_path As String
        Dim r_subfolderpath As String

        r_foldername = Path.GetFileName(source)
        r_path = Get_SavePath
        r_subfolderpath = Path.Combine(r_path, subfolder)

        ' フォルダがない場合は作る
        If My.Computer.FileSystem.DirectoryExists(r_subfolderpath) = False Then
            Directory.CreateDirectory(r_subfolderpath)
        End If

        Try
            ' The copied folder keeps its own name under the subfolder, e.g. source C:\in\scan
            ' with subfolder sub gives root\sub\scan.
            r_desination = Path.Combine(r_subfolderpath, r_foldername)
            My.Computer.FileSystem.CopyDirectory(source, r_desination)
            Return True

        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End Try

    End Function

    ''' <summary>
    ''' 契約書番号フォルダ配下にある指定フォルダを削除するメソッド
    ''' </summary>
    ''' <param name="source">フォルダ名</param>
    Public Overloads Sub Delete_Folder(
                             ByVal source As String
                             )

        Dim r_path As String

        r_path = Get_SavePath()

        ' フォルダがない場合は抜ける
        If My.Computer.FileSystem.DirectoryExists(r_path) = False Then
            Return
        End If

        ' source is a folder name relative to the save root; only the root's existence is checked
        ' before DeleteDirectory is called.
        Dim r_filepath As String = Path.Combine(r_path, source)
        Try
            DeleteDirectory(r_filepath)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

    ''' <summary>
    ''' 契約書番号フォルダ配下の指定サブフォルダにある指定したフォルダを削除するメソッド
    ''' </summary>
    ''' <param name="source">フォルダ名</param>
    ''' <param name="subfolder">サブフォルダ</param>
    Public Overloads Sub Delete_Folder(
                             ByVal source As String,
                             ByVal subfolder As String
                             )

        Dim r_path As String

        ' The subfolder is combined before the existence check, so a missing subfolder alone is
        ' enough to skip the delete.
        r_path = Path.Combine(Get_SavePath(), subfolder)

        ' フォルダがない場合は抜ける
        If My.Computer.FileSystem.DirectoryExists(r_path) = False Then
            Return
        End If

        ' The folder to delete is resolved as root\subfolder\source, e.g. source old with
        ' subfolder sub gives root\sub\old.
        Dim r_filepath As String = Path.Combine(r_path, source)
        Try
            DeleteDirectory(r_filepath)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
