''' <summary>
''' 操作無効イベントクラス
''' </summary>
Public Class FormWait
    Implements IDisposable

    Private mfrmIn As Form
    ''' <summary>
    ''' Holds only the controls this instance disabled, so Dispose re-enables exactly those and
    ''' leaves controls that were already disabled as they were.
    ''' </summary>
    Private maltCtls As New ArrayList
    ''' <summary>
    ''' The form's cursor is saved before it is switched to the wait cursor, so Dispose can put it
    ''' back.
    ''' </summary>
    Private mcurIn As Cursor

    ''' <summary>
    ''' 自身以外のフォームのすべてのコントロールを使用不可にする
    ''' </summary>
    ''' <param name="v_frmIn">自身のフォーム</param>
    Public Sub New(v_frmIn As Form)

        ' 自身のフォーム
        mfrmIn = v_frmIn
        ' 自身のフォームカーソル状態を保持
        mcurIn = mfrmIn.Cursor


        ' カーソルを矢印から砂時計へ
        mfrmIn.Cursor = Cursors.WaitCursor

        Dim ctl As Control

        ' フォームのすべてのコントロールを使用不可にする
        For Each ctl In mfrmIn.Controls
            ' Only direct children of the form are visited; nested controls are blocked through
            ' their disabled parent.
            If ctl.Enabled Then
                ctl.Enabled = False
                maltCtls.Add(ctl)
            End If
        Next

    End Sub

    ''' <summary>
    ''' 全てのコントロールを使用可能にする
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose

        Dim ctl As Control

        ' 全てのコントロールを使用可能にする
        For Each ctl In maltCtls
            ctl.Enabled = True
        Next

        ' カーソルを元に戻す
        mfrmIn.Cursor = mcurIn

    End Sub

End Class
