Partial Class MainForm
    Inherits System.Windows.Forms.Form

    '참고: 다음 프로시저는 Windows 폼 디자이너에 필요합니다.
    '수정하려면 Windows 폼 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.계산ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.초기화ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.함수쟁이ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.통계쟁이ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.날짜쟁이ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.종료ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.편집ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.복사ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.붙여넣기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.한칸지우기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.지우기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.히스토리삭제ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.보기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.일반용ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.공학용ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.천단위구분표시ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.창을항상위로ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.도움말ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.계산쟁이업데이트ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.개인정보취급방침ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.기술지원및피드백ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.계산쟁이정보ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEval = New System.Windows.Forms.TextBox()
        Me.btnEval = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExp = New System.Windows.Forms.Button()
        Me.btnTan = New System.Windows.Forms.Button()
        Me.BtnCos = New System.Windows.Forms.Button()
        Me.btnSin = New System.Windows.Forms.Button()
        Me.btnMultInv = New System.Windows.Forms.Button()
        Me.btnPi = New System.Windows.Forms.Button()
        Me.btnFact = New System.Windows.Forms.Button()
        Me.btnSq = New System.Windows.Forms.Button()
        Me.btnNumF = New System.Windows.Forms.Button()
        Me.btnNumE = New System.Windows.Forms.Button()
        Me.btnNumD = New System.Windows.Forms.Button()
        Me.btnNumC = New System.Windows.Forms.Button()
        Me.btnNumB = New System.Windows.Forms.Button()
        Me.btnNumA = New System.Windows.Forms.Button()
        Me.btnBksp = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnEqual = New System.Windows.Forms.Button()
        Me.btnDecPt = New System.Windows.Forms.Button()
        Me.btnNum0 = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnPower = New System.Windows.Forms.Button()
        Me.btnSub = New System.Windows.Forms.Button()
        Me.btnSqrt = New System.Windows.Forms.Button()
        Me.btnNum3 = New System.Windows.Forms.Button()
        Me.btnNum2 = New System.Windows.Forms.Button()
        Me.btnNum1 = New System.Windows.Forms.Button()
        Me.btnClearEntry = New System.Windows.Forms.Button()
        Me.btnBitSR = New System.Windows.Forms.Button()
        Me.btnMul = New System.Windows.Forms.Button()
        Me.btnPerc = New System.Windows.Forms.Button()
        Me.btnNum6 = New System.Windows.Forms.Button()
        Me.btnNum5 = New System.Windows.Forms.Button()
        Me.btnNum4 = New System.Windows.Forms.Button()
        Me.btnPlusMn = New System.Windows.Forms.Button()
        Me.btnBitSL = New System.Windows.Forms.Button()
        Me.btnDiv = New System.Windows.Forms.Button()
        Me.btnInt = New System.Windows.Forms.Button()
        Me.btnNum9 = New System.Windows.Forms.Button()
        Me.btnNum8 = New System.Windows.Forms.Button()
        Me.btnNum7 = New System.Windows.Forms.Button()
        Me.btnMRead = New System.Windows.Forms.Button()
        Me.btnQuot = New System.Windows.Forms.Button()
        Me.btnMod = New System.Windows.Forms.Button()
        Me.btnAveM = New System.Windows.Forms.Button()
        Me.btnMSub = New System.Windows.Forms.Button()
        Me.btnMAdd = New System.Windows.Forms.Button()
        Me.btnMSet = New System.Windows.Forms.Button()
        Me.btnMClear = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtnBIN = New System.Windows.Forms.RadioButton()
        Me.rbtnOCT = New System.Windows.Forms.RadioButton()
        Me.rbtnDEC = New System.Windows.Forms.RadioButton()
        Me.rbtnHEX = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtnGRAD = New System.Windows.Forms.RadioButton()
        Me.rbtnRAD = New System.Windows.Forms.RadioButton()
        Me.rbtnDEG = New System.Windows.Forms.RadioButton()
        Me.lblMemory = New System.Windows.Forms.Label()
        Me.lblOperator = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.계산ToolStripMenuItem, Me.편집ToolStripMenuItem, Me.보기ToolStripMenuItem, Me.도움말ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(466, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '계산ToolStripMenuItem
        '
        Me.계산ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.초기화ToolStripMenuItem, Me.ToolStripSeparator2, Me.함수쟁이ToolStripMenuItem, Me.통계쟁이ToolStripMenuItem, Me.날짜쟁이ToolStripMenuItem, Me.ToolStripSeparator1, Me.종료ToolStripMenuItem})
        Me.계산ToolStripMenuItem.Name = "계산ToolStripMenuItem"
        Me.계산ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.계산ToolStripMenuItem.Text = "계산"
        '
        '초기화ToolStripMenuItem
        '
        Me.초기화ToolStripMenuItem.Image = CType(resources.GetObject("초기화ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.초기화ToolStripMenuItem.Name = "초기화ToolStripMenuItem"
        Me.초기화ToolStripMenuItem.ShortcutKeyDisplayString = "ESC"
        Me.초기화ToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.초기화ToolStripMenuItem.Text = "초기화"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(194, 6)
        '
        '함수쟁이ToolStripMenuItem
        '
        Me.함수쟁이ToolStripMenuItem.Image = CType(resources.GetObject("함수쟁이ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.함수쟁이ToolStripMenuItem.Name = "함수쟁이ToolStripMenuItem"
        Me.함수쟁이ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.함수쟁이ToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.함수쟁이ToolStripMenuItem.Text = "함수쟁이"
        '
        '통계쟁이ToolStripMenuItem
        '
        Me.통계쟁이ToolStripMenuItem.Image = CType(resources.GetObject("통계쟁이ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.통계쟁이ToolStripMenuItem.Name = "통계쟁이ToolStripMenuItem"
        Me.통계쟁이ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.통계쟁이ToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.통계쟁이ToolStripMenuItem.Text = "통계쟁이"
        '
        '날짜쟁이ToolStripMenuItem
        '
        Me.날짜쟁이ToolStripMenuItem.Image = CType(resources.GetObject("날짜쟁이ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.날짜쟁이ToolStripMenuItem.Name = "날짜쟁이ToolStripMenuItem"
        Me.날짜쟁이ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.날짜쟁이ToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.날짜쟁이ToolStripMenuItem.Text = "날짜쟁이"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(194, 6)
        '
        '종료ToolStripMenuItem
        '
        Me.종료ToolStripMenuItem.Image = CType(resources.GetObject("종료ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.종료ToolStripMenuItem.Name = "종료ToolStripMenuItem"
        Me.종료ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.종료ToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.종료ToolStripMenuItem.Text = "계산쟁이 종료"
        '
        '편집ToolStripMenuItem
        '
        Me.편집ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.복사ToolStripMenuItem, Me.붙여넣기ToolStripMenuItem, Me.ToolStripSeparator3, Me.한칸지우기ToolStripMenuItem, Me.지우기ToolStripMenuItem, Me.ToolStripSeparator4, Me.히스토리삭제ToolStripMenuItem})
        Me.편집ToolStripMenuItem.Name = "편집ToolStripMenuItem"
        Me.편집ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.편집ToolStripMenuItem.Text = "편집"
        '
        '복사ToolStripMenuItem
        '
        Me.복사ToolStripMenuItem.Image = CType(resources.GetObject("복사ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.복사ToolStripMenuItem.Name = "복사ToolStripMenuItem"
        Me.복사ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.복사ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.복사ToolStripMenuItem.Text = "복사"
        '
        '붙여넣기ToolStripMenuItem
        '
        Me.붙여넣기ToolStripMenuItem.Image = CType(resources.GetObject("붙여넣기ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.붙여넣기ToolStripMenuItem.Name = "붙여넣기ToolStripMenuItem"
        Me.붙여넣기ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.붙여넣기ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.붙여넣기ToolStripMenuItem.Text = "붙여넣기"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(209, 6)
        '
        '한칸지우기ToolStripMenuItem
        '
        Me.한칸지우기ToolStripMenuItem.Image = CType(resources.GetObject("한칸지우기ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.한칸지우기ToolStripMenuItem.Name = "한칸지우기ToolStripMenuItem"
        Me.한칸지우기ToolStripMenuItem.ShortcutKeyDisplayString = "Backspace"
        Me.한칸지우기ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.한칸지우기ToolStripMenuItem.Text = "한 칸 지우기"
        '
        '지우기ToolStripMenuItem
        '
        Me.지우기ToolStripMenuItem.Image = CType(resources.GetObject("지우기ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.지우기ToolStripMenuItem.Name = "지우기ToolStripMenuItem"
        Me.지우기ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.지우기ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.지우기ToolStripMenuItem.Text = "지우기"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(209, 6)
        '
        '히스토리삭제ToolStripMenuItem
        '
        Me.히스토리삭제ToolStripMenuItem.Image = CType(resources.GetObject("히스토리삭제ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.히스토리삭제ToolStripMenuItem.Name = "히스토리삭제ToolStripMenuItem"
        Me.히스토리삭제ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.히스토리삭제ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.히스토리삭제ToolStripMenuItem.Text = "히스토리 삭제"
        '
        '보기ToolStripMenuItem
        '
        Me.보기ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.일반용ToolStripMenuItem, Me.공학용ToolStripMenuItem, Me.ToolStripSeparator5, Me.천단위구분표시ToolStripMenuItem, Me.창을항상위로ToolStripMenuItem})
        Me.보기ToolStripMenuItem.Name = "보기ToolStripMenuItem"
        Me.보기ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.보기ToolStripMenuItem.Text = "보기"
        '
        '일반용ToolStripMenuItem
        '
        Me.일반용ToolStripMenuItem.Checked = True
        Me.일반용ToolStripMenuItem.CheckOnClick = True
        Me.일반용ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.일반용ToolStripMenuItem.Image = CType(resources.GetObject("일반용ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.일반용ToolStripMenuItem.Name = "일반용ToolStripMenuItem"
        Me.일반용ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.일반용ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.일반용ToolStripMenuItem.Text = "일반용"
        '
        '공학용ToolStripMenuItem
        '
        Me.공학용ToolStripMenuItem.CheckOnClick = True
        Me.공학용ToolStripMenuItem.Image = CType(resources.GetObject("공학용ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.공학용ToolStripMenuItem.Name = "공학용ToolStripMenuItem"
        Me.공학용ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.공학용ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.공학용ToolStripMenuItem.Text = "공학용"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(177, 6)
        '
        '천단위구분표시ToolStripMenuItem
        '
        Me.천단위구분표시ToolStripMenuItem.Checked = True
        Me.천단위구분표시ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.천단위구분표시ToolStripMenuItem.Image = CType(resources.GetObject("천단위구분표시ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.천단위구분표시ToolStripMenuItem.Name = "천단위구분표시ToolStripMenuItem"
        Me.천단위구분표시ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.천단위구분표시ToolStripMenuItem.Text = "천 단위 구분 표시"
        '
        '창을항상위로ToolStripMenuItem
        '
        Me.창을항상위로ToolStripMenuItem.Image = CType(resources.GetObject("창을항상위로ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.창을항상위로ToolStripMenuItem.Name = "창을항상위로ToolStripMenuItem"
        Me.창을항상위로ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F11
        Me.창을항상위로ToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.창을항상위로ToolStripMenuItem.Text = "창을 항상 위로"
        '
        '도움말ToolStripMenuItem
        '
        Me.도움말ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.계산쟁이업데이트ToolStripMenuItem, Me.개인정보취급방침ToolStripMenuItem, Me.기술지원및피드백ToolStripMenuItem, Me.ToolStripSeparator7, Me.계산쟁이정보ToolStripMenuItem})
        Me.도움말ToolStripMenuItem.Name = "도움말ToolStripMenuItem"
        Me.도움말ToolStripMenuItem.Size = New System.Drawing.Size(56, 21)
        Me.도움말ToolStripMenuItem.Text = "도움말"
        '
        '계산쟁이업데이트ToolStripMenuItem
        '
        Me.계산쟁이업데이트ToolStripMenuItem.Image = CType(resources.GetObject("계산쟁이업데이트ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.계산쟁이업데이트ToolStripMenuItem.Name = "계산쟁이업데이트ToolStripMenuItem"
        Me.계산쟁이업데이트ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.계산쟁이업데이트ToolStripMenuItem.Text = "계산쟁이 업데이트"
        '
        '개인정보취급방침ToolStripMenuItem
        '
        Me.개인정보취급방침ToolStripMenuItem.Image = CType(resources.GetObject("개인정보취급방침ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.개인정보취급방침ToolStripMenuItem.Name = "개인정보취급방침ToolStripMenuItem"
        Me.개인정보취급방침ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.개인정보취급방침ToolStripMenuItem.Text = "개인정보 취급 방침"
        '
        '기술지원및피드백ToolStripMenuItem
        '
        Me.기술지원및피드백ToolStripMenuItem.Image = CType(resources.GetObject("기술지원및피드백ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.기술지원및피드백ToolStripMenuItem.Name = "기술지원및피드백ToolStripMenuItem"
        Me.기술지원및피드백ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.기술지원및피드백ToolStripMenuItem.Text = "기술 지원 및 피드백"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(181, 6)
        '
        '계산쟁이정보ToolStripMenuItem
        '
        Me.계산쟁이정보ToolStripMenuItem.Image = CType(resources.GetObject("계산쟁이정보ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.계산쟁이정보ToolStripMenuItem.Name = "계산쟁이정보ToolStripMenuItem"
        Me.계산쟁이정보ToolStripMenuItem.Size = New System.Drawing.Size(184, 22)
        Me.계산쟁이정보ToolStripMenuItem.Text = "계산쟁이 정보"
        '
        'txtResult
        '
        Me.txtResult.AllowDrop = True
        Me.txtResult.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.Location = New System.Drawing.Point(12, 30)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(445, 27)
        Me.txtResult.TabIndex = 1
        Me.txtResult.Text = "0."
        Me.txtResult.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(128, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "수식 연산"
        '
        'txtEval
        '
        Me.txtEval.AllowDrop = True
        Me.txtEval.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtEval.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtEval.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEval.Location = New System.Drawing.Point(198, 64)
        Me.txtEval.Name = "txtEval"
        Me.txtEval.Size = New System.Drawing.Size(191, 27)
        Me.txtEval.TabIndex = 5
        '
        'btnEval
        '
        Me.btnEval.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEval.Location = New System.Drawing.Point(399, 63)
        Me.btnEval.Name = "btnEval"
        Me.btnEval.Size = New System.Drawing.Size(58, 25)
        Me.btnEval.TabIndex = 6
        Me.btnEval.Text = "계산"
        Me.btnEval.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnExp)
        Me.Panel1.Controls.Add(Me.btnTan)
        Me.Panel1.Controls.Add(Me.BtnCos)
        Me.Panel1.Controls.Add(Me.btnSin)
        Me.Panel1.Controls.Add(Me.btnMultInv)
        Me.Panel1.Controls.Add(Me.btnPi)
        Me.Panel1.Controls.Add(Me.btnFact)
        Me.Panel1.Controls.Add(Me.btnSq)
        Me.Panel1.Controls.Add(Me.btnNumF)
        Me.Panel1.Controls.Add(Me.btnNumE)
        Me.Panel1.Controls.Add(Me.btnNumD)
        Me.Panel1.Controls.Add(Me.btnNumC)
        Me.Panel1.Controls.Add(Me.btnNumB)
        Me.Panel1.Controls.Add(Me.btnNumA)
        Me.Panel1.Controls.Add(Me.btnBksp)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Controls.Add(Me.btnEqual)
        Me.Panel1.Controls.Add(Me.btnDecPt)
        Me.Panel1.Controls.Add(Me.btnNum0)
        Me.Panel1.Controls.Add(Me.btnClear)
        Me.Panel1.Controls.Add(Me.btnPower)
        Me.Panel1.Controls.Add(Me.btnSub)
        Me.Panel1.Controls.Add(Me.btnSqrt)
        Me.Panel1.Controls.Add(Me.btnNum3)
        Me.Panel1.Controls.Add(Me.btnNum2)
        Me.Panel1.Controls.Add(Me.btnNum1)
        Me.Panel1.Controls.Add(Me.btnClearEntry)
        Me.Panel1.Controls.Add(Me.btnBitSR)
        Me.Panel1.Controls.Add(Me.btnMul)
        Me.Panel1.Controls.Add(Me.btnPerc)
        Me.Panel1.Controls.Add(Me.btnNum6)
        Me.Panel1.Controls.Add(Me.btnNum5)
        Me.Panel1.Controls.Add(Me.btnNum4)
        Me.Panel1.Controls.Add(Me.btnPlusMn)
        Me.Panel1.Controls.Add(Me.btnBitSL)
        Me.Panel1.Controls.Add(Me.btnDiv)
        Me.Panel1.Controls.Add(Me.btnInt)
        Me.Panel1.Controls.Add(Me.btnNum9)
        Me.Panel1.Controls.Add(Me.btnNum8)
        Me.Panel1.Controls.Add(Me.btnNum7)
        Me.Panel1.Controls.Add(Me.btnMRead)
        Me.Panel1.Controls.Add(Me.btnQuot)
        Me.Panel1.Controls.Add(Me.btnMod)
        Me.Panel1.Controls.Add(Me.btnAveM)
        Me.Panel1.Controls.Add(Me.btnMSub)
        Me.Panel1.Controls.Add(Me.btnMAdd)
        Me.Panel1.Controls.Add(Me.btnMSet)
        Me.Panel1.Controls.Add(Me.btnMClear)
        Me.Panel1.Location = New System.Drawing.Point(9, 94)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(448, 202)
        Me.Panel1.TabIndex = 7
        '
        'btnExp
        '
        Me.btnExp.Location = New System.Drawing.Point(386, 245)
        Me.btnExp.Name = "btnExp"
        Me.btnExp.Size = New System.Drawing.Size(60, 36)
        Me.btnExp.TabIndex = 48
        Me.btnExp.Text = "eⁿ"
        Me.btnExp.UseVisualStyleBackColor = True
        '
        'btnTan
        '
        Me.btnTan.Location = New System.Drawing.Point(322, 245)
        Me.btnTan.Name = "btnTan"
        Me.btnTan.Size = New System.Drawing.Size(60, 36)
        Me.btnTan.TabIndex = 47
        Me.btnTan.Text = "tan"
        Me.btnTan.UseVisualStyleBackColor = True
        '
        'BtnCos
        '
        Me.BtnCos.Location = New System.Drawing.Point(256, 245)
        Me.BtnCos.Name = "BtnCos"
        Me.BtnCos.Size = New System.Drawing.Size(62, 36)
        Me.BtnCos.TabIndex = 46
        Me.BtnCos.Text = "cos"
        Me.BtnCos.UseVisualStyleBackColor = True
        '
        'btnSin
        '
        Me.btnSin.Location = New System.Drawing.Point(192, 245)
        Me.btnSin.Name = "btnSin"
        Me.btnSin.Size = New System.Drawing.Size(60, 36)
        Me.btnSin.TabIndex = 45
        Me.btnSin.Text = "sin"
        Me.btnSin.UseVisualStyleBackColor = True
        '
        'btnMultInv
        '
        Me.btnMultInv.Location = New System.Drawing.Point(128, 245)
        Me.btnMultInv.Name = "btnMultInv"
        Me.btnMultInv.Size = New System.Drawing.Size(60, 36)
        Me.btnMultInv.TabIndex = 44
        Me.btnMultInv.Text = "1 / x"
        Me.btnMultInv.UseVisualStyleBackColor = True
        '
        'btnPi
        '
        Me.btnPi.Location = New System.Drawing.Point(64, 245)
        Me.btnPi.Name = "btnPi"
        Me.btnPi.Size = New System.Drawing.Size(60, 36)
        Me.btnPi.TabIndex = 43
        Me.btnPi.Text = "π"
        Me.btnPi.UseVisualStyleBackColor = True
        '
        'btnFact
        '
        Me.btnFact.Location = New System.Drawing.Point(2, 245)
        Me.btnFact.Name = "btnFact"
        Me.btnFact.Size = New System.Drawing.Size(60, 36)
        Me.btnFact.TabIndex = 42
        Me.btnFact.Text = "x!"
        Me.btnFact.UseVisualStyleBackColor = True
        '
        'btnSq
        '
        Me.btnSq.Location = New System.Drawing.Point(386, 205)
        Me.btnSq.Name = "btnSq"
        Me.btnSq.Size = New System.Drawing.Size(60, 36)
        Me.btnSq.TabIndex = 41
        Me.btnSq.Text = "x²"
        Me.btnSq.UseVisualStyleBackColor = True
        '
        'btnNumF
        '
        Me.btnNumF.Location = New System.Drawing.Point(322, 205)
        Me.btnNumF.Name = "btnNumF"
        Me.btnNumF.Size = New System.Drawing.Size(60, 36)
        Me.btnNumF.TabIndex = 40
        Me.btnNumF.Text = "F"
        Me.btnNumF.UseVisualStyleBackColor = True
        '
        'btnNumE
        '
        Me.btnNumE.Location = New System.Drawing.Point(256, 205)
        Me.btnNumE.Name = "btnNumE"
        Me.btnNumE.Size = New System.Drawing.Size(62, 36)
        Me.btnNumE.TabIndex = 39
        Me.btnNumE.Text = "E"
        Me.btnNumE.UseVisualStyleBackColor = True
        '
        'btnNumD
        '
        Me.btnNumD.Location = New System.Drawing.Point(192, 205)
        Me.btnNumD.Name = "btnNumD"
        Me.btnNumD.Size = New System.Drawing.Size(60, 36)
        Me.btnNumD.TabIndex = 38
        Me.btnNumD.Text = "D"
        Me.btnNumD.UseVisualStyleBackColor = True
        '
        'btnNumC
        '
        Me.btnNumC.Location = New System.Drawing.Point(128, 205)
        Me.btnNumC.Name = "btnNumC"
        Me.btnNumC.Size = New System.Drawing.Size(60, 36)
        Me.btnNumC.TabIndex = 37
        Me.btnNumC.Text = "C"
        Me.btnNumC.UseVisualStyleBackColor = True
        '
        'btnNumB
        '
        Me.btnNumB.Location = New System.Drawing.Point(64, 205)
        Me.btnNumB.Name = "btnNumB"
        Me.btnNumB.Size = New System.Drawing.Size(60, 36)
        Me.btnNumB.TabIndex = 36
        Me.btnNumB.Text = "B"
        Me.btnNumB.UseVisualStyleBackColor = True
        '
        'btnNumA
        '
        Me.btnNumA.Location = New System.Drawing.Point(2, 205)
        Me.btnNumA.Name = "btnNumA"
        Me.btnNumA.Size = New System.Drawing.Size(60, 36)
        Me.btnNumA.TabIndex = 35
        Me.btnNumA.Text = "A"
        Me.btnNumA.UseVisualStyleBackColor = True
        '
        'btnBksp
        '
        Me.btnBksp.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBksp.Location = New System.Drawing.Point(386, 163)
        Me.btnBksp.Name = "btnBksp"
        Me.btnBksp.Size = New System.Drawing.Size(60, 36)
        Me.btnBksp.TabIndex = 34
        Me.btnBksp.Text = "←"
        Me.btnBksp.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Location = New System.Drawing.Point(322, 163)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(60, 36)
        Me.btnAdd.TabIndex = 33
        Me.btnAdd.Text = "＋"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnEqual
        '
        Me.btnEqual.Location = New System.Drawing.Point(192, 163)
        Me.btnEqual.Name = "btnEqual"
        Me.btnEqual.Size = New System.Drawing.Size(126, 36)
        Me.btnEqual.TabIndex = 32
        Me.btnEqual.Text = "="
        Me.btnEqual.UseVisualStyleBackColor = True
        '
        'btnDecPt
        '
        Me.btnDecPt.Font = New System.Drawing.Font("Segoe UI Variable Small Semibol", 15.0!, System.Drawing.FontStyle.Bold)
        Me.btnDecPt.Location = New System.Drawing.Point(128, 163)
        Me.btnDecPt.Name = "btnDecPt"
        Me.btnDecPt.Size = New System.Drawing.Size(60, 36)
        Me.btnDecPt.TabIndex = 30
        Me.btnDecPt.Text = "."
        Me.btnDecPt.UseVisualStyleBackColor = True
        '
        'btnNum0
        '
        Me.btnNum0.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum0.Location = New System.Drawing.Point(64, 163)
        Me.btnNum0.Name = "btnNum0"
        Me.btnNum0.Size = New System.Drawing.Size(60, 36)
        Me.btnNum0.TabIndex = 29
        Me.btnNum0.Text = "0"
        Me.btnNum0.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(2, 163)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(60, 36)
        Me.btnClear.TabIndex = 28
        Me.btnClear.Text = "C"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnPower
        '
        Me.btnPower.Location = New System.Drawing.Point(386, 123)
        Me.btnPower.Name = "btnPower"
        Me.btnPower.Size = New System.Drawing.Size(60, 36)
        Me.btnPower.TabIndex = 27
        Me.btnPower.Text = "xⁿ"
        Me.btnPower.UseVisualStyleBackColor = True
        '
        'btnSub
        '
        Me.btnSub.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnSub.Location = New System.Drawing.Point(322, 123)
        Me.btnSub.Name = "btnSub"
        Me.btnSub.Size = New System.Drawing.Size(60, 36)
        Me.btnSub.TabIndex = 26
        Me.btnSub.Text = "－"
        Me.btnSub.UseVisualStyleBackColor = True
        '
        'btnSqrt
        '
        Me.btnSqrt.Location = New System.Drawing.Point(256, 123)
        Me.btnSqrt.Name = "btnSqrt"
        Me.btnSqrt.Size = New System.Drawing.Size(62, 36)
        Me.btnSqrt.TabIndex = 25
        Me.btnSqrt.Text = "sqrt"
        Me.btnSqrt.UseVisualStyleBackColor = True
        '
        'btnNum3
        '
        Me.btnNum3.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum3.Location = New System.Drawing.Point(192, 123)
        Me.btnNum3.Name = "btnNum3"
        Me.btnNum3.Size = New System.Drawing.Size(60, 36)
        Me.btnNum3.TabIndex = 24
        Me.btnNum3.Text = "3"
        Me.btnNum3.UseVisualStyleBackColor = True
        '
        'btnNum2
        '
        Me.btnNum2.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum2.Location = New System.Drawing.Point(128, 123)
        Me.btnNum2.Name = "btnNum2"
        Me.btnNum2.Size = New System.Drawing.Size(60, 36)
        Me.btnNum2.TabIndex = 23
        Me.btnNum2.Text = "2"
        Me.btnNum2.UseVisualStyleBackColor = True
        '
        'btnNum1
        '
        Me.btnNum1.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum1.Location = New System.Drawing.Point(64, 123)
        Me.btnNum1.Name = "btnNum1"
        Me.btnNum1.Size = New System.Drawing.Size(60, 36)
        Me.btnNum1.TabIndex = 22
        Me.btnNum1.Text = "1"
        Me.btnNum1.UseVisualStyleBackColor = True
        '
        'btnClearEntry
        '
        Me.btnClearEntry.Location = New System.Drawing.Point(2, 123)
        Me.btnClearEntry.Name = "btnClearEntry"
        Me.btnClearEntry.Size = New System.Drawing.Size(60, 36)
        Me.btnClearEntry.TabIndex = 21
        Me.btnClearEntry.Text = "CE"
        Me.btnClearEntry.UseVisualStyleBackColor = True
        '
        'btnBitSR
        '
        Me.btnBitSR.Location = New System.Drawing.Point(386, 83)
        Me.btnBitSR.Name = "btnBitSR"
        Me.btnBitSR.Size = New System.Drawing.Size(60, 36)
        Me.btnBitSR.TabIndex = 20
        Me.btnBitSR.Text = ">>"
        Me.btnBitSR.UseVisualStyleBackColor = True
        '
        'btnMul
        '
        Me.btnMul.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMul.Location = New System.Drawing.Point(322, 83)
        Me.btnMul.Name = "btnMul"
        Me.btnMul.Size = New System.Drawing.Size(60, 36)
        Me.btnMul.TabIndex = 19
        Me.btnMul.Text = "×"
        Me.btnMul.UseVisualStyleBackColor = True
        '
        'btnPerc
        '
        Me.btnPerc.Location = New System.Drawing.Point(256, 83)
        Me.btnPerc.Name = "btnPerc"
        Me.btnPerc.Size = New System.Drawing.Size(62, 36)
        Me.btnPerc.TabIndex = 18
        Me.btnPerc.Text = "%"
        Me.btnPerc.UseVisualStyleBackColor = True
        '
        'btnNum6
        '
        Me.btnNum6.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum6.Location = New System.Drawing.Point(192, 83)
        Me.btnNum6.Name = "btnNum6"
        Me.btnNum6.Size = New System.Drawing.Size(60, 36)
        Me.btnNum6.TabIndex = 17
        Me.btnNum6.Text = "6"
        Me.btnNum6.UseVisualStyleBackColor = True
        '
        'btnNum5
        '
        Me.btnNum5.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum5.Location = New System.Drawing.Point(128, 83)
        Me.btnNum5.Name = "btnNum5"
        Me.btnNum5.Size = New System.Drawing.Size(60, 36)
        Me.btnNum5.TabIndex = 16
        Me.btnNum5.Text = "5"
        Me.btnNum5.UseVisualStyleBackColor = True
        '
        'btnNum4
        '
        Me.btnNum4.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum4.Location = New System.Drawing.Point(64, 83)
        Me.btnNum4.Name = "btnNum4"
        Me.btnNum4.Size = New System.Drawing.Size(60, 36)
        Me.btnNum4.TabIndex = 15
        Me.btnNum4.Text = "4"
        Me.btnNum4.UseVisualStyleBackColor = True
        '
        'btnPlusMn
        '
        Me.btnPlusMn.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnPlusMn.Location = New System.Drawing.Point(2, 83)
        Me.btnPlusMn.Name = "btnPlusMn"
        Me.btnPlusMn.Size = New System.Drawing.Size(60, 36)
        Me.btnPlusMn.TabIndex = 14
        Me.btnPlusMn.Text = "＋/－"
        Me.btnPlusMn.UseVisualStyleBackColor = True
        '
        'btnBitSL
        '
        Me.btnBitSL.Location = New System.Drawing.Point(386, 43)
        Me.btnBitSL.Name = "btnBitSL"
        Me.btnBitSL.Size = New System.Drawing.Size(60, 36)
        Me.btnBitSL.TabIndex = 13
        Me.btnBitSL.Text = "<<"
        Me.btnBitSL.UseVisualStyleBackColor = True
        '
        'btnDiv
        '
        Me.btnDiv.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiv.Location = New System.Drawing.Point(322, 43)
        Me.btnDiv.Name = "btnDiv"
        Me.btnDiv.Size = New System.Drawing.Size(60, 36)
        Me.btnDiv.TabIndex = 12
        Me.btnDiv.Text = "÷"
        Me.btnDiv.UseVisualStyleBackColor = True
        '
        'btnInt
        '
        Me.btnInt.Location = New System.Drawing.Point(256, 43)
        Me.btnInt.Name = "btnInt"
        Me.btnInt.Size = New System.Drawing.Size(62, 36)
        Me.btnInt.TabIndex = 11
        Me.btnInt.Text = "int"
        Me.btnInt.UseVisualStyleBackColor = True
        '
        'btnNum9
        '
        Me.btnNum9.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum9.Location = New System.Drawing.Point(192, 43)
        Me.btnNum9.Name = "btnNum9"
        Me.btnNum9.Size = New System.Drawing.Size(60, 36)
        Me.btnNum9.TabIndex = 10
        Me.btnNum9.Text = "9"
        Me.btnNum9.UseVisualStyleBackColor = True
        '
        'btnNum8
        '
        Me.btnNum8.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum8.Location = New System.Drawing.Point(128, 43)
        Me.btnNum8.Name = "btnNum8"
        Me.btnNum8.Size = New System.Drawing.Size(60, 36)
        Me.btnNum8.TabIndex = 9
        Me.btnNum8.Text = "8"
        Me.btnNum8.UseVisualStyleBackColor = True
        '
        'btnNum7
        '
        Me.btnNum7.Font = New System.Drawing.Font("Segoe UI Variable Display Semib", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNum7.Location = New System.Drawing.Point(64, 43)
        Me.btnNum7.Name = "btnNum7"
        Me.btnNum7.Size = New System.Drawing.Size(60, 36)
        Me.btnNum7.TabIndex = 8
        Me.btnNum7.Text = "7"
        Me.btnNum7.UseVisualStyleBackColor = True
        '
        'btnMRead
        '
        Me.btnMRead.Location = New System.Drawing.Point(2, 43)
        Me.btnMRead.Name = "btnMRead"
        Me.btnMRead.Size = New System.Drawing.Size(60, 36)
        Me.btnMRead.TabIndex = 7
        Me.btnMRead.Text = "MR"
        Me.btnMRead.UseVisualStyleBackColor = True
        '
        'btnQuot
        '
        Me.btnQuot.Location = New System.Drawing.Point(386, 3)
        Me.btnQuot.Name = "btnQuot"
        Me.btnQuot.Size = New System.Drawing.Size(60, 36)
        Me.btnQuot.TabIndex = 6
        Me.btnQuot.Text = "\"
        Me.btnQuot.UseVisualStyleBackColor = True
        '
        'btnMod
        '
        Me.btnMod.Location = New System.Drawing.Point(322, 3)
        Me.btnMod.Name = "btnMod"
        Me.btnMod.Size = New System.Drawing.Size(60, 36)
        Me.btnMod.TabIndex = 5
        Me.btnMod.Text = "mod"
        Me.btnMod.UseVisualStyleBackColor = True
        '
        'btnAveM
        '
        Me.btnAveM.Font = New System.Drawing.Font("Segoe UI Variable Small Semibol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAveM.Location = New System.Drawing.Point(256, 3)
        Me.btnAveM.Name = "btnAveM"
        Me.btnAveM.Size = New System.Drawing.Size(62, 36)
        Me.btnAveM.TabIndex = 4
        Me.btnAveM.Text = "AVE(M)"
        Me.btnAveM.UseVisualStyleBackColor = True
        '
        'btnMSub
        '
        Me.btnMSub.Font = New System.Drawing.Font("Segoe UI Variable Small Semibol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMSub.Location = New System.Drawing.Point(192, 3)
        Me.btnMSub.Name = "btnMSub"
        Me.btnMSub.Size = New System.Drawing.Size(60, 36)
        Me.btnMSub.TabIndex = 3
        Me.btnMSub.Text = "M-"
        Me.btnMSub.UseVisualStyleBackColor = True
        '
        'btnMAdd
        '
        Me.btnMAdd.Font = New System.Drawing.Font("Segoe UI Variable Small Semibol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMAdd.Location = New System.Drawing.Point(128, 3)
        Me.btnMAdd.Name = "btnMAdd"
        Me.btnMAdd.Size = New System.Drawing.Size(60, 36)
        Me.btnMAdd.TabIndex = 2
        Me.btnMAdd.Text = "M+"
        Me.btnMAdd.UseVisualStyleBackColor = True
        '
        'btnMSet
        '
        Me.btnMSet.Font = New System.Drawing.Font("Segoe UI Variable Small Semibol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMSet.Location = New System.Drawing.Point(64, 3)
        Me.btnMSet.Name = "btnMSet"
        Me.btnMSet.Size = New System.Drawing.Size(60, 36)
        Me.btnMSet.TabIndex = 1
        Me.btnMSet.Text = "MS"
        Me.btnMSet.UseVisualStyleBackColor = True
        '
        'btnMClear
        '
        Me.btnMClear.Font = New System.Drawing.Font("Segoe UI Variable Small Semibol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMClear.Location = New System.Drawing.Point(2, 3)
        Me.btnMClear.Name = "btnMClear"
        Me.btnMClear.Size = New System.Drawing.Size(60, 36)
        Me.btnMClear.TabIndex = 0
        Me.btnMClear.Text = "MC"
        Me.btnMClear.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.AutoSize = False
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 301)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(466, 24)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 8
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Microsoft NeoGothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(306, 19)
        Me.ToolStripStatusLabel1.Text = "계산하시려면 계산 식을 입력하신 후 스페이스 바를 누르세요."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtnBIN)
        Me.GroupBox1.Controls.Add(Me.rbtnOCT)
        Me.GroupBox1.Controls.Add(Me.rbtnDEC)
        Me.GroupBox1.Controls.Add(Me.rbtnHEX)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 89)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(249, 42)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'rbtnBIN
        '
        Me.rbtnBIN.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnBIN.Font = New System.Drawing.Font("Segoe UI Variable Display", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnBIN.Location = New System.Drawing.Point(186, 13)
        Me.rbtnBIN.Name = "rbtnBIN"
        Me.rbtnBIN.Size = New System.Drawing.Size(53, 24)
        Me.rbtnBIN.TabIndex = 3
        Me.rbtnBIN.TabStop = True
        Me.rbtnBIN.Text = "BIN"
        Me.rbtnBIN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnBIN.UseVisualStyleBackColor = True
        '
        'rbtnOCT
        '
        Me.rbtnOCT.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnOCT.Font = New System.Drawing.Font("Segoe UI Variable Display", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnOCT.Location = New System.Drawing.Point(127, 13)
        Me.rbtnOCT.Name = "rbtnOCT"
        Me.rbtnOCT.Size = New System.Drawing.Size(53, 24)
        Me.rbtnOCT.TabIndex = 2
        Me.rbtnOCT.TabStop = True
        Me.rbtnOCT.Text = "OCT"
        Me.rbtnOCT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnOCT.UseVisualStyleBackColor = True
        '
        'rbtnDEC
        '
        Me.rbtnDEC.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnDEC.Font = New System.Drawing.Font("Segoe UI Variable Display", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnDEC.Location = New System.Drawing.Point(68, 13)
        Me.rbtnDEC.Name = "rbtnDEC"
        Me.rbtnDEC.Size = New System.Drawing.Size(53, 24)
        Me.rbtnDEC.TabIndex = 1
        Me.rbtnDEC.TabStop = True
        Me.rbtnDEC.Text = "DEC"
        Me.rbtnDEC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnDEC.UseVisualStyleBackColor = True
        '
        'rbtnHEX
        '
        Me.rbtnHEX.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnHEX.Font = New System.Drawing.Font("Segoe UI Variable Display", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnHEX.Location = New System.Drawing.Point(9, 13)
        Me.rbtnHEX.Name = "rbtnHEX"
        Me.rbtnHEX.Size = New System.Drawing.Size(53, 24)
        Me.rbtnHEX.TabIndex = 0
        Me.rbtnHEX.TabStop = True
        Me.rbtnHEX.Text = "HEX"
        Me.rbtnHEX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnHEX.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtnGRAD)
        Me.GroupBox2.Controls.Add(Me.rbtnRAD)
        Me.GroupBox2.Controls.Add(Me.rbtnDEG)
        Me.GroupBox2.Location = New System.Drawing.Point(268, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(186, 42)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'rbtnGRAD
        '
        Me.rbtnGRAD.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnGRAD.Font = New System.Drawing.Font("Segoe UI Variable Display", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnGRAD.Location = New System.Drawing.Point(126, 13)
        Me.rbtnGRAD.Name = "rbtnGRAD"
        Me.rbtnGRAD.Size = New System.Drawing.Size(53, 24)
        Me.rbtnGRAD.TabIndex = 6
        Me.rbtnGRAD.TabStop = True
        Me.rbtnGRAD.Text = "GRAD"
        Me.rbtnGRAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnGRAD.UseVisualStyleBackColor = True
        '
        'rbtnRAD
        '
        Me.rbtnRAD.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnRAD.Font = New System.Drawing.Font("Segoe UI Variable Display", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnRAD.Location = New System.Drawing.Point(67, 13)
        Me.rbtnRAD.Name = "rbtnRAD"
        Me.rbtnRAD.Size = New System.Drawing.Size(53, 24)
        Me.rbtnRAD.TabIndex = 5
        Me.rbtnRAD.TabStop = True
        Me.rbtnRAD.Text = "RAD"
        Me.rbtnRAD.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnRAD.UseVisualStyleBackColor = True
        '
        'rbtnDEG
        '
        Me.rbtnDEG.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbtnDEG.Font = New System.Drawing.Font("Segoe UI Variable Display", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtnDEG.Location = New System.Drawing.Point(8, 13)
        Me.rbtnDEG.Name = "rbtnDEG"
        Me.rbtnDEG.Size = New System.Drawing.Size(53, 24)
        Me.rbtnDEG.TabIndex = 4
        Me.rbtnDEG.TabStop = True
        Me.rbtnDEG.Text = "DEG"
        Me.rbtnDEG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtnDEG.UseVisualStyleBackColor = True
        '
        'lblMemory
        '
        Me.lblMemory.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMemory.Location = New System.Drawing.Point(12, 63)
        Me.lblMemory.Name = "lblMemory"
        Me.lblMemory.Size = New System.Drawing.Size(48, 25)
        Me.lblMemory.TabIndex = 11
        Me.lblMemory.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOperator
        '
        Me.lblOperator.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOperator.Location = New System.Drawing.Point(66, 63)
        Me.lblOperator.Name = "lblOperator"
        Me.lblOperator.Size = New System.Drawing.Size(48, 25)
        Me.lblOperator.TabIndex = 12
        Me.lblOperator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MainForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(466, 325)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnEval)
        Me.Controls.Add(Me.txtEval)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblMemory)
        Me.Controls.Add(Me.lblOperator)
        Me.Font = New System.Drawing.Font("Segoe UI Variable Small Semibol", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "계산쟁이"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
