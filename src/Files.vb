' Base helpers for file-system work. They check whether folders and files exist, build the storage
' path under the machine-wide application data folder, delete files and folders after clearing
' read-only flags, and fetch a file's associated icon. CsvFiles inherits the class to use its
' protected quote constants. Dispose only records that it ran; the class holds nothing else to
' release.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class Files : Implements IDisposable

#Region "定数"
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ''' <summary>
    ''' One double quote and its doubled, CSV-escaped form, shared with derived classes for quoting
    ''' fields.
    ''' </summary>
    Protected Const QUATE_FIND As String = """"        ' 置換前のquatation（半角"）
    Protected Const QUATE_CONV As String = """"""       ' 置換後のquatation（半角""）

    Protected Const FILEFOLDER1 As String = "契約書管理システム"

    Protected Const FILEFOLDER2 As String = "files"

#End Region

#Region "デフォルト"
    ''' <summary>Files</summary>
    Public Sub New()
    End Sub
#End Region

#Region "IDisposable"
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#Region "存在確認"
    ''' <summary>フォルダ存在確認</summary>
    Default Public ReadOnly Property IsFind_Directory(ByVal v_drcpath As String) As Boolean
        Get
            Return Directory.Exists(v_drcpath)
        End Get
    End Property


    ''' <summary>フォルダ存在確認（通常取得時はiscreateを指定）</summary>
    Default Public ReadOnly Property IsFind_Directory(ByVal v_drcpath As String, ByVal iscreate As Boolean) As Boolean
        Get
            ' With iscreate True, a missing folder and any missing parents are created before the
            ' final check, so True means the folder exists now. With False, this behaves like the
            ' one-argument overload.
            If Directory.Exists(v_drcpath) = False Then
                If iscreate Then
                    Directory.CreateDirectory(v_drcpath)
                End If
            End If

            Return Directory.Exists(v_drcpath)

        End Get
    End Property

    ''' <summary>ファイル存在確認</summary>
    Public ReadOnly Property IsFind_File(ByVal v_filepath As String) As Boolean
        Get
            Return File.Exists(v_filepath)
        End Get
    End Property

#End Region

#Region "ファイルパス"
    ''' <summary>ファイルパスからファイル名取得</summary>
    Public ReadOnly Property Get_FileName(ByVal v_filepath As String) As String
        Get
            Return Path.GetFileName(v_filepath)
        End Get
    End Property


    ''' <summary>ファイル格納パス取得</summary>
    Public ReadOnly Property Get_SavePath() As String
        Get
            ' Combines the common application data folder with FILEFOLDER1 and FILEFOLDER2.
            ' Nothing is created on disk here.
            Dim pStr = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            pStr = Path.Combine(pStr, FILEFOLDER1)
            pStr = Path.Combine(pStr, FILEFOLDER2)
            Return pStr
        End Get

    End Property

    ''' <summary>ファイル格納フルパス取得</summary>
    Public ReadOnly Property Get_SavePath(ByVal v_filepath As String) As String
        Get
            Dim pStr = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            pStr = Path.Combine(pStr, FILEFOLDER1)
            pStr = Path.Combine(pStr, FILEFOLDER2)
            ' An absolute v_filepath replaces the whole prefix, because Path.Combine returns a
            ' rooted second argument as it is.
            pStr = Path.Combine(pStr, v_filepath)
            Return pStr
        End Get
    End Property


    ''' <summary>フォルダパスからフォルダ名取得</summary>
    Public ReadOnly Property Get_FolderName(ByVal v_drcpath As String) As String
        Get
            Dim tmpFile As DirectoryInfo
            ' CreateDirectory is what supplies the DirectoryInfo, so reading the name also creates
            ' the folder if it is missing.
            tmpFile = Directory.CreateDirectory(v_drcpath)
            Return tmpFile.Name
        End Get
    End Property
#End Region

#Region "ファイル操作"
    ''' <summary>フォルダ削除</summary>
    Public Sub DeleteDirectory(ByVal hDirectoryInfo As DirectoryInfo)
        ' Read-only flags are cleared first so that Delete(True) can remove the files. Subfolders
        ' are processed recursively before this folder is deleted.
        For Each mFileInfo As FileInfo In hDirectoryInfo.GetFiles()
            If (mFileInfo.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                mFileInfo.Attributes = FileAttributes.Normal
            End If
        Next
        For Each mDirectoryInfo As DirectoryInfo In hDirectoryInfo.GetDirectories()
            Call DeleteDirectory(mDirectoryInfo)
        Next
        If (hDirectoryInfo.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
            ' Assigning Directory removes the read-only flag together with any other attributes
            ' the folder had.
            hDirectoryInfo.Attributes = FileAttributes.Directory
        End If
        hDirectoryInfo.Delete(True)
    End Sub

    ''' <summary>フォルダ削除</summary>
    Public Sub DeleteDirectory(ByVal v_drcpath As String)
        Call DeleteDirectory(New DirectoryInfo(v_drcpath))
    End Sub


    ''' <summary>ファイル削除</summary>
    Public Sub DeleteFile(ByVal v_filepath As String)
        Dim fileInfo As FileInfo = New FileInfo(v_filepath)

        ' A path that does not exist is skipped without error.
        If fileInfo.Exists Then
            If (fileInfo.Attributes And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
                fileInfo.Attributes = FileAttributes.Normal
            End If

            fileInfo.Delete()
        End If
    End Sub

    ''' <summary>
    ''' アイコンの取得
    ''' </summary>
    Public Function GetIconFile(ByVal v_filepath As String) As Icon
        ' Returns the icon the shell associates with the file, based on its type.
        Dim sysIcon As Icon = Icon.ExtractAssociatedIcon(v_filepath)
        Return sysIcon
    End Function
#End Region

End Class
