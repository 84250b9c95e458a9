''' <summary>
''' Validates the contract-type entry screen's name box and shapes contract-type rows for a
''' DataGridView list. The default property IsCommit runs each single-field check in turn and stops
''' at the first failure, which has already shown a message and moved focus to the failing box.
''' Set_DataGridViewColumns_List copies source rows into the empty table built by
''' Create_DataGridViewColumns_List, and Change_DataGridViewContractClass_List then styles the grid
''' columns whose names match those same four column names.
''' </summary>
Public Class PrivateClassContractClass
    Implements IDisposable

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set whether or not disposal already ran, and nothing is released, so repeated Dispose
        ' calls have no further effect.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' As the Default property, a caller can write instance(textBox) to get True only when every
    ''' check passes.
    ''' </summary>
    Default Public ReadOnly Property IsCommit(ByVal name_kanji As TextBox) As Boolean

        Get
#Region " チェック処理 "

            If Not IsCommit_NameKanji(name_kanji) Then Return False

#End Region

            Return True
        End Get

    End Property

#Region " 個別チェック処理 "

    Private ReadOnly Property IsCommit_NameKanji(ByVal target As TextBox) As Boolean
        Get
            ' A failed check focuses the box, so the user lands on the field to correct it.
            If Validation.IsEmpty(target.Text) Then
                MessageBox.Show("名称を入力してください。", "メッセージ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                target.Focus()
                Return False
            End If
            Return True
        End Get
    End Property
#End Region

#Region " 表示データ作成 "

    Public Function Create_DataGridViewColumns_List() As DataTable
        '表示・非表示項目
        Const Column_KeiyakusyoSyuCode As String = "契約書種別コード"
        Const Column_KeiyakusyoSyuName As String = "契約書種別名称"
        Const Column_DeleteFlag As String = "削除フラグ"
        Const Column_DeleteFlag_Name As String = "削除フラグ名称"

        ' All four columns are String, so the delete flag is held as text rather than as a number
        ' or Boolean.
        Dim dt As New DataTable
        dt.Columns.Add(Column_KeiyakusyoSyuCode, GetType(String))
        dt.Columns.Add(Column_KeiyakusyoSyuName, GetType(String))
        dt.Columns.Add(Column_DeleteFlag, GetType(String))
        dt.Columns.Add(Column_DeleteFlag_Name, GetType(String))

        Return dt
    End Function

    Public Function Set_DataGridViewColumns_List(ByVal v_dt As DataTable) As DataTable
        ' v_dt must contain the code, name and delete-flag columns, or the Item lookups throw. Its
        ' delete flag is passed raw to SharedMethod.GetName_DeleteFlag to get the display name.
        Dim dt As DataTable = Create_DataGridViewColumns_List()

        For Each dr As DataRow In v_dt.Rows
            Dim dr_list As DataRow = dt.NewRow
            dr_list.Item("契約書種別コード") = dr.Item("契約書種別コード").ToString
            dr_list.Item("契約書種別名称") = dr.Item("契約書種別名称").ToString
            dr_list.Item("削除フラグ") = dr.Item("削除フラグ").ToString
            dr_list.Item("削除フラグ名称") = SharedMethod.GetName_DeleteFlag(dr.Item("削除フラグ"))
            dt.Rows.Add(dr_list)
        Next

        Return dt
    End Function

#End Region

#Region " データグリッドビュー初期化処理 "

    Public Sub Change_DataGridViewContractClass_List(ByRef dgv As DataGridView)
        ' Columns are matched by Name, so the grid must be bound to the table above. Any column
        ' whose name is not listed keeps its defaults.
        For Each col As DataGridViewColumn In dgv.Columns
            Dim name As String = col.Name

            Select Case name
                Case "契約書種別コード"
                    col.HeaderText = "コード"
                    col.Width = 80

                Case "契約書種別名称"
                    col.HeaderText = "名称"
                    col.Width = 150

                Case "削除フラグ"
                    ' The raw flag stays bound but hidden, so only its display name shows.
                    col.Visible = False

                Case "削除フラグ名称"
                    col.HeaderText = "削"
                    col.Width = 50

            End Select
        Next
    End Sub

#End Region

End Class
