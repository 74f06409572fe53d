' Stand-in for Microsoft Excel, which the program drives late bound through
' CreateObject("Excel.Application"). There is no Excel and no COM here: it keeps the cells it is
' given and, as the program writes them, writes each workbook as tab-separated text, one line a
' row, to Book<n>.txt in the system temp folder. Column widths and number formats are kept only.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application
        Public Visible As Boolean
        Public UserControl As Boolean
        Public ReadOnly Workbooks As New Workbooks
    End Class

    Public Class Workbooks
        Private Shared count As Integer

        Public Function Add() As Workbook
            count += 1
            Return New Workbook(Path.Combine(Path.GetTempPath(), "Book" & count & ".txt"))
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly sheet As Worksheet

        Friend Sub New(ByVal file As String)
            sheet = New Worksheet(file)
        End Sub

        Public Function Worksheets(ByVal name As String) As Worksheet
            Return sheet
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly file As String
        Private ReadOnly rows As New Generic.List(Of Generic.List(Of String))

        Friend Sub New(ByVal file As String)
            Me.file = file
        End Sub

        Public WriteOnly Property Cells(ByVal row As Integer, ByVal col As Integer) As Object
            Set(ByVal value As Object)
                While rows.Count < row
                    rows.Add(New Generic.List(Of String))
                End While
                While rows(row - 1).Count < col
                    rows(row - 1).Add("")
                End While
                rows(row - 1)(col - 1) = Convert.ToString(value)
                IO.File.WriteAllLines(file, rows.ConvertAll(Function(r) String.Join(vbTab, r)))
            End Set
        End Property

        Public Function Range(ByVal address As String) As Range
            Return New Range
        End Function
    End Class

    Public Class Range
        Public ColumnWidth As Object
        Public NumberFormat As Object
    End Class

End Namespace
