<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrivacy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmPrivacy))
        Me.LabelTitle = New System.Windows.Forms.Label()
        Me.PrivacyTextBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LabelTitle
        '
        Me.LabelTitle.AutoSize = True
        Me.LabelTitle.Font = New System.Drawing.Font("Microsoft NeoGothic", 15.0!)
        Me.LabelTitle.Location = New System.Drawing.Point(14, 13)
        Me.LabelTitle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTitle.Name = "LabelTitle"
        Me.LabelTitle.Size = New System.Drawing.Size(166, 27)
        Me.LabelTitle.TabIndex = 29
        Me.LabelTitle.Text = "개인정보 취급 방침"
        '
        'PrivacyTextBox
        '
        Me.PrivacyTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PrivacyTextBox.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.PrivacyTextBox.Location = New System.Drawing.Point(11, 56)
        Me.PrivacyTextBox.Margin = New System.Windows.Forms.Padding(2)
        Me.PrivacyTextBox.Multiline = True
        Me.PrivacyTextBox.Name = "PrivacyTextBox"
        Me.PrivacyTextBox.ReadOnly = True
        Me.PrivacyTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PrivacyTextBox.Size = New System.Drawing.Size(588, 279)
        Me.PrivacyTextBox.TabIndex = 28
        '
        'FrmPrivacy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(610, 348)
        Me.Controls.Add(Me.LabelTitle)
        Me.Controls.Add(Me.PrivacyTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPrivacy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "개인정보 취급 방침"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelTitle As Label
    Friend WithEvents PrivacyTextBox As TextBox
End Class
