' Registers a new contract category. Load empties the inputs and passes the code box to
' SharedMethod.Switch_ReadOnly. Commit first checks the name box through
' PrivateClassContractClass.IsCommit, then asks for confirmation. It then builds a column record
' from the trimmed text boxes and hands it to DbContractClass.Insert. The form closes only when
' the insert succeeds or the user confirms going back. The name box's Validating handler keeps
' focus there until the full-width check passes.
Imports Common
Public Class frmContractClassRegister

    Private prvcls As PrivateClassContractClass = New PrivateClassContractClass

    ''' <summary>
    ''' ボタン「戻る(キャンセル)」クリック
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnBack_Click(sender As Object, e As System.EventArgs) Handles btnBack.Click
        ' Answering No shows a cancellation notice and keeps the form open. Only Yes reaches
        ' Close, which discards any unsaved input.
        If MessageBox.Show("戻ります。よろしいですか？" & vbCrLf & "保存していない内容は破棄されます。", _
                       "メッセージ", _
                       MessageBoxButtons.YesNo, _
                       MessageBoxIcon.Exclamation) = DialogResult.No Then

            MessageBox.Show("中断しました。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Return
        End If


        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds the record passed to DbContractClass.Insert. Both text fields are trimmed, so " A01 "
    ''' is stored as "A01". The code is taken from txtCode exactly as it stands.
    ''' </summary>
    Private Function Set_CommitData_ContractClass() As DbContractClass.ContractClassColumns

        Dim clm As DbContractClass.ContractClassColumns = New DbContractClass.ContractClassColumns()

        clm.ClassCode = txtCode.Text.Trim
        clm.ClassName = txtNameKanji.Text.Trim

        ' cbDeleteFlag is hidden and unchecked on load, so a new category is always stored as
        ' NON.
        If cbDeleteFlag.Checked = True Then
            ' DelFlag holds the enDELETE value converted to a string by Conv.Integer_To_String,
            ' not the enum itself.
            clm.DelFlag = Conv.Integer_To_String(Declaration.enDELETE.DEL)
        Else
            clm.DelFlag = Conv.Integer_To_String(Declaration.enDELETE.NON)
        End If

        Return clm

    End Function


    ''' <summary>
    ''' Called on Load, so the form opens with both boxes empty and the delete flag unchecked.
    ''' </summary>
    Private Sub Clear_Form()
        txtCode.Text = ""
        SharedMethod.Switch_ReadOnly(txtCode, True)
        txtNameKanji.Text = ""
        cbDeleteFlag.Checked = False
    End Sub


    Private Sub frmContractClassRegister_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Clear_Form()
    End Sub


    Private Sub btnCommit_Click(sender As System.Object, e As System.EventArgs) Handles btnCommit.Click

        ' A False result from IsCommit on the name box stops the commit before any prompt or
        ' database call.
        If prvcls.IsCommit(Me.txtNameKanji) = False Then Return

        If MessageBox.Show("保存を行います。よろしいですか？", _
                       "メッセージ", _
                       MessageBoxButtons.YesNo, _
                       MessageBoxIcon.Question) = DialogResult.No Then

            MessageBox.Show("中断しました。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Return
        End If

        Dim clm As DbContractClass.ContractClassColumns = Me.Set_CommitData_ContractClass()

        ' Insert's Boolean result picks the path. True shows success and closes. False shows an
        ' error and leaves the form open, so the entered values survive for another attempt.
        If DbContractClass.Insert(clm) = True Then

            MessageBox.Show("保存しました。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)

            Me.Close()

        Else

            MessageBox.Show("エラーが発生した為、保存できませんでした。" & vbCrLf & "システム管理者に連絡してください。", _
                            "メッセージ", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)

        End If

    End Sub

#Region "フォーマットチェック"

    ''' <summary>
    ''' フォーマットチェック　全角
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Validating_Zenkaku(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtNameKanji.Validating

        Dim obj As TextBox = TryCast(sender, TextBox)

        ' Cancelling Validating keeps focus in the name box until Validation.IsValidating_Zenkaku
        ' accepts it. TryCast yields Nothing if the sender is not a TextBox.
        If Validation.IsValidating_Zenkaku(obj) = False Then e.Cancel = True : Return

    End Sub

#End Region

End Class
