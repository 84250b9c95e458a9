<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
    Inherits BaseForm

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
        Me.btnAgreement = New System.Windows.Forms.Button
        Me.btnCharge = New System.Windows.Forms.Button
        Me.btnCClass = New System.Windows.Forms.Button
        Me.btnCustomer = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnRelationship = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(138, 389)
        Me.btnBack.Size = New System.Drawing.Size(80, 40)
        Me.btnBack.Text = "終了"
        '
        'btnAgreement
        '
        Me.btnAgreement.Location = New System.Drawing.Point(18, 25)
        Me.btnAgreement.Name = "btnAgreement"
        Me.btnAgreement.Size = New System.Drawing.Size(80, 40)
        Me.btnAgreement.TabIndex = 1
        Me.btnAgreement.Text = "契約"
        Me.btnAgreement.UseVisualStyleBackColor = True
        '
        'btnCharge
        '
        Me.btnCharge.Location = New System.Drawing.Point(18, 78)
        Me.btnCharge.Name = "btnCharge"
        Me.btnCharge.Size = New System.Drawing.Size(80, 40)
        Me.btnCharge.TabIndex = 2
        Me.btnCharge.Text = "担当者"
        Me.btnCharge.UseVisualStyleBackColor = True
        '
        'btnCClass
        '
        Me.btnCClass.Location = New System.Drawing.Point(18, 140)
        Me.btnCClass.Name = "btnCClass"
        Me.btnCClass.Size = New System.Drawing.Size(80, 40)
        Me.btnCClass.TabIndex = 3
        Me.btnCClass.Text = "契約書" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "種別"
        Me.btnCClass.UseVisualStyleBackColor = True
        '
        'btnCustomer
        '
        Me.btnCustomer.Location = New System.Drawing.Point(18, 19)
        Me.btnCustomer.Name = "btnCustomer"
        Me.btnCustomer.Size = New System.Drawing.Size(80, 40)
        Me.btnCustomer.TabIndex = 1
        Me.btnCustomer.Text = "自社、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "取引先"
        Me.btnCustomer.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnRelationship)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnAgreement)
        Me.GroupBox1.Location = New System.Drawing.Point(27, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(305, 142)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "契約書管理"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(106, 90)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(161, 26)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "契約書同士の関連付けの" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "管理を行います"
        '
        'btnRelationship
        '
        Me.btnRelationship.Location = New System.Drawing.Point(18, 83)
        Me.btnRelationship.Name = "btnRelationship"
        Me.btnRelationship.Size = New System.Drawing.Size(80, 40)
        Me.btnRelationship.TabIndex = 3
        Me.btnRelationship.Text = "関連契約"
        Me.btnRelationship.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(106, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "契約書の管理を行います"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.btnCClass)
        Me.GroupBox2.Controls.Add(Me.btnCharge)
        Me.GroupBox2.Controls.Add(Me.btnCustomer)
        Me.GroupBox2.Location = New System.Drawing.Point(27, 185)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(305, 195)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "マスタ管理"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(104, 147)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(189, 26)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "契約書を分類する為の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "契約書種別の管理を行います"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(106, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(161, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "担当者の管理を行います"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(106, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(175, 26)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "自社や取引先の管理を行い" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ます"
        '
        'frmMenu
        '
        Me.ClientSize = New System.Drawing.Size(357, 436)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmMenu"
        Me.Text = "メインメニュー"
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox2, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCharge As System.Windows.Forms.Button
    Friend WithEvents btnCClass As System.Windows.Forms.Button
    Friend WithEvents btnCustomer As System.Windows.Forms.Button
    Friend WithEvents btnAgreement As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnRelationship As System.Windows.Forms.Button

End Class
