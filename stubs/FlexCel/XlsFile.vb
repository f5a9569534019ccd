' Stand-in for the FlexCel spreadsheet library (FlexCel.XlsAdapter, FlexCel.Core, FlexCel.Report, FlexCel.Render, FlexCel.Pdf):
' XlsFile opens, fills and saves workbooks through ClosedXML. Sheet, row and column indexes start at 1.
Imports System.IO
Imports ClosedXML.Excel

Namespace FlexCel.Core
    ' The parts import this namespace; nothing in it is called.
    Friend Module CoreNamespace
    End Module
End Namespace

Namespace FlexCel.Report
    Friend Module ReportNamespace
    End Module
End Namespace

Namespace FlexCel.Render
    Friend Module RenderNamespace
    End Module
End Namespace

Namespace FlexCel.Pdf
    Friend Module PdfNamespace
    End Module
End Namespace

Namespace FlexCel.XlsAdapter

    Partial Public Class XlsFile
        Private Workbook As XLWorkbook
        Private _activeSheet As Integer = 1

        Public Sub New()
        End Sub

        Public Sub New(fileName As String)
            Open(fileName)
        End Sub

        ''' <summary>Loads a workbook (read from memory, so the file's extension does not matter and the file is not kept open).</summary>
        Public Sub Open(fileName As String)
            Workbook = New XLWorkbook(New MemoryStream(File.ReadAllBytes(fileName)))
            _activeSheet = 1
        End Sub

        ''' <summary>The loaded workbook; a new one with one empty sheet when none was opened.</summary>
        Private Function Book() As XLWorkbook
            If Workbook Is Nothing Then
                Workbook = New XLWorkbook()
                Workbook.Worksheets.Add("Sheet1")
            End If
            Return Workbook
        End Function

        Private ReadOnly Property Sheet As IXLWorksheet
            Get
                Return Book().Worksheet(_activeSheet)
            End Get
        End Property

        Public Property ActiveSheet As Integer
            Get
                Return _activeSheet
            End Get
            Set(value As Integer)
                _activeSheet = value
            End Set
        End Property

        Public ReadOnly Property SheetCount As Integer
            Get
                Return If(Workbook Is Nothing, 0, Workbook.Worksheets.Count)
            End Get
        End Property

        Public Property SheetName As String
            Get
                Return Sheet.Name
            End Get
            Set(value As String)
                Sheet.Name = value
            End Set
        End Property

        Public Sub SetCellValue(row As Integer, col As Integer, value As Object)
            Dim cell = Sheet.Cell(row, col)
            If value Is Nothing OrElse TypeOf value Is DBNull Then
                cell.Clear(XLClearOptions.Contents)
            ElseIf TypeOf value Is String Then
                cell.SetValue(Of String)(CStr(value)) ' kept as text, as given (no number or date guessing)
            Else
                cell.Value = value
            End If
        End Sub

        ''' <summary>The cell's value (Nothing for an empty cell).</summary>
        Public Function GetCellValue(row As Integer, col As Integer) As Object
            Dim cell = Sheet.Cell(row, col)
            If cell.IsEmpty() Then Return Nothing
            Return cell.Value
        End Function

        ''' <summary>Writes the workbook (through memory, so the file's extension does not matter).</summary>
        Public Sub Save(fileName As String)
            Using ms As New MemoryStream()
                Book().SaveAs(ms)
                File.WriteAllBytes(fileName, ms.ToArray())
            End Using
        End Sub
    End Class

End Namespace
