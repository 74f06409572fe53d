' Builds nutrient reports from the recipe_prep table of a password-protected Jet database and
' shows them in grids on the form. CalPrepare gives one row per recipe in aAllList plus total
' rows. DisplayMeanNutrient gives the mean per day over a date range against RDA.
' btnMeanPerWeek_Click collects preparation dates into aAllListWeek and passes them to
' CalPrepareWeek. CountWeekDays and CountWeekEnd count days in a range, and the header list al is
' filled before each CreateDataSet call. Both RDA reports share the 14-nutrient order and grade
' amount / RDA * 40 with the same 35 and 45 cut-offs.
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the per-person nutrients of every recipe prepared between StartDate and EndDate,
    ''' divides by TotalDays, and shows each nutrient's mean, its scaled RDA percentage and a
    ''' one-mark grade in DataGridView5.
    ''' </summary>
    Private Sub DisplayMeanNutrient(ByVal StartDate As String, _
                                    ByVal EndDate As String, _
                                    ByVal TotalDays As Double)
        Dim MeanAmount, PercentRDA As Double
        Dim myCmd As OleDbCommand
        Dim myRead As OleDbDataReader
        Dim sSqlCmd As String
        Dim sTable() As String, TableHead() As String
        Dim ColHead() As String
        Dim datarow As DataRow
        Dim selRecipeCodeAL As New ArrayList, recipeNutrients, NutrientSums, RDAValues As New ArrayList
        Dim ToShowSum As String
        Dim DBcon As OleDb.OleDbConnection
        Dim mydset As DataSet
        Dim selNutri() As Integer
        Dim NCol, ii, jj, v As Integer

        sTable = {"Cal", "Prot", "Fat", "Carb", "Na", _
                 "K", "Ca", "Mg", "P", "Fe", "Cu", "Mn", "Zn", "Co", "B1", "Moist", "Ash", "Fiber", _
                 "choles", "Se", "Iodine", "VitA", "VitC", "VitB2"}
        TableHead = {"พลังงาน", "โปรตีน", "ไขมัน", "คาร์โบไฮเดรต", "ใยอาหาร", _
                 "วิตามินเอ", "วิตามินบี 1", "วิตามินบี 2", "วิตามินซี", "แคลเซียม", "เหล็ก", "ไอโอดีน", _
                 "โซเดียม", "สังกะสี"}
        selNutri = {0, 1, 2, 3, 17, 21, 14, 23, 22, 6, 9, 20, 4, 12}

        ' The connection is closed on both paths below, before any grid work, so only the
        ' recipe-code query runs against the database.
        DBcon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        DBcon.Open()

        sSqlCmd = "select recipe_code from recipe_prep where pdate between ? and ?"

        myCmd = New OleDbCommand(sSqlCmd, DBcon)
        ' Jet binds "?" placeholders by position, not by name, so these two must be added in this
        ' order; a Nothing date is sent as an empty string.
        myCmd.Parameters.AddWithValue("@StartDate", If(StartDate, ""))
        myCmd.Parameters.AddWithValue("@EndDate", If(EndDate, ""))
        myRead = myCmd.ExecuteReader
        selRecipeCodeAL.Clear()
        Do While myRead.Read()
            ' Rows with a null recipe_code are skipped. There is no DISTINCT, so a recipe prepared
            ' on two days in the range is listed, and summed, twice.
            If myRead.Item(0) IsNot DBNull.Value Then
                selRecipeCodeAL.Add(myRead.Item(0))
            End If
        Loop
        myRead.Close()

        ' With no matches the user sees a week-specific or a range-specific message, depending on
        ' radMeanPerWeek, and nothing is shown.
        If selRecipeCodeAL.Count < 1 Then
            If radMeanPerWeek.Checked = True Then
                MsgBox("ไม่มีรายการสูตรอาหารเก็บไว้ในสัปดาห์ล่าสุดนี้ครับ")
            Else
                MsgBox("ไม่มีรายการสูตรอาหารเก็บไว้ตามวันที่เริ่มต้นและวันที่สิ้นสุดที่เลือกครับ")
            End If
            DBcon.Close()
            Exit Sub
        End If
        DBcon.Close()

        ColHead = {"ชื่อสารอาหาร", "ปริมาณที่ได้รับ", "%RDA", "สรุป"}
        'Copy the column heads to al arraylist
        al.Clear()
        ' These header strings must match the column names the rows write to below.
        For ii = 0 To ColHead.GetUpperBound(0)
            al.Add(ColHead(ii))
        Next
        mydset = CreateDataSet()
        ' One zero slot per entry of selNutri, giving 14 running sums. Each recipe's nutrient list
        ' must therefore have at most 14 values.
        For ii = 0 To selNutri.GetUpperBound(0)
            NutrientSums.Add(0)
        Next
        PercentRDA = 0
        For v = 0 To selRecipeCodeAL.Count - 1
            'using loop to sum the nutrients of all recipes
            recipeNutrients.Clear()
            recipeNutrients = CalNutrientPerPerson(GetRecipeName(selRecipeCodeAL.Item(v)))
            For NCol = 0 To recipeNutrients.Count - 1
                ' Element-wise sum: slot NCol of every recipe adds into the same nutrient
                ' position.
                NutrientSums(NCol) += recipeNutrients(NCol)
            Next
        Next
        RDAValues = GetFoodRDA()
        ' RDAValues must have no more than 14 entries, since TableHead and NutrientSums are
        ' indexed by jj.
        For jj = 0 To RDAValues.Count - 1
            MeanAmount = (NutrientSums(jj) / TotalDays)
            ' Example: a protein sum of 300 over TotalDays 5 gives a mean of 60. Against an RDA of
            ' 50 that is 60 / 50 * 40 = 48, which falls in the 45-and-over branch.
            PercentRDA = (((NutrientSums(jj) / TotalDays) / RDAValues(jj)) * 40)
            ' The percentage is computed first, but it is graded only when the RDA is positive. A
            ' zero or negative RDA leaves the grade blank.
            If RDAValues(jj) > 0 Then
                If PercentRDA >= 0 And PercentRDA < 35 Then
                    ToShowSum = "x"
                ElseIf PercentRDA < 0 Then
                    ToShowSum = "x"
                ElseIf PercentRDA >= 35 And PercentRDA < 45 Then
                    ToShowSum = "/"
                ElseIf PercentRDA >= 45 Then
                    ' Only positions 0–3 and 12 are marked "o" at 45 or more. Every other nutrient
                    ' stays "/" however high it goes.
                    Select Case jj
                        Case 0, 1, 2, 3, 12 'Cal,Prot,Fat,Carb,Na 'NOTE:jj value should refer to the AL array and not RDAValues array ..Shoud make another array for target  
                            ToShowSum = "o"
                        Case Else
                            ToShowSum = "/"
                    End Select
                Else
                    ' Reached only when PercentRDA is NaN, for example a zero sum divided by a
                    ' zero TotalDays, because every real number falls in one of the earlier
                    ' branches.
                    ToShowSum = "ผิดพลาด"
                End If
            Else
                ToShowSum = ""
            End If
            'To add the value to dataset
            datarow = mydset.Tables("excelTable").NewRow()
            datarow.Item("ชื่อสารอาหาร") = TableHead(jj)
            datarow.Item("ปริมาณที่ได้รับ") = MeanAmount.ToString("#,###.##")
            datarow.Item("%RDA") = PercentRDA.ToString("#,###.00")
            datarow.Item("สรุป") = ToShowSum
            mydset.Tables("excelTable").Rows.Add(datarow)
        Next
        TabControl2.SelectedIndex = 1
        TabControl2.TabPages(1).Show()
        ' Clearing DataSource first makes the grid rebind to the new table, even if the same table
        ' object were passed.
        DataGridView5.DataSource = Nothing
        DataGridView5.DataSource = mydset.Tables("excelTable")
    End Sub

    ''' <summary>
    ''' The days from Date1 to Date2 (yyyy-MM-dd), both counted, less the weekend days: the
    ''' TotalDays that DisplayMeanNutrient divides by.
    ''' </summary>
    Public Function CountWeekDays(ByVal Date1 As String, ByVal Date2 As String) As Integer
        Dim enUS As New System.Globalization.CultureInfo("en-US")
        ' Both strings are parsed as en-US. A Monday-to-Sunday range gives 6 + 1 − 2 = 5. If Date2
        ' is before Date1, CountWeekEnd returns 0 and the result is zero or negative.
        Return DateDiff(DateInterval.Day, Date.Parse(Date1, enUS), Date.Parse(Date2, enUS)) + 1 - CountWeekEnd(Date1, Date2)
    End Function

    ''' <summary>
    ''' Counts the Saturdays and Sundays from Date1 to Date2, both included, walking one day at a
    ''' time.
    ''' </summary>
    Public Function CountWeekEnd(ByVal Date1 As String, ByVal Date2 As String) As Integer 'Count weekends
        Dim d1, d2, d3 As DateTime
        Dim nweekend As Integer
        Dim currCulture As System.Globalization.CultureInfo
        Dim weekDate As Integer
        Dim sDate() As String

        currCulture = System.Threading.Thread.CurrentThread.CurrentCulture ' Save current culture
        ' The thread culture is switched so that CDate reads the rebuilt strings as en-US. It is
        ' put back at the end.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US") 'Temporary chnage to English-Monday 

        ' Each date string must split on "-" into at least three parts, or the index into sDate
        ' fails.
        sDate = Date1.Split("-")
        d3 = CDate(sDate(0) & "-" & sDate(1) & "-" & sDate(2))
        d1 = d3
        sDate = Date2.Split("-")
        d2 = CDate(sDate(0) & "-" & sDate(1) & "-" & sDate(2))
        nweekend = 0
        ' If Date1 is later than Date2 the loop never runs and 0 is returned. A Friday-to-Monday
        ' range counts 2.
        Do While d3 <= d2 'Calculate total Saturday and Sunday in the month
            weekDate = d3.DayOfWeek  'Check if currDate is Saturday or Sunday
            ' DayOfWeek numbering is fixed by .NET, independent of culture: 0 is Sunday and 6 is
            ' Saturday.
            If weekDate = 0 Or weekDate = 6 Then
                nweekend = nweekend + 1
            End If
            d3 = d3.AddDays(1)
        Loop
        System.Threading.Thread.CurrentThread.CurrentCulture = currCulture ' restore current culture back
        Return nweekend
    End Function

    ''' <summary>
    ''' Builds two parallel tables for the recipes in aAllList. mydset holds scaled RDA percentages
    ''' plus a totals row and a grade row, and goes to DataGridView3. dset holds raw amounts plus a
    ''' totals row, and goes to DataGridView7.
    ''' </summary>
    Private Sub CalPrepare()
        'To calculate the nutrient per person per day
        Dim i, nRow As Integer
        Dim valEach As ArrayList
        Dim valRDA As ArrayList
        Dim v As Integer
        Dim curUpp As Integer
        Dim sTable() As String
        Dim selNutri() As Integer
        Dim mydset As DataSet, dset As DataSet
        Dim recipeName, TextA As String
        Dim nutrients As ArrayList
        Dim rowFood, rowValue, tPerValue As ArrayList
        Dim datarowFood, datarowValue As DataRow
        Dim val, val_per, value_ As Double
        Dim val_idx, idxEach As Integer
        valEach = New ArrayList
        nutrients = New ArrayList
        valRDA = New ArrayList
        rowFood = New ArrayList
        rowValue = New ArrayList
        tPerValue = New ArrayList

        sTable = {"พลังงาน", "โปรตีน", "ไขมัน", "คาร์โบไฮเดรต", "ใยอาหาร", _
                 "วิตามินเอ", "วิตามิน บี1", "วิตามิน บี2", "วิตามินซี", "แคลเซียม", "เหล็ก", "ไอโอดีน", _
                 "โซเดียม", "สังกะสี"}
        ' Here the labels in sTable define the 14 columns. The row loops read indexes 1–14 of
        ' rowFood and rowValue and write into 14 slots of valEach, so each nutrient list and
        ' valRDA must have exactly 14 entries.
        selNutri = {0, 1, 2, 3, 17, 21, 14, 23, 22, 6, 9, 20, 4, 12}
        al.Clear()
        al.Add("ชื่อสูตรอาหาร")
        curUpp = sTable.GetUpperBound(0)
        For nRow = 0 To curUpp
            al.Add(sTable(nRow))
        Next nRow
        ' Both datasets are created from the same al headers, so they share one column layout.
        mydset = CreateDataSet()
        dset = CreateDataSet()
        valEach.Clear()
        For idxEach = 0 To selNutri.GetUpperBound(0)
            valEach.Add(0)
        Next
        valRDA = GetFoodRDA()
        val_per = 0
        val = 0
        value_ = 0
        recipeName = ""
        For i = 0 To aAllList.Count - 1
            recipeName = aAllList.Item(i)
            nutrients = CalNutrientPerPerson(recipeName)
            rowFood.Clear()
            rowValue.Clear()
            rowFood.Add(recipeName)
            rowValue.Add(recipeName)
            For val_idx = 0 To nutrients.Count - 1
                ' valEach keeps running totals across all recipes for the totals rows. rowValue
                ' and rowFood are rebuilt for each recipe.
                valEach(val_idx) += nutrients(val_idx)
                rowValue.Add(nutrients(val_idx))
                val = nutrients(val_idx)
                ' Example: 12 units against an RDA of 60 gives 12 / 60 * 40 = 8.00 in the
                ' percentage table.
                val_per = (nutrients(val_idx) / valRDA(val_idx)) * 40
                rowFood.Add(val_per)
            Next
            datarowFood = mydset.Tables("excelTable").NewRow()
            datarowFood.Item("ชื่อสูตรอาหาร") = rowFood.Item(0)
            For idxEach = 0 To sTable.GetUpperBound(0)
                val_per = rowFood.Item(idxEach + 1)
                datarowFood.Item(sTable(idxEach)) = val_per.ToString("##,##0.00")
            Next
            mydset.Tables("excelTable").Rows.Add(datarowFood)
            datarowValue = dset.Tables("excelTable").NewRow()
            datarowValue.Item("ชื่อสูตรอาหาร") = rowValue.Item(0)
            For idxEach = 0 To sTable.GetUpperBound(0)
                val = rowValue.Item(idxEach + 1)
                ' Small positive amounts get five decimals so they do not print as 0.00. For
                ' example, 0.004 shows as 0.00400.
                If val > 0 And val < 0.01 Then
                    datarowValue.Item(sTable(idxEach)) = val.ToString("###,##0.00000")
                Else
                    datarowValue.Item(sTable(idxEach)) = val.ToString("###,##0.00")
                End If
            Next
            dset.Tables("excelTable").Rows.Add(datarowValue)
        Next
        'Mean value part
        rowFood.Clear()
        rowValue.Clear()
        tPerValue.Clear()
        rowFood.Add("รวม")
        rowValue.Add("รวม")
        tPerValue.Add("สรุป")
        ' The totals are sums over all recipes, not divided by a day count, and are graded with
        ' the same cut-offs as DisplayMeanNutrient.
        For v = 0 To valRDA.Count - 1
            'To check amount of values More than RDA ??
            val = valEach(v)
            val_per = (valEach(v) / valRDA(v)) * 40
            rowValue.Add(valEach(v))
            rowFood.Add(val_per)
            'To show the valut sum comparing to RDA is out of standard For familiar nutrient
            'This part can be change to use other methords to calculate but using AND con code will be 
            'comfortable
            If valRDA(v) > 0 Then
                If val_per >= 0 And val_per < 35 Then
                    TextA = "x"
                ElseIf val_per < 0 Then
                    TextA = "x"
                ElseIf val_per >= 35 And val_per < 45 Then
                    TextA = "/"
                ElseIf val_per >= 45 Then
                    Select Case v 'Set to some nutrient that has the valu more than RDA.-> condition statement can be more item than that script has
                        Case 0, 1, 2, 3, 12 'Cal, Prot, Fat, Carb, Na
                            TextA = "o"
                        Case Else
                            TextA = "/"
                    End Select
                Else
                    TextA = "ผิดพลาด"
                End If
            Else
                TextA = ""
            End If
            tPerValue.Add(TextA)
        Next
        datarowFood = mydset.Tables("excelTable").NewRow()
        datarowFood.Item("ชื่อสูตรอาหาร") = rowFood.Item(0)
        For nRow = 0 To sTable.GetUpperBound(0)
            val_per = rowFood.Item(nRow + 1)
            datarowFood.Item(sTable(nRow)) = val_per.ToString("##,##0.00")
        Next
        mydset.Tables("excelTable").Rows.Add(datarowFood)
        ' The grade row goes into the percentage table under the same nutrient columns, holding
        ' marks instead of numbers.
        datarowValue = mydset.Tables("excelTable").NewRow()
        datarowValue.Item("ชื่อสูตรอาหาร") = tPerValue.Item(0)
        For nRow = 0 To sTable.GetUpperBound(0)
            datarowValue.Item(sTable(nRow)) = tPerValue.Item(nRow + 1)
        Next
        mydset.Tables("excelTable").Rows.Add(datarowValue)
        datarowValue = dset.Tables("excelTable").NewRow()
        datarowValue.Item("ชื่อสูตรอาหาร") = rowValue.Item(0)
        For nRow = 0 To sTable.GetUpperBound(0)
            val = rowValue.Item(nRow + 1)
            If val > 0 And val < 0.01 Then
                datarowValue.Item(sTable(nRow)) = val.ToString("###,##0.00000")
            Else
                datarowValue.Item(sTable(nRow)) = val.ToString("###,##0.00")
            End If
        Next
        dset.Tables("excelTable").Rows.Add(datarowValue)
        DataGridView3.DataSource = Nothing
        DataGridView3.DataSource = mydset.Tables("excelTable")
        ' Scrolls to the last row so that the totals and grade rows are in view.
        DataGridView3.FirstDisplayedScrollingRowIndex = DataGridView3.RowCount - 1
        DataGridView7.DataSource = Nothing
        DataGridView7.DataSource = dset.Tables("excelTable")
    End Sub

    ''' <summary>
    ''' Finds preparation dates for the chosen period, copies the most recent five at most into
    ''' aAllListWeek, and passes their count to CalPrepareWeek.
    ''' </summary>
    Private Sub btnMeanPerWeek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMeanPerWeek.Click
        Dim list_date As New ArrayList
        Dim myCmd As OleDbCommand
        Dim myRead As OleDbDataReader
        Dim DBcon As OleDbConnection
        Dim TotalDays, linebrk As Integer
        Dim nMonth, nYear As Integer
        Dim currCulture As System.Globalization.CultureInfo
        Dim sSqlCmd As String
        Dim sBCDate As String
        Dim sFromDate, sToDate As String
        Dim byPeriod As Boolean
        Dim lastdayMonth, firstdayMonth As DateTime
        Dim currDate, FirstdayWeek, lastdayweek As DateTime
        Dim weekendCount As Integer
        Dim sWeekend() As String

        ' chkPrint is set to 1 before any early exit, so it stays set even when no dates are
        ' found.
        chkPrint = 1

        currCulture = System.Threading.Thread.CurrentThread.CurrentCulture ' Save current culture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US") 'Temporary chnage to English-Monday 

        sBCDate = GetBCDate(lblSelectedDate.Text)
        currDate = CDate(sBCDate)
        firstdayMonth = currDate
        ' The string from GetBCDate is split on "-" as year, month and day, so that is the layout
        ' this relies on.
        sWeekend = sBCDate.Split("-")
        nYear = sWeekend(0)
        nMonth = sWeekend(1)
        TotalDays = DateTime.DaysInMonth(nYear, nMonth)
        firstdayMonth = CDate(nYear.ToString & "-" & nMonth.ToString & "-" & "01")
        ' The month runs from day 1 to day DaysInMonth. For example, a 30-day month ends 29 days
        ' after the first.
        lastdayMonth = firstdayMonth.AddDays(TotalDays - 1)

        weekendCount = currDate.DayOfWeek 'NOTE **: Culture change english-monday is the first of the week
        ' Both IIf branches give −4 when the weekday is Friday, so FirstdayWeek is always four
        ' days before lastdayweek. A Wednesday (3) gives Monday at −2 to Friday at +2. A Sunday
        ' (0) gives the following Monday to Friday, and a Saturday (6) gives the preceding Monday
        ' to Friday.
        FirstdayWeek = currDate.AddDays(IIf(5 - weekendCount = 0, -4, -4 + (5 - weekendCount)))
        lastdayweek = currDate.AddDays(5 - weekendCount)

        ' The culture is restored before the ToString calls below, so the range strings are
        ' formatted under the user's own culture.
        System.Threading.Thread.CurrentThread.CurrentCulture = currCulture ' restore current culture back

        DBcon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        DBcon.Open()
        sSqlCmd = ""
        sFromDate = ""
        sToDate = ""
        byPeriod = False

        ' radPerWeek3 takes every date, and the other two options restrict the range to the
        ' Monday–Friday span or the whole month. The descending order puts the newest dates first.
        If radPerWeek3.Checked = True Then
            sSqlCmd = "select distinct pdate from recipe_prep order by pdate desc"
        ElseIf radPerWeek2.Checked Then
            sSqlCmd = "select distinct pdate from recipe_prep where pdate between ? and ? order by pdate desc"
            sFromDate = GetBCDate(FirstdayWeek.ToString("dd/MM/yyyy"))
            sToDate = GetBCDate(lastdayweek.ToString("dd/MM/yyyy"))
            byPeriod = True
        ElseIf radPerMonth.Checked Then
            sSqlCmd = "select distinct pdate from recipe_prep where pdate between ? and ? order by pdate desc"
            sFromDate = GetBCDate(firstdayMonth.ToString("dd/MM/yyyy"))
            sToDate = GetBCDate(lastdayMonth.ToString("dd/MM/yyyy"))
            byPeriod = True
        End If


        myCmd = New OleDbCommand(sSqlCmd, DBcon)
        If byPeriod Then
            myCmd.Parameters.AddWithValue("@FromDate", If(sFromDate, ""))
            myCmd.Parameters.AddWithValue("@ToDate", If(sToDate, ""))
        End If
        myRead = myCmd.ExecuteReader
        list_date.Clear()
        Do While myRead.Read()
            If myRead.Item(0) IsNot DBNull.Value Then
                list_date.Add(myRead.Item(0))
            End If
        Loop

        myRead.Close()
        DBcon.Close()

        ' The connection is already closed here, so the early exit leaves nothing open.
        If list_date.Count < 1 Then
            MsgBox("ไม่มีรายการสูตรอาหารจัดเตรียมไว้เลยครับ")
            Exit Sub
        End If
        aAllListWeek.Clear()
        linebrk = 1
        For d1 = 0 To list_date.Count - 1
            aAllListWeek.Add(list_date.Item(d1))
            linebrk = linebrk + 1
            ' Only the newest five dates are kept.
            If linebrk > 5 Then
                Exit For
            End If
        Next d1
        ' linebrk ends one past the number of dates copied. Three dates leave it at 4 and five
        ' leave it at 6, so after this step it equals the count, at most 5.
        linebrk = linebrk - 1 'the loop is add by 1, before count again it has to minus value first '

        TabControl3.SelectedIndex = 0
        TabControl3.TabPages(0).Show()
        CalPrepareWeek(linebrk)
    End Sub

End Class
