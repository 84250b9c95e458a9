<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRelationshipList
    Inherits BaseForm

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.pnlDisplay = New System.Windows.Forms.Panel
        Me.rbDisplay2 = New System.Windows.Forms.RadioButton
        Me.rbDisplay1 = New System.Windows.Forms.RadioButton
        Me.txtAgreement = New System.Windows.Forms.TextBox
        Me.lblAgreement = New System.Windows.Forms.Label
        Me.txtCstOwnName = New System.Windows.Forms.TextBox
        Me.btnSearchOwnCustomer = New System.Windows.Forms.Button
        Me.txtCstOwnCode = New System.Windows.Forms.TextBox
        Me.lblCstOwn = New System.Windows.Forms.Label
        Me.ndtpTermFinish_To = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.ndtpTermStart_To = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.ndtpTermFinish_From = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.ndtpTermStart_From = New 契約書管理S.ProjectMentor.Windows.Controls.NullableDateTimePicker
        Me.cmbOrderType = New System.Windows.Forms.ComboBox
        Me.lblOrderType = New System.Windows.Forms.Label
        Me.lblKara2 = New System.Windows.Forms.Label
        Me.lblFinish = New System.Windows.Forms.Label
        Me.lblStart = New System.Windows.Forms.Label
        Me.lblKara1 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.txtCstPrtName = New System.Windows.Forms.TextBox
        Me.btnSearchCustomer = New System.Windows.Forms.Button
        Me.txtCstPrtCode = New System.Windows.Forms.TextBox
        Me.lblCstPrt = New System.Windows.Forms.Label
        Me.btnOutputCsv = New System.Windows.Forms.Button
        Me.btnOutputList = New System.Windows.Forms.Button
        Me.pnlFooter = New System.Windows.Forms.Panel
        Me.GcMultiRow1 = New GrapeCity.Win.MultiRow.GcMultiRow
        Me.TemplateRelationship1 = New 契約書管理S.TemplateRelationship
        Me.GroupBox1.SuspendLayout()
        Me.pnlDisplay.SuspendLayout()
        Me.pnlFooter.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(545, 625)
        Me.btnBack.Size = New System.Drawing.Size(90, 35)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.pnlDisplay)
        Me.GroupBox1.Controls.Add(Me.txtAgreement)
        Me.GroupBox1.Controls.Add(Me.lblAgreement)
        Me.GroupBox1.Controls.Add(Me.txtCstOwnName)
        Me.GroupBox1.Controls.Add(Me.btnSearchOwnCustomer)
        Me.GroupBox1.Controls.Add(Me.txtCstOwnCode)
        Me.GroupBox1.Controls.Add(Me.lblCstOwn)
        Me.GroupBox1.Controls.Add(Me.ndtpTermFinish_To)
        Me.GroupBox1.Controls.Add(Me.ndtpTermStart_To)
        Me.GroupBox1.Controls.Add(Me.ndtpTermFinish_From)
        Me.GroupBox1.Controls.Add(Me.ndtpTermStart_From)
        Me.GroupBox1.Controls.Add(Me.cmbOrderType)
        Me.GroupBox1.Controls.Add(Me.lblOrderType)
        Me.GroupBox1.Controls.Add(Me.lblKara2)
        Me.GroupBox1.Controls.Add(Me.lblFinish)
        Me.GroupBox1.Controls.Add(Me.lblStart)
        Me.GroupBox1.Controls.Add(Me.lblKara1)
        Me.GroupBox1.Controls.Add(Me.btnSearch)
        Me.GroupBox1.Controls.Add(Me.txtCstPrtName)
        Me.GroupBox1.Controls.Add(Me.btnSearchCustomer)
        Me.GroupBox1.Controls.Add(Me.txtCstPrtCode)
        Me.GroupBox1.Controls.Add(Me.lblCstPrt)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(967, 77)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "検索条件"
        '
        'pnlDisplay
        '
        Me.pnlDisplay.Controls.Add(Me.rbDisplay2)
        Me.pnlDisplay.Controls.Add(Me.rbDisplay1)
        Me.pnlDisplay.Location = New System.Drawing.Point(17, 14)
        Me.pnlDisplay.Name = "pnlDisplay"
        Me.pnlDisplay.Size = New System.Drawing.Size(235, 17)
        Me.pnlDisplay.TabIndex = 47
        '
        'rbDisplay2
        '
        Me.rbDisplay2.AutoSize = True
        Me.rbDisplay2.Location = New System.Drawing.Point(129, 0)
        Me.rbDisplay2.Name = "rbDisplay2"
        Me.rbDisplay2.Size = New System.Drawing.Size(81, 17)
        Me.rbDisplay2.TabIndex = 1
        Me.rbDisplay2.TabStop = True
        Me.rbDisplay2.Text = "全て表示"
        Me.rbDisplay2.UseVisualStyleBackColor = True
        '
        'rbDisplay1
        '
        Me.rbDisplay1.AutoSize = True
        Me.rbDisplay1.Location = New System.Drawing.Point(0, 0)
        Me.rbDisplay1.Name = "rbDisplay1"
        Me.rbDisplay1.Size = New System.Drawing.Size(123, 17)
        Me.rbDisplay1.TabIndex = 0
        Me.rbDisplay1.TabStop = True
        Me.rbDisplay1.Text = "受発注のみ表示"
        Me.rbDisplay1.UseVisualStyleBackColor = True
        '
        'txtAgreement
        '
        Me.txtAgreement.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAgreement.Location = New System.Drawing.Point(95, 53)
        Me.txtAgreement.MaxLength = 4
        Me.txtAgreement.Name = "txtAgreement"
        Me.txtAgreement.Size = New System.Drawing.Size(100, 20)
        Me.txtAgreement.TabIndex = 46
        Me.txtAgreement.Text = "9999-9999-999"
        '
        'lblAgreement
        '
        Me.lblAgreement.AutoSize = True
        Me.lblAgreement.Location = New System.Drawing.Point(14, 56)
        Me.lblAgreement.Name = "lblAgreement"
        Me.lblAgreement.Size = New System.Drawing.Size(77, 13)
        Me.lblAgreement.TabIndex = 45
        Me.lblAgreement.Text = "契約書番号"
        '
        'txtCstOwnName
        '
        Me.txtCstOwnName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstOwnName.Location = New System.Drawing.Point(392, 15)
        Me.txtCstOwnName.MaxLength = 20
        Me.txtCstOwnName.Name = "txtCstOwnName"
        Me.txtCstOwnName.ReadOnly = True
        Me.txtCstOwnName.Size = New System.Drawing.Size(143, 20)
        Me.txtCstOwnName.TabIndex = 44
        '
        'btnSearchOwnCustomer
        '
        Me.btnSearchOwnCustomer.Location = New System.Drawing.Point(368, 15)
        Me.btnSearchOwnCustomer.Name = "btnSearchOwnCustomer"
        Me.btnSearchOwnCustomer.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchOwnCustomer.TabIndex = 43
        Me.btnSearchOwnCustomer.Text = "？"
        Me.btnSearchOwnCustomer.UseVisualStyleBackColor = True
        '
        'txtCstOwnCode
        '
        Me.txtCstOwnCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstOwnCode.Location = New System.Drawing.Point(328, 15)
        Me.txtCstOwnCode.MaxLength = 4
        Me.txtCstOwnCode.Name = "txtCstOwnCode"
        Me.txtCstOwnCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCstOwnCode.TabIndex = 42
        Me.txtCstOwnCode.Text = "9999"
        '
        'lblCstOwn
        '
        Me.lblCstOwn.AutoSize = True
        Me.lblCstOwn.Location = New System.Drawing.Point(273, 18)
        Me.lblCstOwn.Name = "lblCstOwn"
        Me.lblCstOwn.Size = New System.Drawing.Size(35, 13)
        Me.lblCstOwn.TabIndex = 41
        Me.lblCstOwn.Text = "自社"
        '
        'ndtpTermFinish_To
        '
        Me.ndtpTermFinish_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermFinish_To.Location = New System.Drawing.Point(765, 46)
        Me.ndtpTermFinish_To.Name = "ndtpTermFinish_To"
        Me.ndtpTermFinish_To.Size = New System.Drawing.Size(99, 20)
        Me.ndtpTermFinish_To.TabIndex = 34
        Me.ndtpTermFinish_To.Value = New System.DateTime(2012, 6, 1, 15, 51, 30, 906)
        '
        'ndtpTermStart_To
        '
        Me.ndtpTermStart_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermStart_To.Location = New System.Drawing.Point(765, 15)
        Me.ndtpTermStart_To.Name = "ndtpTermStart_To"
        Me.ndtpTermStart_To.Size = New System.Drawing.Size(99, 20)
        Me.ndtpTermStart_To.TabIndex = 22
        Me.ndtpTermStart_To.Value = New System.DateTime(2012, 6, 1, 15, 51, 30, 906)
        '
        'ndtpTermFinish_From
        '
        Me.ndtpTermFinish_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermFinish_From.Location = New System.Drawing.Point(649, 46)
        Me.ndtpTermFinish_From.Name = "ndtpTermFinish_From"
        Me.ndtpTermFinish_From.Size = New System.Drawing.Size(99, 20)
        Me.ndtpTermFinish_From.TabIndex = 28
        Me.ndtpTermFinish_From.Value = New System.DateTime(2012, 6, 1, 15, 51, 30, 906)
        '
        'ndtpTermStart_From
        '
        Me.ndtpTermStart_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.ndtpTermStart_From.Location = New System.Drawing.Point(649, 15)
        Me.ndtpTermStart_From.Name = "ndtpTermStart_From"
        Me.ndtpTermStart_From.Size = New System.Drawing.Size(99, 20)
        Me.ndtpTermStart_From.TabIndex = 16
        Me.ndtpTermStart_From.Value = New System.DateTime(2012, 6, 1, 15, 51, 30, 906)
        '
        'cmbOrderType
        '
        Me.cmbOrderType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrderType.FormattingEnabled = True
        Me.cmbOrderType.Location = New System.Drawing.Point(95, 33)
        Me.cmbOrderType.Name = "cmbOrderType"
        Me.cmbOrderType.Size = New System.Drawing.Size(158, 21)
        Me.cmbOrderType.TabIndex = 1
        '
        'lblOrderType
        '
        Me.lblOrderType.AutoSize = True
        Me.lblOrderType.Location = New System.Drawing.Point(14, 36)
        Me.lblOrderType.Name = "lblOrderType"
        Me.lblOrderType.Size = New System.Drawing.Size(77, 13)
        Me.lblOrderType.TabIndex = 0
        Me.lblOrderType.Text = "受発注区分"
        '
        'lblKara2
        '
        Me.lblKara2.AutoSize = True
        Me.lblKara2.Location = New System.Drawing.Point(747, 49)
        Me.lblKara2.Name = "lblKara2"
        Me.lblKara2.Size = New System.Drawing.Size(21, 13)
        Me.lblKara2.TabIndex = 33
        Me.lblKara2.Text = "～"
        '
        'lblFinish
        '
        Me.lblFinish.AutoSize = True
        Me.lblFinish.Location = New System.Drawing.Point(556, 43)
        Me.lblFinish.Name = "lblFinish"
        Me.lblFinish.Size = New System.Drawing.Size(91, 26)
        Me.lblFinish.TabIndex = 27
        Me.lblFinish.Text = "契約終了日の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "属する期間"
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Location = New System.Drawing.Point(556, 12)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(91, 26)
        Me.lblStart.TabIndex = 15
        Me.lblStart.Text = "契約開始日の" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "属する期間"
        '
        'lblKara1
        '
        Me.lblKara1.AutoSize = True
        Me.lblKara1.Location = New System.Drawing.Point(747, 18)
        Me.lblKara1.Name = "lblKara1"
        Me.lblKara1.Size = New System.Drawing.Size(21, 13)
        Me.lblKara1.TabIndex = 21
        Me.lblKara1.Text = "～"
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(888, 46)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(61, 26)
        Me.btnSearch.TabIndex = 40
        Me.btnSearch.Text = "検索"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtCstPrtName
        '
        Me.txtCstPrtName.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtName.Location = New System.Drawing.Point(392, 34)
        Me.txtCstPrtName.MaxLength = 20
        Me.txtCstPrtName.Name = "txtCstPrtName"
        Me.txtCstPrtName.ReadOnly = True
        Me.txtCstPrtName.Size = New System.Drawing.Size(143, 20)
        Me.txtCstPrtName.TabIndex = 9
        '
        'btnSearchCustomer
        '
        Me.btnSearchCustomer.Location = New System.Drawing.Point(368, 34)
        Me.btnSearchCustomer.Name = "btnSearchCustomer"
        Me.btnSearchCustomer.Size = New System.Drawing.Size(24, 20)
        Me.btnSearchCustomer.TabIndex = 8
        Me.btnSearchCustomer.Text = "？"
        Me.btnSearchCustomer.UseVisualStyleBackColor = True
        '
        'txtCstPrtCode
        '
        Me.txtCstPrtCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCstPrtCode.Location = New System.Drawing.Point(328, 34)
        Me.txtCstPrtCode.MaxLength = 4
        Me.txtCstPrtCode.Name = "txtCstPrtCode"
        Me.txtCstPrtCode.Size = New System.Drawing.Size(40, 20)
        Me.txtCstPrtCode.TabIndex = 7
        Me.txtCstPrtCode.Text = "9999"
        '
        'lblCstPrt
        '
        Me.lblCstPrt.AutoSize = True
        Me.lblCstPrt.Location = New System.Drawing.Point(273, 37)
        Me.lblCstPrt.Name = "lblCstPrt"
        Me.lblCstPrt.Size = New System.Drawing.Size(49, 13)
        Me.lblCstPrt.TabIndex = 6
        Me.lblCstPrt.Text = "取引先"
        '
        'btnOutputCsv
        '
        Me.btnOutputCsv.Location = New System.Drawing.Point(263, 0)
        Me.btnOutputCsv.Name = "btnOutputCsv"
        Me.btnOutputCsv.Size = New System.Drawing.Size(90, 35)
        Me.btnOutputCsv.TabIndex = 0
        Me.btnOutputCsv.Text = "CSV出力"
        Me.btnOutputCsv.UseVisualStyleBackColor = True
        '
        'btnOutputList
        '
        Me.btnOutputList.Location = New System.Drawing.Point(352, 0)
        Me.btnOutputList.Name = "btnOutputList"
        Me.btnOutputList.Size = New System.Drawing.Size(90, 35)
        Me.btnOutputList.TabIndex = 1
        Me.btnOutputList.Text = "帳票出力"
        Me.btnOutputList.UseVisualStyleBackColor = True
        '
        'pnlFooter
        '
        Me.pnlFooter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlFooter.Controls.Add(Me.btnOutputCsv)
        Me.pnlFooter.Controls.Add(Me.btnOutputList)
        Me.pnlFooter.Location = New System.Drawing.Point(12, 625)
        Me.pnlFooter.Name = "pnlFooter"
        Me.pnlFooter.Size = New System.Drawing.Size(471, 38)
        Me.pnlFooter.TabIndex = 2
        '
        'GcMultiRow1
        '
        Me.GcMultiRow1.AllowClipboard = False
        Me.GcMultiRow1.AllowUserToAddRows = False
        Me.GcMultiRow1.AllowUserToDeleteRows = False
        Me.GcMultiRow1.AllowUserToZoom = False
        Me.GcMultiRow1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GcMultiRow1.EditMode = CType((GrapeCity.Win.MultiRow.EditMode.EditProgrammatically Or GrapeCity.Win.MultiRow.EditMode.EditOnEnter), GrapeCity.Win.MultiRow.EditMode)
        Me.GcMultiRow1.Location = New System.Drawing.Point(12, 115)
        Me.GcMultiRow1.MultiSelect = False
        Me.GcMultiRow1.Name = "GcMultiRow1"
        Me.GcMultiRow1.ReadOnly = True
        Me.GcMultiRow1.ScrollBarMode = GrapeCity.Win.MultiRow.ScrollBarMode.Both
        Me.GcMultiRow1.Size = New System.Drawing.Size(967, 504)
        Me.GcMultiRow1.TabIndex = 1
        Me.GcMultiRow1.Template = Me.TemplateRelationship1
        Me.GcMultiRow1.Text = "GcMultiRow1"
        Me.GcMultiRow1.ViewMode = GrapeCity.Win.MultiRow.ViewMode.Normal
        '
        'frmRelationshipList
        '
        Me.ClientSize = New System.Drawing.Size(992, 666)
        Me.Controls.Add(Me.pnlFooter)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GcMultiRow1)
        Me.Name = "frmRelationshipList"
        Me.Text = "関連契約一覧"
        Me.Controls.SetChildIndex(Me.GcMultiRow1, 0)
        Me.Controls.SetChildIndex(Me.GroupBox1, 0)
        Me.Controls.SetChildIndex(Me.pnlFooter, 0)
        Me.Controls.SetChildIndex(Me.btnBack, 0)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pnlDisplay.ResumeLayout(False)
        Me.pnlDisplay.PerformLayout()
        Me.pnlFooter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnOutputCsv As System.Windows.Forms.Button
    Friend WithEvents lblKara1 As System.Windows.Forms.Label
    Friend WithEvents lblFinish As System.Windows.Forms.Label
    Friend WithEvents lblStart As System.Windows.Forms.Label
    Friend WithEvents txtCstPrtName As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchCustomer As System.Windows.Forms.Button
    Friend WithEvents txtCstPrtCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCstPrt As System.Windows.Forms.Label
    Friend WithEvents lblKara2 As System.Windows.Forms.Label
    Friend WithEvents lblOrderType As System.Windows.Forms.Label
    Friend WithEvents cmbOrderType As System.Windows.Forms.ComboBox
    Friend WithEvents btnOutputList As System.Windows.Forms.Button
    Friend WithEvents pnlFooter As System.Windows.Forms.Panel
    Friend WithEvents ndtpTermFinish_From As ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents ndtpTermStart_From As ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents ndtpTermFinish_To As ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents ndtpTermStart_To As ProjectMentor.Windows.Controls.NullableDateTimePicker
    Friend WithEvents GcMultiRow1 As GrapeCity.Win.MultiRow.GcMultiRow
    Friend TemplateRelationship1 As TemplateRelationship
    Friend WithEvents txtCstOwnName As System.Windows.Forms.TextBox
    Friend WithEvents btnSearchOwnCustomer As System.Windows.Forms.Button
    Friend WithEvents txtCstOwnCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCstOwn As System.Windows.Forms.Label
    Friend WithEvents txtAgreement As System.Windows.Forms.TextBox
    Friend WithEvents lblAgreement As System.Windows.Forms.Label
    Friend WithEvents pnlDisplay As System.Windows.Forms.Panel
    Friend WithEvents rbDisplay2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbDisplay1 As System.Windows.Forms.RadioButton

End Class
