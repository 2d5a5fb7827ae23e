' Checks how DAC burst data gets from a workbook to the module. The first test fills cells through
' Excel interop, saves the workbook and loads it with Load_DAC_Burst_Data, then reads back the
' registers for the outputs. The second test calls the private Get_DAC_Counts through reflection.
Imports System.Reflection
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>The DAC burst file: an .xls workbook whose columns B to E go to the four outputs.</summary>
<Collection("UI")>
Public Class DacBurst

    <Fact>
    Public Sub Burst_file_columns_reach_the_outputs_in_writes_of_ten_and_an_end_marker()
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "slx300-burst.xls")
        IO.File.WriteAllBytes(file, New Byte() {})
        Dim book As Excel.Workbook = New Excel.Application().Workbooks.Open(file)
        Dim sheet As Excel.Worksheet = book.Worksheets(1)
        For row As Integer = 2 To 13
            sheet.Cells(row, 2) = 1.25
        Next
        sheet.Cells(2, 3) = 5
        sheet.Cells(3, 3) = 5.5
        sheet.Cells(4, 3) = 1
        book.SaveAs(file)
        Ui.Run(Sub()
                   Ui.Connect()
                   Load_DAC_Burst_Data(file)
                   ' Column B holds twelve values of 1.25 V, each 1024 counts. The second write of
                   ' ten carries the last two, followed by the -1 end marker.
                   Assert.Equal({1024, 1024, -1}, SignedRegisters(4432, 3))
                   Assert.Equal({4095, 4100}, SignedRegisters(4448, 2))
                   ' Column D is empty, so its first register holds only the end marker.
                   Assert.Equal(-1, SignedRegisters(4464, 1)(0))
                   Main.Close_Serial_Port()
               End Sub)
    End Sub

    ''' <summary>Volts to counts; -1 for a blank, negative or unreadable cell, 4100 above 5 V.</summary>
    <Fact>
    Public Sub DAC_counts_from_cell_values()
        Dim counts As MethodInfo = GetType(Main).Assembly.GetType("SLX300.Analog_IO").GetMethod("Get_DAC_Counts", BindingFlags.NonPublic Or BindingFlags.Static)
        ' 2.5 V times 4095 / 5 comes to 2047.5, which gives 2048, and 5 V gives the full 4095.
        Assert.Equal({2048, 4095, 0, -1, -1, -1, 4100}, {"2.5", "5", "0", Nothing, "-0.1", "abc", "5.01"}.Select(Function(cell) CInt(counts.Invoke(Nothing, {cell}))))
    End Sub

End Class
