<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgreementRefer
    Inherits 契約書管理S.BaseForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDocName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cbDeleteFlag = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.pnlHdr1 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.cmbOrderType = New System.Windows.Forms.ComboBox()
        Me.cmbClass = New System.Windows.Forms.ComboBox()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtRelationship = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtChrPrtAgrName2 = New System.Windows.Forms.TextBox()
        Me.txtChrPrtAgrCode2 = New System.Windows.Forms.TextBox()
        Me.txtChrPrtAgrName1 = New System.Windows.Forms.TextBox()
        Me.txtChrPrtAgrCode1 = New System.Windows.Forms.TextBox()
        Me.txtChrOwnAgrName = New System.Windows.Forms.TextBox()
        Me.txtChrOwnAgrCode = New System.Windows.Forms.TextBox()
        Me.txtCstPrtName2 = New System.Windows.Forms.TextBox()
        Me.txtCstPrtCode2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtTermFinish_Day = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.txtTermFinish_Month = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.txtTermFinish_Year = New System.Windows.Forms.TextBox()
        Me.txtTermStart_Day = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txtTermStart_Month = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.txtTermStart_Year = New System.Windows.Forms.TextBox()
        Me.txtExecutionDate_Day = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtExecutionDate_Month = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtExecutionDate_Year = New System.Windows.Forms.TextBox()
        Me.txtCstOwnName = New System.Windows.Forms.TextBox()
        Me.txtCstOwnCode = New System.Windows.Forms.TextBox()
        Me.txtCstPrtName1 = New System.Windows.Forms.TextBox()
        Me.txtCstPrtCode1 = New System.Windows.Forms.TextBox()
        Me.txtSundryExpenses2 = New System.Windows.Forms.TextBox()
        Me.txtConsignmentFee2 = New System.Windows.Forms.TextBox()
        Me.txtSundryExpenses1 = New System.Windows.Forms.TextBox()
        Me.txtConsignmentFee1 = New System.Windows.Forms.TextBox()
        Me.pnlHdr3 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtExpirationDay = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtPaymentDay = New System.Windows.Forms.TextBox()
        Me.txtClosingDay = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lvFileList = New System.Windows.Forms.ListView()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.pnlHdr1.SuspendLayout()
        Me.pnlHdr3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(459, 450)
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
        Me.Label2.Location = New System.Drawing.Point(10, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 20)
        Me.Label2.TabIndex = 10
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
        Me.txtDocName.TabIndex = 11
        Me.txtDocName.Text = "あいうえおあいうえおあいうえおあいうえお"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(6, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 20)
        Me.Label4.TabIndex = 12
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
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "契約担当者"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(6, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 20)
        Me.Label7.TabIndex = 18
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
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "契約担当者"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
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
        Me.Label13.Location = New System.Drawing.Point(42, 168)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 20)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "開始日"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbDeleteFlag
        '
        Me.cbDeleteFlag.AutoSize = True
        Me.cbDeleteFlag.Location = New System.Drawing.Point(63, 7)
        Me.cbDeleteFlag.Name = "cbDeleteFlag"
        Me.cbDeleteFlag.Size = New System.Drawing.Size(15, 14)
        Me.cbDeleteFlag.TabIndex = 64
        Me.cbDeleteFlag.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(7, 4)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(40, 19)
        Me.Label22.TabIndex = 63
        Me.Label22.Text = "削除"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlHdr1
        '
        Me.pnlHdr1.Controls.Add(Me.Label11)
        Me.pnlHdr1.Controls.Add(Me.Label35)
        Me.pnlHdr1.Controls.Add(Me.Label25)
        Me.pnlHdr1.Controls.Add(Me.cmbOrderType)
        Me.pnlHdr1.Controls.Add(Me.Label2)
        Me.pnlHdr1.Controls.Add(Me.cmbClass)
        Me.pnlHdr1.Controls.Add(Me.Label1)
        Me.pnlHdr1.Controls.Add(Me.txtTitle)
        Me.pnlHdr1.Controls.Add(Me.txtDocName)
        Me.pnlHdr1.Controls.Add(Me.txtCode)
        Me.pnlHdr1.Location = New System.Drawing.Point(0, 23)
        Me.pnlHdr1.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlHdr1.Name = "pnlHdr1"
        Me.pnlHdr1.Size = New System.Drawing.Size(992, 114)
        Me.pnlHdr1.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Location = New System.Drawing.Point(10, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 21)
        Me.Label11.TabIndex = 196
        Me.Label11.Text = "契約書種別"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Location = New System.Drawing.Point(10, 91)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 21)
        Me.Label35.TabIndex = 200
        Me.Label35.Text = "受発注区分"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Location = New System.Drawing.Point(10, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(110, 20)
        Me.Label25.TabIndex = 12
        Me.Label25.Text = "契約件名"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbOrderType
        '
        Me.cmbOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderType.FormattingEnabled = True
        Me.cmbOrderType.Location = New System.Drawing.Point(119, 91)
        Me.cmbOrderType.Name = "cmbOrderType"
        Me.cmbOrderType.Size = New System.Drawing.Size(310, 21)
        Me.cmbOrderType.TabIndex = 201
        '
        'cmbClass
        '
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.FormattingEnabled = True
        Me.cmbClass.Location = New System.Drawing.Point(119, 71)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(310, 21)
        Me.cmbClass.TabIndex = 197
        '
        'txtTitle
        '
        Me.txtTitle.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitle.Location = New System.Drawing.Point(119, 48)
        Me.txtTitle.MaxLength = 50
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(750, 20)
        Me.txtTitle.TabIndex = 13
        Me.txtTitle.Text = "あいうえおあいうえおあいうえおあいうえお"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(6, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 20)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "関連契約番号"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRelationship
        '
        Me.txtRelationship.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRelationship.Location = New System.Drawing.Point(115, 13)
        Me.txtRelationship.Name = "txtRelationship"
        Me.txtRelationship.ReadOnly = True
        Me.txtRelationship.Size = New System.Drawing.Size(298, 20)
        Me.txtRelationship.TabIndex = 7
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
        Me.Label26.TabIndex = 27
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
        Me.Label33.TabIndex = 24
        Me.Label33.Text = "取引先２"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtChrPrtAgrName2
        '
        Me.txtChrPrtAgrName2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrName2.Location = New System.Drawing.Point(154, 116)
        Me.txtChrPrtAgrName2.MaxLength = 20
        Me.txtChrPrtAgrName2.Name = "txtChrPrtAgrName2"
        Me.txtChrPrtAgrName2.ReadOnly = True
        Me.txtChrPrtAgrName2.Size = New System.Drawing.Size(271, 20)
        Me.txtChrPrtAgrName2.TabIndex = 29
        '
        'txtChrPrtAgrCode2
        '
        Me.txtChrPrtAgrCode2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrCode2.Location = New System.Drawing.Point(115, 116)
        Me.txtChrPrtAgrCode2.MaxLength = 4
        Me.txtChrPrtAgrCode2.Name = "txtChrPrtAgrCode2"
        Me.txtChrPrtAgrCode2.Size = New System.Drawing.Size(40, 20)
        Me.txtChrPrtAgrCode2.TabIndex = 28
        Me.txtChrPrtAgrCode2.Text = "9999"
        '
        'txtChrPrtAgrName1
        '
        Me.txtChrPrtAgrName1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrName1.Location = New System.Drawing.Point(154, 74)
        Me.txtChrPrtAgrName1.MaxLength = 20
        Me.txtChrPrtAgrName1.Name = "txtChrPrtAgrName1"
        Me.txtChrPrtAgrName1.ReadOnly = True
        Me.txtChrPrtAgrName1.Size = New System.Drawing.Size(271, 20)
        Me.txtChrPrtAgrName1.TabIndex = 23
        '
        'txtChrPrtAgrCode1
        '
        Me.txtChrPrtAgrCode1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrCode1.Location = New System.Drawing.Point(115, 74)
        Me.txtChrPrtAgrCode1.MaxLength = 4
        Me.txtChrPrtAgrCode1.Name = "txtChrPrtAgrCode1"
        Me.txtChrPrtAgrCode1.Size = New System.Drawing.Size(40, 20)
        Me.txtChrPrtAgrCode1.TabIndex = 22
        Me.txtChrPrtAgrCode1.Text = "9999"
        '
        'txtChrOwnAgrName
        '
        Me.txtChrOwnAgrName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrOwnAgrName.Location = New System.Drawing.Point(154, 32)
        Me.txtChrOwnAgrName.MaxLength = 20
        Me.txtChrOwnAgrName.Name = "txtChrOwnAgrName"
        Me.txtChrOwnAgrName.ReadOnly = True
        Me.txtChrOwnAgrName.Size = New System.Drawing.Size(271, 20)
        Me.txtChrOwnAgrName.TabIndex = 17
        '
        'txtChrOwnAgrCode
        '
        Me.txtChrOwnAgrCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrOwnAgrCode.Location = New System.Drawing.Point(115, 32)
        Me.txtChrOwnAgrCode.MaxLength = 4
        Me.txtChrOwnAgrCode.Name = "txtChrOwnAgrCode"
        Me.txtChrOwnAgrCode.Size = New System.Drawing.Size(40, 20)
        Me.txtChrOwnAgrCode.TabIndex = 16
        Me.txtChrOwnAgrCode.Text = "9999"
        '
        'txtCstPrtName2
        '
        Me.txtCstPrtName2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtName2.Location = New System.Drawing.Point(154, 97)
        Me.txtCstPrtName2.MaxLength = 20
        Me.txtCstPrtName2.Name = "txtCstPrtName2"
        Me.txtCstPrtName2.ReadOnly = True
        Me.txtCstPrtName2.Size = New System.Drawing.Size(271, 20)
        Me.txtCstPrtName2.TabIndex = 26
        '
        'txtCstPrtCode2
        '
        Me.txtCstPrtCode2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtCode2.Location = New System.Drawing.Point(115, 97)
        Me.txtCstPrtCode2.MaxLength = 4
        Me.txtCstPrtCode2.Name = "txtCstPrtCode2"
        Me.txtCstPrtCode2.Size = New System.Drawing.Size(40, 20)
        Me.txtCstPrtCode2.TabIndex = 25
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
        'txtTermFinish_Day
        '
        Me.txtTermFinish_Day.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTermFinish_Day.Location = New System.Drawing.Point(194, 187)
        Me.txtTermFinish_Day.MaxLength = 2
        Me.txtTermFinish_Day.Name = "txtTermFinish_Day"
        Me.txtTermFinish_Day.Size = New System.Drawing.Size(20, 20)
        Me.txtTermFinish_Day.TabIndex = 48
        Me.txtTermFinish_Day.Text = "99"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(182, 190)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(14, 13)
        Me.Label42.TabIndex = 47
        Me.Label42.Text = "/"
        '
        'txtTermFinish_Month
        '
        Me.txtTermFinish_Month.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTermFinish_Month.Location = New System.Drawing.Point(162, 187)
        Me.txtTermFinish_Month.MaxLength = 2
        Me.txtTermFinish_Month.Name = "txtTermFinish_Month"
        Me.txtTermFinish_Month.Size = New System.Drawing.Size(20, 20)
        Me.txtTermFinish_Month.TabIndex = 46
        Me.txtTermFinish_Month.Text = "99"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(150, 190)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(14, 13)
        Me.Label43.TabIndex = 45
        Me.Label43.Text = "/"
        '
        'txtTermFinish_Year
        '
        Me.txtTermFinish_Year.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTermFinish_Year.Location = New System.Drawing.Point(115, 187)
        Me.txtTermFinish_Year.MaxLength = 4
        Me.txtTermFinish_Year.Name = "txtTermFinish_Year"
        Me.txtTermFinish_Year.Size = New System.Drawing.Size(35, 20)
        Me.txtTermFinish_Year.TabIndex = 44
        Me.txtTermFinish_Year.Text = "9999"
        '
        'txtTermStart_Day
        '
        Me.txtTermStart_Day.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTermStart_Day.Location = New System.Drawing.Point(194, 168)
        Me.txtTermStart_Day.MaxLength = 2
        Me.txtTermStart_Day.Name = "txtTermStart_Day"
        Me.txtTermStart_Day.Size = New System.Drawing.Size(20, 20)
        Me.txtTermStart_Day.TabIndex = 42
        Me.txtTermStart_Day.Text = "99"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(182, 171)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(14, 13)
        Me.Label40.TabIndex = 41
        Me.Label40.Text = "/"
        '
        'txtTermStart_Month
        '
        Me.txtTermStart_Month.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTermStart_Month.Location = New System.Drawing.Point(162, 168)
        Me.txtTermStart_Month.MaxLength = 2
        Me.txtTermStart_Month.Name = "txtTermStart_Month"
        Me.txtTermStart_Month.Size = New System.Drawing.Size(20, 20)
        Me.txtTermStart_Month.TabIndex = 40
        Me.txtTermStart_Month.Text = "99"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(150, 171)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(14, 13)
        Me.Label41.TabIndex = 39
        Me.Label41.Text = "/"
        '
        'txtTermStart_Year
        '
        Me.txtTermStart_Year.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTermStart_Year.Location = New System.Drawing.Point(115, 168)
        Me.txtTermStart_Year.MaxLength = 4
        Me.txtTermStart_Year.Name = "txtTermStart_Year"
        Me.txtTermStart_Year.Size = New System.Drawing.Size(35, 20)
        Me.txtTermStart_Year.TabIndex = 38
        Me.txtTermStart_Year.Text = "9999"
        '
        'txtExecutionDate_Day
        '
        Me.txtExecutionDate_Day.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtExecutionDate_Day.Location = New System.Drawing.Point(194, 145)
        Me.txtExecutionDate_Day.MaxLength = 2
        Me.txtExecutionDate_Day.Name = "txtExecutionDate_Day"
        Me.txtExecutionDate_Day.Size = New System.Drawing.Size(20, 20)
        Me.txtExecutionDate_Day.TabIndex = 35
        Me.txtExecutionDate_Day.Text = "99"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(182, 148)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(14, 13)
        Me.Label37.TabIndex = 34
        Me.Label37.Text = "/"
        '
        'txtExecutionDate_Month
        '
        Me.txtExecutionDate_Month.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtExecutionDate_Month.Location = New System.Drawing.Point(162, 145)
        Me.txtExecutionDate_Month.MaxLength = 2
        Me.txtExecutionDate_Month.Name = "txtExecutionDate_Month"
        Me.txtExecutionDate_Month.Size = New System.Drawing.Size(20, 20)
        Me.txtExecutionDate_Month.TabIndex = 33
        Me.txtExecutionDate_Month.Text = "99"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(150, 148)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(14, 13)
        Me.Label36.TabIndex = 32
        Me.Label36.Text = "/"
        '
        'txtExecutionDate_Year
        '
        Me.txtExecutionDate_Year.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtExecutionDate_Year.Location = New System.Drawing.Point(115, 145)
        Me.txtExecutionDate_Year.MaxLength = 4
        Me.txtExecutionDate_Year.Name = "txtExecutionDate_Year"
        Me.txtExecutionDate_Year.Size = New System.Drawing.Size(35, 20)
        Me.txtExecutionDate_Year.TabIndex = 31
        Me.txtExecutionDate_Year.Text = "9999"
        '
        'txtCstOwnName
        '
        Me.txtCstOwnName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstOwnName.Location = New System.Drawing.Point(154, 13)
        Me.txtCstOwnName.MaxLength = 20
        Me.txtCstOwnName.Name = "txtCstOwnName"
        Me.txtCstOwnName.ReadOnly = True
        Me.txtCstOwnName.Size = New System.Drawing.Size(271, 20)
        Me.txtCstOwnName.TabIndex = 14
        '
        'txtCstOwnCode
        '
        Me.txtCstOwnCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstOwnCode.Location = New System.Drawing.Point(115, 13)
        Me.txtCstOwnCode.MaxLength = 4
        Me.txtCstOwnCode.Name = "txtCstOwnCode"
        Me.txtCstOwnCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCstOwnCode.TabIndex = 13
        Me.txtCstOwnCode.Text = "9999"
        '
        'txtCstPrtName1
        '
        Me.txtCstPrtName1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtName1.Location = New System.Drawing.Point(154, 55)
        Me.txtCstPrtName1.MaxLength = 20
        Me.txtCstPrtName1.Name = "txtCstPrtName1"
        Me.txtCstPrtName1.ReadOnly = True
        Me.txtCstPrtName1.Size = New System.Drawing.Size(271, 20)
        Me.txtCstPrtName1.TabIndex = 20
        '
        'txtCstPrtCode1
        '
        Me.txtCstPrtCode1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtCode1.Location = New System.Drawing.Point(115, 55)
        Me.txtCstPrtCode1.MaxLength = 4
        Me.txtCstPrtCode1.Name = "txtCstPrtCode1"
        Me.txtCstPrtCode1.Size = New System.Drawing.Size(40, 20)
        Me.txtCstPrtCode1.TabIndex = 19
        Me.txtCstPrtCode1.Text = "9999"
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
        'pnlHdr3
        '
        Me.pnlHdr3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlHdr3.Controls.Add(Me.Label22)
        Me.pnlHdr3.Controls.Add(Me.cbDeleteFlag)
        Me.pnlHdr3.Location = New System.Drawing.Point(112, 449)
        Me.pnlHdr3.Name = "pnlHdr3"
        Me.pnlHdr3.Size = New System.Drawing.Size(196, 28)
        Me.pnlHdr3.TabIndex = 3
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
        Me.txtPaymentDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtPaymentDay.Location = New System.Drawing.Point(115, 235)
        Me.txtPaymentDay.MaxLength = 20
        Me.txtPaymentDay.Name = "txtPaymentDay"
        Me.txtPaymentDay.Size = New System.Drawing.Size(310, 20)
        Me.txtPaymentDay.TabIndex = 54
        '
        'txtClosingDay
        '
        Me.txtClosingDay.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtClosingDay.Location = New System.Drawing.Point(115, 216)
        Me.txtClosingDay.MaxLength = 20
        Me.txtClosingDay.Name = "txtClosingDay"
        Me.txtClosingDay.Size = New System.Drawing.Size(310, 20)
        Me.txtClosingDay.TabIndex = 52
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(10, 141)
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
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label33)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtExpirationDay)
        Me.TabPage1.Controls.Add(Me.txtChrPrtAgrName2)
        Me.TabPage1.Controls.Add(Me.txtChrPrtAgrCode2)
        Me.TabPage1.Controls.Add(Me.txtNote)
        Me.TabPage1.Controls.Add(Me.txtChrPrtAgrName1)
        Me.TabPage1.Controls.Add(Me.txtChrPrtAgrCode1)
        Me.TabPage1.Controls.Add(Me.txtChrOwnAgrName)
        Me.TabPage1.Controls.Add(Me.txtPaymentDay)
        Me.TabPage1.Controls.Add(Me.txtChrOwnAgrCode)
        Me.TabPage1.Controls.Add(Me.txtClosingDay)
        Me.TabPage1.Controls.Add(Me.txtCstPrtName2)
        Me.TabPage1.Controls.Add(Me.txtCstPrtCode2)
        Me.TabPage1.Controls.Add(Me.txtTermFinish_Day)
        Me.TabPage1.Controls.Add(Me.txtTermFinish_Month)
        Me.TabPage1.Controls.Add(Me.txtTermFinish_Year)
        Me.TabPage1.Controls.Add(Me.txtTermStart_Day)
        Me.TabPage1.Controls.Add(Me.txtTermStart_Month)
        Me.TabPage1.Controls.Add(Me.txtTermStart_Year)
        Me.TabPage1.Controls.Add(Me.txtExecutionDate_Day)
        Me.TabPage1.Controls.Add(Me.txtExecutionDate_Month)
        Me.TabPage1.Controls.Add(Me.txtExecutionDate_Year)
        Me.TabPage1.Controls.Add(Me.txtCstOwnName)
        Me.TabPage1.Controls.Add(Me.txtCstOwnCode)
        Me.TabPage1.Controls.Add(Me.txtCstPrtName1)
        Me.TabPage1.Controls.Add(Me.txtCstPrtCode1)
        Me.TabPage1.Controls.Add(Me.txtConsignmentFee1)
        Me.TabPage1.Controls.Add(Me.txtSundryExpenses2)
        Me.TabPage1.Controls.Add(Me.txtSundryExpenses1)
        Me.TabPage1.Controls.Add(Me.txtConsignmentFee2)
        Me.TabPage1.Controls.Add(Me.Label42)
        Me.TabPage1.Controls.Add(Me.Label43)
        Me.TabPage1.Controls.Add(Me.Label40)
        Me.TabPage1.Controls.Add(Me.Label41)
        Me.TabPage1.Controls.Add(Me.Label37)
        Me.TabPage1.Controls.Add(Me.Label36)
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
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.txtRelationship)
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
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Location = New System.Drawing.Point(6, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(950, 237)
        Me.Panel1.TabIndex = 8
        '
        'lvFileList
        '
        Me.lvFileList.FullRowSelect = True
        Me.lvFileList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvFileList.Location = New System.Drawing.Point(0, 19)
        Me.lvFileList.MultiSelect = False
        Me.lvFileList.Name = "lvFileList"
        Me.lvFileList.Size = New System.Drawing.Size(464, 218)
        Me.lvFileList.TabIndex = 6
        Me.lvFileList.UseCompatibleStateImageBehavior = False
        Me.lvFileList.View = System.Windows.Forms.View.Details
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
        'frmAgreementRefer
        '
        Me.ClientSize = New System.Drawing.Size(992, 486)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlHdr1)
        Me.Controls.Add(Me.pnlHdr3)
        Me.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.Name = "frmAgreementRefer"
        Me.Text = "契約照会"
        Me.Controls.SetChildIndex(Me.pnlHdr3, 0)
        Me.Controls.SetChildIndex(Me.pnlHdr1, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.Controls.SetChildIndex(Me.TabControl1, 0)
        Me.pnlHdr1.ResumeLayout(False)
        Me.pnlHdr1.PerformLayout()
        Me.pnlHdr3.ResumeLayout(False)
        Me.pnlHdr3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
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
    Friend WithEvents cbDeleteFlag As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents pnlHdr1 As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtCstOwnName As System.Windows.Forms.TextBox
    Friend WithEvents txtCstOwnCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCstPrtName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCstPrtCode1 As System.Windows.Forms.TextBox
    Friend WithEvents txtExecutionDate_Month As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtExecutionDate_Year As System.Windows.Forms.TextBox
    Friend WithEvents txtTermFinish_Day As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtTermFinish_Month As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtTermFinish_Year As System.Windows.Forms.TextBox
    Friend WithEvents txtTermStart_Day As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtTermStart_Month As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtTermStart_Year As System.Windows.Forms.TextBox
    Friend WithEvents txtExecutionDate_Day As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtConsignmentFee1 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtSundryExpenses1 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtCstPrtName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCstPrtCode2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChrPrtAgrName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChrPrtAgrCode2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChrPrtAgrName1 As System.Windows.Forms.TextBox
    Friend WithEvents txtChrPrtAgrCode1 As System.Windows.Forms.TextBox
    Friend WithEvents txtChrOwnAgrName As System.Windows.Forms.TextBox
    Friend WithEvents txtChrOwnAgrCode As System.Windows.Forms.TextBox
    Friend WithEvents pnlHdr3 As System.Windows.Forms.Panel
    Friend WithEvents txtSundryExpenses2 As System.Windows.Forms.TextBox
    Friend WithEvents txtConsignmentFee2 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmbOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbClass As System.Windows.Forms.ComboBox
    Friend WithEvents txtRelationship As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtPaymentDay As System.Windows.Forms.TextBox
    Friend WithEvents txtClosingDay As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtExpirationDay As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lvFileList As System.Windows.Forms.ListView
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
