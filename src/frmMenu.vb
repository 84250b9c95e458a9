' Serves as a menu form that opens the list screens and ends the application when it closes. On
' load it makes four of the buttons visible. Each list button sets the wait cursor and shows the
' default instance of its form. The relationship button first sets two properties on its form, so
' the form opens knowing the menu called it and with an empty contract number.
Option Explicit On

Public Class frmMenu

    ' ---------------------------------------------------------------------------------
    ' ボタン等の初期化
    ' ---------------------------------------------------------------------------------
    Private Sub Init_Form()

        ' btnRelationship and btnBack are not touched here, so their visibility stays as initially
        ' set.
        btnCustomer.Visible = True
        btnCharge.Visible = True
        btnCClass.Visible = True
        btnAgreement.Visible = True

    End Sub

    Private Sub frmMenu_Load(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles MyBase.Load

        ' フォームの初期設定
        Init_Form()

    End Sub

    Private Sub frmMenu_FormClosed(ByVal sender As Object, _
                                   ByVal e As System.Windows.Forms.FormClosedEventArgs) _
                               Handles Me.FormClosed

        ' Closing the menu, including through btnBack, ends the whole application, so any list
        ' forms opened from it close as well.
        System.Windows.Forms.Application.Exit()

    End Sub


    Private Sub btnBack_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                          Handles btnBack.Click

        Me.Close()

    End Sub

    Private Sub btnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomer.Click

        ' カーソルを待機状態にする
        Cursor.Current = Cursors.WaitCursor

        ' フォームの表示
        frmCustomerList.Show()

    End Sub

    Private Sub btnCharge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCharge.Click

        ' カーソルを待機状態にする
        Cursor.Current = Cursors.WaitCursor

        ' フォームの表示
        frmChargeList.Show()

    End Sub

    Private Sub btnCClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCClass.Click

        ' カーソルを待機状態にする
        Cursor.Current = Cursors.WaitCursor

        ' フォームの表示
        frmContractClassList.Show()

    End Sub


    Private Sub btnAgreement_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                               Handles btnAgreement.Click

        ' カーソルを待機状態にする
        Cursor.Current = Cursors.WaitCursor

        ' フォームの表示
        frmAgreementList.Show()

    End Sub

    Private Sub btnRelationship_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRelationship.Click

        ' カーソルを待機状態にする
        Cursor.Current = Cursors.WaitCursor

        ' 呼び出し元のフォームを設定
        frmRelationshipList.Disp_CallForm = Declaration.enCALLFORM.MENU

        ' 契約書番号を設定
        frmRelationshipList.Disp_AgreementNumber = String.Empty

        ' フォームの表示
        frmRelationshipList.Show()

    End Sub

End Class
