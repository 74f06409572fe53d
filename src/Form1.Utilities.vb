' Form helpers that move data between the form and the outside. Two routines write DataTables into
' a new, visible Excel workbook through late-bound automation. Three build string arrays for combo
' boxes from an Access database through the Jet OLE DB provider, and two look up unit, price and
' gram data for a food or a unit. The combo loaders reuse the form-level MyConn, cmda and dr
' fields, while the lookups open their own connections. GetBEDate and GetBCDate convert between
' year-first Gregorian text and day-first Buddhist-era text, and both pad parts with AddZero.
Imports System.Collections
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes two tables into one sheet: dt from row 2 down, then the table bound to DataGridView5
    ''' below a caption, then TNote and PSource. With 3 rows in dt, its header is on row 2 and its
    ''' data on rows 3 to 5. The caption lands on row 7 after a blank row 6, and the second header
    ''' goes on row 8.
    ''' </summary>
    Private Sub ExportToExcel(ByVal dt As DataTable, ByVal FoodName As String,  _
                   ByVal TNote As String, ByVal PSource As String)
        Dim col As DataColumn
        Dim ColumnIndex As Integer
        Dim RowIndex As Integer
        Dim OldCult As System.Globalization.CultureInfo
        Dim row As DataRow
        Dim i As Integer

        Dim tbl As DataTable = dt
        ' The current thread culture is saved and switched to en-US for the late-bound Excel
        ' calls, then put back at the end of the method.
        OldCult = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim objExcel As Object = CreateObject("Excel.Application")
        Dim objExcelBooks = objExcel.Workbooks.Add
        Dim objWorkSheet = objExcelBooks.Worksheets("Sheet1")
        ' The workbook is shown and handed to the user. Nothing here saves or closes it, so it
        ' stays open after the method returns.
        objExcel.Visible = True
        objExcel.UserControl = True

        ' Setting ColumnWidth through a single cell sizes the whole column, so columns A through H
        ' get fixed widths.
        objWorkSheet.Range("A1").ColumnWidth = 21.38
        objWorkSheet.Range("B1").ColumnWidth = 11
        objWorkSheet.Range("C1").ColumnWidth = 11.25
        objWorkSheet.Range("D1").ColumnWidth = 18.5
        objWorkSheet.Range("E1").ColumnWidth = 15.25
        objWorkSheet.Range("F1").ColumnWidth = 18.5
        objWorkSheet.Range("G1").ColumnWidth = 15.13
        objWorkSheet.Range("H1").ColumnWidth = 15.75
        ' The title row combines the food name with the number of students typed into txtPAmount.
        objWorkSheet.Cells(1, 1) = FoodName & " สำหรับนักเรียน " & txtPAmount.Text & " คน"
        ColumnIndex = 0

        ' Header row 2 holds the column names in table order, starting at column A.
        For Each col In tbl.Columns
            ColumnIndex = ColumnIndex + 1
            objWorkSheet.Cells(2, ColumnIndex) = col.ColumnName
        Next
        ' Loop for rows
        i = 1
        RowIndex = 2
        For Each row In tbl.Rows
            ' i runs one behind the sheet row: the first data row has i = 2 and is written to row
            ' 3, under the header.
            i = i + 1
            ColumnIndex = 0
            For Each col In tbl.Columns
                ColumnIndex = ColumnIndex + 1
                objWorkSheet.Cells(i + 1, ColumnIndex) = row(col.ColumnName)
            Next
        Next

        ' After n rows i equals n + 1, so adding 3 leaves one blank row between the last data row
        ' (n + 2) and the caption.
        i = i + 3
        objWorkSheet.Cells(i, 1) = "รายการสารอาหารที่นักเรียนได้รับต่อ 1 คน"

        ' The second table is read from DataGridView5's DataSource, so that grid must be bound to
        ' a DataTable. Its header goes on the row right after the caption.
        tbl = CType(DataGridView5.DataSource, DataTable)
        i = i + 1
        ColumnIndex = 0

        For Each col In tbl.Columns
            ColumnIndex = ColumnIndex + 1
            objWorkSheet.Cells(i, ColumnIndex) = col.ColumnName
        Next
        For Each row In tbl.Rows
            i = i + 1
            ColumnIndex = 0
            For Each col In tbl.Columns
                ColumnIndex = ColumnIndex + 1
                objWorkSheet.Cells(i, ColumnIndex) = row(col.ColumnName)

            Next
        Next
        ' There is no blank row here: the note goes directly under the last nutrient row, and the
        ' source line goes under the note.
        i = i + 1
        objWorkSheet.Cells(i, 1) = TNote
        objWorkSheet.Cells(i + 1, 1) = PSource

        System.Threading.Thread.CurrentThread.CurrentCulture = OldCult
    End Sub

    ''' <summary>
    ''' Uses the same layout as ExportToExcel but for dt alone, with only the food name as title and
    ''' columns B and C shown to two decimals. For n rows, PSource goes on row n + 4, after one
    ''' blank row.
    ''' </summary>
    Private Sub ExportToExcelPrepare(ByVal dt As DataTable, ByVal FoodName As String, ByVal TNote As String, ByVal PSource As String)
        Dim col As DataColumn
        Dim ColumnIndex As Integer
        Dim RowIndex As Integer
        Dim OldCult As System.Globalization.CultureInfo
        Dim row As DataRow
        Dim i As Integer

        Dim tbl As DataTable = dt
        OldCult = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim objExcel As Object = CreateObject("Excel.Application")
        Dim objExcelBooks = objExcel.Workbooks.Add
        Dim objWorkSheet = objExcelBooks.Worksheets("Sheet1")
        objExcel.Visible = True
        objExcel.UserControl = True

        objWorkSheet.Range("A1").ColumnWidth = 21.38
        objWorkSheet.Range("B1").ColumnWidth = 11
        objWorkSheet.Range("C1").ColumnWidth = 11.25
        objWorkSheet.Range("D1").ColumnWidth = 18.5
        objWorkSheet.Range("E1").ColumnWidth = 15.25
        objWorkSheet.Range("F1").ColumnWidth = 18.5
        objWorkSheet.Range("G1").ColumnWidth = 15.13
        objWorkSheet.Range("H1").ColumnWidth = 15.75
        objWorkSheet.Range("B:C").NumberFormat = "0.00"
        objWorkSheet.Cells(1, 1) = FoodName

        ColumnIndex = 0
        For Each col In tbl.Columns
            ColumnIndex = ColumnIndex + 1
            objWorkSheet.Cells(2, ColumnIndex) = col.ColumnName
        Next
        ' Loop for rows
        i = 1
        RowIndex = 2
        For Each row In tbl.Rows
            i = i + 1
            ColumnIndex = 0
            For Each col In tbl.Columns
                ColumnIndex = ColumnIndex + 1
                objWorkSheet.Cells(i + 1, ColumnIndex) = row(col.ColumnName)
            Next
        Next

        i = i + 3
        objWorkSheet.Cells(i, 1) = PSource

        System.Threading.Thread.CurrentThread.CurrentCulture = OldCult
    End Sub
    ''' <summary>
    ''' Returns every n_unit value of the named table in ascending order as a String array, though
    ''' the return type is undeclared. An empty table yields a zero-length array, because ReDim with
    ''' upper bound -1 creates no elements. TableName is concatenated into the SQL, so it must be a
    ''' valid table name.
    ''' </summary>
    Public Function GetComboboxUnit(ByVal TableName As String)


        Dim arr As New ArrayList
        ' This replaces the form-level MyConn, and the lines below replace cmda and dr, so these
        ' loaders share those fields with any other code that uses them.
        MyConn = New  _
         System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
         "User ID=Admin;JET OLEDB:Database password=YOUR_DB_PASSWORD;" & _
         "Data Source=" & DBNameA)
        MyConn.Open()
        Dim combo() As String
        Dim i As Integer
        Dim ss As String = "select n_unit  from " & TableName & "  " & _
                           "order by n_unit"
        cmda = New System.Data.OleDb.OleDbCommand(ss, MyConn)
        dr = cmda.ExecuteReader

        arr.Clear()
        While dr.Read
            arr.Add(dr.Item(0))
        End While
        dr.Close() 'ปิด datareader
        cmda.Dispose()
        MyConn.Close()

        ReDim combo(arr.Count - 1)
        For i = 0 To combo.Length - 1
            combo(i) = ""
        Next
        For i = 0 To arr.Count - 1
            combo(i) = CType(arr(i), String)
        Next


        Return combo


    End Function
    ''' <summary>
    ''' Works like GetComboboxUnit, but lists thai_name only for rows whose ingradient column is 1.
    ''' </summary>
    Public Function GetCombobox(ByVal TableName As String)


        Dim arr As New ArrayList
        MyConn = New  _
         System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; " & _
        "User ID=Admin;JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        Dim combo() As String
        Dim i As Integer
        Dim ss As String = "select thai_name  from " & TableName & "  " & _
                           "where ingradient=1 " & _
                           "order by thai_name"
        cmda = New System.Data.OleDb.OleDbCommand(ss, MyConn)
        dr = cmda.ExecuteReader

        arr.Clear()
        While dr.Read
            arr.Add(dr.Item(0))
        End While
        dr.Close() 'ปิด datareader
        cmda.Dispose()
        MyConn.Close()

        ReDim combo(arr.Count - 1)
        For i = 0 To combo.Length - 1
            combo(i) = ""
        Next

        For i = 0 To arr.Count - 1
            combo(i) = CType(arr(i), String)
        Next

        Return combo

    End Function
    ''' <summary>
    ''' Lists each distinct pdate once, newest first, converting each to Buddhist-era day/month/year
    ''' text with GetBEDate. That conversion only works if pdate's ToString comes out year first,
    ''' with dash or slash separators.
    ''' </summary>
    Public Function GetListDateCombobox(ByVal TableName As String)

        Dim arr As New ArrayList
        MyConn = New  _
         System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
         "User ID=Admin;JET OLEDB:Database password=YOUR_DB_PASSWORD;" & _
         "Data Source=" & DBNameA)
        MyConn.Open()
        Dim combo() As String
        Dim i As Integer
        Dim ss As String = "select distinct pdate  from " & TableName & "  " & _
                           " order by pdate desc"

        cmda = New System.Data.OleDb.OleDbCommand(ss, MyConn)
        dr = cmda.ExecuteReader

        arr.Clear()
        While dr.Read
            arr.Add(GetBEDate(dr.Item(0).ToString))
        End While
        dr.Close() 'ปิด datareader
        cmda.Dispose()
        MyConn.Close()

        ReDim combo(arr.Count - 1)
        For i = 0 To combo.Length - 1
            combo(i) = ""
        Next

        For i = 0 To arr.Count - 1
            combo(i) = CType(arr(i), String)
        Next

        Return combo

    End Function

    ''' <summary>
    ''' Expects year-month-day text with - or / separators, since slashes become dashes before
    ''' splitting. A year below 2500 gets 543 added; a year of 2500 or above is kept. Day and month
    ''' are padded, so a day of 7 and a month of 3 come out as 07/03 before the year.
    ''' </summary>
    Public Function GetBEDate(ByVal todaydate As String) As String

        Dim arys() As String
        Dim strRemoveDash As String = todaydate.Replace("/", "-")
        arys = strRemoveDash.Split("-")
        Dim yyyy As Integer = arys(0)
        If yyyy < 2500 Then
            yyyy = yyyy + 543
        End If
        GetBEDate = AddZero(arys(2)) & "/" & AddZero(arys(1)) & "/" & yyyy.ToString
        Return GetBEDate

    End Function
    ''' <summary>
    ''' Reverses GetBEDate. It expects day/month/year with / or - separators, subtracts 543 from a
    ''' year above 2500, and returns year-month-day with padded month and day. A year of exactly
    ''' 2500 is left unchanged by both conversions.
    ''' </summary>
    Public Function GetBCDate(ByVal todaydate As String) As String

        Dim arys() As String
        Dim strRemoveDash As String = todaydate.Replace("-", "/")
        arys = strRemoveDash.Split("/")
        Dim yyyy As Integer = CInt(arys(2))
        If yyyy > 2500 Then
            yyyy = yyyy - 543
        End If
        GetBCDate = yyyy.ToString & "-" & AddZero(arys(1)) & "-" & AddZero(arys(0))
        Return GetBCDate

    End Function
    ''' <summary>
    ''' Only a single character left after trimming gets padded; empty or longer text comes back
    ''' trimmed but otherwise unchanged, so 5 becomes 05 and 12 stays 12.
    ''' </summary>
    Public Function AddZero(ByVal data As String) As String
        'พิมพ์ 9 ให้เป็น '09
        data = Trim(data)
        Dim LenDate As Integer = data.Length


        If LenDate = 1 Then
            data = "0" & data
        End If

        AddZero = data
        Return AddZero

    End Function
    ''' <summary>
    ''' Reads purchase data for one food and returns a five-item ArrayList in fixed order: eat
    ''' ratio, unit, unit price, grams and amount. iType 1 finds the food by code and uses the
    ''' current unit columns; any other value finds it by record ID and uses the _org columns.
    ''' </summary>
    Public Function GetBuyRatio(ByVal strCode As String, ByVal intRecno As Integer, ByVal iType As Integer) As ArrayList

        Dim ratio2 As Double
        Dim arr = New ArrayList

        Dim MyConnLE As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; " & _
                    "JET OLEDB:Database password=YOUR_DB_PASSWORD;" & _
          "Data Source=" & DBNameA)
        MyConnLE.Open()
        Dim sql As String
        Dim cmdLE As System.Data.OleDb.OleDbCommand
        Dim sqlLE As System.Data.OleDb.OleDbDataReader
        Dim gram, amount, uprice As Double

        Dim unit As String
        If iType = 1 Then

            sql = "select eatratio,unit,uprice,ugram,uamount from Syvitor_food where code=?"

            cmdLE = New System.Data.OleDb.OleDbCommand(sql, MyConnLE)
            ' OLE DB binds ? placeholders by position, so the parameter name here does not affect
            ' matching.
            cmdLE.Parameters.Add(New System.Data.OleDb.OleDbParameter("FoodCode", strCode))

        Else
            sql = "select eatratio,unit_org,uprice,ugram_org,uamnt_org from Syvitor_food where ID=?"

            cmdLE = New System.Data.OleDb.OleDbCommand(sql, MyConnLE)
            cmdLE.Parameters.Add(New System.Data.OleDb.OleDbParameter("Record NO", intRecno))
        End If


        sqlLE = cmdLE.ExecuteReader

        ratio2 = 0
        unit = ""
        uprice = 0

        gram = 0
        amount = 0
        arr.Clear()

        ' Only the first matching row is read. With no match, every value keeps its default of 0
        ' or empty.
        If sqlLE.Read Then
            ratio2 = IIf(sqlLE.Item(0) Is DBNull.Value, 0, sqlLE.Item(0))
            unit = IIf(sqlLE.Item(1) Is DBNull.Value, "", sqlLE.Item(1))
            uprice = IIf(sqlLE.Item(2) Is DBNull.Value, 0, sqlLE.Item(2))
            gram = IIf(sqlLE.Item(3) Is DBNull.Value, 0, sqlLE.Item(3))
            amount = IIf(sqlLE.Item(4) Is DBNull.Value, 0, sqlLE.Item(4))
        End If

        sqlLE.Close()
        MyConnLE.Close()
        ' A ratio below 1, including the 0 from a null or missing row, is replaced by 100, so
        ' callers always get a ratio of at least 1.
        If ratio2 < 1 Then ratio2 = 100

        arr.Add(ratio2)
        arr.Add(unit)
        arr.Add(uprice)
        arr.Add(gram)
        arr.Add(amount)
        GetBuyRatio = arr

    End Function

    ''' <summary>
    ''' Converts an amount in a given unit to grams, using the Food_unit row for that unit: ugram
    ''' grams per uamount units, scaled by dblNewAmount. With ugram 15, uamount 1 and 3 units, the
    ''' result is 45.
    ''' </summary>
    Public Function GetStandardGram(ByVal strNewUnit As String, ByVal dblNewAmount As Double) As Double
        'หา ugram   from Food_unit where n_unit=? 
        Dim unit As String
        Dim MyConnLE As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; " & _
          "JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConnLE.Open()
        Dim sql As String
        Dim cmdLE As System.Data.OleDb.OleDbCommand
        Dim sqlLE As System.Data.OleDb.OleDbDataReader
        Dim gram, amount, net As Double

        sql = "select n_unit,ugram,uamount from Food_unit where n_unit=?"

        cmdLE = New System.Data.OleDb.OleDbCommand(sql, MyConnLE)
        cmdLE.Parameters.Add(New System.Data.OleDb.OleDbParameter("FoodCode", strNewUnit))


        sqlLE = cmdLE.ExecuteReader

        net = 0
        unit = ""
        gram = 0
        amount = 0

        If sqlLE.Read Then

            unit = IIf(sqlLE.Item(0) Is DBNull.Value, "", sqlLE.Item(0))
            gram = IIf(sqlLE.Item(1) Is DBNull.Value, 0, sqlLE.Item(1))
            amount = IIf(sqlLE.Item(2) Is DBNull.Value, 0, sqlLE.Item(2))

        End If

        sqlLE.Close()
        MyConnLE.Close()

        ' A missing unit, or a uamount of zero or below, returns 0 instead of dividing.
        If amount > 0 Then
            GetStandardGram = gram * dblNewAmount / amount
        Else
            GetStandardGram = 0
        End If

        Return GetStandardGram

    End Function


End Class
