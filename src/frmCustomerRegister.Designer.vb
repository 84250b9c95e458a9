<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerRegister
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNameKanji = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNameKana = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtTodofuken = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSikutyoson = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtBanti = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtBuilding = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnCommit = New System.Windows.Forms.Button()
        Me.cbOwnCompanyFlag = New System.Windows.Forms.CheckBox()
        Me.txtPaymentDay = New System.Windows.Forms.TextBox()
        Me.txtClosingDay = New System.Windows.Forms.TextBox()
        Me.txtZipCode1 = New System.Windows.Forms.TextBox()
        Me.txtZipCode2 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlHdr = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtExpirationDay = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cbPartnerCompanyFlag = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.btnSearchAddress = New System.Windows.Forms.Button()
        Me.pnlHdr.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(470, 406)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(14, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "取引先コード"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCode
        '
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCode.Location = New System.Drawing.Point(123, 14)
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
        Me.Label2.Location = New System.Drawing.Point(14, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "会社名"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNameKanji
        '
        Me.txtNameKanji.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNameKanji.Location = New System.Drawing.Point(123, 33)
        Me.txtNameKanji.MaxLength = 50
        Me.txtNameKanji.Name = "txtNameKanji"
        Me.txtNameKanji.Size = New System.Drawing.Size(714, 20)
        Me.txtNameKanji.TabIndex = 3
        Me.txtNameKanji.Text = "あいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえお"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(14, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "フリガナ"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNameKana
        '
        Me.txtNameKana.ImeMode = System.Windows.Forms.ImeMode.Katakana
        Me.txtNameKana.Location = New System.Drawing.Point(123, 52)
        Me.txtNameKana.MaxLength = 50
        Me.txtNameKana.Name = "txtNameKana"
        Me.txtNameKana.Size = New System.Drawing.Size(714, 20)
        Me.txtNameKana.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(14, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(146, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "自社検索時に表示"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(14, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 20)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "郵便番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(14, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "都道府県"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTodofuken
        '
        Me.txtTodofuken.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTodofuken.Location = New System.Drawing.Point(123, 136)
        Me.txtTodofuken.MaxLength = 4
        Me.txtTodofuken.Name = "txtTodofuken"
        Me.txtTodofuken.Size = New System.Drawing.Size(80, 20)
        Me.txtTodofuken.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(14, 155)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "市区町村"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSikutyoson
        '
        Me.txtSikutyoson.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSikutyoson.Location = New System.Drawing.Point(123, 155)
        Me.txtSikutyoson.MaxLength = 20
        Me.txtSikutyoson.Name = "txtSikutyoson"
        Me.txtSikutyoson.Size = New System.Drawing.Size(300, 20)
        Me.txtSikutyoson.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(14, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 20)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "町名、番地"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBanti
        '
        Me.txtBanti.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBanti.Location = New System.Drawing.Point(123, 174)
        Me.txtBanti.MaxLength = 30
        Me.txtBanti.Name = "txtBanti"
        Me.txtBanti.Size = New System.Drawing.Size(450, 20)
        Me.txtBanti.TabIndex = 20
        Me.txtBanti.Text = "あいうえおあいうえおあいうえおあいうえおあいうえおあいうえお"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Location = New System.Drawing.Point(14, 193)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 20)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "ビル名"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBuilding
        '
        Me.txtBuilding.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBuilding.Location = New System.Drawing.Point(123, 193)
        Me.txtBuilding.MaxLength = 30
        Me.txtBuilding.Name = "txtBuilding"
        Me.txtBuilding.Size = New System.Drawing.Size(450, 20)
        Me.txtBuilding.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Location = New System.Drawing.Point(14, 216)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 20)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "電話"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTel
        '
        Me.txtTel.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel.Location = New System.Drawing.Point(123, 216)
        Me.txtTel.MaxLength = 15
        Me.txtTel.Name = "txtTel"
        Me.txtTel.Size = New System.Drawing.Size(120, 20)
        Me.txtTel.TabIndex = 24
        Me.txtTel.Text = "999999999999999"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(14, 235)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 20)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "FAX"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFax
        '
        Me.txtFax.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtFax.Location = New System.Drawing.Point(123, 235)
        Me.txtFax.MaxLength = 15
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(120, 20)
        Me.txtFax.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(14, 258)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 20)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "締日"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(14, 277)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 20)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "決済日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCommit
        '
        Me.btnCommit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCommit.Location = New System.Drawing.Point(317, 406)
        Me.btnCommit.Name = "btnCommit"
        Me.btnCommit.Size = New System.Drawing.Size(75, 35)
        Me.btnCommit.TabIndex = 4
        Me.btnCommit.Text = "保存"
        Me.btnCommit.UseVisualStyleBackColor = True
        '
        'cbOwnCompanyFlag
        '
        Me.cbOwnCompanyFlag.AutoSize = True
        Me.cbOwnCompanyFlag.Location = New System.Drawing.Point(176, 79)
        Me.cbOwnCompanyFlag.Name = "cbOwnCompanyFlag"
        Me.cbOwnCompanyFlag.Size = New System.Drawing.Size(15, 14)
        Me.cbOwnCompanyFlag.TabIndex = 7
        Me.cbOwnCompanyFlag.UseVisualStyleBackColor = True
        '
        'txtPaymentDay
        '
        Me.txtPaymentDay.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtPaymentDay.Location = New System.Drawing.Point(123, 277)
        Me.txtPaymentDay.MaxLength = 20
        Me.txtPaymentDay.Name = "txtPaymentDay"
        Me.txtPaymentDay.Size = New System.Drawing.Size(300, 20)
        Me.txtPaymentDay.TabIndex = 30
        '
        'txtClosingDay
        '
        Me.txtClosingDay.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtClosingDay.Location = New System.Drawing.Point(123, 258)
        Me.txtClosingDay.MaxLength = 20
        Me.txtClosingDay.Name = "txtClosingDay"
        Me.txtClosingDay.Size = New System.Drawing.Size(300, 20)
        Me.txtClosingDay.TabIndex = 28
        '
        'txtZipCode1
        '
        Me.txtZipCode1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZipCode1.Location = New System.Drawing.Point(123, 117)
        Me.txtZipCode1.MaxLength = 3
        Me.txtZipCode1.Name = "txtZipCode1"
        Me.txtZipCode1.Size = New System.Drawing.Size(30, 20)
        Me.txtZipCode1.TabIndex = 11
        Me.txtZipCode1.Text = "999"
        '
        'txtZipCode2
        '
        Me.txtZipCode2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZipCode2.Location = New System.Drawing.Point(168, 117)
        Me.txtZipCode2.MaxLength = 4
        Me.txtZipCode2.Name = "txtZipCode2"
        Me.txtZipCode2.Size = New System.Drawing.Size(35, 20)
        Me.txtZipCode2.TabIndex = 13
        Me.txtZipCode2.Text = "9999"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(154, 120)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(14, 13)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "-"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'pnlHdr
        '
        Me.pnlHdr.Controls.Add(Me.Label14)
        Me.pnlHdr.Controls.Add(Me.txtExpirationDay)
        Me.pnlHdr.Controls.Add(Me.Label15)
        Me.pnlHdr.Controls.Add(Me.cbPartnerCompanyFlag)
        Me.pnlHdr.Controls.Add(Me.Label22)
        Me.pnlHdr.Controls.Add(Me.txtNote)
        Me.pnlHdr.Controls.Add(Me.btnSearchAddress)
        Me.pnlHdr.Controls.Add(Me.Label1)
        Me.pnlHdr.Controls.Add(Me.Label2)
        Me.pnlHdr.Controls.Add(Me.Label13)
        Me.pnlHdr.Controls.Add(Me.Label3)
        Me.pnlHdr.Controls.Add(Me.Label4)
        Me.pnlHdr.Controls.Add(Me.Label12)
        Me.pnlHdr.Controls.Add(Me.Label11)
        Me.pnlHdr.Controls.Add(Me.Label5)
        Me.pnlHdr.Controls.Add(Me.Label10)
        Me.pnlHdr.Controls.Add(Me.Label6)
        Me.pnlHdr.Controls.Add(Me.Label9)
        Me.pnlHdr.Controls.Add(Me.Label7)
        Me.pnlHdr.Controls.Add(Me.Label8)
        Me.pnlHdr.Controls.Add(Me.txtCode)
        Me.pnlHdr.Controls.Add(Me.txtPaymentDay)
        Me.pnlHdr.Controls.Add(Me.txtClosingDay)
        Me.pnlHdr.Controls.Add(Me.txtNameKanji)
        Me.pnlHdr.Controls.Add(Me.cbOwnCompanyFlag)
        Me.pnlHdr.Controls.Add(Me.txtNameKana)
        Me.pnlHdr.Controls.Add(Me.txtZipCode1)
        Me.pnlHdr.Controls.Add(Me.Label25)
        Me.pnlHdr.Controls.Add(Me.txtZipCode2)
        Me.pnlHdr.Controls.Add(Me.txtFax)
        Me.pnlHdr.Controls.Add(Me.txtTodofuken)
        Me.pnlHdr.Controls.Add(Me.txtTel)
        Me.pnlHdr.Controls.Add(Me.txtSikutyoson)
        Me.pnlHdr.Controls.Add(Me.txtBuilding)
        Me.pnlHdr.Controls.Add(Me.txtBanti)
        Me.pnlHdr.Location = New System.Drawing.Point(3, 23)
        Me.pnlHdr.Name = "pnlHdr"
        Me.pnlHdr.Size = New System.Drawing.Size(856, 379)
        Me.pnlHdr.TabIndex = 0
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(14, 296)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 20)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "請求書到着期限"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExpirationDay
        '
        Me.txtExpirationDay.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtExpirationDay.Location = New System.Drawing.Point(123, 296)
        Me.txtExpirationDay.MaxLength = 20
        Me.txtExpirationDay.Name = "txtExpirationDay"
        Me.txtExpirationDay.Size = New System.Drawing.Size(300, 20)
        Me.txtExpirationDay.TabIndex = 32
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(14, 94)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(146, 20)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "取引先検索時に表示"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbPartnerCompanyFlag
        '
        Me.cbPartnerCompanyFlag.AutoSize = True
        Me.cbPartnerCompanyFlag.Location = New System.Drawing.Point(176, 98)
        Me.cbPartnerCompanyFlag.Name = "cbPartnerCompanyFlag"
        Me.cbPartnerCompanyFlag.Size = New System.Drawing.Size(15, 14)
        Me.cbPartnerCompanyFlag.TabIndex = 9
        Me.cbPartnerCompanyFlag.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(14, 320)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(110, 54)
        Me.Label22.TabIndex = 33
        Me.Label22.Text = "備考"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNote
        '
        Me.txtNote.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtNote.Location = New System.Drawing.Point(123, 320)
        Me.txtNote.MaxLength = 50
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(450, 54)
        Me.txtNote.TabIndex = 34
        Me.txtNote.Text = "あいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえおあいうえお"
        '
        'btnSearchAddress
        '
        Me.btnSearchAddress.Location = New System.Drawing.Point(209, 117)
        Me.btnSearchAddress.Name = "btnSearchAddress"
        Me.btnSearchAddress.Size = New System.Drawing.Size(80, 20)
        Me.btnSearchAddress.TabIndex = 14
        Me.btnSearchAddress.Text = "住所検索"
        Me.btnSearchAddress.UseVisualStyleBackColor = True
        '
        'frmCustomerRegister
        '
        Me.ClientSize = New System.Drawing.Size(862, 445)
        Me.Controls.Add(Me.btnCommit)
        Me.Controls.Add(Me.pnlHdr)
        Me.Name = "frmCustomerRegister"
        Me.Text = "自社、取引先登録"
        Me.Controls.SetChildIndex(Me.pnlHdr, 0)
        Me.Controls.SetChildIndex(Me.btnCommit, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.pnlHdr.ResumeLayout(False)
        Me.pnlHdr.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNameKanji As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNameKana As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTodofuken As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSikutyoson As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtBanti As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtBuilding As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTel As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnCommit As System.Windows.Forms.Button
    Friend WithEvents cbOwnCompanyFlag As System.Windows.Forms.CheckBox
    Friend WithEvents txtPaymentDay As System.Windows.Forms.TextBox
    Friend WithEvents txtClosingDay As System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode1 As System.Windows.Forms.TextBox
    Friend WithEvents txtZipCode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pnlHdr As System.Windows.Forms.Panel
    Friend WithEvents btnSearchAddress As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbPartnerCompanyFlag As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtExpirationDay As System.Windows.Forms.TextBox
End Class
