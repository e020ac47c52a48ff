Imports System.Runtime.InteropServices
Imports System.Management
Imports System.Globalization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ' PC, OS, 빌드 정보
    '############################################################################
    Private ComputerName As String
    Private ComputerManufacturer As String
    Private ComputerModel As String
    Private OSName As String
    Private OSVersion As String
    Private ApplicationVersion As String
    Private ApplicationType As String  '운영체제 타입
    Private SystemType As String
    Private TotalPhysicalMemory As String
    Private WindowsDirectory As String

    Private CPUName As String
    Private NumberOfCores As String  '코어 수
    Private NumberOfLogicalProcessors As String  '논리 프로세서
    Private MaxClockSpeed As String
    '############################################################################

    Private OSCulture As CultureInfo = CultureInfo.InstalledUICulture
    ''' <summary>
    ''' The screen size is read once when the form is built, so later display changes are not seen
    ''' here.
    ''' </summary>
    Dim screenWidth As Integer = Screen.PrimaryScreen.Bounds.Width
    Dim screenHeight As Integer = Screen.PrimaryScreen.Bounds.Height
    Private dpivalue As Double
    ''' <summary>
    ''' The Graphics object is taken in a field initializer, so it runs before InitializeComponent
    ''' in New, which disposes of it once dpiX and dpiY are read.
    ''' </summary>
    Dim g As Graphics = CreateGraphics()

    Dim dpiX = g.DpiX.ToString()
    Dim dpiY = g.DpiY.ToString()

    Public Const FLASHW_STOP As Integer = 0
    Public Const FLASHW_CAPTION As Integer = 1
    Public Const FLASHW_TRAY As Integer = 2
    Public Const FLASHW_ALL As Integer = 3
    Public Const FLASHW_TIMER As Integer = 4
    ''' <summary>
    ''' FLASHW_TIMERNOFG (12) keeps flashing until the window comes to the foreground.
    ''' </summary>
    Public Const FLASHW_TIMERNOFG As Integer = 12

    Public OldValue As Long = 0
    Public CurValue As Long = 0
    Public OldPointPos As Long = 0
    Public CurPointPos As Long = 0
    Public MRefCount As Long = 0
    Public fOldValue As Double = 0 'floating point old value
    Public fCurValue As Double = 0 'floating point cur value
    Public fMValue As Double = 0 ' floating point Memory value
    ''' <summary>
    ''' The converters parse digits as hexadecimal, which limits any base to at most 16.
    ''' </summary>
    Public NumberBase As Integer = 10 'Number base control
    Public Record, b As Object
    Public PointPressed As Boolean = False
    Public State As StateType = StateType.StateNothing
    Public tOperator As OperatorType = OperatorType.OperatorNothing
    Dim FocusHook() As FocusHooker
    Dim PrevColour, RecentColor As Color

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rbtnOCT As RadioButton
    Friend WithEvents rbtnDEC As RadioButton
    Friend WithEvents rbtnHEX As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents rbtnGRAD As RadioButton
    Friend WithEvents rbtnRAD As RadioButton
    Friend WithEvents rbtnDEG As RadioButton
    Friend WithEvents lblMemory As Label
    Friend WithEvents lblOperator As Label

    Public Sub New()
        InitializeComponent()
        g.Dispose()
        If GetType(Form).GetEvent("DpiChanged") IsNot Nothing Then JoinDpiHandlers()
    End Sub

    ''' <summary>
    ''' Mono's Form has no DPI events, and a form whose constructor names them cannot be created
    ''' there, so they are joined here, and only where Form has them.
    ''' </summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Sub JoinDpiHandlers()
        AddHandler DpiChanged, AddressOf MainForm_DpiChanged
        AddHandler DpiChangedAfterParent, AddressOf MainForm_DpiChangedAfterParent
        AddHandler DpiChangedBeforeParent, AddressOf MainForm_DpiChangedBeforeParent
    End Sub

    Public Sub FlashIcon(ByVal Handle As Integer, ByVal Flags As Integer) ' FLASH ICON IN TASK MANAGER
        Dim fInfo As New FrmExcel.FLASHWINFO
        ' FlashWindowEx needs cbSize to hold the structure size before it reads the rest.
        fInfo.cbSize = Runtime.InteropServices.Marshal.SizeOf(fInfo)
        fInfo.hwnd = CType(Handle, IntPtr)
        fInfo.dwFlags = Flags
        ' Flashes are 500 ms apart, and ucount sets the number of flashes.
        fInfo.dwTimeout = 500
        fInfo.ucount = 3

        FlashWindowEx(fInfo)
    End Sub

    Private Declare Function FlashWindowEx Lib "user32.dll" (ByRef pfwi As FrmExcel.FLASHWINFO) _
                  As Integer
    Private Declare Function SetFocus Lib "user32.dll" (ByVal hwnd As Integer) As Integer

    Private Function _ChangeNumberBaseTo10(ByRef sNumber As String, ByVal Base As Integer,
    Optional ByVal bIntPart As Boolean = True) _
    As Double
        ' k starts at zero, so the rightmost integer digit has weight Base^0 and the first
        ' fraction digit has weight Base^-1. An empty string yields 0.
        Dim i, k As Integer
        If bIntPart = True Then
            For i = Len(sNumber) To 1 Step -1
                k = k + 1
                ' Each digit is read as a hexadecimal literal, so 0-9 and A-F both map to their
                ' digit values whatever Base is. For example, "1A" in base 16 gives 1*16 + 10*1 =
                ' 26.
                _ChangeNumberBaseTo10 += CType("&H" & Mid(sNumber, i, 1), Double) * Base ^ (k - 1)
            Next i
        Else
            For i = 1 To Len(sNumber)
                k = k + 1
                ' Fraction digits count from the point outward. For example, "8" in base 16 gives
                ' 8*16^-1 = 0.5, and "01" in base 2 gives 0.25.
                _ChangeNumberBaseTo10 += CType("&H" & Mid(sNumber, i, 1), Double) * Base ^ -k
            Next i
        End If
    End Function

    Private Function ChangeNumberBaseTo10(ByRef sNumber As String, ByVal Base As Integer) As Double

        ' sNumber is ByRef, so the caller's string also loses a trailing point. For example,
        ' "101." in base 2 becomes "101".
        If Strings.Right(sNumber, 1) = "." Then sNumber = Strings.Left(sNumber, Len(sNumber) - 1)
        If Base = 10 Then
            ChangeNumberBaseTo10 = CType(sNumber, Double)
        ElseIf Strings.Left(sNumber, 1) = "-" Then
            ' A minus sign stands before the digits of the magnitude, so "-1A" in base 16 gives -26.
            ChangeNumberBaseTo10 = -ChangeNumberBaseTo10(Mid(sNumber, 2), Base)
        Else
            If InStr(sNumber, ".") = 0 Then
                ChangeNumberBaseTo10 = _ChangeNumberBaseTo10(sNumber, Base)
            Else
                ' The integer and fraction parts are converted separately and added. For example,
                ' "1.1" in base 2 gives 1 + 0.5 = 1.5.
                ChangeNumberBaseTo10 = _ChangeNumberBaseTo10(Split(sNumber, ".", 2)(0), Base) +
                _ChangeNumberBaseTo10(Split(sNumber, ".", 2)(1), Base, False)
            End If
        End If
    End Function

    Private Function _ChangeNumber10ToBase(ByVal dblNum As Double, ByVal Base As Integer,
    Optional ByVal bIntPart As Boolean = True) _
    As String
        ' Many fractions never terminate in another base, for example 0.1 in base 2. The length
        ' check runs after a digit is appended, so at most 13 fraction digits are produced.
        Const MaxLen As Integer = 12
        If bIntPart = True Then
            Do While dblNum >= Base
                _ChangeNumber10ToBase = Hex(dblNum Mod Base) & _ChangeNumber10ToBase
                ' The whole quotient is taken in Double, so a value beyond Long converts too. For
                ' example, 26 in base 16 emits "A" and leaves 1, which the next line prepends to
                ' give "1A".
                dblNum = Int(dblNum / Base)
            Loop
            ' The final quotient is below Base, so it is one more digit. When it is zero it is not
            ' written, which avoids a leading zero.
            If dblNum > 0 Then _ChangeNumber10ToBase = Hex(dblNum) & _ChangeNumber10ToBase
        Else
            ' Multiply by Base and take the whole part as the next digit. For example, 0.5 in base
            ' 2 gives 1.0, so the result is "1" and the remainder becomes 0.
            Do While dblNum > 0
                dblNum *= Base
                If Int(dblNum) <> 0 Then
                    _ChangeNumber10ToBase &= Hex(Int(dblNum))
                    If Len(_ChangeNumber10ToBase) > MaxLen Then Exit Function
                    dblNum -= Int(dblNum)
                Else
                    _ChangeNumber10ToBase &= "0"
                    If Len(_ChangeNumber10ToBase) > MaxLen Then Exit Function
                End If
            Loop
        End If
        ' An input of zero produces no digits in either loop, so it is shown as "0".
        If _ChangeNumber10ToBase = "" Then _ChangeNumber10ToBase = "0"
    End Function

    Private Function ChangeNumber10ToBase(ByVal dblNum As Double, ByVal Base As Integer) As String
        If Base = 10 Then
            ' In base 10 the Double is converted to text directly, without the digit loops.
            ChangeNumber10ToBase = dblNum
        ElseIf dblNum < 0 Then
            ' The digit loops take only positive numbers, so the sign is written before the
            ' digits of the magnitude. For example, -26 in base 16 becomes "-1A".
            ChangeNumber10ToBase = "-" & ChangeNumber10ToBase(-dblNum, Base)
        Else
            If Int(dblNum) = dblNum Then
                ChangeNumber10ToBase = _ChangeNumber10ToBase(dblNum, Base)
            Else
                ' The whole and fraction parts are converted separately. For example, 26.5 in base
                ' 16 becomes "1A" & "." & "8".
                ChangeNumber10ToBase = _ChangeNumber10ToBase(Int(dblNum), Base) & "." &
                _ChangeNumber10ToBase(dblNum - Int(dblNum), Base, False)
            End If
        End If
    End Function

    Private Sub 함수쟁이ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 함수쟁이ToolStripMenuItem.Click
        ' Show does not restore a minimized window, so the state is set to Normal first. Select
        ' then brings the form forward.
        If FrmFunction.WindowState = FormWindowState.Minimized Then
            FrmFunction.WindowState = FormWindowState.Normal
            FrmFunction.Select()
        End If
        FrmFunction.Show()
        FrmFunction.Select()
        ' FLASHW_ALL flashes the caption and the taskbar button as often as FlashIcon's count says.
        ' FLASHW_TIMER would flash on until FLASHW_STOP, which nothing sends.
        FlashIcon(FrmFunction.Handle, FLASHW_ALL)
    End Sub

    Private Sub 통계쟁이ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 통계쟁이ToolStripMenuItem.Click
        If FrmExcel.WindowState = FormWindowState.Minimized Then
            FrmExcel.WindowState = FormWindowState.Normal
            FrmExcel.Select()
        End If

        FrmExcel.Show()
        FrmExcel.Select()
        FlashIcon(FrmExcel.Handle, FLASHW_ALL)
    End Sub

    Private Sub 날짜쟁이ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 날짜쟁이ToolStripMenuItem.Click
        If FrmDate.WindowState = FormWindowState.Minimized Then
            FrmDate.WindowState = FormWindowState.Normal
            FrmDate.Select()
        End If

        FrmDate.Show()
        FrmDate.Select()
        FlashIcon(FrmDate.Handle, FLASHW_ALL)
    End Sub
End Class
