' Stand-in for Microsoft.Office.Interop.Excel and for Excel itself, which no registry here serves
' and which is a host program. It holds the interop types and members that FrmExcel.btnExcel_Click
' calls, and ExcelApplication, the class that CreateObject("Excel.Application") makes: one
' workbook of one sheet, whose cells Range writes, and which is printed to standard output (its
' name, then each row, cells tab-separated, formulas as their text) when Visible becomes True.
' It counts the instances that run, as Excel's processes, until Quit ends one.
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlCenter = -4108
    End Enum

    Public Enum XlWindowState
        xlNormal = -4143
    End Enum

    Public Interface Application
        ReadOnly Property Workbooks As Workbooks
        ReadOnly Property Sheets As Sheets
        ReadOnly Property Range(Cell1 As Object) As Range
        WriteOnly Property WindowState As XlWindowState
        WriteOnly Property Visible As Boolean
        Sub Quit()
    End Interface

    Public Interface Workbooks
        Function Add() As Object
    End Interface

    Public Interface Sheets
        Default ReadOnly Property Item(Index As Object) As Object
    End Interface

    Public Interface Range
        WriteOnly Property Value As Object
        WriteOnly Property Value2 As Object
        WriteOnly Property VerticalAlignment As Object
        WriteOnly Property HorizontalAlignment As Object
    End Interface

    <ProgId("Excel.Application")>
    Public Class ExcelApplication
        Implements Application, Workbooks, Sheets

        Private sheet As Worksheet

        ''' <summary>
        ''' How many Excel instances run: each that CreateObject starts runs until it is quit, as
        ''' Excel's process does.
        ''' </summary>
        Public Shared Property Running As Integer

        Public Sub New()
            Running += 1
        End Sub

        Public Sub Quit() Implements Application.Quit
            Running -= 1
        End Sub

        Public ReadOnly Property Workbooks As Workbooks Implements Application.Workbooks
            Get
                Return Me
            End Get
        End Property

        ''' <summary>The new workbook holds one empty sheet, "Sheet1".</summary>
        Public Function Add() As Object Implements Workbooks.Add
            sheet = New Worksheet
            Return sheet
        End Function

        Public ReadOnly Property Sheets As Sheets Implements Application.Sheets
            Get
                Return Me
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Object Implements Sheets.Item
            Get
                If sheet Is Nothing OrElse Not String.Equals(sheet.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then
                    Throw New COMException("Invalid index.", &H8002000B)
                End If
                Return sheet
            End Get
        End Property

        Public ReadOnly Property Range(Cell1 As Object) As Range Implements Application.Range
            Get
                Return New CellRange(sheet, CStr(Cell1))
            End Get
        End Property

        ''' <summary>There is no window to size, so the state is taken and not kept.</summary>
        Public WriteOnly Property WindowState As XlWindowState Implements Application.WindowState
            Set(value As XlWindowState)
            End Set
        End Property

        Public WriteOnly Property Visible As Boolean Implements Application.Visible
            Set(value As Boolean)
                If value Then sheet.Print(Console.Out)
            End Set
        End Property
    End Class

    Public Class Worksheet
        Private sheetName As String = "Sheet1"
        Friend ReadOnly Cells As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        ''' <summary>
        ''' Excel refuses a name that is empty, longer than 31 characters, or holds one of
        ''' : \ / ? * [ ].
        ''' </summary>
        Public Property Name As String
            Get
                Return sheetName
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) OrElse value.Length > 31 OrElse value.IndexOfAny(":\/?*[]".ToCharArray) >= 0 Then
                    Throw New COMException("시트 이름이 잘못되었습니다: 이름은 1 - 31 자이고 : \ / ? * [ ] 를 포함할 수 없습니다.", &H800A03EC)
                End If
                sheetName = value
            End Set
        End Property

        Friend Sub Print(output As IO.TextWriter)
            output.WriteLine(sheetName)
            Dim lastRow As Integer = If(Cells.Count = 0, 0, Cells.Keys.Max(Function(k) k.Item1))
            For row = 1 To lastRow
                Dim r = row
                Dim used = Cells.Keys.Where(Function(k) k.Item1 = r).Select(Function(k) k.Item2)
                Dim lastCol As Integer = If(used.Any, used.Max, 0)
                Dim values = Enumerable.Range(1, lastCol).Select(Function(c) CellText(r, c))
                output.WriteLine(String.Join(vbTab, values))
            Next
            output.Flush()
        End Sub

        Private Function CellText(row As Integer, col As Integer) As String
            Dim value As Object = Nothing
            Cells.TryGetValue(Tuple.Create(row, col), value)
            Return Convert.ToString(value, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>A block of cells given in A1 form, such as "B3" or "B4:B6".</summary>
    Public Class CellRange
        Implements Range

        Private ReadOnly sheet As Worksheet
        Private ReadOnly top, left, bottom, right As Integer

        Public Sub New(sheet As Worksheet, address As String)
            Dim m = Regex.Match(address, "^\$?([A-Z]+)\$?(\d+)(?::\$?([A-Z]+)\$?(\d+))?$", RegexOptions.IgnoreCase)
            If sheet Is Nothing OrElse Not m.Success Then Throw New COMException("Exception from HRESULT: 0x800A03EC", &H800A03EC)
            Me.sheet = sheet
            left = ColumnNumber(m.Groups(1).Value)
            top = CInt(m.Groups(2).Value)
            right = If(m.Groups(3).Success, ColumnNumber(m.Groups(3).Value), left)
            bottom = If(m.Groups(4).Success, CInt(m.Groups(4).Value), top)
        End Sub

        Private Shared Function ColumnNumber(letters As String) As Integer
            For Each letter In letters.ToUpperInvariant
                ColumnNumber = ColumnNumber * 26 + (AscW(letter) - AscW("A"c) + 1)
            Next
        End Function

        Public WriteOnly Property Value As Object Implements Range.Value
            Set(value As Object)
                Value2 = value
            End Set
        End Property

        ''' <summary>
        ''' A 2-D array fills the block from its top left cell, one element a cell; any other value
        ''' goes into every cell of the block.
        ''' </summary>
        Public WriteOnly Property Value2 As Object Implements Range.Value2
            Set(value As Object)
                Dim block = TryCast(value, Array)
                For row = top To bottom
                    For col = left To right
                        If block Is Nothing Then
                            sheet.Cells(Tuple.Create(row, col)) = value
                        ElseIf row - top < block.GetLength(0) AndAlso col - left < block.GetLength(1) Then
                            sheet.Cells(Tuple.Create(row, col)) = block.GetValue(block.GetLowerBound(0) + row - top, block.GetLowerBound(1) + col - left)
                        End If
                    Next
                Next
            End Set
        End Property

        ''' <summary>The printed sheet has no formatting, so alignment is taken and not kept.</summary>
        Public WriteOnly Property VerticalAlignment As Object Implements Range.VerticalAlignment
            Set(value As Object)
            End Set
        End Property

        Public WriteOnly Property HorizontalAlignment As Object Implements Range.HorizontalAlignment
            Set(value As Object)
            End Set
        End Property
    End Class

End Namespace
