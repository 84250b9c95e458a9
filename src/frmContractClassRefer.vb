' Shows one contract-class record. On Load it resets its controls through
' SharedMethod.Init_ReferForm, then runs Search to fill the code, name and delete checkbox from
' the single-record query for Key_ContractClassCode. Both steps are exposed through IReferForm.
Option Explicit On

Public Class frmContractClassRefer
    Inherits BaseForm
    Implements IReferForm

#Region " フィールド"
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

#Region " 照会フォームインターフェイス実装"
    ''' <summary>
    ''' 検索処理
    ''' </summary>
    Private Sub Search() Implements IReferForm.Search
        Dim dtb As DataTable
        Dim row As DataRow

        dtb = DbContractClass.Get_OneRecord_ContractClass(Key_ContractClassCode)

        ' Each row overwrites the controls, so the last row wins; with no rows the controls keep
        ' whatever Init_ReferForm left.
        For Each row In dtb.Rows
            txtCode.Text = row("契約書種別コード").ToString
            txtNameKanji.Text = row("契約書種別名称").ToString

            If Conv.String_To_Integer(row("削除フラグ").ToString) = 1 Then
                cbDeleteFlag.Checked = True
            Else
                cbDeleteFlag.Checked = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' 画面クリア
    ''' </summary>
    Private Sub Clear_Form() Implements IReferForm.Clear_Form
        SharedMethod.Init_ReferForm(Me)
    End Sub
#End Region

#Region " イベント"
    ''' <summary>
    ''' フォーム表示直後
    ''' </summary>
    Private Sub frmContractClassRefer_Load(ByVal sender As System.Object, _
                               ByVal e As System.EventArgs) Handles MyBase.Load

        Call Clear_Form()
        Call Search()

    End Sub

    ''' <summary>
    ''' 戻るキー押下
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles btnBack.Click
        ' Closes with no confirmation, since this form has no save step.
        Me.Close()
    End Sub
#End Region

End Class
