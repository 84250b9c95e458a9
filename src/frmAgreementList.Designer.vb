<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAgreementList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCstOwnName = New System.Windows.Forms.TextBox
        Me.btnSearchOwnCustomer = New System.Windows.Forms.Button
        Me.txtCstOwnCode = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ndtpTermFinish_To = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.ndtpTermStart_To = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.ndtpTermFinish_From = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.ndtpTermStart_From = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.cmbOrderType = New System.Windows.Forms.ComboBox
        Me.cmbClass = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtChrPrtAgrName = New System.Windows.Forms.TextBox
        Me.btnSearchPartnerContractCharge = New System.Windows.Forms.Button
        Me.txtChrPrtAgrCode = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCstPrtName = New System.Windows.Forms.TextBox
        Me.btnSearchCustomer = New System.Windows.Forms.Button
        Me.txtCstPrtCode = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.cbDelType = New System.Windows.Forms.CheckBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnModify = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnRefer = New System.Windows.Forms.Button
        Me.btnOutputList = New System.Windows.Forms.Button
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnOutputDetail = New System.Windows.Forms.Button
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.btnReferRelationship = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(890, 625)
        Me.btnBack.Size = New System.Drawing.Size(90, 35)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtCstOwnName)
        Me.GroupBox1.Controls.Add(Me.btnSearchOwnCustomer)
        Me.GroupBox1.Controls.Add(Me.txtCstOwnCode)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ndtpTermFinish_To)
        Me.GroupBox1.Controls.Add(Me.ndtpTermStart_To)
        Me.GroupBox1.Controls.Add(Me.ndtpTermFinish_From)
        Me.GroupBox1.Controls.Add(Me.ndtpTermStart_From)
        Me.GroupBox1.Controls.Add(Me.cmbOrderType)
        Me.GroupBox1.Controls.Add(Me.cmbClass)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtChrPrtAgrName)
        Me.GroupBox1.Controls.Add(Me.btnSearchPartnerContractCharge)
        Me.GroupBox1.Controls.Add(Me.txtChrPrtAgrCode)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtCstPrtName)
        Me.GroupBox1.Controls.Add(Me.btnSearchCustomer)
        Me.GroupBox1.Controls.Add(Me.txtCstPrtCode)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.cbDelType)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(967, 77)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'txtCstOwnName
        '
        Me.txtCstOwnName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstOwnName.Location = New System.Drawing.Point(153, 15)
        Me.txtCstOwnName.MaxLength = 20
        Me.txtCstOwnName.Name = "txtCstOwnName"
        Me.txtCstOwnName.ReadOnly = True
        Me.txtCstOwnName.Size = New System.Drawing.Size(143, 20)
        Me.txtCstOwnName.TabIndex = 3
        '
        'btnSearchOwnCustomer
        '
        Me.btnSearchOwnCustomer.Location = New System.Drawing.Point(129, 15)
        Me.btnSearchOwnCustomer.Name = "btnSearchOwnCustomer"
        Me.btnSearchOwnCustomer.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchOwnCustomer.TabIndex = 2
        Me.btnSearchOwnCustomer.Text = "？"
        Me.btnSearchOwnCustomer.UseVisualStyleBackColor = True
        '
        'txtCstOwnCode
        '
        Me.txtCstOwnCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstOwnCode.Location = New System.Drawing.Point(89, 15)
        Me.txtCstOwnCode.MaxLength = 4
        Me.txtCstOwnCode.Name = "txtCstOwnCode"
        Me.txtCstOwnCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCstOwnCode.TabIndex = 1
        Me.txtCstOwnCode.Text = "9999"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "自社"
        '
        'ndtpTermFinish_To
        '
        Me.ndtpTermFinish_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermFinish_To.Location = New System.Drawing.Point(754, 47)
        Me.ndtpTermFinish_To.Name = "ndtpTermFinish_To"
        Me.ndtpTermFinish_To.Size = New System.Drawing.Size(99, 20)
        Me.ndtpTermFinish_To.TabIndex = 24
        Me.ndtpTermFinish_To.Value = New Date(2012, 6, 1, 15, 51, 30, 906)
        '
        'ndtpTermStart_To
        '
        Me.ndtpTermStart_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermStart_To.Location = New System.Drawing.Point(754, 16)
        Me.ndtpTermStart_To.Name = "ndtpTermStart_To"
        Me.ndtpTermStart_To.Size = New System.Drawing.Size(99, 20)
        Me.ndtpTermStart_To.TabIndex = 20
        Me.ndtpTermStart_To.Value = New Date(2012, 6, 1, 15, 51, 30, 906)
        '
        'ndtpTermFinish_From
        '
        Me.ndtpTermFinish_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermFinish_From.Location = New System.Drawing.Point(638, 47)
        Me.ndtpTermFinish_From.Name = "ndtpTermFinish_From"
        Me.ndtpTermFinish_From.Size = New System.Drawing.Size(99, 20)
        Me.ndtpTermFinish_From.TabIndex = 22
        Me.ndtpTermFinish_From.Value = New Date(2012, 6, 1, 15, 51, 30, 906)
        '
        'ndtpTermStart_From
        '
        Me.ndtpTermStart_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermStart_From.Location = New System.Drawing.Point(638, 16)
        Me.ndtpTermStart_From.Name = "ndtpTermStart_From"
        Me.ndtpTermStart_From.Size = New System.Drawing.Size(99, 20)
        Me.ndtpTermStart_From.TabIndex = 18
        Me.ndtpTermStart_From.Value = New Date(2012, 6, 1, 15, 51, 30, 906)
        '
        'cmbOrderType
        '
        Me.cmbOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderType.FormattingEnabled = True
        Me.cmbOrderType.Location = New System.Drawing.Point(385, 35)
        Me.cmbOrderType.Name = "cmbOrderType"
        Me.cmbOrderType.Size = New System.Drawing.Size(150, 21)
        Me.cmbOrderType.TabIndex = 15
        '
        'cmbClass
        '
        Me.cmbClass.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbClass.FormattingEnabled = True
        Me.cmbClass.Location = New System.Drawing.Point(385, 15)
        Me.cmbClass.Name = "cmbClass"
        Me.cmbClass.Size = New System.Drawing.Size(150, 21)
        Me.cmbClass.TabIndex = 13
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(304, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(77, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "受発注区分"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(304, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "契約書種別"
        '
        'txtChrPrtAgrName
        '
        Me.txtChrPrtAgrName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrName.Location = New System.Drawing.Point(153, 53)
        Me.txtChrPrtAgrName.MaxLength = 20
        Me.txtChrPrtAgrName.Name = "txtChrPrtAgrName"
        Me.txtChrPrtAgrName.ReadOnly = True
        Me.txtChrPrtAgrName.Size = New System.Drawing.Size(143, 20)
        Me.txtChrPrtAgrName.TabIndex = 11
        '
        'btnSearchPartnerContractCharge
        '
        Me.btnSearchPartnerContractCharge.Location = New System.Drawing.Point(129, 53)
        Me.btnSearchPartnerContractCharge.Name = "btnSearchPartnerContractCharge"
        Me.btnSearchPartnerContractCharge.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchPartnerContractCharge.TabIndex = 10
        Me.btnSearchPartnerContractCharge.Text = "？"
        Me.btnSearchPartnerContractCharge.UseVisualStyleBackColor = True
        '
        'txtChrPrtAgrCode
        '
        Me.txtChrPrtAgrCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtChrPrtAgrCode.Location = New System.Drawing.Point(89, 53)
        Me.txtChrPrtAgrCode.MaxLength = 4
        Me.txtChrPrtAgrCode.Name = "txtChrPrtAgrCode"
        Me.txtChrPrtAgrCode.Size = New System.Drawing.Size(40, 20)
        Me.txtChrPrtAgrCode.TabIndex = 9
        Me.txtChrPrtAgrCode.Text = "9999"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(736, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "～"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(77, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "契約担当者"
        '
        'txtCstPrtName
        '
        Me.txtCstPrtName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtName.Location = New System.Drawing.Point(153, 34)
        Me.txtCstPrtName.MaxLength = 20
        Me.txtCstPrtName.Name = "txtCstPrtName"
        Me.txtCstPrtName.ReadOnly = True
        Me.txtCstPrtName.Size = New System.Drawing.Size(143, 20)
        Me.txtCstPrtName.TabIndex = 7
        '
        'btnSearchCustomer
        '
        Me.btnSearchCustomer.Location = New System.Drawing.Point(129, 34)
        Me.btnSearchCustomer.Name = "btnSearchCustomer"
        Me.btnSearchCustomer.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchCustomer.TabIndex = 6
        Me.btnSearchCustomer.Text = "？"
        Me.btnSearchCustomer.UseVisualStyleBackColor = True
        '
        'txtCstPrtCode
        '
        Me.txtCstPrtCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtCode.Location = New System.Drawing.Point(89, 34)
        Me.txtCstPrtCode.MaxLength = 4
        Me.txtCstPrtCode.Name = "txtCstPrtCode"
        Me.txtCstPrtCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCstPrtCode.TabIndex = 5
        Me.txtCstPrtCode.Text = "9999"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "取引先"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(546, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 26)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "契約終了日の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "属する期間"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(546, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 26)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "契約開始日の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "属する期間"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(736, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "～"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(896, 46)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(61, 26)
        Me.btnSearch.TabIndex = 40
        Me.btnSearch.Text = "検索"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'cbDelType
        '
        Me.cbDelType.AutoSize = True
        Me.cbDelType.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbDelType.Location = New System.Drawing.Point(861, 15)
        Me.cbDelType.Name = "cbDelType"
        Me.cbDelType.Size = New System.Drawing.Size(96, 30)
        Me.cbDelType.TabIndex = 39
        Me.cbDelType.Text = "削除データ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "も表示"
        Me.cbDelType.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(12, 115)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.RowTemplate.Height = 21
        Me.DataGridView1.RowTemplate.ReadOnly = True
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.ShowCellErrors = False
        Me.DataGridView1.ShowEditingIcon = False
        Me.DataGridView1.ShowRowErrors = False
        Me.DataGridView1.Size = New System.Drawing.Size(967, 504)
        Me.DataGridView1.TabIndex = 1
        '
        'Column1
        '
        Me.Column1.HeaderText = "Column1"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(0, 0)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(90, 35)
        Me.btnRegister.TabIndex = 0
        Me.btnRegister.Text = "契約" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "新規登録"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'btnModify
        '
        Me.btnModify.Location = New System.Drawing.Point(178, 0)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(90, 35)
        Me.btnModify.TabIndex = 2
        Me.btnModify.Text = "契約" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "変更"
        Me.btnModify.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(267, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(90, 35)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "契約" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnRefer
        '
        Me.btnRefer.Location = New System.Drawing.Point(356, 0)
        Me.btnRefer.Name = "btnRefer"
        Me.btnRefer.Size = New System.Drawing.Size(90, 35)
        Me.btnRefer.TabIndex = 4
        Me.btnRefer.Text = "契約" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "照会"
        Me.btnRefer.UseVisualStyleBackColor = True
        '
        'btnOutputList
        '
        Me.btnOutputList.Location = New System.Drawing.Point(593, 0)
        Me.btnOutputList.Name = "btnOutputList"
        Me.btnOutputList.Size = New System.Drawing.Size(90, 35)
        Me.btnOutputList.TabIndex = 5
        Me.btnOutputList.Text = "契約一覧" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "印刷"
        Me.btnOutputList.UseVisualStyleBackColor = True
        '
        'btnCopy
        '
        Me.btnCopy.Location = New System.Drawing.Point(89, 0)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(90, 35)
        Me.btnCopy.TabIndex = 1
        Me.btnCopy.Text = "契約" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "コピー登録"
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnOutputDetail
        '
        Me.btnOutputDetail.Location = New System.Drawing.Point(682, 0)
        Me.btnOutputDetail.Name = "btnOutputDetail"
        Me.btnOutputDetail.Size = New System.Drawing.Size(90, 35)
        Me.btnOutputDetail.TabIndex = 6
        Me.btnOutputDetail.Text = "契約書" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "印刷"
        Me.btnOutputDetail.UseVisualStyleBackColor = True
        '
        'pnlFooter
        '
        Me.pnlFooter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlFooter.Controls.Add(Me.btnReferRelationship)
        Me.pnlFooter.Controls.Add(Me.btnRegister)
        Me.pnlFooter.Controls.Add(Me.btnOutputList)
        Me.pnlFooter.Controls.Add(Me.btnModify)
        Me.pnlFooter.Controls.Add(Me.btnOutputDetail)
        Me.pnlFooter.Controls.Add(Me.btnDelete)
        Me.pnlFooter.Controls.Add(Me.btnCopy)
        Me.pnlFooter.Controls.Add(Me.btnRefer)
        Me.pnlFooter.Location = New System.Drawing.Point(12, 625)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(871, 38)
        Me.pnlFooter.TabIndex = 100
        '
        'btnReferRelationship
        '
        Me.btnReferRelationship.Location = New System.Drawing.Point(475, 0)
        Me.btnReferRelationship.Name = "btnReferRelationship"
        Me.btnReferRelationship.Size = New System.Drawing.Size(90, 35)
        Me.btnReferRelationship.TabIndex = 8
        Me.btnReferRelationship.Text = "関連契約" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "一覧"
        Me.btnReferRelationship.UseVisualStyleBackColor = True
        '
        'frmAgreementList
        '
        Me.ClientSize = New System.Drawing.Size(992, 666)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmAgreementList"
        Me.Text = "契約一覧"
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.Controls.SetChildIndex(Me.DataGridView1, 0)
        Me.Controls.SetChildIndex(Me.pnlFooter, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cbDelType As System.Windows.Forms.CheckBox
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnModify As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnRefer As System.Windows.Forms.Button
    Friend WithEvents btnOutputList As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtCstPrtName As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchCustomer As System.Windows.Forms.Button
    Friend WithEvents txtCstPrtCode As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnCopy As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtChrPrtAgrName As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchPartnerContractCharge As System.Windows.Forms.Button
    Friend WithEvents txtChrPrtAgrCode As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbClass As System.Windows.Forms.ComboBox
    Friend WithEvents btnOutputDetail As System.Windows.Forms.Button
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents ndtpTermFinish_From As 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents ndtpTermStart_From As 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents ndtpTermFinish_To As 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents ndtpTermStart_To As 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents btnReferRelationship As System.Windows.Forms.Button
    Friend WithEvents txtCstOwnName As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchOwnCustomer As System.Windows.Forms.Button
    Friend WithEvents txtCstOwnCode As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
