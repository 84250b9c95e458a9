<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgreementCopy
    Inherits 契約書管理S.BaseForm

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCode = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtDocName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnCommit = New System.Windows.Forms.Button
        Me.cbDeleteFlag = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtExpirationDay = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtPaymentDay = New System.Windows.Forms.TextBox
        Me.txtClosingDay = New System.Windows.Forms.TextBox
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.cmbOrderType = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbClass = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtChrPrtAgrName2 = New System.Windows.Forms.TextBox
        Me.txtChrPrtAgrCode2 = New System.Windows.Forms.TextBox
        Me.txtChrPrtAgrName1 = New System.Windows.Forms.TextBox
        Me.txtChrPrtAgrCode1 = New System.Windows.Forms.TextBox
        Me.txtChrOwnAgrName = New System.Windows.Forms.TextBox
        Me.txtChrOwnAgrCode = New System.Windows.Forms.TextBox
        Me.txtCstPrtName2 = New System.Windows.Forms.TextBox
        Me.txtCstPrtCode2 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtCstOwnName = New System.Windows.Forms.TextBox
        Me.txtCstOwnCode = New System.Windows.Forms.TextBox
        Me.txtCstPrtName1 = New System.Windows.Forms.TextBox
        Me.txtCstPrtCode1 = New System.Windows.Forms.TextBox
        Me.btnSearchPartnerContractCharge2 = New System.Windows.Forms.Button
        Me.btnSearchPartnerContractCharge1 = New System.Windows.Forms.Button
        Me.btnSearchOwnContractCharge = New System.Windows.Forms.Button
        Me.btnSearchCustomer2 = New System.Windows.Forms.Button
        Me.btnSearchOwnCustomer = New System.Windows.Forms.Button
        Me.btnSearchCustomer1 = New System.Windows.Forms.Button
        Me.txtSundryExpenses2 = New System.Windows.Forms.TextBox
        Me.txtConsignmentFee2 = New System.Windows.Forms.TextBox
        Me.txtSundryExpenses1 = New System.Windows.Forms.TextBox
        Me.txtConsignmentFee1 = New System.Windows.Forms.TextBox
        Me.ndtpTermFinish = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.ndtpTermStart = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.ndtpExecution = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtTitle = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlUnVisible = New System.Windows.Forms.Panel
        Me.pnlHdr1 = New System.Windows.Forms.Panel
        Me.Label36 = New System.Windows.Forms.Label
        Me.cmbRelationship = New System.Windows.Forms.ComboBox
        Me.btnSearchAgreement = New System.Windows.Forms.Button
        Me.btnReferAgreement = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lvFileList = New System.Windows.Forms.ListView
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnSelectFile = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.rbDialog2 = New System.Windows.Forms.RadioButton
        Me.rbDialog1 = New System.Windows.Forms.RadioButton
        Me.pnlUnVisible.SuspendLayout()
        Me.pnlHdr1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(535, 450)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(10, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "契約書番号"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCode
        '
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCode.Location = New System.Drawing.Point(119, 10)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.Size = New System.Drawing.Size(100, 20)
        Me.txtCode.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(10, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "契約書名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDocName
        '
        Me.txtDocName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDocName.Location = New System.Drawing.Point(119, 29)
        Me.txtDocName.MaxLength = 50
        Me.txtDocName.Name = "txtDocName"
        Me.txtDocName.Size = New System.Drawing.Size(750, 20)
        Me.txtDocName.TabIndex = 3
        Me.txtDocName.Text = "あいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあ" & _
            "いうえお"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(6, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "自社"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(6, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "契約担当者"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(6, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "取引先１"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(6, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 20)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "契約担当者"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(6, 145)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 20)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "契約締結日"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(6, 168)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 39)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "契約" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "期間"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Location = New System.Drawing.Point(42, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 20)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "開始日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCommit
        '
        Me.btnCommit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCommit.Location = New System.Drawing.Point(382, 450)
        Me.btnCommit.Name = "btnCommit"
        Me.btnCommit.Size = New System.Drawing.Size(75, 35)
        Me.btnCommit.TabIndex = 5
        Me.btnCommit.Text = "保存"
        Me.btnCommit.UseVisualStyleBackColor = True
        '
        'cbDeleteFlag
        '
        Me.cbDeleteFlag.AutoSize = True
        Me.cbDeleteFlag.Location = New System.Drawing.Point(66, 13)
        Me.cbDeleteFlag.Name = "cbDeleteFlag"
        Me.cbDeleteFlag.Size = New System.Drawing.Size(15, 14)
        Me.cbDeleteFlag.TabIndex = 70
        Me.cbDeleteFlag.UseVisualStyleBackColor = True
        Me.cbDeleteFlag.Visible = False
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(10, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 19)
        Me.Label22.TabIndex = 69
        Me.Label22.Text = "削除"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label3.Location = New System.Drawing.Point(6, 254)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "請求書到着期限"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExpirationDay
        '
        Me.txtExpirationDay.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtExpirationDay.Location = New System.Drawing.Point(115, 254)
        Me.txtExpirationDay.MaxLength = 20
        Me.txtExpirationDay.Name = "txtExpirationDay"
        Me.txtExpirationDay.Size = New System.Drawing.Size(310, 20)
        Me.txtExpirationDay.TabIndex = 56
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label51.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label51.Location = New System.Drawing.Point(441, 201)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(110, 46)
        Me.Label51.TabIndex = 67
        Me.Label51.Text = "備考"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(6, 235)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(110, 20)
        Me.Label28.TabIndex = 53
        Me.Label28.Text = "決済日"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(6, 216)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(110, 20)
        Me.Label29.TabIndex = 51
        Me.Label29.Text = "締日"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPaymentDay
        '
        Me.txtPaymentDay.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPaymentDay.Location = New System.Drawing.Point(115, 235)
        Me.txtPaymentDay.MaxLength = 20
        Me.txtPaymentDay.Name = "txtPaymentDay"
        Me.txtPaymentDay.Size = New System.Drawing.Size(310, 20)
        Me.txtPaymentDay.TabIndex = 54
        '
        'txtClosingDay
        '
        Me.txtClosingDay.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtClosingDay.Location = New System.Drawing.Point(115, 216)
        Me.txtClosingDay.MaxLength = 20
        Me.txtClosingDay.Name = "txtClosingDay"
        Me.txtClosingDay.Size = New System.Drawing.Size(310, 20)
        Me.txtClosingDay.TabIndex = 52
        '
        'txtNote
        '
        Me.txtNote.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNote.Location = New System.Drawing.Point(550, 201)
        Me.txtNote.MaxLength = 255
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNote.Size = New System.Drawing.Size(406, 46)
        Me.txtNote.TabIndex = 68
        Me.txtNote.Text = "あいうえおあいうえおあいうえおあいうえお" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "あいうえお" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "あいうえお"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(10, 91)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 21)
        Me.Label35.TabIndex = 8
        Me.Label35.Text = "受発注区分"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOrderType
        '
        Me.cmbOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderType.FormattingEnabled = True
        Me.cmbOrderType.Location = New System.Drawing.Point(119, 91)
        Me.cmbOrderType.Name = "cmbOrderType"
        Me.cmbOrderType.Size = New System.Drawing.Size(310, 21)
        Me.cmbOrderType.TabIndex = 9
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Red
        Me.Label27.Location = New System.Drawing.Point(10, 71)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(110, 21)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "契約書種別"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbClass
        '
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.FormattingEnabled = True
        Me.cmbClass.Location = New System.Drawing.Point(119, 71)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(310, 21)
        Me.cmbClass.TabIndex = 7
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Location = New System.Drawing.Point(42, 187)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 20)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "終了日"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Location = New System.Drawing.Point(6, 116)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(110, 20)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "契約担当者"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Location = New System.Drawing.Point(6, 97)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 20)
        Me.Label33.TabIndex = 22
        Me.Label33.Text = "取引先２"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtChrPrtAgrName2
        '
        Me.txtChrPrtAgrName2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrName2.Location = New System.Drawing.Point(179, 116)
        Me.txtChrPrtAgrName2.MaxLength = 20
        Me.txtChrPrtAgrName2.Name = "txtChrPrtAgrName2"
        Me.txtChrPrtAgrName2.ReadOnly = True
        Me.txtChrPrtAgrName2.Size = New System.Drawing.Size(246, 20)
        Me.txtChrPrtAgrName2.TabIndex = 29
        '
        'txtChrPrtAgrCode2
        '
        Me.txtChrPrtAgrCode2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrCode2.Location = New System.Drawing.Point(115, 116)
        Me.txtChrPrtAgrCode2.MaxLength = 4
        Me.txtChrPrtAgrCode2.Name = "txtChrPrtAgrCode2"
        Me.txtChrPrtAgrCode2.Size = New System.Drawing.Size(40, 20)
        Me.txtChrPrtAgrCode2.TabIndex = 27
        Me.txtChrPrtAgrCode2.Text = "9999"
        '
        'txtChrPrtAgrName1
        '
        Me.txtChrPrtAgrName1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrName1.Location = New System.Drawing.Point(179, 74)
        Me.txtChrPrtAgrName1.MaxLength = 20
        Me.txtChrPrtAgrName1.Name = "txtChrPrtAgrName1"
        Me.txtChrPrtAgrName1.ReadOnly = True
        Me.txtChrPrtAgrName1.Size = New System.Drawing.Size(246, 20)
        Me.txtChrPrtAgrName1.TabIndex = 21
        '
        'txtChrPrtAgrCode1
        '
        Me.txtChrPrtAgrCode1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrCode1.Location = New System.Drawing.Point(115, 74)
        Me.txtChrPrtAgrCode1.MaxLength = 4
        Me.txtChrPrtAgrCode1.Name = "txtChrPrtAgrCode1"
        Me.txtChrPrtAgrCode1.Size = New System.Drawing.Size(40, 20)
        Me.txtChrPrtAgrCode1.TabIndex = 19
        Me.txtChrPrtAgrCode1.Text = "9999"
        '
        'txtChrOwnAgrName
        '
        Me.txtChrOwnAgrName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrOwnAgrName.Location = New System.Drawing.Point(179, 32)
        Me.txtChrOwnAgrName.MaxLength = 20
        Me.txtChrOwnAgrName.Name = "txtChrOwnAgrName"
        Me.txtChrOwnAgrName.ReadOnly = True
        Me.txtChrOwnAgrName.Size = New System.Drawing.Size(246, 20)
        Me.txtChrOwnAgrName.TabIndex = 13
        '
        'txtChrOwnAgrCode
        '
        Me.txtChrOwnAgrCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrOwnAgrCode.Location = New System.Drawing.Point(115, 32)
        Me.txtChrOwnAgrCode.MaxLength = 4
        Me.txtChrOwnAgrCode.Name = "txtChrOwnAgrCode"
        Me.txtChrOwnAgrCode.Size = New System.Drawing.Size(40, 20)
        Me.txtChrOwnAgrCode.TabIndex = 11
        Me.txtChrOwnAgrCode.Text = "9999"
        '
        'txtCstPrtName2
        '
        Me.txtCstPrtName2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtName2.Location = New System.Drawing.Point(179, 97)
        Me.txtCstPrtName2.MaxLength = 20
        Me.txtCstPrtName2.Name = "txtCstPrtName2"
        Me.txtCstPrtName2.ReadOnly = True
        Me.txtCstPrtName2.Size = New System.Drawing.Size(246, 20)
        Me.txtCstPrtName2.TabIndex = 25
        '
        'txtCstPrtCode2
        '
        Me.txtCstPrtCode2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtCode2.Location = New System.Drawing.Point(115, 97)
        Me.txtCstPrtCode2.MaxLength = 4
        Me.txtCstPrtCode2.Name = "txtCstPrtCode2"
        Me.txtCstPrtCode2.Size = New System.Drawing.Size(40, 20)
        Me.txtCstPrtCode2.TabIndex = 23
        Me.txtCstPrtCode2.Text = "9999"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(441, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 91)
        Me.Label6.TabIndex = 64
        Me.Label6.Text = "諸費用概要"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Location = New System.Drawing.Point(441, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 91)
        Me.Label32.TabIndex = 61
        Me.Label32.Text = "契約概要"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCstOwnName
        '
        Me.txtCstOwnName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstOwnName.Location = New System.Drawing.Point(179, 13)
        Me.txtCstOwnName.MaxLength = 20
        Me.txtCstOwnName.Name = "txtCstOwnName"
        Me.txtCstOwnName.ReadOnly = True
        Me.txtCstOwnName.Size = New System.Drawing.Size(246, 20)
        Me.txtCstOwnName.TabIndex = 9
        '
        'txtCstOwnCode
        '
        Me.txtCstOwnCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstOwnCode.Location = New System.Drawing.Point(115, 13)
        Me.txtCstOwnCode.MaxLength = 4
        Me.txtCstOwnCode.Name = "txtCstOwnCode"
        Me.txtCstOwnCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCstOwnCode.TabIndex = 7
        Me.txtCstOwnCode.Text = "9999"
        '
        'txtCstPrtName1
        '
        Me.txtCstPrtName1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtName1.Location = New System.Drawing.Point(179, 55)
        Me.txtCstPrtName1.MaxLength = 20
        Me.txtCstPrtName1.Name = "txtCstPrtName1"
        Me.txtCstPrtName1.ReadOnly = True
        Me.txtCstPrtName1.Size = New System.Drawing.Size(246, 20)
        Me.txtCstPrtName1.TabIndex = 17
        '
        'txtCstPrtCode1
        '
        Me.txtCstPrtCode1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtCode1.Location = New System.Drawing.Point(115, 55)
        Me.txtCstPrtCode1.MaxLength = 4
        Me.txtCstPrtCode1.Name = "txtCstPrtCode1"
        Me.txtCstPrtCode1.Size = New System.Drawing.Size(40, 20)
        Me.txtCstPrtCode1.TabIndex = 15
        Me.txtCstPrtCode1.Text = "9999"
        '
        'btnSearchPartnerContractCharge2
        '
        Me.btnSearchPartnerContractCharge2.Location = New System.Drawing.Point(155, 116)
        Me.btnSearchPartnerContractCharge2.Name = "btnSearchPartnerContractCharge2"
        Me.btnSearchPartnerContractCharge2.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchPartnerContractCharge2.TabIndex = 28
        Me.btnSearchPartnerContractCharge2.Text = "？"
        Me.btnSearchPartnerContractCharge2.UseVisualStyleBackColor = True
        '
        'btnSearchPartnerContractCharge1
        '
        Me.btnSearchPartnerContractCharge1.Location = New System.Drawing.Point(155, 74)
        Me.btnSearchPartnerContractCharge1.Name = "btnSearchPartnerContractCharge1"
        Me.btnSearchPartnerContractCharge1.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchPartnerContractCharge1.TabIndex = 20
        Me.btnSearchPartnerContractCharge1.Text = "？"
        Me.btnSearchPartnerContractCharge1.UseVisualStyleBackColor = True
        '
        'btnSearchOwnContractCharge
        '
        Me.btnSearchOwnContractCharge.Location = New System.Drawing.Point(155, 32)
        Me.btnSearchOwnContractCharge.Name = "btnSearchOwnContractCharge"
        Me.btnSearchOwnContractCharge.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchOwnContractCharge.TabIndex = 12
        Me.btnSearchOwnContractCharge.Text = "？"
        Me.btnSearchOwnContractCharge.UseVisualStyleBackColor = True
        '
        'btnSearchCustomer2
        '
        Me.btnSearchCustomer2.Location = New System.Drawing.Point(155, 97)
        Me.btnSearchCustomer2.Name = "btnSearchCustomer2"
        Me.btnSearchCustomer2.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchCustomer2.TabIndex = 24
        Me.btnSearchCustomer2.Text = "？"
        Me.btnSearchCustomer2.UseVisualStyleBackColor = True
        '
        'btnSearchOwnCustomer
        '
        Me.btnSearchOwnCustomer.Location = New System.Drawing.Point(155, 13)
        Me.btnSearchOwnCustomer.Name = "btnSearchOwnCustomer"
        Me.btnSearchOwnCustomer.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchOwnCustomer.TabIndex = 8
        Me.btnSearchOwnCustomer.Text = "？"
        Me.btnSearchOwnCustomer.UseVisualStyleBackColor = True
        '
        'btnSearchCustomer1
        '
        Me.btnSearchCustomer1.Location = New System.Drawing.Point(155, 55)
        Me.btnSearchCustomer1.Name = "btnSearchCustomer1"
        Me.btnSearchCustomer1.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchCustomer1.TabIndex = 16
        Me.btnSearchCustomer1.Text = "？"
        Me.btnSearchCustomer1.UseVisualStyleBackColor = True
        '
        'txtSundryExpenses2
        '
        Me.txtSundryExpenses2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSundryExpenses2.Location = New System.Drawing.Point(550, 152)
        Me.txtSundryExpenses2.MaxLength = 255
        Me.txtSundryExpenses2.Multiline = True
        Me.txtSundryExpenses2.Name = "txtSundryExpenses2"
        Me.txtSundryExpenses2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSundryExpenses2.Size = New System.Drawing.Size(406, 46)
        Me.txtSundryExpenses2.TabIndex = 66
        Me.txtSundryExpenses2.Text = "あいうえおあいうえおあいうえおあいうえお"
        '
        'txtConsignmentFee2
        '
        Me.txtConsignmentFee2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtConsignmentFee2.Location = New System.Drawing.Point(550, 58)
        Me.txtConsignmentFee2.MaxLength = 255
        Me.txtConsignmentFee2.Multiline = True
        Me.txtConsignmentFee2.Name = "txtConsignmentFee2"
        Me.txtConsignmentFee2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConsignmentFee2.Size = New System.Drawing.Size(406, 46)
        Me.txtConsignmentFee2.TabIndex = 63
        Me.txtConsignmentFee2.Text = "あいうえおあいうえおあいうえおあいうえお"
        '
        'txtSundryExpenses1
        '
        Me.txtSundryExpenses1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSundryExpenses1.Location = New System.Drawing.Point(550, 107)
        Me.txtSundryExpenses1.MaxLength = 255
        Me.txtSundryExpenses1.Multiline = True
        Me.txtSundryExpenses1.Name = "txtSundryExpenses1"
        Me.txtSundryExpenses1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSundryExpenses1.Size = New System.Drawing.Size(406, 46)
        Me.txtSundryExpenses1.TabIndex = 65
        Me.txtSundryExpenses1.Text = "あいうえおあいうえおあいうえおあいうえお"
        '
        'txtConsignmentFee1
        '
        Me.txtConsignmentFee1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtConsignmentFee1.Location = New System.Drawing.Point(550, 13)
        Me.txtConsignmentFee1.MaxLength = 255
        Me.txtConsignmentFee1.Multiline = True
        Me.txtConsignmentFee1.Name = "txtConsignmentFee1"
        Me.txtConsignmentFee1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtConsignmentFee1.Size = New System.Drawing.Size(406, 46)
        Me.txtConsignmentFee1.TabIndex = 62
        Me.txtConsignmentFee1.Text = "あいうえおあいうえおあいうえおあいうえお"
        '
        'ndtpTermFinish
        '
        Me.ndtpTermFinish.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermFinish.Location = New System.Drawing.Point(115, 187)
        Me.ndtpTermFinish.Name = "ndtpTermFinish"
        Me.ndtpTermFinish.Size = New System.Drawing.Size(128, 20)
        Me.ndtpTermFinish.TabIndex = 44
        Me.ndtpTermFinish.Value = New Date(2012, 6, 1, 15, 51, 30, 906)
        '
        'ndtpTermStart
        '
        Me.ndtpTermStart.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermStart.Location = New System.Drawing.Point(115, 168)
        Me.ndtpTermStart.Name = "ndtpTermStart"
        Me.ndtpTermStart.Size = New System.Drawing.Size(128, 20)
        Me.ndtpTermStart.TabIndex = 38
        Me.ndtpTermStart.Value = New Date(2012, 6, 1, 15, 51, 30, 906)
        '
        'ndtpExecution
        '
        Me.ndtpExecution.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpExecution.Location = New System.Drawing.Point(115, 145)
        Me.ndtpExecution.Name = "ndtpExecution"
        Me.ndtpExecution.Size = New System.Drawing.Size(128, 20)
        Me.ndtpExecution.TabIndex = 31
        Me.ndtpExecution.Value = New Date(2012, 6, 1, 15, 51, 30, 906)
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(10, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 20)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "契約件名"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTitle
        '
        Me.txtTitle.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitle.Location = New System.Drawing.Point(119, 48)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(750, 20)
        Me.txtTitle.TabIndex = 5
        Me.txtTitle.Text = "あいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえお" & _
            "あいうえお"
        '
        'pnlUnVisible
        '
        Me.pnlUnVisible.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlUnVisible.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.pnlUnVisible.Controls.Add(Me.Label22)
        Me.pnlUnVisible.Controls.Add(Me.cbDeleteFlag)
        Me.pnlUnVisible.Enabled = False
        Me.pnlUnVisible.Location = New System.Drawing.Point(10, 452)
        Me.pnlUnVisible.Name = "pnlUnVisible"
        Me.pnlUnVisible.Size = New System.Drawing.Size(110, 45)
        Me.pnlUnVisible.TabIndex = 101
        Me.pnlUnVisible.Visible = False
        '
        'pnlHdr1
        '
        Me.pnlHdr1.Controls.Add(Me.Label35)
        Me.pnlHdr1.Controls.Add(Me.Label1)
        Me.pnlHdr1.Controls.Add(Me.Label27)
        Me.pnlHdr1.Controls.Add(Me.Label2)
        Me.pnlHdr1.Controls.Add(Me.Label25)
        Me.pnlHdr1.Controls.Add(Me.cmbOrderType)
        Me.pnlHdr1.Controls.Add(Me.txtCode)
        Me.pnlHdr1.Controls.Add(Me.cmbClass)
        Me.pnlHdr1.Controls.Add(Me.txtDocName)
        Me.pnlHdr1.Controls.Add(Me.txtTitle)
        Me.pnlHdr1.Location = New System.Drawing.Point(0, 23)
        Me.pnlHdr1.Name = "pnlHdr1"
        Me.pnlHdr1.Size = New System.Drawing.Size(992, 114)
        Me.pnlHdr1.TabIndex = 0
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Location = New System.Drawing.Point(6, 13)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 21)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "関連契約番号"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbRelationship
        '
        Me.cmbRelationship.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRelationship.FormattingEnabled = True
        Me.cmbRelationship.Location = New System.Drawing.Point(115, 13)
        Me.cmbRelationship.Name = "cmbRelationship"
        Me.cmbRelationship.Size = New System.Drawing.Size(120, 21)
        Me.cmbRelationship.TabIndex = 3
        '
        'btnSearchAgreement
        '
        Me.btnSearchAgreement.Location = New System.Drawing.Point(239, 13)
        Me.btnSearchAgreement.Name = "btnSearchAgreement"
        Me.btnSearchAgreement.Size = New System.Drawing.Size(75, 23)
        Me.btnSearchAgreement.TabIndex = 4
        Me.btnSearchAgreement.Text = "契約検索"
        Me.btnSearchAgreement.UseVisualStyleBackColor = True
        '
        'btnReferAgreement
        '
        Me.btnReferAgreement.Location = New System.Drawing.Point(319, 13)
        Me.btnReferAgreement.Name = "btnReferAgreement"
        Me.btnReferAgreement.Size = New System.Drawing.Size(75, 23)
        Me.btnReferAgreement.TabIndex = 5
        Me.btnReferAgreement.Text = "契約照会"
        Me.btnReferAgreement.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(10, 143)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(970, 307)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.ndtpExecution)
        Me.TabPage1.Controls.Add(Me.ndtpTermStart)
        Me.TabPage1.Controls.Add(Me.ndtpTermFinish)
        Me.TabPage1.Controls.Add(Me.txtConsignmentFee1)
        Me.TabPage1.Controls.Add(Me.txtSundryExpenses1)
        Me.TabPage1.Controls.Add(Me.txtConsignmentFee2)
        Me.TabPage1.Controls.Add(Me.txtSundryExpenses2)
        Me.TabPage1.Controls.Add(Me.btnSearchCustomer1)
        Me.TabPage1.Controls.Add(Me.btnSearchOwnCustomer)
        Me.TabPage1.Controls.Add(Me.txtExpirationDay)
        Me.TabPage1.Controls.Add(Me.btnSearchCustomer2)
        Me.TabPage1.Controls.Add(Me.btnSearchOwnContractCharge)
        Me.TabPage1.Controls.Add(Me.btnSearchPartnerContractCharge1)
        Me.TabPage1.Controls.Add(Me.btnSearchPartnerContractCharge2)
        Me.TabPage1.Controls.Add(Me.txtPaymentDay)
        Me.TabPage1.Controls.Add(Me.txtCstPrtCode1)
        Me.TabPage1.Controls.Add(Me.txtClosingDay)
        Me.TabPage1.Controls.Add(Me.txtCstPrtName1)
        Me.TabPage1.Controls.Add(Me.txtNote)
        Me.TabPage1.Controls.Add(Me.txtCstOwnCode)
        Me.TabPage1.Controls.Add(Me.txtCstOwnName)
        Me.TabPage1.Controls.Add(Me.txtCstPrtCode2)
        Me.TabPage1.Controls.Add(Me.txtCstPrtName2)
        Me.TabPage1.Controls.Add(Me.txtChrOwnAgrCode)
        Me.TabPage1.Controls.Add(Me.txtChrOwnAgrName)
        Me.TabPage1.Controls.Add(Me.txtChrPrtAgrCode1)
        Me.TabPage1.Controls.Add(Me.txtChrPrtAgrName1)
        Me.TabPage1.Controls.Add(Me.txtChrPrtAgrCode2)
        Me.TabPage1.Controls.Add(Me.txtChrPrtAgrName2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(962, 280)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "基本情報"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.Label36)
        Me.TabPage2.Controls.Add(Me.cmbRelationship)
        Me.TabPage2.Controls.Add(Me.btnReferAgreement)
        Me.TabPage2.Controls.Add(Me.btnSearchAgreement)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(962, 280)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "関連契約、ファイル"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lvFileList)
        Me.Panel1.Controls.Add(Me.LinkLabel1)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.btnSelectFile)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.rbDialog2)
        Me.Panel1.Controls.Add(Me.rbDialog1)
        Me.Panel1.Location = New System.Drawing.Point(6, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(950, 237)
        Me.Panel1.TabIndex = 6
        '
        'lvFileList
        '
        Me.lvFileList.FullRowSelect = True
        Me.lvFileList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvFileList.Location = New System.Drawing.Point(0, 47)
        Me.lvFileList.MultiSelect = False
        Me.lvFileList.Name = "lvFileList"
        Me.lvFileList.Size = New System.Drawing.Size(464, 190)
        Me.lvFileList.TabIndex = 6
        Me.lvFileList.UseCompatibleStateImageBehavior = False
        Me.lvFileList.View = System.Windows.Forms.View.Details
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(279, 26)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(91, 13)
        Me.LinkLabel1.TabIndex = 5
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "保存先を開く"
        Me.LinkLabel1.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(113, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(483, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "選択したファイルおよびフォルダをシステム所定のフォルダにコピーします"
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Location = New System.Drawing.Point(193, 21)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.Size = New System.Drawing.Size(60, 23)
        Me.btnSelectFile.TabIndex = 4
        Me.btnSelectFile.Text = "選択"
        Me.btnSelectFile.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 20)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "ファイル"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rbDialog2
        '
        Me.rbDialog2.AutoSize = True
        Me.rbDialog2.Location = New System.Drawing.Point(106, 24)
        Me.rbDialog2.Name = "rbDialog2"
        Me.rbDialog2.Size = New System.Drawing.Size(81, 17)
        Me.rbDialog2.TabIndex = 3
        Me.rbDialog2.Text = "フォルダ"
        Me.rbDialog2.UseVisualStyleBackColor = True
        '
        'rbDialog1
        '
        Me.rbDialog1.AutoSize = True
        Me.rbDialog1.Checked = True
        Me.rbDialog1.Location = New System.Drawing.Point(19, 24)
        Me.rbDialog1.Name = "rbDialog1"
        Me.rbDialog1.Size = New System.Drawing.Size(81, 17)
        Me.rbDialog1.TabIndex = 2
        Me.rbDialog1.TabStop = True
        Me.rbDialog1.Text = "ファイル"
        Me.rbDialog1.UseVisualStyleBackColor = True
        '
        'frmAgreementCopy
        '
        Me.ClientSize = New System.Drawing.Size(992, 486)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlUnVisible)
        Me.Controls.Add(Me.btnCommit)
        Me.Controls.Add(Me.pnlHdr1)
        Me.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Name = "frmAgreementCopy"
        Me.Text = "契約登録（コピー）"
        Me.Controls.SetChildIndex(Me.pnlHdr1, 0)
        Me.Controls.SetChildIndex(Me.btnCommit, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.Controls.SetChildIndex(Me.pnlUnVisible, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.pnlUnVisible.ResumeLayout(False)
        Me.pnlUnVisible.PerformLayout()
        Me.pnlHdr1.ResumeLayout(False)
        Me.pnlHdr1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDocName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCommit As System.Windows.Forms.Button
    Friend WithEvents cbDeleteFlag As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtCstOwnName As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchOwnCustomer As System.Windows.Forms.Button
    Friend WithEvents txtCstOwnCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCstPrtName1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchCustomer1 As System.Windows.Forms.Button
    Friend WithEvents txtCstPrtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents txtConsignmentFee1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtSundryExpenses1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCstPrtName2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchCustomer2 As System.Windows.Forms.Button
    Friend WithEvents txtCstPrtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtChrOwnAgrName As System.Windows.Forms.TextBox
    Friend WithEvents txtChrOwnAgrCode As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchOwnContractCharge As System.Windows.Forms.Button
    Friend WithEvents txtChrPrtAgrName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtChrPrtAgrCode1 As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchPartnerContractCharge1 As System.Windows.Forms.Button
    Friend WithEvents txtChrPrtAgrName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChrPrtAgrCode2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchPartnerContractCharge2 As System.Windows.Forms.Button
    Friend WithEvents pnlUnVisible As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmbOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbClass As System.Windows.Forms.ComboBox
    Friend WithEvents txtSundryExpenses2 As System.Windows.Forms.TextBox
    Friend WithEvents txtConsignmentFee2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlHdr1 As System.Windows.Forms.Panel
    Friend WithEvents ndtpTermFinish As ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents ndtpTermStart As ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents ndtpExecution As ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cmbRelationship As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearchAgreement As System.Windows.Forms.Button
    Friend WithEvents btnReferAgreement As System.Windows.Forms.Button
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtPaymentDay As System.Windows.Forms.TextBox
    Friend WithEvents txtClosingDay As System.Windows.Forms.TextBox
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtExpirationDay As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lvFileList As System.Windows.Forms.ListView
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents rbDialog2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDialog1 As System.Windows.Forms.RadioButton
End Class
