' Lists recipes from an Access database opened through the Jet OLE DB provider, sorts them by
' recipe type into four checked list boxes, and reports how often each recipe was prepared.
' StartSearch, SearchFoodGroup and SearchHighFoodGroup each build a query from the form's filter
' controls and open the shared MyConn connection. Each reads recipe names and types into parallel
' ArrayLists, closes the connection and passes the lists to DisplayFoodList, which fills and
' pre-checks the boxes. StartSearch and DisplayWeeklyFreq also count rows in recipe_prep over the
' span of the five most recent preparation dates and bind those counts to DataGridView1. The
' form-level fields MyConn, cmda and dr are reused across the search methods, so each reader is
' closed before the next command runs on the same connection.
Imports System.Data.OleDb

Partial Public Class Form1

    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Ends the whole application, not just this form.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Starts a fresh listing by emptying the result grids from earlier work, then calls
    ''' StartSearch(0) to rebuild the four recipe boxes for all types and refill the frequency grid.
    ''' </summary>
    Private Sub btnFoodListing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoodListing.Click
        DataGridView2.DataSource = Nothing
        DataGridView5.DataSource = Nothing
        ' DataGridView6 is emptied by clearing its rows and columns directly, which only works
        ' while it has no DataSource.
        DataGridView6.Rows.Clear()
        DataGridView6.Columns.Clear()

        ' Type 0 makes StartSearch read every recipe type.
        StartSearch(0)
    End Sub

    ''' <summary>
    ''' Appends recipes to the four checked list boxes and ticks the defaults. Recipe_Name and
    ''' Recipe_Type are parallel lists matched by index, so both must have the same length. Items
    ''' are only added, never removed, so callers must first clear the boxes their query can fill.
    ''' </summary>
    Private Sub DisplayFoodList(ByVal Recipe_Name As System.Collections.ArrayList, ByVal Recipe_Type As System.Collections.ArrayList)
        Dim i, j As Integer
        Dim aDrinkDefault() As String

        ' Drink names in this array are ticked whenever they appear in the drink box; adding a
        ' name here extends the defaults.
        aDrinkDefault = {"นมพาสเจอร์ไรส์, รสจืด"}

        For i = 0 To Recipe_Name.Count - 1
            ' Type codes 1 to 4 map to the main dish, dessert, fruit and drink boxes; the same
            ' codes appear in the recipe_type filters of the queries below.
            Select Case CInt(Recipe_Type(i))
                Case 1
                    chkLBMainDish.Items.Add(Recipe_Name(i))
                Case 2
                    chkLBDesert.Items.Add(Recipe_Name(i))
                Case 3
                    chkLBFruit.Items.Add(Recipe_Name(i))
                Case 4
                    chkLBDrink.Items.Add(Recipe_Name(i))
                ' Any other code shows a message and returns at once. The boxes then hold only the
                ' rows read so far, and none of the default or saved ticks below are applied.
                Case Else
                    MsgBox("มีชนิดของอาหารผิดพลาดช่วยตรวจสอบข้อมูลก่อนครับ")
                    Exit Sub
            End Select
        Next
        'Automatic check drinking milk fresh on default.
        For i = 0 To chkLBDrink.Items.Count - 1
            ' Each drink item is compared with every default name by value, so a name that differs
            ' in spacing or punctuation is not ticked.
            For j = 0 To aDrinkDefault.GetUpperBound(0)
                If chkLBDrink.Items(i) = aDrinkDefault(j) Then
                    chkLBDrink.SetItemChecked(i, True)
                End If
            Next
        Next

        ' Check when user select in setting
        For j = 0 To aChkMainDish.Count - 1
            ' Entries in aChkMainDish, aChkDesert, aChkFruit and aChkDrink are ticked again after
            ' each rebuild. An entry that is not in the current box simply finds no match.
            For i = 0 To chkLBMainDish.Items.Count - 1
                If chkLBMainDish.Items(i) = aChkMainDish(j) Then
                    chkLBMainDish.SetItemChecked(i, True)
                End If
            Next
        Next

        For j = 0 To aChkDesert.Count - 1
            For i = 0 To chkLBDesert.Items.Count - 1
                If chkLBDesert.Items(i) = aChkDesert(j) Then
                    chkLBDesert.SetItemChecked(i, True)
                End If
            Next
        Next

        For j = 0 To aChkFruit.Count - 1
            For i = 0 To chkLBFruit.Items.Count - 1
                If chkLBFruit.Items(i) = aChkFruit(j) Then
                    chkLBFruit.SetItemChecked(i, True)
                End If
            Next
        Next

        ' Drink ticks from aChkDrink are added on top of the default drink ticks above; nothing in
        ' this method unticks an item.
        For j = 0 To aChkDrink.Count - 1
            For i = 0 To chkLBDrink.Items.Count - 1
                If chkLBDrink.Items(i) = aChkDrink(j) Then
                    chkLBDrink.SetItemChecked(i, True)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Finds the window from the fifth-latest to the latest distinct preparation date. For each
    ''' recipe prepared inside it, fills DataGridView1 with the recipe name and its number of
    ''' recipe_prep rows in that window. The same window is then handed to DisplayMeanNutrient. Uses
    ''' its own local connection rather than MyConn.
    ''' </summary>
    Private Sub DisplayWeeklyFreq()
        Dim DBConn As OleDbConnection
        Dim DBCmd As OleDbCommand
        Dim DBDat As OleDbDataReader
        Dim ARowDate As ArrayList
        Dim ARecipeCode As ArrayList
        Dim strSearch As String
        Dim eStartDate As Date
        Dim eEndDate As Date
        Dim drow As DataRow
        Dim dsRecipeCode As DataSet
        Dim dtmEndDateSrching As String
        Dim strStartDate As String
        Dim strEndDate As String
        Dim dtmToday As String
        Dim dtmTodayA As Date
        Dim IDayOfWeekA As Integer
        Dim ICulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture

        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        dtmToday = Now.ToString("yyyy-MM-dd")
        dtmTodayA = CDate(dtmToday)
        IDayOfWeekA = dtmTodayA.DayOfWeek
        eStartDate = dtmTodayA.AddDays(IIf((5 - IDayOfWeekA) = 0, -4, -4 + (5 - IDayOfWeekA)))
        eEndDate = dtmTodayA.AddDays(5 - IDayOfWeekA)

        System.Threading.Thread.CurrentThread.CurrentCulture = ICulture

        DBConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        DBConn.Open()
        strSearch = ""

        ARowDate = New ArrayList
        ARecipeCode = New ArrayList

        Dim ColHead() As String
        Dim i, j As Integer

        ReDim ColHead(1)
        ColHead(0) = "ชื่อสูตรอาหาร"
        ColHead(1) = "ความถี่ที่ทำต่อสัปดาห์"

        ' al is refilled with the two column captions before CreateDataSet is called. Rows later
        ' address excelTable columns by these same caption strings, so the two must stay
        ' identical.
        al.Clear()

        For i = 0 To ColHead.GetUpperBound(0)
            al.Add(ColHead(i))
        Next

        dsRecipeCode = CreateDataSet()

        ' Sorting newest first puts the latest preparation date at index 0 and the fifth latest at
        ' index 4.
        strSearch = "select distinct pdate from recipe_prep order by pdate desc"
        DBCmd = New OleDbCommand(strSearch, DBConn)
        DBDat = DBCmd.ExecuteReader

        ARowDate.Clear()
        While DBDat.Read
            ARowDate.Add(DBDat(0))
        End While
        DBDat.Close()

        ' With no preparation records there is nothing to count. A message is shown, the
        ' connection is closed, and DataGridView1 and the nutrient display keep their old
        ' contents.
        If ARowDate.Count < 1 Then
            MsgBox("ไม่มีสูตรอาหารจัดเตรียมไว้เลยครับ")
            DBConn.Close()
            Exit Sub
        End If

        dtmEndDateSrching = ARowDate(0)
        strEndDate = dtmEndDateSrching
        strStartDate = ""
        ' Example: with distinct dates 10, 9, 8, 5, 4, 3 (newest first), the end is 10 and the
        ' start is ARowDate(4) = 4. The inclusive BETWEEN then covers the five dates 10, 9, 8, 5
        ' and 4. With only three dates the start is the oldest, so all three are covered.
        If ARowDate.Count < 5 Then
            strStartDate = ARowDate(ARowDate.Count - 1)
        Else
            strStartDate = ARowDate(4)
        End If

        ' Only recipes prepared inside the window are listed; each one is counted separately
        ' below.
        strSearch = "select distinct recipe_code from recipe_prep where pdate between ? and ?"
        DBCmd = New OleDbCommand(strSearch, DBConn)
        DBCmd.Parameters.Add(New OleDbParameter("Start Date", strStartDate))
        DBCmd.Parameters.Add(New OleDbParameter("End Date", strEndDate))
        DBDat = DBCmd.ExecuteReader

        ARecipeCode.Clear()
        While DBDat.Read
            ARecipeCode.Add(DBDat(0))
        End While
        DBDat.Close()

        For j = 0 To ARecipeCode.Count - 1
            ' Jet OLE DB parameters are positional, so they are added in the order of the ? marks:
            ' recipe code, then start, then end.
            strSearch = "select count(recipe_code) from recipe_prep where recipe_code=? and pdate between ? and ?"
            DBCmd = New OleDbCommand(strSearch, DBConn)
            DBCmd.Parameters.Add(New OleDbParameter("RecipeCode", ARecipeCode(j)))
            DBCmd.Parameters.Add(New OleDbParameter("Start Date", strStartDate))
            DBCmd.Parameters.Add(New OleDbParameter("End Date", strEndDate))
            DBDat = DBCmd.ExecuteReader

            ' An aggregate count returns one row, so each recipe adds exactly one grid row; a null
            ' count is stored as 0.
            While DBDat.Read
                drow = dsRecipeCode.Tables("excelTable").NewRow
                ' The display name is resolved from the code through GetRecipeName, with one
                ' lookup per recipe.
                drow("ชื่อสูตรอาหาร") = GetRecipeName(ARecipeCode(j))
                drow("ความถี่ที่ทำต่อสัปดาห์") = IIf(DBDat(0) Is DBNull.Value, 0, DBDat(0))
                dsRecipeCode.Tables("excelTable").Rows.Add(drow)
            End While
            DBDat.Close()
        Next

        ' The previous binding is cleared before the new table is attached.
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dsRecipeCode.Tables("excelTable")

        ' The connection is closed first. DisplayMeanNutrient then receives the same start and end
        ' strings, plus the CountWeekDays result for that span.
        DBConn.Close()
        DisplayMeanNutrient(strStartDate, strEndDate, CountWeekDays(strStartDate, strEndDate))
    End Sub

    ''' <summary>
    ''' Rebuilds all four recipe boxes and DataGridView1 from the recipe table. Results are filtered
    ''' by type (iType 0 for all, 1 to 4 for one type) and by the name text in txtSelect. Each
    ''' listed recipe gets a grid row with its preparation count over the five most recent
    ''' preparation dates.
    ''' </summary>
    Private Sub StartSearch(ByVal iType As Integer)
        ' Opens the shared MyConn; it is closed near the end, once every reader has been closed.
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        Dim ARowDate As New ArrayList
        Dim ARecipeCode As New ArrayList
        Dim ARecipeType As New ArrayList
        Dim strSearch As String
        Dim dtmToday As String
        Dim dtmTodayA As Date
        Dim IDayOfWeekA As Integer
        Dim eStartDate As Date
        Dim eEndDate As Date
        Dim IDateDiff As Integer
        Dim drow As DataRow
        Dim dsRecipeCode As DataSet
        Dim aExcelCap() As String
        Dim dtmStartDateSrching As String
        Dim dtmEndDateSrching As String

        Dim i, j As Integer

        ReDim aExcelCap(1)
        aExcelCap(0) = "ชื่อสูตรอาหาร"
        aExcelCap(1) = "ความถี่ที่ทำต่อสัปดาห์"

        ' Same caption setup as in DisplayWeeklyFreq: al must hold the captions before
        ' CreateDataSet builds excelTable.
        al.Clear()

        For i = 0 To aExcelCap.GetUpperBound(0)
            al.Add(aExcelCap(i))
        Next

        dsRecipeCode = CreateDataSet()

        strSearch = ""
        strSearch = "select distinct pdate from recipe_prep order by pdate desc"
        cmda = New OleDb.OleDbCommand(strSearch, MyConn)
        dr = cmda.ExecuteReader
        ARowDate.Clear()

        While dr.Read
            ARowDate.Add(dr(0))
        End While

        dr.Close()

        ' With no preparation dates, the window start and end are the same value. That value is
        ' derived by GetBCDate from today's date in day/month/year form, so every count is taken
        ' over that single value.
        If ARowDate.Count < 1 Then
            dtmStartDateSrching = GetBCDate(Now.ToString("dd/MM/yyyy"))
            dtmEndDateSrching = dtmStartDateSrching
        Else
            ' Otherwise the window runs from the fifth newest date (or the oldest, if fewer than
            ' five exist) to the newest, as in DisplayWeeklyFreq.
            If ARowDate.Count < 5 Then
                dtmEndDateSrching = ARowDate(0)
                dtmStartDateSrching = ARowDate(ARowDate.Count - 1)
            Else
                dtmEndDateSrching = ARowDate(0)
                dtmStartDateSrching = ARowDate(4)
            End If
        End If

        ' A lone asterisk in txtSelect means no name filter. Any other text, including empty text,
        ' becomes a LIKE pattern bound to the single ? mark.
        Select Case iType
            Case 0
                If txtSelect.Text.Trim = "*" Then
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe order by recipe_name"
                Else
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_name like ? order by recipe_name"
                End If
            Case 1
                If txtSelect.Text.Trim = "*" Then
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=1 order by recipe_name"
                Else
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=1 and recipe_name like ? order by recipe_name"
                End If
            Case 2
                If txtSelect.Text.Trim = "*" Then
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=2 order by recipe_name"
                Else
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=2 and recipe_name like ? order by recipe_name"
                End If
            Case 3
                If txtSelect.Text.Trim = "*" Then
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=3 order by recipe_name"
                Else
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=3 and recipe_name like ? order by recipe_name"
                End If
            Case 4
                If txtSelect.Text.Trim = "*" Then
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=4 order by recipe_name"
                Else
                    strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=4 and recipe_name like ? order by recipe_name"
                End If
        End Select

        Dim ICulture As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        'Change culture to make Now.DayOfWeek is Monday
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        dtmToday = Now.ToString("yyyy-MM-dd")
        dtmTodayA = CDate(dtmToday)
        IDayOfWeekA = dtmTodayA.DayOfWeek
        eStartDate = dtmTodayA.AddDays(IIf((5 - IDayOfWeekA) = 0, -4, -4 + (5 - IDayOfWeekA)))
        eEndDate = dtmTodayA.AddDays(5 - IDayOfWeekA)

        System.Threading.Thread.CurrentThread.CurrentCulture = ICulture
        'Change culture back to normal
        IDateDiff = CInt(DateDiff(DateInterval.Day, eStartDate, dtmTodayA))

        If IDateDiff < 5 Then
            eStartDate = eStartDate.AddDays(-2)
        End If
        IDateDiff = (4 - IDateDiff)
        For i = 0 To IDateDiff
            eStartDate = eStartDate.AddDays(-1)
        Next

        eEndDate = dtmTodayA.AddDays(-1)

        cmda = New OleDb.OleDbCommand(strSearch, MyConn)
        If strSearch.IndexOf("?") >= 0 Then
            ' The pattern wraps the untrimmed text in % wildcards, so "egg" becomes "%egg%". Empty
            ' text gives "%%", which matches every non-null name.
            cmda.Parameters.Add(New OleDbParameter("RecipeName", "%" & txtSelect.Text & "%"))
        End If
        dr = cmda.ExecuteReader

        ' ARowDate is reused here to hold recipe names, index-aligned with ARecipeCode and
        ' ARecipeType.
        ARowDate.Clear()
        ARecipeCode.Clear()
        ARecipeType.Clear()

        While dr.Read
            ARowDate.Add(dr(0))
            ARecipeCode.Add(dr(1))
            ARecipeType.Add(dr(2))
        End While

        dr.Close()

        ' One count query runs per recipe, all against the same date window. Grid rows therefore
        ' follow the name order of the recipe query.
        For j = 0 To ARecipeCode.Count - 1
            strSearch = "select count(recipe_code) from recipe_prep where recipe_code=? and pdate between ? and ?"
            cmda = New OleDb.OleDbCommand(strSearch, MyConn)
            cmda.Parameters.Add(New OleDbParameter("RecipeCode", ARecipeCode(j)))
            cmda.Parameters.Add(New OleDbParameter("Start Date", dtmStartDateSrching))
            cmda.Parameters.Add(New OleDbParameter("End Date", dtmEndDateSrching))
            dr = cmda.ExecuteReader

            While dr.Read
                drow = dsRecipeCode.Tables("excelTable").NewRow
                ' The name column comes straight from the recipe query, so no GetRecipeName lookup
                ' is needed here.
                drow("ชื่อสูตรอาหาร") = ARowDate(j)
                drow("ความถี่ที่ทำต่อสัปดาห์") = IIf(dr(0) Is DBNull.Value, 0, dr(0))
                dsRecipeCode.Tables("excelTable").Rows.Add(drow)
            End While
            dr.Close()
        Next

        ' The connection closes before the boxes are rebuilt. All four boxes are cleared because
        ' the query may return any type.
        MyConn.Close()
        chkLBMainDish.Items.Clear()
        chkLBDesert.Items.Clear()
        chkLBFruit.Items.Clear()
        chkLBDrink.Items.Clear()

        ' The name and type lists stay index-aligned, as DisplayFoodList requires.
        DisplayFoodList(ARowDate, ARecipeType)
        DataGridView1.DataSource = Nothing
        DataGridView1.DataSource = dsRecipeCode.Tables("excelTable")
    End Sub

    ''' <summary>
    ''' Refreshes only the boxes chosen by cmbFoodType, using the name filter in txtShowByType.
    ''' Unlike StartSearch, it touches no grid and counts nothing.
    ''' </summary>
    Private Sub SearchFoodGroup()
        Dim strSearch As String

        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        Dim ARowDate As New ArrayList
        Dim ARecipeCode As New ArrayList
        Dim ARecipeType As New ArrayList

        strSearch = ""
        ' Whole search except Hight nutrient food stuff
        If txtShowByType.Text.Trim = "*" Then
            ' The first combo option clears all four boxes and reads every type. Each other option
            ' clears only its own box and filters on recipe_type 1 to 4, so the other boxes keep
            ' their items unchanged.
            If cmbFoodType.Text = "แสดงทั้งหมด" Then
                chkLBMainDish.Items.Clear()
                chkLBDesert.Items.Clear()
                chkLBFruit.Items.Clear()
                chkLBDrink.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe order by recipe_name"
            ElseIf cmbFoodType.Text = "อาหารคาว" Then
                chkLBMainDish.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=1 order by recipe_name"
            ElseIf cmbFoodType.Text = "อาหารหวาน" Then
                chkLBDesert.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=2 order by recipe_name"
            ElseIf cmbFoodType.Text = "ผลไม้" Then
                chkLBFruit.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=3 order by recipe_name"
            ElseIf cmbFoodType.Text = "เครื่องดื่ม" Then
                chkLBDrink.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=4 order by recipe_name"
            End If
            'Select Search menu
        Else
            ' The same five options apply here, with a name pattern added to each query.
            If cmbFoodType.Text = "แสดงทั้งหมด" Then
                chkLBMainDish.Items.Clear()
                chkLBDesert.Items.Clear()
                chkLBFruit.Items.Clear()
                chkLBDrink.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_name like ? order by recipe_name"
            ElseIf cmbFoodType.Text = "อาหารคาว" Then
                chkLBMainDish.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=1 and recipe_name like ? order by recipe_name"
            ElseIf cmbFoodType.Text = "อาหารหวาน" Then
                chkLBDesert.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=2 and recipe_name like ? order by recipe_name"
            ElseIf cmbFoodType.Text = "ผลไม้" Then
                chkLBFruit.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=3 and recipe_name like ? order by recipe_name"
            ElseIf cmbFoodType.Text = "เครื่องดื่ม" Then
                chkLBDrink.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe where recipe_type=4 and recipe_name like ? order by recipe_name"
            End If
        End If

        cmda = New OleDb.OleDbCommand(strSearch, MyConn)
        If strSearch.IndexOf("?") >= 0 Then
            ' Uses the same % wrapping as StartSearch, taken from txtShowByType.
            cmda.Parameters.Add(New OleDbParameter("RecipeName", "%" & txtShowByType.Text & "%"))
        End If
        dr = cmda.ExecuteReader

        ARowDate.Clear()
        ARecipeCode.Clear()
        ARecipeType.Clear()

        While dr.Read
            ARowDate.Add(dr(0))
            ARecipeCode.Add(dr(1))
            ARecipeType.Add(dr(2))
        End While

        dr.Close()

        MyConn.Close()
        DisplayFoodList(ARowDate, ARecipeType)

    End Sub

    ''' <summary>
    ''' Works like SearchFoodGroup but reads from recipe100. When chkChooseHigh is ticked, results
    ''' are ordered by the chosen nutrient column, highest first. Before that query, every recipe's
    ''' code, name and type is passed to CheckRecipeName while ProgressBar1 shows progress.
    ''' </summary>
    Private Sub SearchHighFoodGroup()
        Dim strSearch As String
        Dim iloop, itmp As Integer
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        Dim ARowDate As New ArrayList
        Dim ARecipeCode As New ArrayList
        Dim ARecipeType As New ArrayList

        ' The total recipe count becomes the progress bar maximum.
        strSearch = "select count(recipe_code) from recipe"
        cmda = New OleDb.OleDbCommand(strSearch, MyConn)
        dr = cmda.ExecuteReader

        While dr.Read
            itmp = dr(0)
        End While

        dr.Close()

        strSearch = "select recipe_code,recipe_name,recipe_type from recipe"
        cmda = New OleDb.OleDbCommand(strSearch, MyConn)
        dr = cmda.ExecuteReader
        iloop = 0
        ' The bar runs from 1 to the recipe count and its value is the 1-based row number, so the
        ' last recipe fills it.
        ProgressBar1.Minimum = 1
        ProgressBar1.Maximum = itmp

        While dr.Read
            iloop = iloop + 1
            ProgressBar1.Value = iloop
            ' Every recipe row goes through CheckRecipeName before recipe100 is queried below. dr
            ' is read to the end and closed first because the connection is reused.
            CheckRecipeName(dr(0), dr(1), dr(2))
        End While

        dr.Close()

        Dim strOrderBy As String

        strOrderBy = ""
        If chkChooseHigh.Checked Then
            ' SelectedIndex 0 to 13 picks the nutrient column, with ties broken by recipe_name.
            ' For example, index 2 gives "Fat desc,recipe_name".
            Select Case cmbSearchHiNutrient.SelectedIndex
                Case 0
                    strOrderBy = "Cal desc,recipe_name"
                Case 1
                    strOrderBy = "Prot desc,recipe_name"
                Case 2
                    strOrderBy = "Fat desc,recipe_name"
                Case 3
                    strOrderBy = "Fiber desc,recipe_name"
                Case 4
                    strOrderBy = "VitA desc,recipe_name"
                Case 5
                    strOrderBy = "B1 desc,recipe_name"
                Case 6
                    strOrderBy = "VitB2 desc,recipe_name"
                Case 7
                    strOrderBy = "VitC desc,recipe_name"
                Case 8
                    strOrderBy = "Ca desc,recipe_name"
                Case 9
                    strOrderBy = "Fe desc,recipe_name"
                Case 10
                    strOrderBy = "Carb desc,recipe_name"
                Case 11
                    strOrderBy = "Iodine desc,recipe_name"
                Case 12
                    strOrderBy = "Na desc,recipe_name"
                Case 13
                    strOrderBy = "Zn desc,recipe_name"
                ' Any other index, including -1 when nothing is selected, shows a message, closes
                ' the connection and returns. This happens before any box is cleared, so the boxes
                ' keep their contents.
                Case Else
                    MsgBox("มีข้อผิดพลาดบางประการกับรหัส กรุณาแจ้งผู้เขียนโปรแกรม")
                    MyConn.Close()
                    Exit Sub
            End Select
        End If

        ' strOrderBy is appended to the query text rather than passed as a parameter; only the
        ' fixed strings above are ever assigned to it.
        strSearch = ""
        ' The branching on the asterisk and on cmbFoodType mirrors SearchFoodGroup; only the table
        ' and the ordering differ.
        If txtShowByType.Text.Trim = "*" Then
            If cmbFoodType.Text = "แสดงทั้งหมด" Then
                chkLBMainDish.Items.Clear()
                chkLBDesert.Items.Clear()
                chkLBFruit.Items.Clear()
                chkLBDrink.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 order by " & strOrderBy
            ElseIf cmbFoodType.Text = "อาหารคาว" Then
                chkLBMainDish.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_type=1 order by " & strOrderBy
            ElseIf cmbFoodType.Text = "อาหารหวาน" Then
                chkLBDesert.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_type=2 order by " & strOrderBy
            ElseIf cmbFoodType.Text = "ผลไม้" Then
                chkLBFruit.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_type=3 order by " & strOrderBy
            ElseIf cmbFoodType.Text = "เครื่องดื่ม" Then
                chkLBDrink.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_type=4 order by " & strOrderBy
            End If
        Else
            If cmbFoodType.Text = "แสดงทั้งหมด" Then
                chkLBMainDish.Items.Clear()
                chkLBDesert.Items.Clear()
                chkLBFruit.Items.Clear()
                chkLBDrink.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_name like ? order by " & strOrderBy
            ElseIf cmbFoodType.Text = "อาหารคาว" Then
                chkLBMainDish.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_type=1 and recipe_name like ? order by " & strOrderBy
            ElseIf cmbFoodType.Text = "อาหารหวาน" Then
                chkLBDesert.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_type=2 and recipe_name like ? order by " & strOrderBy
            ElseIf cmbFoodType.Text = "ผลไม้" Then
                chkLBFruit.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_type=3 and recipe_name like ? order by " & strOrderBy
            ElseIf cmbFoodType.Text = "เครื่องดื่ม" Then
                chkLBDrink.Items.Clear()
                strSearch = "select recipe_name,recipe_code,recipe_type from recipe100 where recipe_type=4 and recipe_name like ? order by " & strOrderBy
            End If
        End If

        cmda = New OleDb.OleDbCommand(strSearch, MyConn)
        If strSearch.IndexOf("?") >= 0 Then
            cmda.Parameters.Add(New OleDbParameter("RecipeName", "%" & txtShowByType.Text & "%"))
        End If
        dr = cmda.ExecuteReader

        ARowDate.Clear()
        ARecipeCode.Clear()
        ARecipeType.Clear()

        While dr.Read
            ARowDate.Add(dr(0))
            ARecipeCode.Add(dr(1))
            ARecipeType.Add(dr(2))
        End While

        dr.Close()

        ' Results are read into index-aligned lists, and the connection is closed before the boxes
        ' are filled.
        MyConn.Close()
        DisplayFoodList(ARowDate, ARecipeType)
    End Sub

End Class
