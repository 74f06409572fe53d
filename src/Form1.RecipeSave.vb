' Stores and reads recipe data in a Jet database through OleDb: recipe headers with their
' ingredient rows, per-recipe nutrient rows in recipe100, preparation records in recipe_prep, and
' single-value lookups from Syvitor_food. Each database method builds a connection from the same
' connection string, with DBNameA as the data source, and closes it before it returns normally.
' GetRecipeCode, GetRecipeProject, btnWkDelete_Click and btnFEntrySave_Click reuse the form-level
' MyConn, cmda and dr fields, so each call replaces whatever those fields held. The lookup helpers
' at the end open local connections, which lets DisplayWeeklyFood call them from inside its own
' read loop. The button handlers check the form state first, then run queries and refresh the
' grids and date lists.
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds a recipe100 row for intCode only when none exists yet. The row holds the code, the
    ''' name, 25 nutrient values taken from CalRecipe100(strName), and intType in recipe_type. If a
    ''' row with that code is already present, the method changes nothing and does not update it.
    ''' </summary>
    Private Sub CheckRecipeName(ByVal intCode As Integer, ByVal strName As String, ByVal intType As Integer)
        Dim intState As Integer, intCount As Integer
        Dim MyConnRead As OleDbConnection
        Dim cmdRead As OleDbCommand, strSQL_Read As String
        Dim dataRead As OleDbDataReader

        Dim cmdInsert As OleDbCommand, strSQL_INsert As String

        ' Holds 25 column names, indexes 0 to 24. Both the INSERT column list and the arrCal
        ' indexes follow this order, so any name added or moved here shifts which value lands in
        ' which column.
        Dim arrCal As New ArrayList, strNutrient(24) As String
        strNutrient(0) = "Cal"
        strNutrient(1) = "Prot"
        strNutrient(2) = "Fat"
        strNutrient(3) = "Carb"
        strNutrient(4) = "Na"
        strNutrient(5) = "K"
        strNutrient(6) = "Ca"
        strNutrient(7) = "Mg"
        strNutrient(8) = "P"
        strNutrient(9) = "Fe"
        strNutrient(10) = "Cu"
        strNutrient(11) = "Mn"
        strNutrient(12) = "Zn"
        strNutrient(13) = "Co"
        strNutrient(14) = "B1"
        strNutrient(15) = "Moist"
        strNutrient(16) = "Ash"
        strNutrient(17) = "Fiber"

        strNutrient(18) = "choles"
        strNutrient(19) = "Se"
        strNutrient(20) = "Iodine"
        strNutrient(21) = "VitA"
        strNutrient(22) = "VitC"
        strNutrient(23) = "VitB2"
        strNutrient(24) = "each"

        MyConnRead = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConnRead.Open()
        strSQL_Read = "select recipe_code from recipe100 where recipe_code=?"
        cmdRead = New OleDbCommand(strSQL_Read, MyConnRead)
        cmdRead.Parameters.Add(New OleDbParameter("Recipe Code", intCode))
        dataRead = cmdRead.ExecuteReader
        ' The loop only detects whether a row exists, so intCount ends as 0 or 1 however many rows
        ' match.
        intCount = 0
        While dataRead.Read
            intCount = 1
        End While
        dataRead.Close()

        If intCount = 0 Then
            ' Slot i of the ArrayList returned by CalRecipe100 must line up with strNutrient(i),
            ' and it must hold at least 25 items, because arrCal(0) through arrCal(24) are read
            ' below.
            arrCal = CalRecipe100(strName)
            ' The column list ends up as recipe_code, recipe_name, then the 25 nutrient names from
            ' Cal through each, then recipe_type.
            strSQL_INsert = "INSERT into  recipe100  (recipe_code,recipe_name,"
            For intState = 0 To strNutrient.GetUpperBound(0)
                strSQL_INsert = strSQL_INsert + strNutrient(intState) & ","
            Next
            ' The values part gets 2 + 25 + 1 = 28 question marks, one for each column listed
            ' above.
            strSQL_INsert = strSQL_INsert & "recipe_type) values (?,?,"
            For intState = 0 To strNutrient.GetUpperBound(0)
                strSQL_INsert = strSQL_INsert + "?,"
            Next
            strSQL_INsert = strSQL_INsert & "?)"
            cmdInsert = New OleDbCommand(strSQL_INsert, MyConnRead)
            ' OleDb binds "?" markers by position, not by name. Parameters must therefore be added
            ' as code, name, the 25 nutrients in array order, then type. Names such as "Cal0" or
            ' "Prot1" are only labels.
            cmdInsert.Parameters.Add(New OleDbParameter("Recipe code", intCode))
            cmdInsert.Parameters.Add(New OleDbParameter("Recipe name", strName))
            For intState = 0 To strNutrient.GetUpperBound(0)
                cmdInsert.Parameters.Add(New OleDbParameter(strNutrient(intState) & intState.ToString, arrCal(intState)))
            Next
            cmdInsert.Parameters.Add(New OleDbParameter("Recipe type", intType))
            cmdInsert.ExecuteNonQuery()

        End If
        MyConnRead.Close()
    End Sub
#Region "Get"
    ''' <summary>
    ''' Returns every recipe_code in the recipe table whose project equals ProjectName, in reader
    ''' order. The list is empty when nothing matches.
    ''' </summary>
    Function GetRecipeCode(ByVal ProjectName As String) As ArrayList
        Dim ar As New ArrayList
        ' MyConn, cmda and dr are form-level fields, so this call overwrites any connection,
        ' command or reader another method left in them.
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        Dim strSQL_READ As String = "select recipe_code from recipe where project=?"
        cmda = New OleDbCommand(strSQL_READ, MyConn)
        cmda.Parameters.Add(New OleDbParameter("Project", ProjectName))
        dr = cmda.ExecuteReader
        ar.Clear()
        While dr.Read
            ar.Add(dr(0))
        End While
        dr.Close()
        cmda.Dispose()
        MyConn.Close()
        MyConn.Dispose()
        Return ar
    End Function
    ''' <summary>
    ''' Returns each distinct project value in the recipe table, one entry per value, for filling
    ''' project selectors.
    ''' </summary>
    Function GetRecipeProject() As ArrayList
        Dim ar As New ArrayList
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        Dim strSQL_READ As String = "select distinct project from recipe"
        cmda = New OleDbCommand(strSQL_READ, MyConn)
        dr = cmda.ExecuteReader
        ar.Clear()
        While dr.Read
            ar.Add(dr(0))
        End While
        dr.Close()
        cmda.Dispose()
        MyConn.Close()
        MyConn.Dispose()
        Return ar
    End Function
    ''' <summary>
    ''' Returns the latest fdate recorded in recipe_week for a recipe name, or "" when the name has
    ''' no rows.
    ''' </summary>
    Function GetRecipeDate(ByVal FoodName As String) As String
        Dim dateconn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        dateconn.Open()
        ' Descending order puts the newest date first, so reading only the first row gives the
        ' most recent one.
        Dim strSQLdate As String = "select fdate from recipe_week where recipe_name=? order by fdate desc"
        Dim datecmda As New OleDbCommand(strSQLdate, dateconn)
        datecmda.Parameters.Add(New OleDbParameter("FoodName", FoodName))
        Dim datedr As OleDbDataReader
        datedr = datecmda.ExecuteReader
        Dim strDate As String = ""
        If datedr.Read = True Then
            strDate = datedr(0)
        Else
            strDate = ""
        End If
        datedr.Close()
        datecmda.Dispose()
        dateconn.Close()
        Return strDate
    End Function
#End Region

    ''' <summary>
    ''' Requires a recipe shown in DataGridView2. It resets the source label to its bare prefix
    ''' before CalNutrientList recomputes the nutrient list.
    ''' </summary>
    Private Sub btnCalNutrient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalNutrient.Click
        If DataGridView2.DataSource Is Nothing Then
            MsgBox("กรุณาเลือกสูตรอาหารก่อนครับ")
            Exit Sub
        End If
        lblSource.Text = "แหล่งที่มา: "
        CalNutrientList()
    End Sub

    Private Sub btnWeekly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeekly.Click
        DataGridView2.DataSource = Nothing
        DataGridView5.DataSource = Nothing
        ' DataGridView6 is cleared through its Rows and Columns rather than by unbinding, because
        ' it is not reset by setting DataSource here.
        DataGridView6.Rows.Clear()
        DataGridView6.Columns.Clear()
        ' The radio button selects between the per-week frequency view and the date-range listing
        ' taken from the two date combo boxes.
        If radMeanPerWeek.Checked Then
            Call DisplayWeeklyFreq()
        Else
            Call DisplayWeeklyFood(cmbListDate1.Text, cmbListDate2.Text)
        End If

    End Sub

    ''' <summary>
    ''' Lists each recipe prepared between StartDate and StopDate with its preparation count, binds
    ''' that list to DataGridView1, then shows mean nutrients for the range.
    ''' </summary>
    Private Sub DisplayWeeklyFood(ByVal StartDate As String, ByVal StopDate As String)
        Dim dataConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        dataConn.Open()

        Dim cmd As OleDbCommand
        Dim Arr As New ArrayList
        Dim dr As OleDbDataReader
        Dim strSQL As String
        Dim intState As Integer

        Dim ds As DataSet
        Dim ColHead() As String = {"ชื่อสูตรอาหาร", "ความถี่ที่ทำต่อระยะเวลาที่เลือก"}
        Dim xDt As DataRow
        ' The shared list al is loaded with the two header captions just before CreateDataSet. The
        ' fields of each new row below are addressed by these same captions in table excelTable.
        al.Clear()
        For intState = 0 To ColHead.GetUpperBound(0)
            al.Add(ColHead(intState))
        Next
        ds = CreateDataSet()
        ' First pass: collects the distinct recipe codes with a pdate in the range. Both bounds go
        ' through GetBCDate, and BETWEEN includes both end dates.
        strSQL = "select distinct recipe_code from recipe_prep where pdate between ? and ?"
        cmd = New OleDbCommand(strSQL, dataConn)
        cmd.Parameters.Add(New OleDbParameter("Start Date", GetBCDate(StartDate)))
        cmd.Parameters.Add(New OleDbParameter("End Date", GetBCDate(StopDate)))
        dr = cmd.ExecuteReader
        Arr.Clear()
        While dr.Read
            ' Null codes are skipped so that no count query runs for a missing code.
            If dr(0) IsNot DBNull.Value Then
                Arr.Add(dr(0))
            End If
        End While
        dr.Close()
        ' When no recipe falls in the range, the method reports it, closes the connection and
        ' returns before the grid or the mean nutrients are touched.
        If Arr.Count < 1 Then
            MsgBox("ไม่มีรายการสูตรอาหารเก็บไว้ตามวันที่เริ่มต้นและวันที่สิ้นสุดที่เลือกครับ.")
            dataConn.Close()
            Exit Sub
        End If
        ' Second pass: one COUNT query per code. COUNT always returns a single row, so each code
        ' yields exactly one grid row. For example, a code with three recipe_prep rows in the
        ' range shows a frequency of 3.
        For intState = 0 To Arr.Count - 1
            strSQL = "select count(recipe_code) from recipe_prep where recipe_code=? and pdate between ? and ?"
            cmd = New OleDbCommand(strSQL, dataConn)
            cmd.Parameters.Add(New OleDbParameter("RecipeCode", Arr(intState)))
            cmd.Parameters.Add(New OleDbParameter("Start Date", GetBCDate(StartDate)))
            cmd.Parameters.Add(New OleDbParameter("End Date", GetBCDate(StopDate)))
            dr = cmd.ExecuteReader
            While dr.Read
                xDt = ds.Tables("excelTable").NewRow
                ' These column names must match the ColHead strings exactly, since the row is
                ' indexed by them.
                xDt("ชื่อสูตรอาหาร") = GetRecipeName(Arr(intState))
                ' A null count is shown as 0.
                xDt("ความถี่ที่ทำต่อระยะเวลาที่เลือก") = IIf(dr(0) Is DBNull.Value, 0, dr(0))
                ds.Tables("excelTable").Rows.Add(xDt)
            End While
            dr.Close()
        Next
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = ds.Tables("excelTable")
        dataConn.Close()
        ' Runs after the connection is closed. It passes the converted start and end dates and the
        ' number of weeks or days computed by CountWeekDays for that same range.
        DisplayMeanNutrient(GetBCDate(StartDate), GetBCDate(StopDate), CountWeekDays(GetBCDate(StartDate), GetBCDate(StopDate)))
    End Sub
    ''' <summary>
    ''' Deletes every recipe_prep row whose pdate lies between the two selected dates. It then
    ''' reloads the date lists and clears the grids.
    ''' </summary>
    Private Sub btnWkDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWkDelete.Click
        If DataGridView1.DataSource Is Nothing Then
            MsgBox("กรุณาเลือกสูตรอาหารก่อนครับ")
            Exit Sub
        End If
        Dim intButton As MsgBoxResult
        ' Both date boxes must be non-blank before the confirmation prompt appears.
        If cmbListDate1.Text.Trim = "" Or cmbListDate2.Text.Trim = "" Then
            MessageBox.Show("กรุณาเลือกวันที่เริ่มต้นกับวันที่สิ้นสุดก่อนครับ")
            Exit Sub
        End If
        ' Nothing is deleted unless the user answers Yes.
        intButton = MessageBox.Show("ต้องการลบสูตรอาหารที่เตรียมไว้ระหว่างวันที่ " & cmbListDate1.Text & "-" & cmbListDate2.Text & " ใช่หรือไม่", "เตือนก่อนลบข้อมูล", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If intButton = MsgBoxResult.Yes Then
            MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
            MyConn.Open()
            Dim strSQL_delete As String = "delete from recipe_prep where pdate between ? and ?"
            cmda = New OleDbCommand(strSQL_delete, MyConn)
            cmda.Parameters.Add(New OleDbParameter("date1", GetBCDate(cmbListDate1.Text.Trim)))
            cmda.Parameters.Add(New OleDbParameter("Date2", GetBCDate(cmbListDate2.Text.Trim)))
            ' ExecuteNonQuery returns the number of rows deleted. A nonzero count is treated as
            ' True, so deleting zero rows takes the Else branch and leaves the lists and grids as
            ' they were.
            If cmda.ExecuteNonQuery Then
                cmda.Dispose()
                MyConn.Close()
            Else
                MsgBox("หาข้อมูลที่ลบไม่พบ หรือเลือกข้อมูลมาลบผิดครับ")
                MyConn.Close()
                Exit Sub
            End If

            ' Both combo boxes are refilled from recipe_prep, so dates that no longer have any
            ' rows drop out. The first remaining date is then selected in each box.
            cmbListDate1.Items.Clear()
            cmbListDate2.Items.Clear()
            cmbListDate1.Items.AddRange(GetListDateCombobox("recipe_prep"))
            cmbListDate2.Items.AddRange(GetListDateCombobox("recipe_prep"))
            If cmbListDate1.Items.Count > 0 Then
                cmbListDate1.Text = cmbListDate1.Items.Item(0)
                cmbListDate2.Text = cmbListDate2.Items.Item(0)
            End If
            ' The grids are cleared because their contents may refer to the rows that were just
            ' removed.
            DataGridView1.DataSource = Nothing
            DataGridView2.DataSource = Nothing
            DataGridView5.DataSource = Nothing
            DataGridView6.Rows.Clear()
            DataGridView6.Columns.Clear()
            MessageBox.Show("ลบสูตรอาหารนี้เสร็จเรียบร้อยแล้วครับ")
        End If

    End Sub

    ''' <summary>
    ''' Saves the recipe typed on the entry form as one row in recipe, plus one recipe_composition
    ''' row for each ingredient slot that has a food code. All of these inserts run in one
    ''' transaction.
    ''' </summary>
    Private Sub btnFEntrySave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFEntrySave.Click
        If txtFormula1.Text = "" Then
            MessageBox.Show("กรุณาใส่ข้อมูลชื่อสูตรอาหาร แหล่งที่มาและชนิดของสูตรอาหารก่อนครับ")
            Exit Sub
        End If
        ' A CheckForm result of 0 stops the save before any database work.
        If CheckForm() = 0 Then
            MsgBox("กรุณาใส่ข้อมูลส่วนประกอบอาหารก่อนครับ")
            Exit Sub
        End If

        '''''''''''''''''''''''' insert recipe '''''''''''''''''
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        ' Rejects a trimmed name that already exists in recipe, whatever its code, so recipe names
        ' stay unique.
        Dim strSQL As String = "select recipe_code from recipe where recipe_name=?"
        cmda = New OleDbCommand(strSQL, MyConn)
        cmda.Parameters.Add(New OleDbParameter("RecipeName", txtFormula1.Text.Trim))
        dr = cmda.ExecuteReader
        Dim intRecord As Integer = 0
        If dr.Read Then
            intRecord = 1
        Else
            intRecord = 0
        End If
        dr.Close()
        If intRecord = 1 Then
            MessageBox.Show("มีสูตรอาหาชื่อนี้อยู่แล้วในตาราง กรุณาใส่ชื่อใหม่ หรือลบสูตรเก่าออกก่อนครับ")
            MyConn.Close()
            Exit Sub
        End If
        ' The new code is one more than the current maximum. Like the name check above, this query
        ' runs before the transaction begins.
        strSQL = "select max(recipe_code) from recipe"
        cmda = New OleDbCommand(strSQL, MyConn)
        dr = cmda.ExecuteReader
        Dim intMaxCode As Integer = 0
        ' MAX over an empty table yields DBNull, which is treated as 0, so the first recipe gets
        ' code 1. A table whose maximum is 41 gives code 42.
        If dr.Read AndAlso dr(0) IsNot DBNull.Value Then
            intMaxCode = dr(0)
        Else
            intMaxCode = 0
        End If
        cmda.Dispose()
        dr.Close()
        intMaxCode = intMaxCode + 1
        lblPRecord.Text = intMaxCode.ToString
        Dim intRecipeType As Integer
        ' Maps the food-type combo text to codes 1 to 4. Text matching none of the four strings
        ' leaves intRecipeType at its default of 0.
        If cmbFoodTypeE.Text.Trim = "อาหารคาว" Then
            intRecipeType = 1
        ElseIf cmbFoodTypeE.Text.Trim = "อาหารหวาน" Then
            intRecipeType = 2
        ElseIf cmbFoodTypeE.Text.Trim = "ผลไม้" Then
            intRecipeType = 3
        ElseIf cmbFoodTypeE.Text.Trim = "เครื่องดื่ม" Then
            intRecipeType = 4
        End If
        ' insert to recipe table; the recipe and its rows are kept together or not at all
        Dim tran As OleDbTransaction = MyConn.BeginTransaction()
        ' The project column receives the txtFSource text, and person receives TxtNPerson as
        ' typed.
        strSQL = "INSERT INTO recipe (person,recipe_name,recipe_code,project,recipe_type) values(?,?,?,?,?)"
        cmda = New OleDbCommand(strSQL, MyConn, tran)
        cmda.Parameters.Add(New OleDbParameter("Person", TxtNPerson.Text))
        cmda.Parameters.Add(New OleDbParameter("RecipeName", txtFormula1.Text.Trim))
        cmda.Parameters.Add(New OleDbParameter("RecipeCode", intMaxCode))
        cmda.Parameters.Add(New OleDbParameter("PSource", txtFSource.Text))
        cmda.Parameters.Add(New OleDbParameter("RecipeType", intRecipeType))
        cmda.ExecuteNonQuery()
        '''''''''''''''''''''''''''''''' Detail '''''''''''''''''''''''''''
        Dim strFoodCode(29) As String, strUO(29) As String, strFoodName(29) As String
        Dim strOAmount(29) As String, strUnit(29) As String
        Dim strOUnit(29) As String
        strFoodCode(0) = txtFN1.Text
        strFoodCode(1) = txtFN2.Text
        strFoodCode(2) = txtFN3.Text
        strFoodCode(3) = txtFN4.Text
        strFoodCode(4) = txtFN5.Text
        strFoodCode(5) = txtFN6.Text
        strFoodCode(6) = txtFN7.Text
        strFoodCode(7) = txtFN8.Text
        strFoodCode(8) = txtFN9.Text
        strFoodCode(9) = txtFN10.Text
        strFoodCode(10) = txtFN11.Text
        strFoodCode(11) = txtFN12.Text
        strFoodCode(12) = txtFN13.Text
        strFoodCode(13) = txtFN14.Text
        strFoodCode(14) = txtFN15.Text
        strFoodCode(15) = txtFN16.Text
        strFoodCode(16) = txtFN17.Text
        strFoodCode(17) = txtFN18.Text
        strFoodCode(18) = txtFN19.Text
        strFoodCode(19) = txtFN20.Text
        strFoodCode(20) = txtFN21.Text
        strFoodCode(21) = txtFN22.Text
        strFoodCode(22) = txtFN23.Text
        strFoodCode(23) = txtFN24.Text
        strFoodCode(24) = txtFN25.Text
        strFoodCode(25) = txtFN26.Text
        strFoodCode(26) = txtFN27.Text
        strFoodCode(27) = txtFN28.Text
        strFoodCode(28) = txtFN29.Text
        strFoodCode(29) = txtFN30.Text

        strFoodName(0) = cmbF1.Text
        strFoodName(1) = cmbF2.Text
        strFoodName(2) = cmbF3.Text
        strFoodName(3) = cmbF4.Text
        strFoodName(4) = cmbF5.Text
        strFoodName(5) = cmbF6.Text
        strFoodName(6) = cmbF7.Text
        strFoodName(7) = cmbF8.Text
        strFoodName(8) = cmbF9.Text
        strFoodName(9) = cmbF10.Text
        strFoodName(10) = cmbF11.Text
        strFoodName(11) = cmbF12.Text
        strFoodName(12) = cmbF13.Text
        strFoodName(13) = cmbF14.Text
        strFoodName(14) = cmbF15.Text
        strFoodName(15) = cmbF16.Text
        strFoodName(16) = cmbF17.Text
        strFoodName(17) = cmbF18.Text
        strFoodName(18) = cmbF19.Text
        strFoodName(19) = cmbF20.Text
        strFoodName(20) = cmbF21.Text
        strFoodName(21) = cmbF22.Text
        strFoodName(22) = cmbF23.Text
        strFoodName(23) = cmbF24.Text
        strFoodName(24) = cmbF25.Text
        strFoodName(25) = cmbF26.Text
        strFoodName(26) = cmbF27.Text
        strFoodName(27) = cmbF28.Text
        strFoodName(28) = cmbF29.Text
        strFoodName(29) = cmbF30.Text

        strUnit(0) = txtU1.Text
        strUnit(1) = txtU2.Text
        strUnit(2) = txtU3.Text
        strUnit(3) = txtU4.Text
        strUnit(4) = txtU5.Text
        strUnit(5) = txtU6.Text
        strUnit(6) = txtU7.Text
        strUnit(7) = txtU8.Text
        strUnit(8) = txtU9.Text
        strUnit(9) = txtU10.Text
        strUnit(10) = txtU11.Text
        strUnit(11) = txtU12.Text
        strUnit(12) = txtU13.Text
        strUnit(13) = txtU14.Text
        strUnit(14) = txtU15.Text
        strUnit(15) = txtU16.Text
        strUnit(16) = txtU17.Text
        strUnit(17) = txtU18.Text
        strUnit(18) = txtU19.Text
        strUnit(19) = txtU20.Text
        strUnit(20) = txtU21.Text
        strUnit(21) = txtU22.Text
        strUnit(22) = txtU23.Text
        strUnit(23) = txtU24.Text
        strUnit(24) = txtU25.Text
        strUnit(25) = txtU26.Text
        strUnit(26) = txtU27.Text
        strUnit(27) = txtU28.Text
        strUnit(28) = txtU29.Text
        strUnit(29) = txtU30.Text

        strOAmount(0) = txtamntO1.Text
        strOAmount(1) = txtamntO2.Text
        strOAmount(2) = txtamntO3.Text
        strOAmount(3) = txtamntO4.Text
        strOAmount(4) = txtamntO5.Text
        strOAmount(5) = txtamntO6.Text
        strOAmount(6) = txtamntO7.Text
        strOAmount(7) = txtamntO8.Text
        strOAmount(8) = txtamntO9.Text
        strOAmount(9) = txtamntO10.Text
        strOAmount(10) = txtamntO11.Text
        strOAmount(11) = txtamntO12.Text
        strOAmount(12) = txtamntO13.Text
        strOAmount(13) = txtamntO14.Text
        strOAmount(14) = txtamntO15.Text
        strOAmount(15) = txtamntO16.Text
        strOAmount(16) = txtamntO17.Text
        strOAmount(17) = txtamntO18.Text
        strOAmount(18) = txtamntO19.Text
        strOAmount(19) = txtamntO20.Text
        strOAmount(20) = txtamntO21.Text
        strOAmount(21) = txtamntO22.Text
        strOAmount(22) = txtamntO23.Text
        strOAmount(23) = txtamntO24.Text
        strOAmount(24) = txtamntO25.Text
        strOAmount(25) = txtamntO26.Text
        strOAmount(26) = txtamntO27.Text
        strOAmount(27) = txtamntO28.Text
        strOAmount(28) = txtamntO29.Text
        strOAmount(29) = txtamntO30.Text

        strUO(0) = txtUO1.Text
        strUO(1) = txtUO2.Text
        strUO(2) = txtUO3.Text
        strUO(3) = txtUO4.Text
        strUO(4) = txtUO5.Text
        strUO(5) = txtUO6.Text
        strUO(6) = txtUO7.Text
        strUO(7) = txtUO8.Text
        strUO(8) = txtUO9.Text
        strUO(9) = txtUO10.Text
        strUO(10) = txtUO11.Text
        strUO(11) = txtUO12.Text
        strUO(12) = txtUO13.Text
        strUO(13) = txtUO14.Text
        strUO(14) = txtUO15.Text
        strUO(15) = txtUO16.Text
        strUO(16) = txtUO17.Text
        strUO(17) = txtUO18.Text
        strUO(18) = txtUO19.Text
        strUO(19) = txtUO20.Text
        strUO(20) = txtUO21.Text
        strUO(21) = txtUO22.Text
        strUO(22) = txtUO23.Text
        strUO(23) = txtUO24.Text
        strUO(24) = txtUO25.Text
        strUO(25) = txtUO26.Text
        strUO(26) = txtUO27.Text
        strUO(27) = txtUO28.Text
        strUO(28) = txtUO29.Text
        strUO(29) = txtUO30.Text

        strOUnit(0) = cmbOU1.Text
        strOUnit(1) = cmbOU2.Text
        strOUnit(2) = cmbOU3.Text
        strOUnit(3) = cmbOU4.Text
        strOUnit(4) = cmbOU5.Text
        strOUnit(5) = cmbOU6.Text
        strOUnit(6) = cmbOU7.Text
        strOUnit(7) = cmbOU8.Text
        strOUnit(8) = cmbOU9.Text
        strOUnit(9) = cmbOU10.Text
        strOUnit(10) = cmbOU11.Text
        strOUnit(11) = cmbOU12.Text
        strOUnit(12) = cmbOU13.Text
        strOUnit(13) = cmbOU14.Text
        strOUnit(14) = cmbOU15.Text
        strOUnit(15) = cmbOU16.Text
        strOUnit(16) = cmbOU17.Text
        strOUnit(17) = cmbOU18.Text
        strOUnit(18) = cmbOU19.Text
        strOUnit(19) = cmbOU20.Text
        strOUnit(20) = cmbOU21.Text
        strOUnit(21) = cmbOU22.Text
        strOUnit(22) = cmbOU23.Text
        strOUnit(23) = cmbOU24.Text
        strOUnit(24) = cmbOU25.Text
        strOUnit(25) = cmbOU26.Text
        strOUnit(26) = cmbOU27.Text
        strOUnit(27) = cmbOU28.Text
        strOUnit(28) = cmbOU29.Text
        strOUnit(29) = cmbOU30.Text

        Dim intState As Integer
        Dim dblAmount As Double, dblOAmount As Double
        For intState = 0 To 29
            ' A slot is saved only when its food code is non-blank. Any other text in a slot with
            ' a blank code is ignored.
            If strFoodCode(intState).Trim <> "" Then
                dblAmount = 0
                Try
                    If strOAmount(intState) <> "" Then
                        ' The text is converted to Double implicitly, so a non-numeric amount
                        ' stops the save below rather than being skipped.
                        dblAmount = dblAmount + strOAmount(intState)
                    End If
                    ' The grams are computed as strOAmount plus strUnit times 1000, and the result
                    ' goes into amount_gm. For example, strOAmount "250" with strUnit "1.5" gives
                    ' 250 + 1500 = 1750.
                    If strUnit(intState) <> "" Then
                        dblAmount = dblAmount + (strUnit(intState) * 1000)

                    End If
                Catch ex As Exception
                    ' Any conversion failure rolls back the recipe row and all ingredient rows
                    ' inserted so far, then leaves the method.
                    MessageBox.Show("ปริมาณที่กิน " & strUnit(intState) & " กิโลกรัม " & strOAmount(intState) & " กรัม มีตัวอักษรที่ไม่ใช่ตัวเลขอยู่ กรุณาแก้ไขด้วยครับ")
                    tran.Rollback()
                    MyConn.Close()
                    Exit Sub
                End Try
                ' A non-blank purchase amount must convert to a number, or the whole save is
                ' undone.
                If strUO(intState).Trim <> "" Then
                    Try
                        ' This conversion serves only as a check. The insert below stores the
                        ' original strUO text in amount_oth.
                        dblOAmount = strUO(intState)
                    Catch ex As Exception
                        dblOAmount = 0
                        MessageBox.Show("จำนวนซื้อ " & strUO(intState) & " " & strOUnit(intState) & " มีตัวอักษรที่ไม่ใช่ตัวเลขอยู่ กรุณาแก้ไขด้วยครับ" & vbCrLf & "โดยเลือกตัวเลขที่มีค่ามากที่สุดมาใช้")
                        ' The recipe row and any earlier ingredient rows are taken back.
                        tran.Rollback()
                        MyConn.Close()
                        Exit Sub
                    End Try

                End If
                ' Bound by position: recipe code, food code, food name, other amount, other unit,
                ' grams.
                strSQL = "INSERT INTO recipe_composition (recipe_code,code,thai_name,amount_oth,unit_oth,amount_gm) values(?,?,?,?,?,?)"
                cmda = New OleDbCommand(strSQL, MyConn, tran)
                cmda.Parameters.Add(New OleDbParameter("Code", intMaxCode))
                cmda.Parameters.Add(New OleDbParameter("FoodCode", strFoodCode(intState)))
                cmda.Parameters.Add(New OleDbParameter("FoodName", strFoodName(intState)))
                cmda.Parameters.Add(New OleDbParameter("AmountOther", strUO(intState)))
                cmda.Parameters.Add(New OleDbParameter("UnitOther", strOUnit(intState)))
                cmda.Parameters.Add(New OleDbParameter("AmountGram", dblAmount))
                cmda.ExecuteNonQuery()
                cmda.Dispose()
            End If
        Next
        ' The commit happens only after all 30 slots have been processed without error. The form
        ' is cleared only after the commit succeeds.
        tran.Commit()
        MyConn.Close()
        MessageBox.Show("ใส่ข้อมูลในฐานข้อมูลเสร็จแล้ว")
        ClearForm()
    End Sub

    ''' <summary>
    ''' Returns thai_name for a food code from Syvitor_food, or "" when the code is not found.
    ''' </summary>
    Public Function GetThaiName(ByVal code As String) As String
        Dim dataConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        dataConn.Open()
        Dim strSQL As String = "select thai_name from Syvitor_food where code=?"
        Dim cmd As New OleDbCommand(strSQL, dataConn)
        cmd.Parameters.Add(New OleDbParameter("Code", code))
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        Dim strThaiName As String = ""
        If dr.Read = True Then
            strThaiName = dr(0)
        Else
            strThaiName = ""
        End If
        dr.Close()
        cmd.Dispose()
        dataConn.Close()
        Return strThaiName
    End Function
    ''' <summary>
    ''' Reverse lookup from thai_name to code. If several rows share a name, only the first row the
    ''' reader returns is used; "" means no match.
    ''' </summary>
    Private Function GetFoodCode(ByVal FoodName As String) As String
        Dim dataConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        dataConn.Open()
        Dim strSQL As String = "select code from Syvitor_food where thai_name=?"
        Dim cmd As New OleDbCommand(strSQL, dataConn)

        cmd.Parameters.Add(New OleDbParameter("ThaiName", FoodName))
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        Dim strFoodCode As String = ""
        If dr.Read = True Then
            strFoodCode = dr(0)
        Else
            strFoodCode = ""
        End If
        dr.Close()
        cmd.Dispose()
        dataConn.Close()
        Return strFoodCode
    End Function
    ''' <summary>
    ''' Returns the name for a recipe code, or "" when none exists. It opens its own connection, so
    ''' DisplayWeeklyFood can call it while its reader on dataConn is still open.
    ''' </summary>
    Public Function GetRecipeName(ByVal code As String) As String
        Dim dataConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        dataConn.Open()
        Dim strSQL As String = "select recipe_name from recipe where recipe_code=?"
        Dim cmd As New OleDbCommand(strSQL, dataConn)
        cmd.Parameters.Add(New OleDbParameter("Code", code))
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        Dim strRecipeName As String = ""
        If dr.Read = True Then
            strRecipeName = dr(0)
        Else
            strRecipeName = ""
        End If
        dr.Close()
        cmd.Dispose()
        dataConn.Close()
        Return strRecipeName
    End Function
    ''' <summary>
    ''' Returns the unit column of Syvitor_food for a food code, or "" when the code is not found.
    ''' </summary>
    Public Function GetFoodUnit(ByVal code As String) As String
        Dim dataConn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        dataConn.Open()
        Dim strSQL As String = "select unit from Syvitor_food where code=?"
        Dim cmd As New OleDbCommand(strSQL, dataConn)
        cmd.Parameters.Add(New OleDbParameter("Code", code))
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader()
        Dim strFoodUnit As String = ""
        If dr.Read = True Then
            strFoodUnit = dr(0)
        Else
            strFoodUnit = ""
        End If
        dr.Close()
        cmd.Dispose()
        dataConn.Close()
        Return strFoodUnit
    End Function

End Class
