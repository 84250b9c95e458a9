<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContractClassModify
    Inherits 契約書管理S.BaseForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNameKanji = New System.Windows.Forms.TextBox
        Me.btnCommit = New System.Windows.Forms.Button
        Me.cbDeleteFlag = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(251, 139)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(17, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCode
        '
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCode.Location = New System.Drawing.Point(96, 37)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(60, 20)
        Me.txtCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(17, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "名称"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNameKanji
        '
        Me.txtNameKanji.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNameKanji.Location = New System.Drawing.Point(96, 68)
        Me.txtNameKanji.MaxLength = 20
        Me.txtNameKanji.Name = "txtNameKanji"
        Me.txtNameKanji.Size = New System.Drawing.Size(300, 20)
        Me.txtNameKanji.TabIndex = 3
        Me.txtNameKanji.Text = "あいうえおあいうえおあいうえおあいうえお"
        '
        'btnCommit
        '
        Me.btnCommit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCommit.Location = New System.Drawing.Point(98, 139)
        Me.btnCommit.Name = "btnCommit"
        Me.btnCommit.Size = New System.Drawing.Size(75, 35)
        Me.btnCommit.TabIndex = 21
        Me.btnCommit.Text = "保存"
        Me.btnCommit.UseVisualStyleBackColor = True
        '
        'cbDeleteFlag
        '
        Me.cbDeleteFlag.AutoSize = True
        Me.cbDeleteFlag.Location = New System.Drawing.Point(113, 104)
        Me.cbDeleteFlag.Name = "cbDeleteFlag"
        Me.cbDeleteFlag.Size = New System.Drawing.Size(15, 14)
        Me.cbDeleteFlag.TabIndex = 20
        Me.cbDeleteFlag.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(17, 101)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 19)
        Me.Label22.TabIndex = 19
        Me.Label22.Text = "削除"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmContractClassModify
        '
        Me.ClientSize = New System.Drawing.Size(422, 186)
        Me.Controls.Add(Me.btnCommit)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cbDeleteFlag)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtNameKanji)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCode)
        Me.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Name = "frmContractClassModify"
        Me.Text = "契約書種別変更"
        Me.Controls.SetChildIndex(Me.txtCode, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.txtNameKanji, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.cbDeleteFlag, 0)
        Me.Controls.SetChildIndex(Me.Label22, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.Controls.SetChildIndex(Me.btnCommit, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNameKanji As System.Windows.Forms.TextBox
    Friend WithEvents btnCommit As System.Windows.Forms.Button
    Friend WithEvents cbDeleteFlag As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
