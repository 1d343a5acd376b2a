' Stand-in for Microsoft Excel's COM interop (Microsoft.Office.Interop.Excel): only the members the
' report exports call. Instead of driving Excel it opens the copied .xls template with NPOI (HSSF),
' writes the cell values and saves the file in place.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel
Imports NPOI.SS.Util

Namespace Microsoft.Office.Interop.Excel

    ' Creating one starts nothing: the report forms create it when they are built.
    Public Class Application
        Private _workbooks As Workbooks
        Friend ActiveWorkbook As Workbook

        Public ReadOnly Property Workbooks As Workbooks
            Get
                If _workbooks Is Nothing Then _workbooks = New Workbooks(Me)
                Return _workbooks
            End Get
        End Property

        ' The sheets of the workbook opened last.
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property

        Public Property Visible As Boolean
        Public Property DisplayAlerts As Boolean = True

        ' Drops the open workbook without saving it (the file was read whole when it was opened);
        ' there is no process to end.
        Public Sub Quit()
            ActiveWorkbook = Nothing
        End Sub
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ' Only Filename is used; the other arguments of Excel's Open are accepted and ignored.
        Public Function Open(Filename As String, Optional UpdateLinks As Object = Nothing, Optional [ReadOnly] As Object = Nothing,
                             Optional Format As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing,
                             Optional IgnoreReadOnlyRecommended As Object = Nothing, Optional Origin As Object = Nothing, Optional Delimiter As Object = Nothing,
                             Optional Editable As Object = Nothing, Optional Notify As Object = Nothing, Optional Converter As Object = Nothing,
                             Optional AddToMru As Object = Nothing, Optional Local As Object = Nothing, Optional CorruptLoad As Object = Nothing) As Workbook
            _app.ActiveWorkbook = New Workbook(Filename)
            Return _app.ActiveWorkbook
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly _path As String
        Private ReadOnly _dateStyles(1) As ICellStyle
        Friend ReadOnly Book As HSSFWorkbook
        Public ReadOnly Property Worksheets As Sheets

        Friend Sub New(path As String)
            _path = path
            Using s As New FileStream(path, FileMode.Open, FileAccess.Read)
                Book = New HSSFWorkbook(s)
            End Using
            Worksheets = New Sheets(Me)
        End Sub

        Public Sub Save()
            Using s As New FileStream(_path, FileMode.Create, FileAccess.Write)
                Book.Write(s)
            End Using
        End Sub

        ' Excel shows a date written to a General cell as a short date (with the time when it has one).
        Friend Function DateStyle(withTime As Boolean) As ICellStyle
            Dim i As Integer = If(withTime, 1, 0)
            If _dateStyles(i) Is Nothing Then
                _dateStyles(i) = Book.CreateCellStyle()
                _dateStyles(i).DataFormat = HSSFDataFormat.GetBuiltinFormat(If(withTime, "m/d/yy h:mm", "m/d/yy"))
            End If
            Return _dateStyles(i)
        End Function
    End Class

    Public Class Sheets
        Private ReadOnly _book As Workbook

        Friend Sub New(book As Workbook)
            _book = book
        End Sub

        ' By sheet name, or by 1-based number as in Excel.
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                Dim sheet As ISheet
                If TypeOf Index Is String Then sheet = _book.Book.GetSheet(CStr(Index)) Else sheet = _book.Book.GetSheetAt(CInt(Index) - 1)
                If sheet Is Nothing Then Throw New ArgumentException("No sheet " & CStr(Index))
                Return New Worksheet(_book, sheet)
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly _book As Workbook
        Private ReadOnly _sheet As ISheet

        Friend Sub New(book As Workbook, sheet As ISheet)
            _book = book
            _sheet = sheet
        End Sub

        ' One cell, by address such as "A4".
        Public Function Range(Cell1 As Object) As Range
            Dim ref As New CellReference(CStr(Cell1))
            Return New Range(_book, CellUtil.GetCell(CellUtil.GetRow(ref.Row, _sheet), ref.Col))
        End Function
    End Class

    Public Class Range
        Private ReadOnly _book As Workbook
        Private ReadOnly _cell As ICell

        Friend Sub New(book As Workbook, cell As ICell)
            _book = book
            _cell = cell
        End Sub

        ' Typed as Excel types a value written through COM: a leading ' keeps text as text,
        ' numbers and numeric text become numbers.
        Public WriteOnly Property Value As Object
            Set(v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    _cell.SetBlank()
                ElseIf TypeOf v Is Date Then
                    _cell.SetCellValue(CDate(v))
                    _cell.CellStyle = _book.DateStyle(CDate(v).TimeOfDay.Ticks <> 0)
                ElseIf TypeOf v Is Boolean Then
                    _cell.SetCellValue(CBool(v))
                ElseIf TypeOf v Is String AndAlso CStr(v).StartsWith("'") Then
                    _cell.SetCellValue(CStr(v).Substring(1))
                ElseIf IsNumeric(v) Then
                    _cell.SetCellValue(CDbl(v))
                Else
                    _cell.SetCellValue(v.ToString())
                End If
            End Set
        End Property
    End Class

End Namespace
