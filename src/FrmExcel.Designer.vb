<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExcel
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExcel))
        Me.txtItem = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtnMax = New System.Windows.Forms.RadioButton()
        Me.rbtnMed = New System.Windows.Forms.RadioButton()
        Me.rbtnMin = New System.Windows.Forms.RadioButton()
        Me.rbtnMode = New System.Windows.Forms.RadioButton()
        Me.rbtnVarP = New System.Windows.Forms.RadioButton()
        Me.rbtnVar = New System.Windows.Forms.RadioButton()
        Me.rbtnSTDevP = New System.Windows.Forms.RadioButton()
        Me.rbtnSTDev = New System.Windows.Forms.RadioButton()
        Me.rbtnHarmMean = New System.Windows.Forms.RadioButton()
        Me.rbtnGeoMean = New System.Windows.Forms.RadioButton()
        Me.rbtnAve = New System.Windows.Forms.RadioButton()
        Me.rbtnSUM = New System.Windows.Forms.RadioButton()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.lblResult = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnInvSelect = New System.Windows.Forms.Button()
        Me.btnExcel = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDataTitle = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.복사ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.붙여넣기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택수정ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtItem
        '
        Me.txtItem.AllowDrop = True
        Me.txtItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtItem.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItem.Location = New System.Drawing.Point(9, 6)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(238, 27)
        Me.txtItem.TabIndex = 11
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft NeoGothic", 10.125!)
        Me.btnAdd.Location = New System.Drawing.Point(253, 7)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(95, 26)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "추가"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnLoad
        '
        Me.btnLoad.Font = New System.Drawing.Font("Microsoft NeoGothic", 10.125!)
        Me.btnLoad.Location = New System.Drawing.Point(354, 7)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(100, 26)
        Me.btnLoad.TabIndex = 13
        Me.btnLoad.Text = "불러와 추가"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnMax)
        Me.GroupBox1.Controls.Add(Me.rbtnMed)
        Me.GroupBox1.Controls.Add(Me.rbtnMin)
        Me.GroupBox1.Controls.Add(Me.rbtnMode)
        Me.GroupBox1.Controls.Add(Me.rbtnVarP)
        Me.GroupBox1.Controls.Add(Me.rbtnVar)
        Me.GroupBox1.Controls.Add(Me.rbtnSTDevP)
        Me.GroupBox1.Controls.Add(Me.rbtnSTDev)
        Me.GroupBox1.Controls.Add(Me.rbtnHarmMean)
        Me.GroupBox1.Controls.Add(Me.rbtnGeoMean)
        Me.GroupBox1.Controls.Add(Me.rbtnAve)
        Me.GroupBox1.Controls.Add(Me.rbtnSUM)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(9, 39)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(445, 144)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "통계 함수 선택"
        '
        'rbtnMax
        '
        Me.rbtnMax.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnMax.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnMax.Location = New System.Drawing.Point(293, 108)
        Me.rbtnMax.Name = "rbtnMax"
        Me.rbtnMax.Size = New System.Drawing.Size(130, 26)
        Me.rbtnMax.TabIndex = 33
        Me.rbtnMax.TabStop = True
        Me.rbtnMax.Text = "최대값"
        Me.rbtnMax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnMax.UseVisualStyleBackColor = True
        '
        'rbtnMed
        '
        Me.rbtnMed.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnMed.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnMed.Location = New System.Drawing.Point(157, 108)
        Me.rbtnMed.Name = "rbtnMed"
        Me.rbtnMed.Size = New System.Drawing.Size(130, 26)
        Me.rbtnMed.TabIndex = 32
        Me.rbtnMed.TabStop = True
        Me.rbtnMed.Text = "중간값"
        Me.rbtnMed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnMed.UseVisualStyleBackColor = True
        '
        'rbtnMin
        '
        Me.rbtnMin.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnMin.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnMin.Location = New System.Drawing.Point(21, 108)
        Me.rbtnMin.Name = "rbtnMin"
        Me.rbtnMin.Size = New System.Drawing.Size(130, 26)
        Me.rbtnMin.TabIndex = 31
        Me.rbtnMin.TabStop = True
        Me.rbtnMin.Text = "최소값"
        Me.rbtnMin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnMin.UseVisualStyleBackColor = True
        '
        'rbtnMode
        '
        Me.rbtnMode.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnMode.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnMode.Location = New System.Drawing.Point(293, 80)
        Me.rbtnMode.Name = "rbtnMode"
        Me.rbtnMode.Size = New System.Drawing.Size(130, 26)
        Me.rbtnMode.TabIndex = 30
        Me.rbtnMode.TabStop = True
        Me.rbtnMode.Text = "최빈값"
        Me.rbtnMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnMode.UseVisualStyleBackColor = True
        '
        'rbtnVarP
        '
        Me.rbtnVarP.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnVarP.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnVarP.Location = New System.Drawing.Point(157, 80)
        Me.rbtnVarP.Name = "rbtnVarP"
        Me.rbtnVarP.Size = New System.Drawing.Size(130, 26)
        Me.rbtnVarP.TabIndex = 29
        Me.rbtnVarP.TabStop = True
        Me.rbtnVarP.Text = "분산 [모집단]"
        Me.rbtnVarP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnVarP.UseVisualStyleBackColor = True
        '
        'rbtnVar
        '
        Me.rbtnVar.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnVar.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnVar.Location = New System.Drawing.Point(21, 80)
        Me.rbtnVar.Name = "rbtnVar"
        Me.rbtnVar.Size = New System.Drawing.Size(130, 26)
        Me.rbtnVar.TabIndex = 28
        Me.rbtnVar.TabStop = True
        Me.rbtnVar.Text = "분산 [표본]"
        Me.rbtnVar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnVar.UseVisualStyleBackColor = True
        '
        'rbtnSTDevP
        '
        Me.rbtnSTDevP.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnSTDevP.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnSTDevP.Location = New System.Drawing.Point(293, 52)
        Me.rbtnSTDevP.Name = "rbtnSTDevP"
        Me.rbtnSTDevP.Size = New System.Drawing.Size(130, 26)
        Me.rbtnSTDevP.TabIndex = 27
        Me.rbtnSTDevP.TabStop = True
        Me.rbtnSTDevP.Text = "표준편차 [모집단]"
        Me.rbtnSTDevP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnSTDevP.UseVisualStyleBackColor = True
        '
        'rbtnSTDev
        '
        Me.rbtnSTDev.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnSTDev.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnSTDev.Location = New System.Drawing.Point(157, 52)
        Me.rbtnSTDev.Name = "rbtnSTDev"
        Me.rbtnSTDev.Size = New System.Drawing.Size(130, 26)
        Me.rbtnSTDev.TabIndex = 26
        Me.rbtnSTDev.TabStop = True
        Me.rbtnSTDev.Text = "표준편차 [표본]"
        Me.rbtnSTDev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnSTDev.UseVisualStyleBackColor = True
        '
        'rbtnHarmMean
        '
        Me.rbtnHarmMean.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnHarmMean.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnHarmMean.Location = New System.Drawing.Point(21, 52)
        Me.rbtnHarmMean.Name = "rbtnHarmMean"
        Me.rbtnHarmMean.Size = New System.Drawing.Size(130, 26)
        Me.rbtnHarmMean.TabIndex = 25
        Me.rbtnHarmMean.TabStop = True
        Me.rbtnHarmMean.Text = "조화평균"
        Me.rbtnHarmMean.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnHarmMean.UseVisualStyleBackColor = True
        '
        'rbtnGeoMean
        '
        Me.rbtnGeoMean.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnGeoMean.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnGeoMean.Location = New System.Drawing.Point(293, 24)
        Me.rbtnGeoMean.Name = "rbtnGeoMean"
        Me.rbtnGeoMean.Size = New System.Drawing.Size(130, 26)
        Me.rbtnGeoMean.TabIndex = 24
        Me.rbtnGeoMean.TabStop = True
        Me.rbtnGeoMean.Text = "기하평균"
        Me.rbtnGeoMean.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnGeoMean.UseVisualStyleBackColor = True
        '
        'rbtnAve
        '
        Me.rbtnAve.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnAve.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnAve.Location = New System.Drawing.Point(157, 24)
        Me.rbtnAve.Name = "rbtnAve"
        Me.rbtnAve.Size = New System.Drawing.Size(130, 26)
        Me.rbtnAve.TabIndex = 23
        Me.rbtnAve.TabStop = True
        Me.rbtnAve.Text = "평균"
        Me.rbtnAve.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnAve.UseVisualStyleBackColor = True
        '
        'rbtnSUM
        '
        Me.rbtnSUM.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnSUM.Checked = True
        Me.rbtnSUM.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!)
        Me.rbtnSUM.Location = New System.Drawing.Point(21, 24)
        Me.rbtnSUM.Name = "rbtnSUM"
        Me.rbtnSUM.Size = New System.Drawing.Size(130, 26)
        Me.rbtnSUM.TabIndex = 22
        Me.rbtnSUM.TabStop = True
        Me.rbtnSUM.Text = "합계"
        Me.rbtnSUM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnSUM.UseVisualStyleBackColor = True
        '
        'btnSettings
        '
        Me.btnSettings.Font = New System.Drawing.Font("Segoe Fluent Icons", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSettings.Location = New System.Drawing.Point(262, 9)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(41, 26)
        Me.btnSettings.TabIndex = 16
        Me.btnSettings.Text = ChrW(&HE713)
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'lblResult
        '
        Me.lblResult.AutoSize = True
        Me.lblResult.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResult.Location = New System.Drawing.Point(6, 13)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(78, 17)
        Me.lblResult.TabIndex = 0
        Me.lblResult.Text = "통계 결과 : 0"
        '
        'btnDelete
        '
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(324, 189)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(130, 26)
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "삭제"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelectAll.Location = New System.Drawing.Point(324, 221)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(130, 26)
        Me.btnSelectAll.TabIndex = 18
        Me.btnSelectAll.Text = "전체 선택"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnInvSelect
        '
        Me.btnInvSelect.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInvSelect.Location = New System.Drawing.Point(324, 253)
        Me.btnInvSelect.Name = "btnInvSelect"
        Me.btnInvSelect.Size = New System.Drawing.Size(130, 26)
        Me.btnInvSelect.TabIndex = 19
        Me.btnInvSelect.Text = "선택 반전"
        Me.btnInvSelect.UseVisualStyleBackColor = True
        '
        'btnExcel
        '
        Me.btnExcel.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExcel.Location = New System.Drawing.Point(324, 360)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(130, 26)
        Me.btnExcel.TabIndex = 20
        Me.btnExcel.Text = "엑셀로 내보내기"
        Me.btnExcel.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(324, 391)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(130, 26)
        Me.Button7.TabIndex = 21
        Me.Button7.Text = "결과 이동"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.AutoSize = False
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(290, 19)
        Me.ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 429)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(466, 24)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 10
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.AutoSize = False
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(174, 19)
        Me.ToolStripStatusLabel2.Text = "총 데이터 개수 : 0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "데이터 제목"
        '
        'txtDataTitle
        '
        Me.txtDataTitle.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtDataTitle.Location = New System.Drawing.Point(85, 11)
        Me.txtDataTitle.Name = "txtDataTitle"
        Me.txtDataTitle.Size = New System.Drawing.Size(171, 25)
        Me.txtDataTitle.TabIndex = 1
        Me.txtDataTitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ListBox1
        '
        Me.ListBox1.AllowDrop = True
        Me.ListBox1.Font = New System.Drawing.Font("Segoe UI Variable Display", 9.5!)
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.IntegralHeight = False
        Me.ListBox1.ItemHeight = 17
        Me.ListBox1.Location = New System.Drawing.Point(9, 224)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(309, 156)
        Me.ListBox1.TabIndex = 16
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblResult)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 379)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(309, 38)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSettings)
        Me.GroupBox2.Controls.Add(Me.txtDataTitle)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 181)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(309, 38)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(0, 425)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(466, 4)
        Me.ProgressBar1.TabIndex = 23
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.복사ToolStripMenuItem, Me.붙여넣기ToolStripMenuItem, Me.선택수정ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 92)
        '
        '복사ToolStripMenuItem
        '
        Me.복사ToolStripMenuItem.Name = "복사ToolStripMenuItem"
        Me.복사ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.복사ToolStripMenuItem.Text = "복사"
        '
        '붙여넣기ToolStripMenuItem
        '
        Me.붙여넣기ToolStripMenuItem.Name = "붙여넣기ToolStripMenuItem"
        Me.붙여넣기ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.붙여넣기ToolStripMenuItem.Text = "붙여넣기"
        '
        '선택수정ToolStripMenuItem
        '
        Me.선택수정ToolStripMenuItem.Name = "선택수정ToolStripMenuItem"
        Me.선택수정ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.선택수정ToolStripMenuItem.Text = "선택 수정"
        '
        'FrmExcel
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(466, 453)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.btnExcel)
        Me.Controls.Add(Me.btnInvSelect)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtItem)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmExcel"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "통계쟁이"
        Me.GroupBox1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtItem As TextBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents btnLoad As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnSettings As Button
    Friend WithEvents lblResult As Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents btnInvSelect As Button
    Friend WithEvents btnExcel As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents rbtnMax As RadioButton
    Friend WithEvents rbtnMed As RadioButton
    Friend WithEvents rbtnMin As RadioButton
    Friend WithEvents rbtnMode As RadioButton
    Friend WithEvents rbtnVarP As RadioButton
    Friend WithEvents rbtnVar As RadioButton
    Friend WithEvents rbtnSTDevP As RadioButton
    Friend WithEvents rbtnSTDev As RadioButton
    Friend WithEvents rbtnHarmMean As RadioButton
    Friend WithEvents rbtnGeoMean As RadioButton
    Friend WithEvents rbtnAve As RadioButton
    Friend WithEvents rbtnSUM As RadioButton
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDataTitle As TextBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 복사ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 붙여넣기ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 선택수정ToolStripMenuItem As ToolStripMenuItem
End Class
