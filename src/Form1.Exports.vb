' Exports recipe nutrition tables to Excel, keeps food-code text boxes in step with their food
' combo boxes, and saves the recipes checked for a day's menu, all against the Jet database named
' by DBNameA. Both export handlers first pass every row of recipe to CheckRecipeName while
' ProgressBar1 tracks progress. They then load the header names into the shared list al, build the
' excelTable with CreateDataSet, fill it from recipe100 ordered by recipe_name, and hand it to
' ExportToExcel. The lookup functions reuse the form-level MyConn, cmda and dr, opening and
' closing their own connection on each call. btnWkSave_Click collects recipe codes from the four
' checked lists, replaces any recipe_prep rows for the selected date, and reloads the two date
' combo boxes.
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.io

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes, for each recipe100 row, every nutrient as a percentage figure scaled by that row's
    ''' "each" column and divided by the matching food_RDA value. The result goes to Excel with a
    ''' uniform two-decimal format.
    ''' </summary>
    Private Sub mnuCalMarkToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalMarkToExcel.Click
        Dim aRecipeCode As New ArrayList
        Dim aRecipeName As ArrayList
        aRecipeName = New ArrayList
        Dim aRecipeType As New ArrayList
        Dim aMark As ArrayList
        aMark = New ArrayList
        Dim MyCommand As OleDbCommand
        Dim MyDataReader As OleDbDataReader
        Dim i As Integer
        Dim k As Integer
        '=== open DB
        Dim MyConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        ' This local connection stays open through the CheckRecipeName loop and both queries, and
        ' is closed only after the second reader.
        MyConn.Open()

        Dim ds As DataSet
        Dim FirstFieldsShort() As String
        Dim dr As DataRow
        Dim Dvalue As Double

        Dim strSQLShort As String = "select recipe_code,recipe_name,recipe_type from recipe"
        MyCommand = New OleDbCommand(strSQLShort, MyConn)
        MyDataReader = MyCommand.ExecuteReader()
        aRecipeCode.Clear()
        aRecipeName.Clear()
        aRecipeType.Clear()
        ' The three lists are filled in step, so index i in each one refers to the same recipe
        ' row.
        Do While MyDataReader.Read()
            aRecipeCode.Add(MyDataReader(0))
            aRecipeName.Add(MyDataReader(1))
            aRecipeType.Add(MyDataReader(2))
        Loop
        MyDataReader.Close()

        '=== Calculating
        k = 0
        ' Counting starts at 1, and k reaches Count on the last recipe, so the bar is full when
        ' the loop ends.
        ProgressBar1.Minimum = 1
        ProgressBar1.Maximum = aRecipeCode.Count
        For i = 0 To aRecipeCode.Count - 1
            k = k + 1
            ProgressBar1.Value = k
            ' Code and type are converted to Integer and the name to String. This whole pass
            ' finishes before recipe100 is read below.
            CheckRecipeName(CInt(aRecipeCode(i)), CStr(aRecipeName(i)), CInt(aRecipeType(i)))
        Next

        '=== เรียกใช้ฐานเท่ากับ 100 บาท
        FirstFieldsShort = New String() {"recipe_name", "Cal", "Prot", "Fat", "Carb", "Fiber", "VitA", "B1", "VitB2", "VitC", "Ca", "Fe", "Iodine", "Na", "Zn", "each"}
        ' headField has 15 entries and FirstFieldsShort has 16. The extra last field, "each", is
        ' selected but never becomes a column; it is read at index headField.GetUpperBound(0) + 1
        ' = 15 and used as the multiplier.
        Dim headField() As String = New String() {"ชื่อสูตรอาหาร->%RDA", "%พลังงาน", "%โปรตีน", "%ไขมัน", "%คาร์โบไฮเดรต", "%ใยอาหาร", "%วิตามินเอ", "%วิตามินบี 1", "%วิตามินบี 2", _
                "%วิตามินซี", "%แคลเซียม", "%เหล็ก", "%ไอโอดีน", "%โซเดียม", "%สังกะสี"}

        '=== สร้างกรอบตารางข้อมูลไว้ใส่ใน Excel
        al.Clear()
        ' al is filled before CreateDataSet is called, and the rows below address excelTable
        ' columns by these same header strings. Any text changed here must therefore match on both
        ' sides.
        For i = 0 To headField.GetUpperBound(0)
            al.Add(headField(i))
        Next
        ds = CreateDataSet()

        '=== เก็บเปอร์เซ็นต์
        aMark.Clear()
        ' aMark holds one nmark per food_RDA row, in the order the query returns them, since it
        ' has no ORDER BY. aMark(i - 1) is paired with nutrient column i, so the first RDA row
        ' must belong to Cal, the second to Prot, and so on through Zn.
        aMark = GetFoodRDA()

        '=== Query ข้อมุูลฐาน 100 บาท
        strSQLShort = "select "
        ' Produces "select recipe_name,Cal,...,Zn,each," and the next step cuts the trailing comma
        ' before appending the FROM clause.
        For i = 0 To FirstFieldsShort.GetUpperBound(0)
            strSQLShort = strSQLShort & FirstFieldsShort(i) & ","
        Next
        strSQLShort = strSQLShort.Substring(0, strSQLShort.Length - 1) & " from recipe100 order by recipe_name"
        MyCommand = New OleDbCommand(strSQLShort, MyConn)
        MyDataReader = MyCommand.ExecuteReader()
        Do While MyDataReader.Read()
            dr = ds.Tables("excelTable").NewRow

            For i = 0 To headField.GetUpperBound(0)
                If i = 0 Then
                    dr(headField(i)) = MyDataReader(i)
                Else
                    ' A Null in a nutrient column makes this conversion to Double throw, which
                    ' ends the export.
                    Dvalue = MyDataReader(i)
                    ' A zero nutrient value or a zero RDA entry yields 0 without dividing, so a
                    ' missing RDA figure cannot cause a division by zero.
                    If Dvalue = 0 Or aMark(i - 1) = 0 Then
                        Dvalue = 0
                    Else
                        ' Example: Prot = 5, each = 200, RDA = 20 gives 5 * 200 / 100 = 10, then
                        ' 10 * 40 = 400, then 400 / 20 = 20.
                        Dvalue = Dvalue * MyDataReader(headField.GetUpperBound(0) + 1) / 100 * 40 / aMark(i - 1)
                    End If
                    ' The custom format keeps at least six integer digits and exactly two
                    ' decimals, so 20 is stored as the text "000020.00". The formatting runs under
                    ' the user's culture, before ExportToExcel switches to en-US, so the decimal
                    ' separator follows that culture.
                    dr(headField(i)) = Dvalue.ToString("0#####.#0")
                End If
            Next
            ds.Tables("excelTable").Rows.Add(dr)
        Loop
        MyDataReader.Close()
        MyConn.Close()

        '== ส่งออก Excel
        ExportToExcel(ds.Tables("excelTable"), 2)

    End Sub

    ''' <summary>
    ''' Copies a DataTable to the first sheet of a new Excel workbook through late-bound automation.
    ''' Column names go in row 1 and data starts at row 2. An iVType of 1 applies per-column number
    ''' formats; any other value applies 0.00 to columns B through O.
    ''' </summary>
    Private Sub ExportToExcel(ByVal dt As DataTable, ByVal iVType As Integer)
        Dim dcColumn As DataColumn
        Dim iCol As Integer
        Dim OldCult As System.Globalization.CultureInfo
        Dim drRow As DataRow
        Dim iRow As Integer

        '== dt is a DataTable in a DataSet.

        OldCult = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Excel is automated under en-US, and the caller's culture is saved in OldCult to be put back
        ' at the end.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        ' The Finally block restores the saved culture whether the automation succeeds or throws.
        Try
            '== Create the Excel Object
            Dim oExcel As Object
            ' Late binding needs Excel to be registered on the machine; if it is not, CreateObject
            ' throws and no sheet is produced.
            oExcel = CreateObject("Excel.Application")
            '== Add a workbook
            Dim oBook As Object
            oBook = oExcel.Workbooks.Add
            '== Select the first worksheet
            Dim oSheet As Object
            oSheet = oBook.Worksheets("Sheet1")

            ' The application is made visible and handed to the user. The workbook is not saved or
            ' closed here, so it stays open after the method returns.
            oExcel.Visible = True
            oExcel.UserControl = True

            '== Define number formatting
            '='B,J,N zero digit
            '='C,E,K,L,O one digit
            '='F,G,H,M two digit
            If iVType = 1 Then
                ' For the food export's column order these formats give whole numbers for Cal, Ca
                ' and Na (B, J, N) and one decimal for Prot, Fat, Fiber, Fe, Carb and Zn (C:E,
                ' K:L, O). They give two decimals for VitA, B1, VitB2, VitC and Iodine (F:I, M).
                oSheet.Range("B:B,J:J,N:N").NumberFormat = "0"
                oSheet.Range("C:E,K:L,O:O").NumberFormat = "0.0"
                oSheet.Range("F:I,M:M").NumberFormat = "0.00"
            Else
                oSheet.Range("B:O").NumberFormat = "0.00"
            End If
            ' Excel Cells indices are 1-based, so iCol is incremented before use and the first
            ' column lands in A.
            iCol = 0
            '== Column headings
            For Each dcColumn In dt.Columns
                iCol = iCol + 1
                oSheet.Cells(1, iCol) = dcColumn.ColumnName
            Next

            '== Data starts on line 2
            iRow = 1
            '== Rows
            For Each drRow In dt.Rows
                ' Each cell is written by its own automation call, so the time taken grows with
                ' rows times columns.
                iRow = iRow + 1
                iCol = 0
                '== Columns
                For Each dcColumn In dt.Columns
                    iCol = iCol + 1
                    ' Values are read by column name, so the sheet's column order follows
                    ' dt.Columns rather than any order inside the row.
                    oSheet.Cells(iRow, iCol) = drRow(dcColumn.ColumnName)
                Next
            Next

        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = OldCult
        End Try

    End Sub

    ''' <summary>
    ''' Exports the raw recipe100 values without RDA scaling. FirstFieldsShort and headField both
    ''' have 15 entries in matching order, with Carb placed after Fe, so reader index i lines up
    ''' with headField(i).
    ''' </summary>
    Private Sub mnuCalFoodToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCalFoodToExcel.Click
        Dim aRecipeCode As New ArrayList
        Dim aRecipeName As ArrayList
        aRecipeName = New ArrayList
        Dim aRecipeType As New ArrayList
        Dim MyCommand As OleDbCommand
        Dim MyDataReader As OleDbDataReader
        Dim i As Integer
        Dim k As Integer
        '=== open DB
        Dim MyConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;JET OLEDB:Database password=YOUR_DB_PASSWORD; Data Source=" & DBNameA)
        MyConn.Open()

        Dim ds As DataSet
        Dim FirstFieldsShort() As String
        Dim strSQLShort As String
        Dim dr As DataRow
        Dim Dvalue As Double

        strSQLShort = "select recipe_code,recipe_name,recipe_type from recipe"
        MyCommand = New OleDbCommand(strSQLShort, MyConn)
        MyDataReader = MyCommand.ExecuteReader()
        aRecipeCode.Clear()
        aRecipeName.Clear()
        aRecipeType.Clear()
        Do While MyDataReader.Read()
            aRecipeCode.Add(MyDataReader(0))
            aRecipeName.Add(MyDataReader(1))
            aRecipeType.Add(MyDataReader(2))
        Loop
        MyDataReader.Close()

        '=== Calculating
        k = 0
        ProgressBar1.Minimum = 1
        ProgressBar1.Maximum = aRecipeCode.Count
        For i = 0 To aRecipeCode.Count - 1
            k = k + 1
            ProgressBar1.Value = k
            CheckRecipeName(CInt(aRecipeCode(i)), CStr(aRecipeName(i)), CInt(aRecipeType(i)))
        Next

        '=== เรียกใช้ฐานเท่ากับ 100 บาท
        FirstFieldsShort = New String() {"recipe_name", "Cal", "Prot", "Fat", "Fiber", "VitA", "B1", "VitB2", "VitC", "Ca", "Fe", "Carb", "Iodine", "Na", "Zn"}
        ' The order of these headers fixes the sheet columns B to O that ExportToExcel formats
        ' individually when iVType is 1.
        Dim headField() As String = New String() {"ชื่อสูตรอาหาร", "พลังงาน/100Kcal", "โปรตีน/100g", "ไขมัน/100g", "ใยอาหาร/100g", "วิตามินเอ/100mg", "วิตามินบี 1/100mg", "วิตามินบี 2/100mg", _
                "วิตามินซี/100mg", "แคลเซียม/100mg", "เหล็ก/100mg", "คาร์โบไฮเดรต/100g", "ไอโอดีน/100mg", "โซเดียม/100mg", "สังกะสี/100mg"}

        '=== สร้างกรอบตารางข้อมูลไว้ใส่ใน Excel
        al.Clear()
        For i = 0 To headField.GetUpperBound(0)
            al.Add(headField(i))
        Next
        ds = CreateDataSet()

        '=== Query ข้อมูลฐาน 100 บาท
        strSQLShort = "select "
        For i = 0 To FirstFieldsShort.GetUpperBound(0)
            strSQLShort = strSQLShort & FirstFieldsShort(i) & ","
        Next
        strSQLShort = strSQLShort.Substring(0, strSQLShort.Length - 1) & " from recipe100 order by recipe_name"
        MyCommand = New OleDbCommand(strSQLShort, MyConn)
        MyDataReader = MyCommand.ExecuteReader()
        Do While MyDataReader.Read()
            dr = ds.Tables("excelTable").NewRow

            For i = 0 To headField.GetUpperBound(0)
                If i = 0 Then
                    dr(headField(i)) = MyDataReader(i)
                Else
                    ' As in the RDA export, a Null nutrient value throws here. Every value is
                    ' stored as text in the "0#####.#0" format.
                    Dvalue = MyDataReader(i)
                    dr(headField(i)) = Dvalue.ToString("0#####.#0")
                End If
            Next
            ds.Tables("excelTable").Rows.Add(dr)
        Loop
        MyDataReader.Close()
        ' The connection is closed before the export, so Excel automation runs with no open
        ' database handle.
        MyConn.Close()

        '== ส่งออก Excel
        ExportToExcel(ds.Tables("excelTable"), 1)

    End Sub

    ''' <summary>
    ''' Each of the 30 combo boxes cmbF1 to cmbF30 puts GetFoodCode of its trimmed text into the
    ''' text box with the same number, txtFN1 to txtFN30.
    ''' </summary>
    Private Sub cmbF1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF1.SelectedIndexChanged
        txtFN1.Text = GetFoodCode(cmbF1.Text.Trim)
    End Sub
    Private Sub cmbF2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF2.SelectedIndexChanged
        txtFN2.Text = GetFoodCode(cmbF2.Text.Trim)
    End Sub
    Private Sub cmbF3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF3.SelectedIndexChanged
        txtFN3.Text = GetFoodCode(cmbF3.Text.Trim)
    End Sub
    Private Sub cmbF4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF4.SelectedIndexChanged
        txtFN4.Text = GetFoodCode(cmbF4.Text.Trim)
    End Sub
    Private Sub cmbF5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF5.SelectedIndexChanged
        txtFN5.Text = GetFoodCode(cmbF5.Text.Trim)
    End Sub
    Private Sub cmbF6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF6.SelectedIndexChanged
        txtFN6.Text = GetFoodCode(cmbF6.Text.Trim)
    End Sub
    Private Sub cmbF7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF7.SelectedIndexChanged
        txtFN7.Text = GetFoodCode(cmbF7.Text.Trim)
    End Sub
    Private Sub cmbF8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF8.SelectedIndexChanged
        txtFN8.Text = GetFoodCode(cmbF8.Text.Trim)
    End Sub
    Private Sub cmbF9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF9.SelectedIndexChanged
        txtFN9.Text = GetFoodCode(cmbF9.Text.Trim)
    End Sub
    Private Sub cmbF10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF10.SelectedIndexChanged
        txtFN10.Text = GetFoodCode(cmbF10.Text.Trim)
    End Sub
    Private Sub cmbF11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF11.SelectedIndexChanged
        txtFN11.Text = GetFoodCode(cmbF11.Text.Trim)
    End Sub
    Private Sub cmbF12_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF12.SelectedIndexChanged
        txtFN12.Text = GetFoodCode(cmbF12.Text.Trim)
    End Sub
    Private Sub cmbF13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF13.SelectedIndexChanged
        txtFN13.Text = GetFoodCode(cmbF13.Text.Trim)
    End Sub
    Private Sub cmbF14_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF14.SelectedIndexChanged
        txtFN14.Text = GetFoodCode(cmbF14.Text.Trim)
    End Sub
    Private Sub cmbF15_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF15.SelectedIndexChanged
        txtFN15.Text = GetFoodCode(cmbF15.Text.Trim)
    End Sub
    Private Sub cmbF16_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF16.SelectedIndexChanged
        txtFN16.Text = GetFoodCode(cmbF16.Text.Trim)
    End Sub
    Private Sub cmbF17_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF17.SelectedIndexChanged
        txtFN17.Text = GetFoodCode(cmbF17.Text.Trim)
    End Sub
    Private Sub cmbF18_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF18.SelectedIndexChanged
        txtFN18.Text = GetFoodCode(cmbF18.Text.Trim)
    End Sub
    Private Sub cmbF19_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF19.SelectedIndexChanged
        txtFN19.Text = GetFoodCode(cmbF19.Text.Trim)
    End Sub
    Private Sub cmbF20_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF20.SelectedIndexChanged
        txtFN20.Text = GetFoodCode(cmbF20.Text.Trim)
    End Sub
    Private Sub cmbF21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF21.SelectedIndexChanged
        txtFN21.Text = GetFoodCode(cmbF21.Text.Trim)
    End Sub
    Private Sub cmbF22_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF22.SelectedIndexChanged
        txtFN22.Text = GetFoodCode(cmbF22.Text.Trim)
    End Sub
    Private Sub cmbF23_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF23.SelectedIndexChanged
        txtFN23.Text = GetFoodCode(cmbF23.Text.Trim)
    End Sub
    Private Sub cmbF24_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF24.SelectedIndexChanged
        txtFN24.Text = GetFoodCode(cmbF24.Text.Trim)
    End Sub
    Private Sub cmbF25_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF25.SelectedIndexChanged
        txtFN25.Text = GetFoodCode(cmbF25.Text.Trim)
    End Sub
    Private Sub cmbF26_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF26.SelectedIndexChanged
        txtFN26.Text = GetFoodCode(cmbF26.Text.Trim)
    End Sub
    Private Sub cmbF27_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF27.SelectedIndexChanged
        txtFN27.Text = GetFoodCode(cmbF27.Text.Trim)
    End Sub
    Private Sub cmbF28_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF28.SelectedIndexChanged
        txtFN28.Text = GetFoodCode(cmbF28.Text.Trim)
    End Sub
    Private Sub cmbF29_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF29.SelectedIndexChanged
        txtFN29.Text = GetFoodCode(cmbF29.Text.Trim)
    End Sub
    Private Sub cmbF30_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbF30.SelectedIndexChanged
        txtFN30.Text = GetFoodCode(cmbF30.Text.Trim)
    End Sub

    Private Sub mnuHowtoUseShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHowtoUseShort.Click
        ' DBNameP is concatenated directly, so it must already end with a path separator.
        ' Backslashes are then turned into forward slashes before the shell opens the help file
        ' with its associated program.
        FileName = DBNameP & "school_lunch_management_system.chm"
        FileName = FileName.Replace("\", "/")
        System.Diagnostics.Process.Start(FileName)
    End Sub

    ''' <summary>
    ''' Adds every checked item of the four lists to the form-level aChk lists, which this handler
    ''' does not clear. It then runs either the high-value search or the normal group search.
    ''' </summary>
    Private Sub btnShowByType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowByType.Click
        Dim i As Integer

        For i = 0 To chkLBMainDish.Items.Count - 1
            If chkLBMainDish.GetItemChecked(i) = True Then
                aChkMainDish.Add(chkLBMainDish.Items(i))
            End If
        Next

        For i = 0 To chkLBDesert.Items.Count - 1
            If chkLBDesert.GetItemChecked(i) = True Then
                aChkDesert.Add(chkLBDesert.Items(i))
            End If
        Next

        For i = 0 To chkLBFruit.Items.Count - 1
            If chkLBFruit.GetItemChecked(i) = True Then
                aChkFruit.Add(chkLBFruit.Items(i))
            End If
        Next

        For i = 0 To chkLBDrink.Items.Count - 1
            If chkLBDrink.GetItemChecked(i) = True Then
                aChkDrink.Add(chkLBDrink.Items(i))
            End If
        Next

        If chkChooseHigh.Checked = True Then
            SearchHighFoodGroup()
        Else
            SearchFoodGroup()
        End If
    End Sub

    Private Sub txtShowByType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtShowByType.KeyPress
        ' Keys.Enter is 13, the carriage-return character code, so pressing Enter in the box runs
        ' SearchFoodGroup.
        If Asc(e.KeyChar) = Keys.Enter Then
            SearchFoodGroup()
        End If
    End Sub

    ''' <summary>
    ''' Returns the person value of the recipe with the given name, or 0 if none matches. If several
    ''' rows share the name, the last one read wins. A Nothing name is sent as an empty string.
    ''' </summary>
    Public Function GetNPerson(ByVal Recipe_name As String) As Double
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;JET OLEDB:Database password=YOUR_DB_PASSWORD; Data Source=" & DBNameA)
        MyConn.Open()
        Dim sql As String
        sql = "select person from recipe where recipe_name=?"
        cmda = New OleDbCommand(sql, MyConn)
        cmda.Parameters.Add(New OleDbParameter("RecipeName", If(Recipe_name, "")))
        dr = cmda.ExecuteReader()
        GetNPerson = 0
        Do While dr.Read()
            GetNPerson = dr.Item(0)
        Loop
        dr.Close()
        MyConn.Close()
    End Function

    ''' <summary>
    ''' Returns one "amount|code" string per ingredient row of the recipe, for example "150|1023".
    ''' GetCodeFromRecipeName runs while the SQL is built, and opens and closes its own connection
    ''' before this method reassigns MyConn and cmda. An unknown name gives recipe code 0 in the
    ''' query.
    ''' </summary>
    Public Function GetCodeFromRecipe(ByVal RecipeName As String) As ArrayList
        Dim aRecipe As New ArrayList
        Dim sqlCodeinRecipe As String
        sqlCodeinRecipe = "select amount_gm,code from recipe_composition where recipe_code=" & GetCodeFromRecipeName(RecipeName)
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        cmda = New OleDbCommand(sqlCodeinRecipe, MyConn)

        dr = cmda.ExecuteReader()
        aRecipe.Clear()
        Dim str As String = ""
        Do While dr.Read()
            str = dr(0) & "|" & dr(1).ToString
            aRecipe.Add(str)
        Loop
        dr.Close()
        MyConn.Close()
        Return aRecipe
    End Function

    ''' <summary>
    ''' Looks up the recipe code by name through a parameter. It returns 0 when nothing matches, and
    ''' the last match when several rows share the name.
    ''' </summary>
    Public Function GetCodeFromRecipeName(ByVal RecipeName As String) As Integer
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        Dim sqlCode As String = "select recipe_code from recipe where recipe_name=?"
        cmda = New OleDbCommand(sqlCode, MyConn)
        cmda.Parameters.Add(New OleDbParameter("RecipeName", If(RecipeName, "")))

        dr = cmda.ExecuteReader()
        GetCodeFromRecipeName = 0
        Do While dr.Read()
            GetCodeFromRecipeName = dr(0)
        Loop
        dr.Close()
        MyConn.Close()
    End Function

    ''' <summary>
    ''' Returns every nmark value of food_mark in the order the query returns them, since it has no
    ''' ORDER BY.
    ''' </summary>
    Public Function GetFoodMark() As ArrayList
        Dim aFoodMark As New ArrayList
        Dim sqlFoodMark As String
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        sqlFoodMark = "select nmark from food_mark"
        cmda = New OleDbCommand(sqlFoodMark, MyConn)
        dr = cmda.ExecuteReader()
        aFoodMark.Clear()
        Do While dr.Read()
            aFoodMark.Add(dr(0))
        Loop
        dr.Close()
        MyConn.Close()
        Return aFoodMark
    End Function

    ''' <summary>
    ''' The order of these values is what the RDA export relies on to pair each value with its
    ''' nutrient column.
    ''' </summary>
    Public Function GetFoodRDA() As ArrayList
        Dim aFoodRDA As New ArrayList
        Dim sqlFoodRDA As String
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        sqlFoodRDA = "select nmark from food_RDA"
        cmda = New OleDbCommand(sqlFoodRDA, MyConn)
        dr = cmda.ExecuteReader()
        aFoodRDA.Clear()
        Do While dr.Read()
            aFoodRDA.Add(dr(0))
        Loop
        dr.Close()
        MyConn.Close()
        Return aFoodRDA
    End Function

    ''' <summary>
    ''' Stores the checked recipes as the menu for the date in lblSelectedDate. Any existing rows
    ''' for that date are deleted and the current selection is inserted.
    ''' </summary>
    Private Sub btnWkSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWkSave.Click
        Dim aRecipe As ArrayList
        Dim sqlPrep As String
        Dim MyConn As OleDbConnection
        Dim i, iCheck As Integer
        Dim MyCmd As OleDbCommand
        Dim iTotalList As Integer

        iTotalList = chkLBMainDish.CheckedItems.Count + chkLBFruit.CheckedItems.Count _
        + chkLBDesert.CheckedItems.Count + chkLBDrink.CheckedItems.Count
        ' With nothing checked the handler stops before opening the database, so a day's saved
        ' menu cannot be wiped by an empty save.
        If iTotalList = 0 Then
            MessageBox.Show("กรุณาเลือกอาหารอย่างน้อย 1 ชนิดครับ")
            Exit Sub
        End If

        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        aRecipe = New ArrayList
        aRecipe.Clear()
        ' Codes are gathered in the order main dish, dessert, fruit, drink. Each
        ' GetCodeFromRecipeName call opens a second connection while this one is open.
        If chkLBMainDish.CheckedItems.Count > 0 Then
            For i = 0 To chkLBMainDish.Items.Count - 1
                If chkLBMainDish.GetItemChecked(i) = True Then
                    aRecipe.Add(GetCodeFromRecipeName(chkLBMainDish.Items.Item(i).ToString))
                End If
            Next
        End If
        If chkLBDesert.CheckedItems.Count > 0 Then
            For i = 0 To chkLBDesert.Items.Count - 1
                If chkLBDesert.GetItemChecked(i) = True Then
                    aRecipe.Add(GetCodeFromRecipeName(chkLBDesert.Items.Item(i).ToString))
                End If
            Next
        End If
        If chkLBFruit.CheckedItems.Count > 0 Then
            For i = 0 To chkLBFruit.Items.Count - 1
                If chkLBFruit.GetItemChecked(i) = True Then
                    aRecipe.Add(GetCodeFromRecipeName(chkLBFruit.Items.Item(i).ToString))
                End If
            Next
        End If
        If chkLBDrink.CheckedItems.Count > 0 Then
            For i = 0 To chkLBDrink.Items.Count - 1
                If chkLBDrink.GetItemChecked(i) = True Then
                    aRecipe.Add(GetCodeFromRecipeName(chkLBDrink.Items.Item(i).ToString))
                End If
            Next
        End If

        ' Only a return value of 1 triggers the delete. Both the delete and the inserts use the
        ' same GetBCDate conversion of the label text.
        iCheck = CheckExistingData("recipe_prep", "pdate", GetBCDate(lblSelectedDate.Text))
        If iCheck = 1 Then
            '=== delete 
            sqlPrep = "delete from recipe_prep where pdate=?"
            MyCmd = New OleDbCommand(sqlPrep, MyConn)
            MyCmd.Parameters.Add(New OleDbParameter("Date", GetBCDate(lblSelectedDate.Text)))
            MyCmd.ExecuteNonQuery()
        End If

        '=== add 
        For i = 0 To aRecipe.Count - 1
            ' One row is inserted per collected code. A recipe checked in two lists is inserted
            ' twice, and a name that was not found inserts code 0.
            sqlPrep = "INSERT INTO recipe_prep (pdate,recipe_code) values(?,?)"
            MyCmd = New OleDbCommand(sqlPrep, MyConn)
            MyCmd.Parameters.Add(New OleDbParameter("Date", GetBCDate(lblSelectedDate.Text)))
            MyCmd.Parameters.Add(New OleDbParameter("FoodCode", aRecipe(i)))
            MyCmd.ExecuteNonQuery()
        Next
        MyConn.Close()

        ' Both date lists are rebuilt from recipe_prep so the newly saved date appears, and each
        ' shows its first entry.
        cmbListDate1.Items.Clear()
        cmbListDate2.Items.Clear()
        cmbListDate1.Items.AddRange(GetListDateCombobox("recipe_prep"))
        cmbListDate2.Items.AddRange(GetListDateCombobox("recipe_prep"))
        cmbListDate1.Text = cmbListDate1.Items(0)
        cmbListDate2.Text = cmbListDate2.Items(0)
        MsgBox("เก็บ/แก้ไขสูตรอาหารที่เลือกเรียบร้อยแล้วครับ")
    End Sub
End Class
