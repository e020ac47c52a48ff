' Collects numbers into ListBox1 from typed entry, clipboard paste, drag and drop, and MainForm's
' current value, and shows one statistic of them in lblResult, chosen by the radio buttons. Every
' path that changes the list ends by calling Calculate, and each radio button calls it when
' checked, so the label follows the list. btnExcel_Click writes the list and the formulas ticked
' in FrmExcelSettings into a new workbook through Excel interop, and Button7 hands the shown
' result back to MainForm. ToolStripStatusLabel1 carries hints and results, and ProgressBar1 goes
' back to Maximum 0 between operations.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.Office.Interop

Public Class FrmExcel
    Dim dpivalue As Double
    ''' <summary>
    ''' These are read while the form is constructed, and the DPI handlers below set them to the
    ''' DPI that the form has after a change. The size expressions convert them to numbers at run
    ''' time. At 144 DPI, 466 * 144 / 96 = 699.
    ''' </summary>
    Dim g As Graphics = Me.CreateGraphics
    Dim dpiX = g.DpiX.ToString
    Dim dpiY = g.DpiY.ToString
    ''' <summary>
    ''' Flashes a window through FlashWindowEx three times (ucount), 500 ms apart (dwTimeout). The
    ''' handle arrives as an Integer and is widened into the IntPtr field. Button7 calls it with
    ''' MainForm.Handle and FLASHW_ALL.
    ''' </summary>
    Public Sub FlashIcon(ByVal Handle As Integer, ByVal Flags As Integer)
        Dim i As New FLASHWINFO
        ' The API reads cbSize to learn the structure's size. Marshal.SizeOf gives the unmanaged
        ' size: 20 bytes in a 32-bit process, and 32 in a 64-bit one, where the IntPtr is aligned
        ' to 8 and the end is padded.
        i.cbSize = Marshal.SizeOf(i)
        i.hwnd = Handle
        i.dwFlags = Flags
        i.dwTimeout = 500
        i.ucount = 3
        FlashWindowEx(i)
    End Sub
    Private MicrosoftExcel As Microsoft.Office.Interop.Excel.Application
    Private DeletedItems As Integer
    Private listBoxStartCount As Integer
    Private listBoxEndCount As Integer
    Public Const FLASHW_STOP As Integer = &H0
    Public Const FLASHW_CAPTION As Integer = &H1
    Public Const FLASHW_TRAY As Integer = &H2
    ''' <summary>
    ''' Combining caption (1) and tray (2) gives 3, so both the title bar and the taskbar button
    ''' flash.
    ''' </summary>
    Public Const FLASHW_ALL As Integer = (FLASHW_CAPTION Or FLASHW_TRAY)
    Public Const FLASHW_TIMER As Integer = &H4
    Public Const FLASHW_TIMERNOFG As Integer = &HC
    Protected Data As ArrayList
    ''' <summary>
    ''' The fields follow the order of the Win32 FLASHWINFO structure. A VB Structure is laid out
    ''' sequentially by default, so reordering these fields would change what the API reads.
    ''' </summary>
    Public Structure FLASHWINFO
        Public cbSize As Integer
        Public hwnd As IntPtr
        Public dwFlags As Integer
        Public ucount As Integer
        Public dwTimeout As Integer
    End Structure
    ''' <summary>
    ''' ByRef passes FlashWindowEx a pointer to the marshalled structure, which is the form the API
    ''' takes.
    ''' </summary>
    Private Declare Function FlashWindowEx Lib "user32.dll" Alias "FlashWindowEx" (ByRef pfwi As FLASHWINFO) As Integer

    Private Declare Function SetFocus Lib "user32.dll" (ByVal hwnd As Integer) As Integer

    Public Sub New()
        InitializeComponent()
        ' g is needed only by the dpiX and dpiY initializers, and field initializers have already
        ' run before this body, so the Graphics can be released here.
        g.Dispose()
        If GetType(Form).GetEvent("DpiChanged") IsNot Nothing Then JoinDpiHandlers()
    End Sub

    ''' <summary>
    ''' The DPI events are joined only where Form has them; Mono's has none, and naming them in
    ''' the constructor would keep the form from being created there.
    ''' </summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Private Sub JoinDpiHandlers()
        AddHandler DpiChanged, AddressOf FrmExcel_DpiChanged
        AddHandler DpiChangedAfterParent, AddressOf FrmExcel_DpiChangedAfterParent
        AddHandler DpiChangedBeforeParent, AddressOf FrmExcel_DpiChangedBeforeParent
    End Sub

    ''' <summary>
    ''' Sizes are written in 96-DPI units and scaled by dpiX/96 or dpiY/96. At 120 DPI the 466-pixel
    ''' progress bar works out to 582.5, which the Integer conversion for Size rounds to even,
    ''' giving 582.
    ''' </summary>
    Private Sub FrmExcel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        dpivalue = dpicalc(Me, 100)
        ProgressBar1.Size = New Size((466 * dpiX / 96), (5 * dpiY / 96))
        ToolStripStatusLabel1.Size = New Size(290 * dpiX / 96, 19 * dpiY / 96)
        ToolStripStatusLabel2.Size = New Size(174 * dpiX / 96, 19 * dpiY / 96)
        ListBox1.Size = New Size(309 * CDbl(dpiX / 96), 157 * CDbl(dpiY / 96))
        ' The form is centred on the primary screen using its current Width and Height. On a
        ' 1920-wide screen a 601-wide form gives w_ = 1319, and 1319 / 2 = 659.5 converts to 660
        ' for the Point.
        Dim w = Screen.PrimaryScreen.Bounds.Width
        Dim h = Screen.PrimaryScreen.Bounds.Height
        Dim w_ = w - Width
        Dim h_ = h - Height
        Me.Location = New Point(w_ / 2, h_ / 2)
        ' The list starts empty with nothing selected, so Delete and invert-selection stay off
        ' until ListBox1_SelectedIndexChanged turns them on.
        btnDelete.Enabled = False
        btnInvSelect.Enabled = False
        ' The title starts as the placeholder that txtDataTitle_Enter clears and the Leave
        ' handlers put back. Those handlers compare against this exact text.
        txtDataTitle.Text = "제목 없는 데이터"
        ModifyProgressBarColor.SetState(ProgressBar1, 2)
        listBoxStartCount = 0
    End Sub

    ''' <summary>
    ''' The three DPI handlers do the same work. DeviceDpi replaces the string read at construction
    ''' with the current DPI as a number. Both axes take that one value, so horizontal and vertical
    ''' scaling stay equal. ProgressBar1 keeps the size Load gave it.
    ''' </summary>
    Private Sub FrmExcel_DpiChanged(sender As Object, e As DpiChangedEventArgs)
        dpivalue = dpicalc(Me, 100)
        dpiX = DeviceDpi
        dpiY = DeviceDpi
        ToolStripStatusLabel1.Size = New Size(290 * dpiX / 96, 19 * dpiY / 96)
        ToolStripStatusLabel2.Size = New Size(174 * dpiX / 96, 19 * dpiY / 96)
        ListBox1.Size = New Size(309 * CDbl(dpiX / 96), 156 * CDbl(dpiY / 96))
    End Sub

    ''' <summary>
    ''' Same recalculation as FrmExcel_DpiChanged, for a DPI change that reaches the form after its
    ''' parent's.
    ''' </summary>
    Private Sub FrmExcel_DpiChangedAfterParent(sender As Object, e As EventArgs)
        dpivalue = dpicalc(Me, 100)
        dpiX = DeviceDpi
        dpiY = DeviceDpi
        ToolStripStatusLabel1.Size = New Size(290 * dpiX / 96, 19 * dpiY / 96)
        ToolStripStatusLabel2.Size = New Size(174 * dpiX / 96, 19 * dpiY / 96)
        ListBox1.Size = New Size(309 * CDbl(dpiX / 96), 156 * CDbl(dpiY / 96))
    End Sub

    ''' <summary>
    ''' Same recalculation again, for the notice raised before the parent's DPI change.
    ''' </summary>
    Private Sub FrmExcel_DpiChangedBeforeParent(sender As Object, e As EventArgs)
        dpivalue = dpicalc(Me, 100)
        dpiX = DeviceDpi
        dpiY = DeviceDpi
        ToolStripStatusLabel1.Size = New Size(290 * dpiX / 96, 19 * dpiY / 96)
        ToolStripStatusLabel2.Size = New Size(174 * dpiX / 96, 19 * dpiY / 96)
        ListBox1.Size = New Size(309 * CDbl(dpiX / 96), 156 * CDbl(dpiY / 96))
    End Sub

    ''' <summary>
    ''' CDbl reads the whole text, thousands separators included, as IsNumeric does: the button is
    ''' only enabled for numeric text (see txtItem_TextChanged). Enter reaches here through
    ''' PerformClick, which does nothing while the button is disabled.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' AutoCompleteCustomSource holds strings, so the Double is turned back into text. Typing
        ' "1,000" offers "1000" in later suggestions.
        txtItem.AutoCompleteCustomSource.Add(CDbl(txtItem.Text))
        ' Items are stored as Double, not as the typed text. Calculate does arithmetic on them,
        ' and the copy and drag code reads them with Cast(Of Double).
        ListBox1.Items.Add(CDbl(txtItem.Text))
        ' Scrolls so the newly added last item is in view.
        ListBox1.TopIndex = ListBox1.Items.Count - 1
        ToolStripStatusLabel1.Text = ("'" & CDbl(txtItem.Text) & "' 항목이 추가되었습니다.")
        ' Clearing the text raises txtItem_TextChanged, which disables btnAdd until another number
        ' is typed.
        txtItem.Text = Nothing
        ' Maximum 0 with Value 0 is the idle state this form gives ProgressBar1 after each action.
        ProgressBar1.Maximum = 0
        ProgressBar1.Value = 0
        Calculate()
    End Sub


    ''' <summary>
    ''' Sorts list in place between the indices min and max, using quicksort with a random pivot.
    ''' The pivot value is held aside, and its slot is filled from list(min), which leaves a hole at
    ''' left. The right scan fills that hole with a smaller value; then the left scan fills the new
    ''' hole at right with a value at least the pivot. When the scans meet, the pivot goes into the
    ''' last hole, which is its sorted place. Median and mode both sort through here.
    ''' </summary>
    Sub Quicksort(list() As Double, min As Integer,
              max As Integer)
        Dim rnd As New Random
        If min < max Then
            Dim pivot_index As Integer =
            rnd.Next(min, max + 1)
            Dim pivot_value As Double =
            list(pivot_index)
            ' Worked trace of [3, 1, 2] with pivot index 2. The list becomes [3, 1, 3]. The right
            ' scan stops at the 1 and moves it to index 0, giving [1, 1, 3]. The left scan reaches
            ' index 2 and passes right, so left is set to 1 and the pivot 2 goes there, giving [1,
            ' 2, 3].
            list(pivot_index) = list(min)
            Dim left As Integer = min
            Dim right As Integer = max
            Do
                ' Values equal to the pivot stay on the right. The right <= left test stops the
                ' scan at the hole, so a run of equal values cannot push right below left.
                While list(right) >= pivot_value
                    right -= 1
                    If right <= left Then Exit While
                End While
                If right <= left Then
                    list(left) = pivot_value
                    Exit Do
                End If
                list(left) = list(right)
                left += 1
                While (list(left) < pivot_value)
                    left += 1
                    If left >= right Then Exit While
                End While
                If left >= right Then
                    left = right
                    list(right) = pivot_value
                    Exit Do
                End If
                list(right) = list(left)
            Loop
            ' The pivot at left is in its final place, so both recursive calls exclude it. A range
            ' of one or zero items fails min < max and returns at once.
            Quicksort(list, min, left - 1)
            Quicksort(list, left + 1, max)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the statistic of the checked radio button over every item in ListBox1. It writes
    ''' "통계 결과 : " followed by the number, or by NaN, 0 or Overflow, into lblResult, and refreshes
    ''' the item count in ToolStripStatusLabel2. Each branch reads ListBox1.Items directly, so the
    ''' items must be numeric; every add path in this form stores a Double.
    ''' </summary>
    Public Sub Calculate()
        ToolStripStatusLabel2.Text = "총 데이터 개수 : " & ListBox1.Items.Count.ToString
        listBoxStartCount = ListBox1.Items.Count
        listBoxEndCount = 0

        If rbtnSUM.Checked = True Then
            Dim fSum = 0.0#
            For i = 0 To (ListBox1.Items.Count - 1)
                ' Items(i) is an Object, so the addition is late bound; with Double items it is a
                ' plain Double sum. An empty list leaves fSum at 0.
                fSum += ListBox1.Items(i)
            Next

            lblResult.Text = "통계 결과 : " & fSum
        ElseIf rbtnAve.Checked = True Then
            Dim i As Integer
            Dim fSum = 0.0#
            For i = 0 To (ListBox1.Items.Count - 1)
                fSum += ListBox1.Items(i)
            Next
            ' Example: 2, 4, 9 gives 15 / 3 = 5. On an empty list this is 0.0 / 0, which yields
            ' NaN rather than an exception, and the check below then overwrites the label with 0.
            lblResult.Text = "통계 결과 : " & fSum / ListBox1.Items.Count
            If ListBox1.Items.Count = 0 Then
                lblResult.Text = "통계 결과 : 0"
                Exit Sub
            End If

        ElseIf rbtnGeoMean.Checked = True Then
            Dim i As Integer
            Dim fSum = 1.0#
            For i = 0 To (ListBox1.Items.Count - 1)
                fSum *= ListBox1.Items(i)
            Next
            ' The root is taken of the absolute product and the sign is put back, so an odd count
            ' of negatives still gives a real result. For example, -8, 1, 1 gives -(8 ^ (1/3)) =
            ' -2, up to rounding, and 2, 8 gives 16 ^ 0.5 = 4.
            lblResult.Text = "통계 결과 : " & Math.Sign(fSum) * Math.Pow(Math.Abs(fSum), 1 / ListBox1.Items.Count)
            ' As with the average, the empty case is checked only after the label is written, so
            ' the text above is replaced with 0.
            If ListBox1.Items.Count = 0 Then
                lblResult.Text = "통계 결과 : 0"
                Exit Sub
            End If

        ElseIf rbtnHarmMean.Checked = True Then
            Dim i As Integer
            Dim m As Integer
            Dim n As Double
            Dim curValue As Double
            m = ListBox1.Items.Count
            n = 0.0#
            For i = 0 To (ListBox1.Items.Count - 1)
                curValue = ListBox1.Items(i)
                ' Each item adds its reciprocal. A 0 item makes 1 / curValue Infinity, so n
                ' becomes Infinity and the result shown is 0.
                n += 1 / curValue
            Next
            ' 1 / ((1 / m) * n) equals m / n. For 1, 2, 4, n = 1.75 and the result is 3 / 1.75 ≈
            ' 1.714. With no items the value is NaN, and the check below writes that as text.
            lblResult.Text = "통계 결과 : " & (1 / ((1 / m) * n))
            If ListBox1.Items.Count = 0 Then
                lblResult.Text = "통계 결과 : NaN"
                Exit Sub
            End If

        ElseIf rbtnSTDev.Checked = True Then
            Dim i As Integer
            Dim fSum = (0.0#)
            Dim iSum = (0.0#)
            Dim curValue As Double
            For i = 0 To (ListBox1.Items.Count - 1)
                curValue = ListBox1.Items(i)
                ' fSum gathers n times the sum of squares, and iSum gathers the plain sum, which
                ' is squared after the loop. (fSum - iSum) / (n(n - 1)) is then the sample
                ' variance by the one-pass formula. For 2, 4: fSum = 2 * 20 = 40, iSum = 6 ^ 2 =
                ' 36, and (40 - 36) / (2 * 1) = 2, whose square root is about 1.414.
                fSum += ListBox1.Items.Count * curValue ^ 2
                iSum += curValue
            Next
            iSum = iSum ^ 2
            Try
                Dim b As Double
                ' b is a Double from the start, so n * (n - 1) is a floating product. With one
                ' item, b is 0 and the numerator is 0, so the quotient is 0 / 0 = NaN.
                b = ListBox1.Items.Count
                b = b * (ListBox1.Items.Count - 1)
                Dim v = Math.Sqrt((fSum - iSum) / (b))
                lblResult.Text = "통계 결과 : " + CStr(v)
            Catch ex As OverflowException
                lblResult.Text = "통계 결과 : Overflow"
            End Try

        ElseIf rbtnSTDevP.Checked = True Then
            Dim i As Integer
            Dim fSum = (0.0#)
            Dim iSum = (0.0#)
            Dim curValue As Double
            For i = 0 To (ListBox1.Items.Count - 1)
                curValue = ListBox1.Items(i)
                ' Same sums as the sample standard deviation; only the divisor differs.
                fSum += ListBox1.Items.Count * curValue ^ 2
                iSum += curValue
            Next
            iSum = iSum ^ 2
            Try
                Dim b As Double
                b = ListBox1.Items.Count
                ' The population form divides by n * n. For 2, 4 that is 4 / 4 = 1, and the square
                ' root is 1.
                b = b * ListBox1.Items.Count
                Dim v = Math.Sqrt((fSum - iSum) / (b))
                lblResult.Text = "통계 결과 : " + CStr(v)
            Catch ex As OverflowException
                lblResult.Text = "통계 결과 : Overflow"
            End Try

        ElseIf rbtnVar.Checked = True Then
            Dim i As Integer
            Dim fSum = (0.0#)
            Dim iSum = (0.0#)
            Dim curValue As Double
            For i = 0 To (ListBox1.Items.Count - 1)
                curValue = ListBox1.Items(i)
                ' Same sums as the standard deviation branches.
                fSum += ListBox1.Items.Count * curValue ^ 2
                iSum += curValue
            Next
            iSum = iSum ^ 2
            Try
                Dim b As Double
                b = ListBox1.Items.Count
                b = b * (ListBox1.Items.Count - 1)
                Dim v = Math.Sqrt((fSum - iSum) / (b))
                ' The variance is the quotient before the square root, and squaring v gives it
                ' back up to rounding. For 2, 4 the result is about 2.
                lblResult.Text = "통계 결과 : " + CStr(v ^ 2)
            Catch ex As OverflowException
                lblResult.Text = "통계 결과 : Overflow"
            End Try

        ElseIf rbtnVarP.Checked = True Then
            Dim i As Integer
            Dim fSum = (0.0#)
            Dim iSum = (0.0#)
            Dim curValue As Double
            For i = 0 To (ListBox1.Items.Count - 1)
                curValue = ListBox1.Items(i)
                fSum += ListBox1.Items.Count * curValue ^ 2
                iSum += curValue
            Next
            iSum = iSum ^ 2
            Try
                Dim b As Double
                b = ListBox1.Items.Count
                ' Population divisor n * n, so for 2, 4 the variance shown is 1.
                b = b * ListBox1.Items.Count
                Dim v = Math.Sqrt((fSum - iSum) / (b))
                lblResult.Text = "통계 결과 : " + CStr(v ^ 2)
            Catch ex As OverflowException
                lblResult.Text = "통계 결과 : Overflow"
            End Try

        ElseIf rbtnMode.Checked = True Then
            ' newCount holds how often the current mode a occurs. It stays 0 for an empty list,
            ' where the Else writes NaN. It ends at 1 when no value repeats, and the check after
            ' the If then writes NaN.
            Dim newCount As Integer
            If ListBox1.Items.Count <> 0 Then
                Dim curArrNum(0 To ListBox1.Items.Count - 1) As Double
                For i As Integer = 0 To (ListBox1.Items.Count - 1)
                    curArrNum(i) = ListBox1.Items(i)
                Next
                ' Sorting puts equal values next to each other, so each value's occurrences form
                ' one run that a single pass can count.
                Quicksort(curArrNum, 0, (ListBox1.Items.Count - 1))
                Dim a As Double
                a = curArrNum(0)
                newCount = 1
                Dim count As Integer
                count = 0
                Dim curV As Double
                ' a and newCount track the best run so far, and curV and count track the run being
                ' read. A run takes over only when its count passes newCount, so on a tie the
                ' smaller value, sorted first, stays. For example, 1, 1, 2, 2 gives 1, while 1, 2,
                ' 2 gives 2 once the second 2 makes count 2 > 1. After a switch, further items
                ' equal to a add to newCount through the first branch.
                For i As Integer = 1 To UBound(curArrNum)
                    If curArrNum(i) = a Then
                        newCount += 1
                    Else
                        If curV <> curArrNum(i) Then
                            curV = curArrNum(i)
                            count = 0
                        End If
                        count += 1
                        If count > newCount Then
                            a = curV
                            newCount = count
                        End If
                    End If
                Next

                lblResult.Text = "통계 결과 : " & CStr(a)
            Else
                lblResult.Text = "통계 결과 : NaN"
            End If
            If newCount = 1 Then
                lblResult.Text = "통계 결과 : NaN"
            End If

        ElseIf rbtnMin.Checked = True Then
            Dim spLoop As Integer
            Dim v As Double
            Dim minV As Double
            ' Starting at Double.MaxValue lets the first item always replace it. An empty list
            ' shows 0 instead.
            minV = Double.MaxValue
            If ListBox1.Items.Count = 0 Then
                minV = 0.0#
            End If

            For spLoop = 0 To (ListBox1.Items.Count - 1)
                v = ListBox1.Items.Item(spLoop)
                If v < minV Then minV = v
            Next

            lblResult.Text = "통계 결과 : " & minV

        ElseIf rbtnMed.Checked = True Then
            If ListBox1.Items.Count = 0 Then
                lblResult.Text = ("통계 결과 : 0")
                Exit Sub
            End If
            If ListBox1.Items.Count <> 0 Then
                Dim arr(0 To ListBox1.Items.Count - 1) As Double
                Dim i As Integer
                For i = 0 To (ListBox1.Items.Count - 1)
                    arr(i) = ListBox1.Items.Item(i)
                Next
                Quicksort(arr, 0, (ListBox1.Items.Count - 1))
                Dim median As Double
                'Array의 길이가 홀수인 경우
                If arr.Length Mod 2 <> 0 Then
                    ' For an odd length the middle index is GetUpperBound(0) \ 2. Five items have
                    ' an upper bound of 4 and take index 2.
                    lblResult.Text = "통계 결과 : " & arr(arr.GetUpperBound(0) \ 2).ToString
                Else
                    Dim first As Double
                    Dim second As Double
                    'Array의 길이가 짝수(2로 나누어 떨어짐)인 경우 중앙의 2개 값의 평균을 구한다.
                    first = arr(arr.Length \ 2)
                    second = arr((arr.Length \ 2) - 1)
                    median = (first + second) / 2
                    lblResult.Text = "통계 결과 : " & median.ToString
                End If
            End If

        ElseIf rbtnMax.Checked = True Then
            Dim spLoop As Integer
            Dim v As Double
            Dim maxV As Double
            ' Double.MinValue is the most negative finite Double, so any item, negatives included,
            ' replaces it. An empty list shows 0.
            maxV = Double.MinValue
            If ListBox1.Items.Count = 0 Then
                maxV = 0.0#
            End If

            For spLoop = 0 To (ListBox1.Items.Count - 1)
                v = ListBox1.Items.Item(spLoop)
                If v > maxV Then maxV = v
            Next

            lblResult.Text = "통계 결과 : " & maxV

        End If
    End Sub

    Private Sub txtItem_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown
        If e.KeyData = Keys.Enter Then
            ' Enter adds through btnAdd, so the number goes through the same conversion, list
            ' update and recalculation as a click.
            btnAdd.PerformClick()
            ' Suppressing the key press keeps Enter and Escape from also being handled by the
            ' TextBox itself.
            e.SuppressKeyPress = True
        End If

        If e.KeyData = Keys.Escape Then
            ' Clearing ActiveControl takes focus off txtItem, so the single-letter shortcuts in
            ' FrmExcel_KeyDown work again; they are skipped while a text box has focus.
            ActiveControl = Nothing
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub txtItem_TextChanged(sender As Object, e As EventArgs) Handles txtItem.TextChanged
        ' IsNumeric alone decides whether btnAdd can be used. The length test disables the button
        ' for an empty box without calling IsNumeric.
        btnAdd.Enabled = txtItem.TextLength <> 0 AndAlso IsNumeric(txtItem.Text)
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        ' The value from MainForm is added only when it is a finite number, so NaN and both
        ' infinities are dropped. Calculate still runs either way, refreshing the count and the
        ' result.
        If Not Double.IsNaN(MainForm.fCurValue) Then
            If MainForm.fCurValue <> Double.PositiveInfinity AndAlso MainForm.fCurValue <> Double.NegativeInfinity Then
                ' Val returns a Double, so the stored item has the same type as the ones btnAdd
                ' stores.
                ListBox1.Items.Add(Val(MainForm.fCurValue))
                ListBox1.TopIndex = ListBox1.Items.Count - 1
                txtItem.AutoCompleteCustomSource.Add(Val(MainForm.fCurValue))
                ToolStripStatusLabel1.Text = ("'" & Val(MainForm.fCurValue) & "' 항목이 추가되었습니다.")
            End If
        End If
        Calculate()
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Dim i As Integer
        ' The bar follows the indices as they join the selection. Indices already selected are
        ' skipped and do not move it.
        ProgressBar1.Maximum = ListBox1.Items.Count
        For i = 0 To ListBox1.Items.Count - 1
            If ListBox1.SelectedIndices.Contains(i) = False Then
                ListBox1.SelectedIndices.Add(i)
                ProgressBar1.Value = i
            End If
        Next

        ListBox1.Select()

        ' With an empty list nothing was selected and the status keeps its text. Otherwise the
        ' selection count picks the singular or plural wording, and the bar returns to idle.
        If ListBox1.Items.Count <> 0 Then
            If ListBox1.SelectedItems.Count > 1 Then
                ToolStripStatusLabel1.Text = (ListBox1.SelectedItems.Count & " 개의 항목들이 선택되었습니다.")
            ElseIf ListBox1.SelectedItems.Count = 0 Then
                Exit Sub
            Else
                ToolStripStatusLabel1.Text = (ListBox1.SelectedItems.Count & " 개의 항목이 선택되었습니다.")
            End If
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
        End If
    End Sub

    Private Sub btnInvSelect_Click(sender As Object, e As EventArgs) Handles btnInvSelect.Click
        Dim i As Integer
        ProgressBar1.Maximum = ListBox1.Items.Count
        For i = 0 To ListBox1.Items.Count - 1
            ProgressBar1.Value = i
            ' Each index flips: unselected ones are added and selected ones removed. Selecting 1
            ' of 4 therefore leaves the other 3 selected.
            If ListBox1.SelectedIndices.Contains(i) = False Then
                ListBox1.SelectedIndices.Add(i)
            Else
                ListBox1.SelectedIndices.Remove(i)
            End If
        Next

        ListBox1.Select()

        If ListBox1.Items.Count <> 0 Then
            If ListBox1.SelectedItems.Count = 0 Then
                ToolStripStatusLabel1.Text = ("모든 항목이 선택 취소되었습니다.")
            Else
                ToolStripStatusLabel1.Text = ListBox1.SelectedItems.Count & " 개의 항목이 선택되었습니다."
            End If
            ProgressBar1.Maximum = 0
            ProgressBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Writes the list into a new workbook. The title goes into A1 and becomes the sheet name, "데이터
    ''' 목록" goes into B3, and the values run down from B4. A two-column block of the chosen summary
    ''' formulas is placed two columns further right. Any exception ends in the message box in the
    ''' Catch, which quits the hidden Excel.
    ''' </summary>
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' Count2 is the next free row of set1Object, the summary block. The header takes row 0,
        ' and each ticked statistic takes the next row.
        Dim Count2 As Integer

        If ListBox1.Items.Count = 0 Then
            MessageBox.Show("'엑셀로 내보내기' 기능을 이용하시려면" & vbNewLine & "데이터를 한 개 이상 추가하셔야만 합니다.", caption:="통계쟁이", buttons:=MessageBoxButtons.OK, icon:=MessageBoxIcon.Error)
            txtItem.Select()
            Exit Sub
        ElseIf ListBox1.Items.Count > 17175625740 Then
            MessageBox.Show("죄송합니다," & vbNewLine & "데이터가 너무 많아 '엑셀로 내보내기' 기능을 이용하실 수 없습니다.", caption:="통계쟁이", buttons:=MessageBoxButtons.OK, icon:=MessageBoxIcon.Error)
            ListBox1.Select()
            Exit Sub
        Else
            Try
                ' A starts at 3 so the first value lands in row 4, below the title in A1 and the
                ' "데이터 목록" header in B3. B is the current column letter, which GetNextCol moves
                ' on.
                Dim A As Integer = 3
                Dim B As String = "A"
                Dim Count As Integer = 0
                Dim LastCol As String = String.Empty
                ' Holds one flag per statistic, read from the FrmExcelSettings default instance in
                ' the order sum, average, geometric mean, harmonic mean, STDEV, STDEVP, VAR, VARP,
                ' mode, min, median, max. This is also the order of the Select Case below and of
                ' the rows written.
                Dim SetData(11) As Boolean
                SetData(0) = FrmExcelSettings.chbSum.Checked
                SetData(1) = FrmExcelSettings.chbAve.Checked
                SetData(2) = FrmExcelSettings.chbGeoMean.Checked
                SetData(3) = FrmExcelSettings.chbHarMean.Checked
                SetData(4) = FrmExcelSettings.chbSTDev.Checked
                SetData(5) = FrmExcelSettings.chbSTDevP.Checked
                SetData(6) = FrmExcelSettings.chbVar.Checked
                SetData(7) = FrmExcelSettings.chbVarP.Checked
                SetData(8) = FrmExcelSettings.chbMode.Checked
                SetData(9) = FrmExcelSettings.chbMin.Checked
                SetData(10) = FrmExcelSettings.chbMed.Checked
                SetData(11) = FrmExcelSettings.chbMax.Checked
                ' CreateObject starts a new Excel instance, which stays hidden until Visible is
                ' set at the end.
                MicrosoftExcel = DirectCast(CreateObject("Excel.Application"), Microsoft.Office.Interop.Excel.Application)
                MicrosoftExcel.Workbooks.Add()
                ' The new workbook's sheet is found by the name Sheet1, and the title becomes its
                ' name. If that lookup fails, or Excel rejects the title as a sheet name, the
                ' exception ends in the Catch, which quits this Excel.
                MicrosoftExcel.Sheets("Sheet1").Name = txtDataTitle.Text
                MicrosoftExcel.Range("A1").Value = txtDataTitle.Text
                ' Rows 4 through 1048576, the last row of a sheet, hold 1048573 values. Count is 0
                ' exactly when the list has at most 1048573 items (1048573 \ 1048574 = 0), so
                ' those lists fit in column B alone.
                Count = ListBox1.Items.Count \ 1048574
                ProgressBar1.Maximum = 100
                If Count < 1 Then
                    ' Value2 takes a two-dimensional array as rows by columns, so an n-by-1 array
                    ' fills one column in a single assignment instead of one call per cell.
                    Dim SetObject(ListBox1.Items.Count - 1, 0) As Object
                    For Each fObj In ListBox1.Items
                        A = A + 1
                        SetObject(A - 4, 0) = fObj
                        ' A - 3 is the number of values written so far, so the last item sets the
                        ' bar to 100. For 3 items A ends at 6, and the range written is B4:B6.
                        ProgressBar1.Value = (A - 3) / ListBox1.Items.Count * 100
                        ToolStripStatusLabel1.Text = "데이터를 받아오는 중입니다..."
                    Next
                    MicrosoftExcel.Range($"B4:B{A}").Value2 = SetObject
                    ' B becomes "B", the data column. The summary block is placed two columns to
                    ' the right of it.
                    B = GetNextCol(B)
                Else
                    ' Lists too long for one column are split into columns of 1048573 values.
                    ' Chunk i starts at item 1048573 * i and goes into the column after the
                    ' previous one, starting with B.
                    Dim set2Object(1048573, Count - 1) As Object
                    For i = 0 To Count - 1
                        B = GetNextCol(B)
                        A = 1048573 * i
                        For x As Integer = 0 To 1048572
                            set2Object(x, i) = ListBox1.Items(A + x)
                            ProgressBar1.Value = (x + A) / ListBox1.Items.Count * 100
                            ToolStripStatusLabel1.Text = "데이터를 받아오는 중입니다.."
                        Next
                    Next
                    ' Whatever is left after the full columns goes into set3Object and then into
                    ' the next column, starting at row 4. For 1048574 items, Count is 1, column B
                    ' holds the first 1048573, and the one item left goes to C4. LastCol keeps the
                    ' last full column for the formula ranges.
                    A = 1048573 * Count
                    Dim set3Object(ListBox1.Items.Count - A - 1, 0) As Object
                    LastCol = B
                    For i = 0 To ListBox1.Items.Count - A - 1
                        set3Object(i, 0) = ListBox1.Items(A + i)
                        ProgressBar1.Value = (i + A) / ListBox1.Items.Count * 100
                    Next
                    MicrosoftExcel.Range($"B4:{B}1048576").Value2 = set2Object
                    B = GetNextCol(B)
                    MicrosoftExcel.Range($"{B}4:{B}{set3Object.Length + 3}").Value2 = set3Object
                End If
                MicrosoftExcel.Range($"B3").Value2 = "데이터 목록"
                MicrosoftExcel.Range($"B3").VerticalAlignment = Excel.Constants.xlCenter
                MicrosoftExcel.Range($"B3").HorizontalAlignment = Excel.Constants.xlCenter
                ' The summary block is 13 rows by 2 columns: a header row plus room for all 12
                ' statistics. This matches the range {B}3:{next column}15 it is written to, and
                ' rows left unfilled stay as empty cells.
                Dim set1Object(12, 1) As Object
                Dim AdditiveObject As String
                ' AdditiveObject completes the data reference that follows "B4:". One column gives
                ' B4:B6 for three items. Split data gives a union such as B4:B1048576,C4:C4 for
                ' 1048574 items, which SUM, AVERAGE and the others take as two ranges.
                If Count < 1 Then
                    AdditiveObject = $"B{A}"
                Else
                    AdditiveObject = LastCol & "1048576," & B & "4:" & B & (ListBox1.Items.Count - A + 3)
                End If
                ' The "통계 요약" header is written only when at least one statistic is ticked. With
                ' none ticked, the block's first row is blank and nothing else is filled.
                If FrmExcelSettings.chbSum.Checked Or FrmExcelSettings.chbAve.Checked Or FrmExcelSettings.chbGeoMean.Checked Or FrmExcelSettings.chbHarMean.Checked _
                    Or FrmExcelSettings.chbSTDev.Checked Or FrmExcelSettings.chbSTDevP.Checked Or FrmExcelSettings.chbVar.Checked Or FrmExcelSettings.chbVarP.Checked _
                    Or FrmExcelSettings.chbMode.Checked Or FrmExcelSettings.chbMin.Checked Or FrmExcelSettings.chbMed.Checked Or FrmExcelSettings.chbMax.Checked Then
                    set1Object(Count2, 0) = "통계 요약"
                    set1Object(Count2, 1) = ""
                    Count2 += 1
                Else
                    set1Object(Count2, 0) = ""
                    set1Object(Count2, 1) = ""
                    Count2 += 1
                End If
                For I = 0 To 11
                    ToolStripStatusLabel1.Text = "데이터를 연동하는 중입니다..."
                    ' Unticked statistics take no row, so the ticked ones stay contiguous under
                    ' the header.
                    If SetData(I) = True Then
                        Select Case I
                            Case 0
                                ToolStripStatusLabel1.Text = "합계를 계산하는 중입니다..."
                                set1Object(Count2, 0) = "합계"
                                set1Object(Count2, 1) = $"=SUM(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 1
                                ToolStripStatusLabel1.Text = "평균을 계산하는 중입니다..."
                                set1Object(Count2, 0) = "평균"
                                set1Object(Count2, 1) = $"=AVERAGE(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 2
                                ToolStripStatusLabel1.Text = "기하평균을 계산하는 중입니다..."
                                set1Object(Count2, 0) = "기하평균"
                                set1Object(Count2, 1) = $"=GEOMEAN(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 3
                                ToolStripStatusLabel1.Text = "조화평균을 계산하는 중입니다..."
                                set1Object(Count2, 0) = "조화평균"
                                set1Object(Count2, 1) = $"=HARMEAN(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 4
                                ToolStripStatusLabel1.Text = "표준편차 [표본] 를 계산하는 중입니다..."
                                set1Object(Count2, 0) = "표준편차 [표본]"
                                set1Object(Count2, 1) = $"=STDEV(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 5
                                ToolStripStatusLabel1.Text = "표준편차 [모집단] 를 계산하는 중입니다..."
                                set1Object(Count2, 0) = "표준편차 [모집단]"
                                set1Object(Count2, 1) = $"=STDEVP(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 6
                                ToolStripStatusLabel1.Text = "분산 [표본] 를 계산하는 중입니다..."
                                set1Object(Count2, 0) = "분산 [표본]"
                                set1Object(Count2, 1) = $"=VAR(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 7
                                ToolStripStatusLabel1.Text = "분산 [모집단] 를 계산하는 중입니다..."
                                set1Object(Count2, 0) = "분산 [모집단]"
                                set1Object(Count2, 1) = $"=VARP(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 8
                                ToolStripStatusLabel1.Text = "최빈값을 계산하는 중입니다..."
                                set1Object(Count2, 0) = "최빈값"
                                set1Object(Count2, 1) = $"=MODE(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 9
                                ToolStripStatusLabel1.Text = "최소값을 계산하는 중입니다..."
                                set1Object(Count2, 0) = "최소값"
                                set1Object(Count2, 1) = $"=MIN(B4:{AdditiveObject})"
                                Count2 += 1
                            Case 10
                                ToolStripStatusLabel1.Text = "중간값을 계산하는 중입니다..."
                                set1Object(Count2, 0) = "중간값"
                                ' QUARTILE with quart 2 returns the median. Above 1048576 items
                                ' the reference is a comma union, which QUARTILE would read as
                                ' extra arguments. Wrapping it in parentheses, as in
                                ' (B4:B1048576,C4:C…), passes it as one reference.
                                If ListBox1.Items.Count > 1048576 Then
                                    set1Object(Count2, 1) = "=QUARTILE(" & IIf(AdditiveObject.Contains(","), ($"(B4:{AdditiveObject})"), (AdditiveObject)) & ", 2)"
                                Else
                                    set1Object(Count2, 1) = $"=QUARTILE(B4:{AdditiveObject}, 2)"
                                End If
                                Count2 += 1
                            Case 11
                                ToolStripStatusLabel1.Text = "최대값을 계산하는 중입니다..."
                                set1Object(Count2, 0) = "최대값"
                                set1Object(Count2, 1) = $"=MAX(B4:{AdditiveObject})"
                                Count2 += 1
                        End Select
                    End If
                Next
                ProgressBar1.Value = 100
                ToolStripStatusLabel1.Text = "엑셀 파일에 계산 결과를 입력하고 있습니다."
                ' Moving two columns past the last data column leaves one empty column between the
                ' data and the summary. With data in B, the block goes to D3:E15.
                B = GetNextCol(B)
                B = GetNextCol(B)
                MicrosoftExcel.Range($"{B}3").VerticalAlignment = Excel.Constants.xlCenter
                MicrosoftExcel.Range($"{B}3").HorizontalAlignment = Excel.Constants.xlCenter
                MicrosoftExcel.Range($"{B}3:{GetNextCol(B)}15").Value2 = set1Object
                ' Once everything is written, the window is restored and made visible, handing the
                ' running Excel over to the user.
                MicrosoftExcel.WindowState = Excel.XlWindowState.xlNormal
                MicrosoftExcel.Visible = True
                ' The shown workbook is the user's now, so this form lets go of it.
                MicrosoftExcel = Nothing
                ProgressBar1.Value = 0
                ProgressBar1.Maximum = 0
                ToolStripStatusLabel1.Text = "엑셀로 내보내기 작업을 성공적으로 완료했습니다."
            Catch ex As Exception
                MessageBox.Show(ex.Message, caption:="통계쟁이", buttons:=MessageBoxButtons.OK, icon:=MessageBoxIcon.Error)
                ' The Excel that this export started was never shown, so it is quit and released.
                If MicrosoftExcel IsNot Nothing Then MicrosoftExcel.Quit()
                MicrosoftExcel = Nothing
                ' Dropping the field and forcing a collection lets the runtime callable wrapper
                ' release its COM reference, so the Excel process that was told to quit can end.
                GC.Collect()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the spreadsheet column letter that follows fColStr, for names of one to three
    ''' letters. For example, "A" gives "B", "Z" gives "AA", "AZ" gives "BA", "ZZ" gives "AAA", and
    ''' "ABZ" gives "ACA". A trailing Z wraps to A and carries into the letter before it; otherwise
    ''' only the last letter moves up one character code.
    ''' </summary>
    Public Function GetNextCol(ByVal fColStr As String)
        Dim arr As Char() = fColStr.ToArray
        If fColStr.EndsWith("Z") Then
            If fColStr.Length = 1 Then
                ' Appending a space lengthens the array by one, so the carry out of a final Z can
                ' add a letter.
                arr = (fColStr & " ").ToArray
                arr(0) = "A"
                arr(1) = "A"
            ElseIf fColStr.Length = 2 Then
                If fColStr.ElementAt(0) = "Z" Then
                    arr = (fColStr & " ").ToArray
                    arr(0) = "A"
                    arr(1) = "A"
                    arr(2) = "A"
                Else
                    arr(0) = Chr(Asc(arr(0)) + 1)
                    arr(1) = "A"
                End If
            ElseIf fColStr.Length = 3 Then
                ' With three letters ending in Z, a Z in the middle carries into the first letter,
                ' so "AZZ" gives "BAA". Otherwise only the middle letter moves up.
                If fColStr.ElementAt(1) = "Z" Then
                    arr(0) = Chr(Asc(arr(0)) + 1)
                    arr(1) = "A"
                    arr(2) = "A"
                Else
                    arr(1) = Chr(Asc(arr(1)) + 1)
                    arr(2) = "A"
                End If
            End If
        Else
            arr(fColStr.Length - 1) = Chr(Asc(arr(fColStr.Length - 1)) + 1)
        End If
        fColStr = New String(arr)
        Return fColStr
    End Function

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim Enu As System.Collections.IEnumerator
        Enu = ListBox1.SelectedIndices.Cast(Of Integer).OrderByDescending(Function(i) i).ToList().GetEnumerator
        ' The count is taken before removal, because removing items also drops them from the
        ' selection.
        DeletedItems = ListBox1.SelectedItems.Count
        ProgressBar1.Maximum = ListBox1.SelectedItems.Count
        ' Step 1 makes each PerformStep advance the bar by one removed item. Maximum and Step go
        ' back to 0 afterwards.
        ProgressBar1.Step = 1
        ' Removing an item shifts the indices after it, and what stays selected then differs
        ' between runtimes. So the selected indices are taken once, before the loop, and removed
        ' from the highest down, where a removal moves none of the indices still to go.
        While Enu.MoveNext
            ListBox1.Items.RemoveAt(CInt(Enu.Current))
            ProgressBar1.PerformStep()
        End While
        ProgressBar1.Maximum = 0
        ProgressBar1.Step = 0
        If DeletedItems > 1 Then
            ToolStripStatusLabel1.Text = DeletedItems & " 개의 항목들이 삭제되었습니다."
        Else
            ToolStripStatusLabel1.Text = DeletedItems & " 개의 항목이 삭제되었습니다."
        End If
        ' Recalculating after removal keeps lblResult and the total count in line with the shorter
        ' list.
        Calculate()
    End Sub

    Private Sub ListBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListBox1.KeyDown
        ' PerformClick does nothing while btnDelete is disabled, which is whenever nothing is
        ' selected.
        If e.KeyCode = Keys.Delete Then
            btnDelete.PerformClick()
        End If
        If e.KeyCode = Keys.V And e.Control Then
            ' The pattern picks numbers out of any text. A number is an optional sign, then digits
            ' with optional comma groups of exactly three (or nothing when a dot and a digit
            ' follow), then an optional fraction whose exponent needs an explicit sign. So
            ' "1,234.5" yields 1234.5, "-.5" yields -0.5, "1,23" yields 1 and 23, and "3e5" yields
            ' 3 and 5.
            Dim regexp As String = "[+-]?(\d+(,\d{3})*|(?=\.\d))((\.\d+([eE][+-]\d+)?)|)"
            Dim matches As System.Text.RegularExpressions.MatchCollection = _
                        System.Text.RegularExpressions.Regex.Matches( _
                        My.Computer.Clipboard.GetText, regexp)
            ' cursor keeps the count from before the paste, so Items.Count - cursor is the number
            ' of items added. More than 1 picks the plural wording.
            Dim cursor As Integer = ListBox1.Items.Count
            ProgressBar1.Maximum = matches.Count
            ProgressBar1.Step = 1
            For Each _match As Match In matches
                ListBox1.Items.Add(CDbl(_match.Value))
                ListBox1.TopIndex = (ListBox1.Items.Count - 1)
                ProgressBar1.PerformStep()
            Next
            ToolStripStatusLabel1.Text = (ListBox1.Items.Count - cursor &
                ((If(ListBox1.Items.Count - cursor > 1, " 개의 항목들이", " 개의 항목이"))) & " 추가되었습니다.")
            ProgressBar1.Maximum = 0
            ProgressBar1.Step = 0
            Calculate()
        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Delete is enabled only while something is selected, and invert-selection whenever the
        ' list has items. An emptied list sends focus back to txtItem.
        btnDelete.Enabled = (ListBox1.SelectedItems.Count <> 0)
        btnInvSelect.Enabled = (ListBox1.Items.Count <> 0)
        If ListBox1.Items.Count = 0 Then txtItem.Select()
        If ListBox1.SelectedItems.Count <> 0 Then
            ' The Delete caption shows the selection count, for example "삭제 (3)".
            btnDelete.Text = "삭제 (" & ListBox1.SelectedItems.Count & ")"
        Else
            btnDelete.Text = "삭제"
        End If
        If ListBox1.SelectedItems.Count > 1 Then
            ToolStripStatusLabel1.Text = (ListBox1.SelectedItems.Count & " 개의 항목들이 선택되었습니다.")
        ElseIf ListBox1.SelectedItems.Count <> 0 Then
            ToolStripStatusLabel1.Text = (ListBox1.SelectedItems.Count & " 개의 항목이 선택되었습니다.")
        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        ' The three texts that Calculate writes for non-numeric results are refused here, because
        ' the text after the prefix is assigned to MainForm.fCurValue.
        If lblResult.Text = "통계 결과 : #N/A" Then
            MessageBox.Show($"이러한 형식의 값은 이동이 불가능합니다.", caption:="통계쟁이", buttons:=MessageBoxButtons.OK, icon:=MessageBoxIcon.Error)
            Exit Sub
        End If
        If lblResult.Text = "통계 결과 : NaN" Then
            MessageBox.Show($"이러한 형식의 값은 이동이 불가능합니다.", caption:="통계쟁이", buttons:=MessageBoxButtons.OK, icon:=MessageBoxIcon.Error)
            Exit Sub
        End If
        If lblResult.Text = "통계 결과 : Overflow" Then
            MessageBox.Show($"이러한 형식의 값은 이동이 불가능합니다.", caption:="통계쟁이", buttons:=MessageBoxButtons.OK, icon:=MessageBoxIcon.Error)
            Exit Sub
        End If
        ' When MainForm.tOperator is not OperatorNothing, InputNumber(0) runs before the value is
        ' set. Both branches then apply the value, set Record to Nothing, restore and focus
        ' MainForm, and flash it.
        If MainForm.tOperator <> OperatorType.OperatorNothing Then
            MainForm.InputNumber(0)
            ' The prefix "통계 결과 : " is seven characters long, so Mid from position 8 starts at the
            ' space before the number.
            MainForm.fCurValue = Mid(lblResult.Text, 8)
            MainForm.ApplyDouble()
            MainForm.Record = Nothing
            MainForm.WindowState = FormWindowState.Normal
            MainForm.Select()
            ' FLASHW_ALL flashes MainForm's caption and taskbar button three times, as FlashIcon
            ' sets up.
            FlashIcon(MainForm.Handle, FLASHW_ALL)
        Else
            MainForm.fCurValue = Mid(lblResult.Text, 8)
            MainForm.ApplyDouble()
            MainForm.Record = Nothing
            MainForm.WindowState = FormWindowState.Normal
            MainForm.Select()
            FlashIcon(MainForm.Handle, FLASHW_ALL)
        End If
    End Sub

    Private Sub lblResult_MouseDown(sender As Object, e As MouseEventArgs) Handles lblResult.MouseDown
        ' Dragging the label copies only the number. Mid from position 9 skips the seven-character
        ' prefix and the space after it, so "통계 결과 : 12.5" gives "12.5".
        lblResult.DoDragDrop(Mid(lblResult.Text, 9), DragDropEffects.Copy)
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click
        ' ShowDialog blocks until the settings dialog closes. btnExcel_Click later reads its check
        ' boxes through the same default instance.
        FrmExcelSettings.ShowDialog()
    End Sub

    Private Sub FrmExcel_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Single-letter shortcuts apply only when neither text box has focus, so typing a title or
        ' a number is not taken as a command, and not with Ctrl, whose letters run the commands
        ' below. Each Checked change recalculates through the CheckedChanged handlers.
        If Not ActiveControl Is Me.txtItem And Not ActiveControl Is Me.txtDataTitle Then
            If e.KeyCode = Keys.S And Not e.Control Then
                rbtnSUM.Checked = True
            End If
            If e.KeyCode = Keys.A And Not e.Control Then
                rbtnAve.Checked = True
            End If
            If e.KeyCode = Keys.D Then
                rbtnSTDev.Checked = True
            End If
            If e.KeyCode = Keys.P And e.Control Then
                rbtnSTDevP.Checked = True
            End If
            If e.KeyCode = Keys.V And Not e.Control Then
                rbtnVar.Checked = True
            End If
            If e.KeyCode = Keys.V And e.Control Then
                rbtnVarP.Checked = True
            End If
            If e.KeyCode = Keys.G Then
                rbtnGeoMean.Checked = True
            End If
            If e.KeyCode = Keys.H Then
                rbtnHarmMean.Checked = True
            End If
            If e.KeyCode = Keys.M Then
                rbtnMode.Checked = True
            End If
            If e.KeyCode = Keys.I And Not e.Control Then
                rbtnMin.Checked = True
            End If
            If e.KeyCode = Keys.E Then
                rbtnMed.Checked = True
            End If
            If e.KeyCode = Keys.X And Not e.Control Then
                rbtnMax.Checked = True
            End If
            ' Delete here and in ListBox1_KeyDown both go through btnDelete.PerformClick, which
            ' does nothing while nothing is selected.
            If e.KeyCode = Keys.Delete Then
                btnDelete.PerformClick()
            End If
            If e.KeyCode = Keys.Escape Then
                Dim Escloop As Integer
                ' Each selected index is deselected in turn, with the bar showing the index
                ' reached. The bar is reset to idle afterwards.
                For Escloop = 0 To ListBox1.Items.Count - 1
                    If ListBox1.SelectedIndices.Contains(Escloop) Then
                        ListBox1.SelectedIndices.Remove(Escloop)
                        ProgressBar1.Maximum = ListBox1.Items.Count
                        ProgressBar1.Value = Escloop
                    End If

                Next
                ListBox1.Select()
                ToolStripStatusLabel1.Text = ("모든 항목이 선택 취소 되었습니다.")
                ProgressBar1.Maximum = 0
                ProgressBar1.Value = 0
            End If
            ' The Ctrl commands run through PerformClick, so a disabled button, such as
            ' invert-selection on an empty list, ignores its shortcut.
            If e.KeyCode = Keys.L And e.Control Then
                btnLoad.PerformClick()
            End If

            If e.KeyCode = Keys.A And e.Control Then
                btnSelectAll.PerformClick()
            End If

            If e.KeyCode = Keys.S And e.Control Then
                btnSettings.PerformClick()
            End If

            If e.KeyCode = Keys.I And e.Control Then
                btnInvSelect.PerformClick()
            End If

            If e.KeyCode = Keys.X And e.Control Then
                btnExcel.PerformClick()
            End If

            If e.KeyCode = Keys.T And e.Control Then
                Button7.PerformClick()
            End If
            e.SuppressKeyPress = False
        End If
        'Form Control Check

        'List Control Check
        If ActiveControl Is Me.ListBox1 Then
            ' This paste runs only while ListBox1 has focus, with the same pattern and bookkeeping
            ' as ListBox1_KeyDown.
            If e.KeyCode = Keys.V And e.Control Then
                Dim regexp As String = "[+-]?(\d+(,\d{3})*|(?=\.\d))((\.\d+([eE][+-]\d+)?)|)"
                Dim matches As System.Text.RegularExpressions.MatchCollection = _
                            System.Text.RegularExpressions.Regex.Matches( _
                            My.Computer.Clipboard.GetText, regexp)
                Dim cursor As Integer = ListBox1.Items.Count
                ProgressBar1.Maximum = matches.Count
                ProgressBar1.Step = 1
                For Each _match As Match In matches
                    ListBox1.Items.Add(CDbl(_match.Value))
                    ListBox1.TopIndex = (ListBox1.Items.Count - 1)
                    ProgressBar1.PerformStep()
                Next
                ToolStripStatusLabel1.Text = (ListBox1.Items.Count - cursor &
                    ((If(ListBox1.Items.Count - cursor > 1, " 개의 항목들이", " 개의 항목이"))) & " 추가되었습니다.")
                ProgressBar1.Maximum = 0
                ProgressBar1.Step = 0
                Calculate()
            End If

            If e.KeyCode = Keys.C And e.Control Then
                ' Copies the selected values one per line. Cast(Of Double) needs every item to be
                ' a Double, which each add path in this form provides.
                Clipboard.SetText(String.Join(Environment.NewLine, ListBox1.SelectedItems.Cast(Of Double).ToArray()))
            End If
        End If

    End Sub

    Private Sub ListBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseDown
        If e.Button = MouseButtons.Right Then
            ' Below the last item, IndexFromPoint returns ListBox.NoMatches (-1), and setting
            ' SelectedIndex to -1 clears the selection. Right-clicking empty space therefore opens
            ' no menu from here.
            ListBox1.SelectedIndex = ListBox1.IndexFromPoint(e.X, e.Y)
            If ListBox1.SelectedItems.Count <> 0 Then
                ' FrmExcelModify's text box is filled with the value only when exactly one item is
                ' selected. With several selected it starts empty.
                If ListBox1.SelectedItems.Count <> 1 Then
                    FrmExcelModify.TextBox1.Text = String.Empty
                Else
                    FrmExcelModify.TextBox1.Text = ListBox1.SelectedItem.ToString
                End If
                ContextMenuStrip1.Show(System.Windows.Forms.Control.MousePosition)
                ContextMenuStrip1.Show()
            End If
        End If
    End Sub

    Private Sub txtItem_DragEnter(sender As Object, e As DragEventArgs) Handles txtItem.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub txtItem_DragDrop(sender As Object, e As DragEventArgs) Handles txtItem.DragDrop
        Dim droppedText As String = e.Data.GetData(DataFormats.Text).ToString

        ' Tabs, line breaks, quoted-field separators and ", " all become "|". Text from several
        ' cells or lines then fails the single-number pattern below and is ignored.
        droppedText = System.Text.RegularExpressions.Regex.Replace(droppedText, "(\u0009|\u000D\u000A|(\u0022,\u0022|\u0022)|, )", "|")
        If txtItem.Text.Length = 0 Then
            If droppedText.Contains(vbNewLine) Then
                droppedText = droppedText.Substring(0, droppedText.IndexOf(vbNewLine))
            End If
            ' The whole dropped text must be one number: a sign, digits with three-digit comma
            ' groups or a leading dot, then an optional fraction and signed exponent. "1,234" is
            ' accepted and shown as 1234 after CDbl, while "1, 234" has become "1|234" and is
            ' ignored.
            If Regex.IsMatch(droppedText, "^[+-]?(\d+(,\d{3})*|(?=\.\d))($|\.\d+($|[eE][+-]\d+))$") Then
                txtItem.Text = CDbl(droppedText)
                ' Starting the selection past the end puts the caret after the number, ready for
                ' Enter.
                txtItem.Select(txtItem.Text.Length + 1, 1)
                Exit Sub
            End If
        Else
            ' A box that already has text is emptied first, so a drop that is not a number leaves
            ' it blank rather than keeping the old value.
            txtItem.Clear()
            If droppedText.Contains(vbNewLine) Then
                droppedText = droppedText.Substring(0, droppedText.IndexOf(vbNewLine))
            End If
            If Regex.IsMatch(droppedText, "^[+-]?(\d+(,\d{3})*|(?=\.\d))($|\.\d+($|[eE][+-]\d+))$") Then
                txtItem.Text = CDbl(droppedText)
                txtItem.Select(txtItem.Text.Length + 1, 1)
            End If
        End If
    End Sub
    Private Sub ListBox1_DragDrop(sender As Object, e As DragEventArgs) Handles ListBox1.DragDrop
        ' Uses the same number pattern as the paste handlers.
        Dim regexp As String = "[+-]?(\d+(,\d{3})*|(?=\.\d))((\.\d+([eE][+-]\d+)?)|)"
        Dim html As String = "(?<=>.*)[+-]?" & regexp & "(?=[^>]*<)"
        Dim rsts As System.Text.RegularExpressions.MatchCollection
        If e.Data.GetDataPresent("HTML Format") Then
            Dim strHtmlFormat As String = e.Data.GetData("HTML Format").ToString

            ' HTML is parsed only when its html tag carries the office:word schema. The text of
            ' each <p> element is joined from its text nodes, so a number split across spans, as
            ' in <p><span>3</span><span>.5</span></p>, reads as 3.5. Each paragraph ends with a
            ' line break so that neighbouring paragraphs do not run together. All other drops use
            ' the plain text.
            If Regex.Match(strHtmlFormat, "(?<=<html).*?(?=>)", RegexOptions.Singleline).Value.Contains("urn:schemas-microsoft-com:office:word") Then
                ' Everything before <body is cut off, so text in the head, such as styles, is not
                ' scanned for numbers.
                strHtmlFormat = strHtmlFormat.Remove(0, strHtmlFormat.IndexOf("<body"))
                Dim paragraphs = Regex.Matches(strHtmlFormat, "<p.*?</p>", RegexOptions.Singleline)
                If paragraphs.Count > 0 Then
                    strHtmlFormat = String.Empty
                    For Each paragraph As Match In paragraphs
                        Dim matches = Regex.Matches(paragraph.Value, "(?<=>)[^<>]+(?=<)")
                        For Each _match As Match In matches
                            strHtmlFormat += _match.Value
                        Next
                        strHtmlFormat += vbNewLine
                    Next
                Else
                    ' Without any <p> elements, all text nodes after <body are joined into one
                    ' line.
                    Dim matches = Regex.Matches(strHtmlFormat, "(?<=>)[^<>]+(?=<)")
                    strHtmlFormat = String.Empty
                    For Each _match As Match In matches
                        strHtmlFormat += _match.Value
                    Next
                    strHtmlFormat += vbNewLine
                End If
                rsts = System.Text.RegularExpressions.Regex.Matches(strHtmlFormat, regexp)
            Else
                rsts = System.Text.RegularExpressions.Regex.Matches(e.Data.GetData("Text").ToString, regexp)
            End If
        Else
            rsts = System.Text.RegularExpressions.Regex.Matches(e.Data.GetData("Text").ToString, regexp)
        End If

        ' Same bookkeeping as the paste handlers: cursor gives the number of items added for the
        ' status text.
        Dim cursor As Integer = ListBox1.Items.Count
        ProgressBar1.Maximum = rsts.Count
        ProgressBar1.Step = 1
        For Each _match As Match In rsts
            ListBox1.Items.Add(CDbl(_match.Value))
            ListBox1.TopIndex = (ListBox1.Items.Count - 1)
            ProgressBar1.PerformStep()
        Next
        ToolStripStatusLabel1.Text = (ListBox1.Items.Count - cursor &
            ((If(ListBox1.Items.Count - cursor > 1, " 개의 항목들이", " 개의 항목이"))) & " 추가되었습니다.")
        ProgressBar1.Maximum = 0
        ProgressBar1.Step = 0
        Calculate()
    End Sub

    Private Sub ListBox1_DragEnter(sender As Object, e As DragEventArgs) Handles ListBox1.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub FrmExcel_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' A left press on the form's own surface starts a drag of the list as text. Two or more
        ' selected items are joined one per line, one selected item goes alone, and with no
        ' selection every item is dragged.
        If (e.Button = MouseButtons.Left And ListBox1.Items.Count <> 0) Then
            If ListBox1.SelectedItems.Count >= 2 Then
                ListBox1.DoDragDrop(String.Join(Environment.NewLine, ListBox1.SelectedItems.Cast(Of Double).ToArray()), DragDropEffects.Copy)
                Exit Sub
            End If
            If ListBox1.SelectedItems.Count() = 1 Then ListBox1.DoDragDrop(ListBox1.SelectedItem.ToString, DragDropEffects.Copy)
            If ListBox1.SelectedItems.Count() = 0 Then ListBox1.DoDragDrop(String.Join(Environment.NewLine, ListBox1.Items.Cast(Of Double).ToArray()), DragDropEffects.Copy)
        End If
    End Sub

    Private Sub txtDataTitle_MouseClick(sender As Object, e As MouseEventArgs) Handles txtDataTitle.MouseClick
        txtDataTitle.SelectAll()
    End Sub

    Private Sub txtDataTitle_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDataTitle.KeyDown
        ' Enter moves on to the number box, and Escape drops focus so the form's shortcuts apply.
        If e.KeyData = Keys.Enter Then
            txtItem.Select()
            e.SuppressKeyPress = True
        End If

        If e.KeyData = Keys.Escape Then
            ActiveControl = Nothing
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtDataTitle_LostFocus(sender As Object, e As EventArgs) Handles txtDataTitle.LostFocus
        ' A blank title gets the placeholder back when focus leaves the box. Clicking btnExcel
        ' moves focus, so the export then receives the placeholder rather than a blank title.
        If String.IsNullOrWhiteSpace(txtDataTitle.Text) Then
            txtDataTitle.Text = "제목 없는 데이터"
        End If
    End Sub

    Private Sub txtDataTitle_Enter(sender As Object, e As EventArgs) Handles txtDataTitle.Enter
        ' The placeholder is cleared on entry so typing starts from an empty box. A real title is
        ' selected whole instead, so typing replaces it.
        If txtDataTitle.Text = "제목 없는 데이터" Then
            txtDataTitle.Text = String.Empty
            txtDataTitle.Select()
            Exit Sub
        End If
        txtDataTitle.SelectAll()
    End Sub

    Private Sub txtDataTitle_Leave(sender As Object, e As EventArgs) Handles txtDataTitle.Leave
        If String.IsNullOrWhiteSpace(txtDataTitle.Text) Then
            txtDataTitle.Text = "제목 없는 데이터"
        End If
    End Sub

    Private Sub rbtnSUM_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnSUM.CheckedChanged
        ' CheckedChanged also fires for the button being unchecked. The Checked test makes
        ' Calculate run once per switch, for the newly chosen statistic.
        If rbtnSUM.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnAve_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnAve.CheckedChanged
        If rbtnAve.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnGeoMean_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnGeoMean.CheckedChanged
        If rbtnGeoMean.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnHarmMean_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnHarmMean.CheckedChanged
        If rbtnHarmMean.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnSTDev_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnSTDev.CheckedChanged
        If rbtnSTDev.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnSTDevP_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnSTDevP.CheckedChanged
        If rbtnSTDevP.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnVar_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnVar.CheckedChanged
        If rbtnVar.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnVarP_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnVarP.CheckedChanged
        If rbtnVarP.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnMode_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnMode.CheckedChanged
        If rbtnMode.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnMin_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnMin.CheckedChanged
        If rbtnMin.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnMed_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnMed.CheckedChanged
        If rbtnMed.Checked = True Then Calculate()
    End Sub

    Private Sub rbtnMax_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnMax.CheckedChanged
        If rbtnMax.Checked = True Then Calculate()
    End Sub

    Private Sub btnAdd_MouseHover(sender As Object, e As EventArgs) Handles btnAdd.MouseHover
        ' Hover handlers put a hint for the control under the pointer into the status label.
        ' MouseLeave handlers put back the default prompt "계산하시려면 데이터를 추가하세요.".
        ToolStripStatusLabel1.Text = "입력하신 숫자를 데이터 목록에 추가합니다."
    End Sub
    Private Sub btnLoad_MouseHover(sender As Object, e As EventArgs) Handles btnLoad.MouseHover
        ToolStripStatusLabel1.Text = "계산쟁이에서 계산 결과를 불러와 추가합니다."
    End Sub

    Private Sub rbtnSUM_MouseHover(sender As Object, e As EventArgs) Handles rbtnSUM.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 총합을 계산합니다."
    End Sub

    Private Sub rbtnAve_MouseHover(sender As Object, e As EventArgs) Handles rbtnAve.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 평균을 계산합니다."
    End Sub

    Private Sub rbtnGeoMean_MouseHover(sender As Object, e As EventArgs) Handles rbtnGeoMean.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 기하평균을 계산합니다."
    End Sub

    Private Sub rbtnHarmMean_MouseHover(sender As Object, e As EventArgs) Handles rbtnHarmMean.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 조화평균을 계산합니다."
    End Sub

    Private Sub rbtnSTDev_MouseHover(sender As Object, e As EventArgs) Handles rbtnSTDev.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 표준편차 [표본] 를 계산합니다."
    End Sub

    Private Sub rbtnSTDevP_MouseHover(sender As Object, e As EventArgs) Handles rbtnSTDevP.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 표준편차 [모집단] 를 계산합니다."
    End Sub

    Private Sub rbtnVar_MouseHover(sender As Object, e As EventArgs) Handles rbtnVar.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 분산 [표본] 을 계산합니다."
    End Sub

    Private Sub rbtnVarP_MouseHover(sender As Object, e As EventArgs) Handles rbtnVarP.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 분산 [모집단] 을 계산합니다."
    End Sub

    Private Sub rbtnMode_MouseHover(sender As Object, e As EventArgs) Handles rbtnMode.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 최빈값을 계산합니다."
    End Sub

    Private Sub rbtnMin_MouseHover(sender As Object, e As EventArgs) Handles rbtnMin.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 최소값을 계산합니다."
    End Sub

    Private Sub rbtnMed_MouseHover(sender As Object, e As EventArgs) Handles rbtnMed.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 중간값을 계산합니다."
    End Sub

    Private Sub rbtnMax_MouseHover(sender As Object, e As EventArgs) Handles rbtnMax.MouseHover
        ToolStripStatusLabel1.Text = "추가된 항목들의 최대값을 계산합니다."
    End Sub

    Private Sub btnDelete_MouseHover(sender As Object, e As EventArgs) Handles btnDelete.MouseHover
        ' The hint includes the selection count. An empty list shows the default prompt instead.
        If ListBox1.SelectedItems.Count > 1 Then
            ToolStripStatusLabel1.Text = "선택하신 " & ListBox1.SelectedItems.Count & " 개의 항목들을 삭제합니다."
        Else
            If ListBox1.Items.Count = 0 Then
                ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
                Exit Sub
            End If
            ToolStripStatusLabel1.Text = "선택하신 " & ListBox1.SelectedItems.Count & " 개의 항목을 삭제합니다."
        End If
    End Sub

    Private Sub btnSelectAll_MouseHover(sender As Object, e As EventArgs) Handles btnSelectAll.MouseHover
        ToolStripStatusLabel1.Text = "목록에 존재하는 모든 항목들을 선택합니다."
    End Sub

    Private Sub btnInvSelect_MouseHover(sender As Object, e As EventArgs) Handles btnInvSelect.MouseHover
        ToolStripStatusLabel1.Text = "현재 선택된 항목들에 대해 반전 선택합니다."
    End Sub

    Private Sub btnExcel_MouseHover(sender As Object, e As EventArgs) Handles btnExcel.MouseHover
        ToolStripStatusLabel1.Text = "전체 항목들과 계산 결과를 엑셀로 내보냅니다."
    End Sub

    Private Sub Button7_MouseHover(sender As Object, e As EventArgs) Handles Button7.MouseHover
        ToolStripStatusLabel1.Text = "현재 계산 결과를 계산쟁이로 이동시킵니다."
    End Sub

    Private Sub btnSettings_MouseHover(sender As Object, e As EventArgs) Handles btnSettings.MouseHover
        ToolStripStatusLabel1.Text = "엑셀 파일에 출력할 통계 함수들을 설정합니다."
    End Sub

    Private Sub txtItem_MouseHover(sender As Object, e As EventArgs) Handles txtItem.MouseHover
        ToolStripStatusLabel1.Text = "숫자 형식의 데이터를 입력하세요."
    End Sub

    Private Sub txtDataTitle_MouseHover(sender As Object, e As EventArgs) Handles txtDataTitle.MouseHover
        ToolStripStatusLabel1.Text = "데이터 제목을 입력하세요."
    End Sub


    Private Sub txtDataTitle_TextChanged(sender As Object, e As EventArgs) Handles txtDataTitle.TextChanged
        ToolStripStatusLabel1.Text = "데이터 제목을 입력하세요."
    End Sub
    Private Sub btnLoad_MouseLeave(sender As Object, e As EventArgs) Handles btnLoad.MouseLeave
        ' The prompt comes back only if the status still shows this button's hint, so a message
        ' written by a click is kept.
        If ToolStripStatusLabel1.Text = "계산쟁이에서 계산 결과를 불러와 추가합니다." Then
            ToolStripStatusLabel1.Text = ("계산하시려면 데이터를 추가하세요.")
        End If
    End Sub
    Private Sub btnDelete_MouseLeave(sender As Object, e As EventArgs) Handles btnDelete.MouseLeave
        ' Both hint wordings are rebuilt with the current selection count. The prompt returns only
        ' when one of them matches the status text, which leaves other messages, such as the
        ' deletion report, in place.
        If ToolStripStatusLabel1.Text = ("선택하신 " & ListBox1.SelectedItems.Count & " 개의 항목들을 삭제합니다.") = True _
            Or ToolStripStatusLabel1.Text = ("선택하신 " & ListBox1.SelectedItems.Count & " 개의 항목을 삭제합니다.") = True Then
            ToolStripStatusLabel1.Text = ("계산하시려면 데이터를 추가하세요.")
        End If
    End Sub

    Private Sub btnSelectAll_MouseLeave(sender As Object, e As EventArgs) Handles btnSelectAll.MouseLeave
        ' Same rule as above: only this button's own hint is replaced.
        If ToolStripStatusLabel1.Text = "목록에 존재하는 모든 항목들을 선택합니다." Then
            ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
        End If
    End Sub

    Private Sub rbtnSUM_MouseLeave(sender As Object, e As EventArgs) Handles rbtnSUM.MouseLeave
        ' This and the remaining MouseLeave handlers restore the prompt unconditionally,
        ' overwriting whatever the status showed.
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnAve_MouseLeave(sender As Object, e As EventArgs) Handles rbtnAve.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnGeoMean_MouseLeave(sender As Object, e As EventArgs) Handles rbtnGeoMean.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnHarmMean_MouseLeave(sender As Object, e As EventArgs) Handles rbtnHarmMean.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnSTDev_MouseLeave(sender As Object, e As EventArgs) Handles rbtnSTDev.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnSTDevP_MouseLeave(sender As Object, e As EventArgs) Handles rbtnSTDevP.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnVar_MouseLeave(sender As Object, e As EventArgs) Handles rbtnVar.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnVarP_MouseLeave(sender As Object, e As EventArgs) Handles rbtnVarP.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnMode_MouseLeave(sender As Object, e As EventArgs) Handles rbtnMode.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnMin_MouseLeave(sender As Object, e As EventArgs) Handles rbtnMin.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnMed_MouseLeave(sender As Object, e As EventArgs) Handles rbtnMed.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub rbtnMax_MouseLeave(sender As Object, e As EventArgs) Handles rbtnMax.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub btnExcel_MouseLeave(sender As Object, e As EventArgs) Handles btnExcel.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub Button7_MouseLeave(sender As Object, e As EventArgs) Handles Button7.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub btnInvSelect_MouseLeave(sender As Object, e As EventArgs) Handles btnInvSelect.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub txtDataTitle_MouseLeave(sender As Object, e As EventArgs) Handles txtDataTitle.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub txtItem_MouseLeave(sender As Object, e As EventArgs) Handles txtItem.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub btnAdd_MouseLeave(sender As Object, e As EventArgs) Handles btnAdd.MouseLeave
        ToolStripStatusLabel1.Text = "계산하시려면 데이터를 추가하세요."
    End Sub

    Private Sub ListBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListBox1.MouseClick
        If e.Button = MouseButtons.Right Then
            ContextMenuStrip1.Show()
        End If
    End Sub

    Private Sub 선택수정ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 선택수정ToolStripMenuItem.Click
        ' The text box gets focus before the modal dialog opens. Its content was filled in by
        ' ListBox1_MouseDown.
        FrmExcelModify.TextBox1.Select()
        FrmExcelModify.ShowDialog()
    End Sub

    Private Sub 붙여넣기ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 붙여넣기ToolStripMenuItem.Click
        ' Pastes through the context menu, with the same number pattern and status wording as the
        ' Ctrl+V paths.
        Dim regexp As String = "[+-]?(\d+(,\d{3})*|(?=\.\d))((\.\d+([eE][+-]\d+)?)|)"
        Dim matches As System.Text.RegularExpressions.MatchCollection = _
                    System.Text.RegularExpressions.Regex.Matches( _
                    My.Computer.Clipboard.GetText, regexp)
        Dim cursor As Integer = ListBox1.Items.Count
        ProgressBar1.Maximum = matches.Count
        ProgressBar1.Step = 1
        For Each _match As Match In matches
            ListBox1.Items.Add(CDbl(_match.Value))
            ListBox1.TopIndex = (ListBox1.Items.Count - 1)
            ProgressBar1.PerformStep()
        Next
        ToolStripStatusLabel1.Text = (ListBox1.Items.Count - cursor &
            ((If(ListBox1.Items.Count - cursor > 1, " 개의 항목들이", " 개의 항목이"))) & " 추가되었습니다.")
        ProgressBar1.Maximum = 0
        ProgressBar1.Step = 0
        Calculate()
    End Sub

    Private Sub 복사ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 복사ToolStripMenuItem.Click
        ' Copies the selected values one per line, as Ctrl+C in FrmExcel_KeyDown does.
        Clipboard.SetText(String.Join(Environment.NewLine, ListBox1.SelectedItems.Cast(Of Double).ToArray()))
    End Sub
End Class
