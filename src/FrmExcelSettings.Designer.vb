<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmExcelSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmExcelSettings))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chbMax = New System.Windows.Forms.CheckBox()
        Me.chbMed = New System.Windows.Forms.CheckBox()
        Me.chbMin = New System.Windows.Forms.CheckBox()
        Me.chbMode = New System.Windows.Forms.CheckBox()
        Me.chbVarP = New System.Windows.Forms.CheckBox()
        Me.chbVar = New System.Windows.Forms.CheckBox()
        Me.chbSTDevP = New System.Windows.Forms.CheckBox()
        Me.chbSTDev = New System.Windows.Forms.CheckBox()
        Me.chbHarMean = New System.Windows.Forms.CheckBox()
        Me.chbGeoMean = New System.Windows.Forms.CheckBox()
        Me.chbAve = New System.Windows.Forms.CheckBox()
        Me.chbSum = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Warning = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.Warning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(259, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "엑셀 파일에 표시할 통계 함수들을 선택하세요."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chbMax)
        Me.GroupBox1.Controls.Add(Me.chbMed)
        Me.GroupBox1.Controls.Add(Me.chbMin)
        Me.GroupBox1.Controls.Add(Me.chbMode)
        Me.GroupBox1.Controls.Add(Me.chbVarP)
        Me.GroupBox1.Controls.Add(Me.chbVar)
        Me.GroupBox1.Controls.Add(Me.chbSTDevP)
        Me.GroupBox1.Controls.Add(Me.chbSTDev)
        Me.GroupBox1.Controls.Add(Me.chbHarMean)
        Me.GroupBox1.Controls.Add(Me.chbGeoMean)
        Me.GroupBox1.Controls.Add(Me.chbAve)
        Me.GroupBox1.Controls.Add(Me.chbSum)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(518, 144)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "통계 함수 선택"
        '
        'chbMax
        '
        Me.chbMax.Checked = True
        Me.chbMax.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMax.Location = New System.Drawing.Point(370, 108)
        Me.chbMax.Name = "chbMax"
        Me.chbMax.Size = New System.Drawing.Size(130, 26)
        Me.chbMax.TabIndex = 44
        Me.chbMax.Text = "최대값"
        Me.chbMax.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbMax.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbMax.UseVisualStyleBackColor = True
        '
        'chbMed
        '
        Me.chbMed.Checked = True
        Me.chbMed.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMed.Location = New System.Drawing.Point(194, 108)
        Me.chbMed.Name = "chbMed"
        Me.chbMed.Size = New System.Drawing.Size(130, 26)
        Me.chbMed.TabIndex = 43
        Me.chbMed.Text = "중간값"
        Me.chbMed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbMed.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbMed.UseVisualStyleBackColor = True
        '
        'chbMin
        '
        Me.chbMin.Checked = True
        Me.chbMin.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMin.Location = New System.Drawing.Point(18, 108)
        Me.chbMin.Name = "chbMin"
        Me.chbMin.Size = New System.Drawing.Size(130, 26)
        Me.chbMin.TabIndex = 42
        Me.chbMin.Text = "최소값"
        Me.chbMin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbMin.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbMin.UseVisualStyleBackColor = True
        '
        'chbMode
        '
        Me.chbMode.Checked = True
        Me.chbMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMode.Location = New System.Drawing.Point(370, 80)
        Me.chbMode.Name = "chbMode"
        Me.chbMode.Size = New System.Drawing.Size(130, 26)
        Me.chbMode.TabIndex = 41
        Me.chbMode.Text = "최빈값"
        Me.chbMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbMode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbMode.UseVisualStyleBackColor = True
        '
        'chbVarP
        '
        Me.chbVarP.Checked = True
        Me.chbVarP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbVarP.Location = New System.Drawing.Point(194, 80)
        Me.chbVarP.Name = "chbVarP"
        Me.chbVarP.Size = New System.Drawing.Size(130, 26)
        Me.chbVarP.TabIndex = 40
        Me.chbVarP.Text = "분산 [모집단]"
        Me.chbVarP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbVarP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbVarP.UseVisualStyleBackColor = True
        '
        'chbVar
        '
        Me.chbVar.Checked = True
        Me.chbVar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbVar.Location = New System.Drawing.Point(18, 80)
        Me.chbVar.Name = "chbVar"
        Me.chbVar.Size = New System.Drawing.Size(130, 26)
        Me.chbVar.TabIndex = 39
        Me.chbVar.Text = "분산 [표본]"
        Me.chbVar.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbVar.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbVar.UseVisualStyleBackColor = True
        '
        'chbSTDevP
        '
        Me.chbSTDevP.Checked = True
        Me.chbSTDevP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbSTDevP.Location = New System.Drawing.Point(370, 52)
        Me.chbSTDevP.Name = "chbSTDevP"
        Me.chbSTDevP.Size = New System.Drawing.Size(130, 26)
        Me.chbSTDevP.TabIndex = 38
        Me.chbSTDevP.Text = "표준편차 [모집단]"
        Me.chbSTDevP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbSTDevP.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbSTDevP.UseVisualStyleBackColor = True
        '
        'chbSTDev
        '
        Me.chbSTDev.Checked = True
        Me.chbSTDev.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbSTDev.Location = New System.Drawing.Point(194, 52)
        Me.chbSTDev.Name = "chbSTDev"
        Me.chbSTDev.Size = New System.Drawing.Size(130, 26)
        Me.chbSTDev.TabIndex = 37
        Me.chbSTDev.Text = "표준편차 [표본]"
        Me.chbSTDev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbSTDev.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbSTDev.UseVisualStyleBackColor = True
        '
        'chbHarMean
        '
        Me.chbHarMean.Checked = True
        Me.chbHarMean.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbHarMean.Location = New System.Drawing.Point(18, 52)
        Me.chbHarMean.Name = "chbHarMean"
        Me.chbHarMean.Size = New System.Drawing.Size(130, 26)
        Me.chbHarMean.TabIndex = 36
        Me.chbHarMean.Text = "조화평균"
        Me.chbHarMean.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbHarMean.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbHarMean.UseVisualStyleBackColor = True
        '
        'chbGeoMean
        '
        Me.chbGeoMean.Checked = True
        Me.chbGeoMean.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbGeoMean.Location = New System.Drawing.Point(370, 25)
        Me.chbGeoMean.Name = "chbGeoMean"
        Me.chbGeoMean.Size = New System.Drawing.Size(130, 26)
        Me.chbGeoMean.TabIndex = 35
        Me.chbGeoMean.Text = "기하평균"
        Me.chbGeoMean.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbGeoMean.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbGeoMean.UseVisualStyleBackColor = True
        '
        'chbAve
        '
        Me.chbAve.Checked = True
        Me.chbAve.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbAve.Location = New System.Drawing.Point(194, 24)
        Me.chbAve.Name = "chbAve"
        Me.chbAve.Size = New System.Drawing.Size(130, 26)
        Me.chbAve.TabIndex = 34
        Me.chbAve.Text = "평균"
        Me.chbAve.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbAve.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbAve.UseVisualStyleBackColor = True
        '
        'chbSum
        '
        Me.chbSum.Checked = True
        Me.chbSum.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbSum.Location = New System.Drawing.Point(18, 24)
        Me.chbSum.Name = "chbSum"
        Me.chbSum.Size = New System.Drawing.Size(130, 26)
        Me.chbSum.TabIndex = 17
        Me.chbSum.Text = "합계"
        Me.chbSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chbSum.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.chbSum.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(16, 210)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 23)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "초기화"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(397, 211)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(66, 23)
        Me.OK_Button.TabIndex = 17
        Me.OK_Button.Text = "확인"
        Me.OK_Button.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(468, 211)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(66, 23)
        Me.Cancel_Button.TabIndex = 18
        Me.Cancel_Button.Text = "취소"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Warning
        '
        Me.Warning.BlinkRate = 500
        Me.Warning.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.Warning.ContainerControl = Me
        Me.Warning.Icon = CType(resources.GetObject("Warning.Icon"), System.Drawing.Icon)
        '
        'FrmExcelSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(546, 245)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmExcelSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "통계쟁이 - 통계 함수 설정"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.Warning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents chbSum As System.Windows.Forms.CheckBox
    Friend WithEvents chbMax As System.Windows.Forms.CheckBox
    Friend WithEvents chbMed As System.Windows.Forms.CheckBox
    Friend WithEvents chbMin As System.Windows.Forms.CheckBox
    Friend WithEvents chbMode As System.Windows.Forms.CheckBox
    Friend WithEvents chbVarP As System.Windows.Forms.CheckBox
    Friend WithEvents chbVar As System.Windows.Forms.CheckBox
    Friend WithEvents chbSTDevP As System.Windows.Forms.CheckBox
    Friend WithEvents chbSTDev As System.Windows.Forms.CheckBox
    Friend WithEvents chbHarMean As System.Windows.Forms.CheckBox
    Friend WithEvents chbGeoMean As System.Windows.Forms.CheckBox
    Friend WithEvents chbAve As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Warning As System.Windows.Forms.ErrorProvider
End Class
