' Plain stand-in for Excel automation (Microsoft.Office.Interop.Excel), which cannot be had here.
' It works on real .xls files through NPOI's HSSF classes, with only the members the program calls
' (Analog_IO.Load_DAC_Burst_Data, SLX_LOGGING, Test_Commands). Rows and columns are 1-based as in
' Excel; an empty cell reads as Nothing.
Imports System.IO
Imports NPOI.HSSF.UserModel
Imports NPOI.SS.UserModel

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Private ReadOnly books As New Workbooks(Me)
        Friend ActiveWorkbook As Workbook
        ''' <summary>
        ''' Setting this only stores the flag. In Excel, it shows or hides the application window.
        ''' </summary>
        Public Property Visible As Boolean

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return books
            End Get
        End Property

        ''' <summary>The sheets of the workbook opened last.</summary>
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property
    End Class

    Public Class ApplicationClass
        Inherits Application
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Friend Sub New(ByVal app As Application)
            Me.app = app
        End Sub

        ''' <summary>An empty file opens as a new workbook, as Excel does.</summary>
        Public Function Open(ByVal Filename As String) As Workbook
            Dim book As HSSFWorkbook
            If New FileInfo(Filename).Length = 0 Then
                book = New HSSFWorkbook()
            Else
                Using stream As New FileStream(Filename, FileMode.Open, FileAccess.Read)
                    book = New HSSFWorkbook(stream)
                End Using
            End If
            app.ActiveWorkbook = New Workbook(book, Filename)
            Return app.ActiveWorkbook
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly book As HSSFWorkbook
        Private path As String
        Public ReadOnly Property Worksheets As Sheets

        Friend Sub New(ByVal book As HSSFWorkbook, ByVal path As String)
            Me.book = book
            Me.path = path
            Worksheets = New Sheets(book)
        End Sub

        Public Sub Save()
            SaveAs(path)
        End Sub

        Public Sub SaveAs(ByVal Filename As String)
            path = Filename
            Using stream As New FileStream(Filename, FileMode.Create, FileAccess.Write)
                book.Write(stream)
            End Using
        End Sub

        ''' <summary>
        ''' The body is empty, so the workbook stays as it is. Excel's Close closes the workbook.
        ''' Here, changes reach the file only through Save or SaveAs.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly book As HSSFWorkbook
        Friend Sub New(ByVal book As HSSFWorkbook)
            Me.book = book
        End Sub

        ''' <summary>By 1-based index or by name; a workbook gets sheets up to the index asked for, as a new Excel book has.</summary>
        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return New Worksheet(book.GetSheet(CStr(Index)))
                ' An index past the last sheet adds sheets named Sheet2, Sheet3 and so on until
                ' the index exists. Excel raises an error for such an index instead.
                While book.NumberOfSheets < CInt(Index)
                    book.CreateSheet("Sheet" & (book.NumberOfSheets + 1))
                End While
                Return New Worksheet(book.GetSheetAt(CInt(Index) - 1))
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly sheet As ISheet
        Friend Sub New(ByVal sheet As ISheet)
            If sheet Is Nothing Then Throw New ArgumentException("No such worksheet")
            Me.sheet = sheet
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(sheet, 0, 0)
            End Get
        End Property
    End Class

    ''' <summary>One cell, or (from Worksheet.Cells) the whole sheet indexed by row and column.</summary>
    Public Class Range
        Private ReadOnly sheet As ISheet
        Private ReadOnly row, column As Integer
        Friend Sub New(ByVal sheet As ISheet, ByVal row As Integer, ByVal column As Integer)
            Me.sheet = sheet
            Me.row = row
            Me.column = column
        End Sub

        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Return New Range(sheet, CInt(RowIndex), CInt(ColumnIndex))
            End Get
            Set(ByVal value As Object)
                Dim cell As New Range(sheet, CInt(RowIndex), CInt(ColumnIndex))
                cell.Value = If(TypeOf value Is Range, CType(value, Range).Value, value)
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim cell As ICell = sheet.GetRow(row - 1)?.GetCell(column - 1)
                If cell Is Nothing Then Return Nothing
                Dim type As CellType = If(cell.CellType = CellType.Formula, cell.CachedFormulaResultType, cell.CellType)
                Select Case type
                    Case CellType.Numeric : Return cell.NumericCellValue
                    Case CellType.String : Return If(cell.StringCellValue = "", Nothing, cell.StringCellValue)
                    Case CellType.Boolean : Return cell.BooleanCellValue
                    Case Else : Return Nothing
                End Select
            End Get
            Set(ByVal value As Object)
                Dim sheetRow As IRow = If(sheet.GetRow(row - 1), sheet.CreateRow(row - 1))
                Dim cell As ICell = If(sheetRow.GetCell(column - 1), sheetRow.CreateCell(column - 1))
                If value Is Nothing Then
                    cell.SetCellType(CellType.Blank)
                ElseIf IsNumeric(value) AndAlso Not TypeOf value Is String Then
                    cell.SetCellValue(CDbl(value))
                Else
                    cell.SetCellValue(CStr(value))
                End If
            End Set
        End Property
    End Class

End Namespace
