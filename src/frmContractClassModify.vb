' Lets the user edit one contract-class record. The caller sets Key_ContractClassCode, and on Load
' the form clears its controls, then fills the code, name and delete checkbox from the
' single-record query for that key. Commit validates the name, asks for confirmation, gathers
' trimmed text and a 1/0 delete flag into a ContractClassColumns object, and passes it to
' DbContractClass.Update. The form closes only when the update succeeds, and Back asks before
' discarding edits.
Option Explicit On

Imports System.ComponentModel
Public Class frmContractClassModify
    Inherits BaseForm

#Region " フィールド"
    ''' <summary>プライベートクラス</summary>
    Private prvcls As New PrivateClassContractClass
    ''' <summary>契約書種別コード</summary>
    Private _stylecode As String
#End Region

#Region " プロパティ"
    ''' <summary>契約書種別コード</summary>
    Public Property Key_ContractClassCode() As String
        Get
            Return _stylecode
        End Get
        Set(ByVal value As String)
            _stylecode = value
        End Set
    End Property
#End Region

#Region " プライベート関数"
    ''' <summary>
    ''' 契約書種別表示
    ''' </summary>
    Private Sub Display_ContractClass()
        Dim dtb As DataTable
        Dim row As DataRow

        ' Every returned row overwrites the controls, so with several rows the last one wins, and
        ' with none the blanks set by Clear_Form remain.
        dtb = DbContractClass.Get_OneRecord_ContractClass(Key_ContractClassCode)

        For Each row In dtb.Rows
            txtCode.Text = row("契約書種別コード").ToString
            txtNameKanji.Text = row("契約書種別名称").ToString

            ' Only a flag that converts to exactly 1 ticks the box; 0 or any other value leaves it
            ' unticked.
            If Conv.String_To_Integer(row("削除フラグ").ToString) = 1 Then
                cbDeleteFlag.Checked = True
            Else
                cbDeleteFlag.Checked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' コミット用データを引数に設定
    ''' </summary>
    Private Function Set_CommitData_ContractClass() As DbContractClass.ContractClassColumns
        Dim columns As New DbContractClass.ContractClassColumns

        columns.ClassCode = txtCode.Text.Trim
        columns.ClassName = txtNameKanji.Text.Trim
        If cbDeleteFlag.Checked Then
            columns.DelFlag = Conv.Integer_To_String(1)
        Else
            columns.DelFlag = Conv.Integer_To_String(0)
        End If

        Return columns
    End Function

    ''' <summary>
    ''' 画面クリア
    ''' </summary>
    Private Sub Clear_Form()
        txtCode.Text = ""
        ' Passes True to SharedMethod.Switch_ReadOnly for the code box; ClassCode in the commit
        ' data is later read from this box, so it carries the loaded key.
        SharedMethod.Switch_ReadOnly(txtCode, True)
        txtNameKanji.Text = ""
        cbDeleteFlag.Checked = False
    End Sub
#End Region

#Region " イベント"
    ''' <summary>
    ''' フォーム表示直後
    ''' </summary>
    Private Sub frmContractClassModify_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles MyBase.Load

        ' Clearing must come before display so that fields an empty lookup leaves unset appear
        ' blank.
        Call Clear_Form()
        Call Display_ContractClass()

    End Sub

    ''' <summary>
    ''' 戻るキー押下
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnBack.Click
        If MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & _
                           "保存していない内容は破棄されます。", _
                           "メッセージ", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' コミットキー押下
    ''' </summary>
    Private Sub btnCommit_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnCommit.Click
        Dim columns As DbContractClass.ContractClassColumns

        ' バリデートチェック
        If prvcls.IsCommit(Me.txtNameKanji) = False Then Exit Sub

        If MessageBox.Show("保存を行います。よろしいですか？", _
                        "メッセージ", _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            MessageBox.Show("中断しました。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Exit Sub
        End If

        columns = Set_CommitData_ContractClass()

        ' Update reports success as a Boolean; on failure the form stays open with the input
        ' intact, so the save can be retried.
        If DbContractClass.Update(columns) Then
            MessageBox.Show("保存しました。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Me.Close()
        Else
            MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & _
                            "システム管理者に連絡してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' 全角バリデートチェック
    ''' </summary>
    Private Sub Validating_Zenkaku(ByVal sender As Object, ByVal e As CancelEventArgs) Handles txtNameKanji.Validating
        Dim txt As TextBox = TryCast(sender, TextBox)

        If Validation.IsValidating_Zenkaku(txt) = False Then
            ' Cancelling the Validating event keeps focus in the name box until
            ' Validation.IsValidating_Zenkaku accepts its text.
            e.Cancel = True
            Exit Sub
        End If
    End Sub
#End Region

End Class
