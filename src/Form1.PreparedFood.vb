' Builds the prepared-food reports on the form from the recipe_prep table of the Jet database. The
' show button reads the distinct preparation dates for all time, the selected week or the selected
' month, newest first, and keeps the five newest in the shared aAllListWeek list. ShowFoodPrepWeek
' then lists each of those days' recipes with person counts and costs, and CalPrepareWeek walks
' the same list to total nutrients per recipe, per day and over NOD days, scoring them against
' GetFoodRDA values. Both walk the list from its last entry to its first, so the oldest day comes
' first, and each rebuilds the shared al header list before creating its datasets.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills two grids. DataGridView3 gets each nutrient as amount/RDA*40, plus a rating row per
    ''' day and for the average. DataGridView7 gets the raw per-person amounts. NOD is only the
    ''' label and divisor for the average rows, not the number of dates walked, and a NOD of zero
    ''' makes the averages infinite or undefined.
    ''' </summary>
    Private Sub CalPrepareWeek(ByVal NOD As Double)
        Dim alSUmRDA, alSum2, alData, alRDA, alFormula, alSum, alSum1, alRecipes As New ArrayList
        Dim valueData, valueFormula, valueRDA, valueSum1, valueSum2 As Double
        Dim ii, jj, kk As Integer
        Dim OleDbConn As OleDbConnection
        Dim OleDbCmd As OleDbCommand
        Dim ds, dsSum As DataSet
        Dim sql, rating As String
        ' These are the column names of both tables, and each position also indexes alData, alRDA
        ' and the running totals, so all of them are read by the same position.
        Dim arrNutrients = New String() {"พลังงาน", "โปรตีน", "ไขมัน", "คาร์โบไฮเดรต", "ใยอาหาร", "วิตามินเอ", "วิตามิน บี1", "วิตามิน บี2", "วิตามินซี", "แคลเซียม", "เหล็ก", "ไอโอดีน", "โซเดียม", "สังกะสี"}
        ' Only its length is used here, to size alSUmRDA and alSum2 to one slot per nutrient.
        Dim aiNutrients() As Integer = {0, 1, 2, 3, 17, 21, 14, 23, 22, 6, 9, 20, 4, 12}
        Dim recipeName As String
        Dim dr, drper, drsum, drsumg, drsum1 As DataRow

        OleDbConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        OleDbConn.Open()
        'create arraylist for name of Vitamin
        al.Clear()
        ' al is form-level state that ShowFoodPrepWeek refills with other headers, so it is
        ' rebuilt here before the two datasets are created.
        al.Add("ชื่อสูตรอาหาร")
        For ii = 0 To arrNutrients.GetUpperBound(0)
            al.Add(arrNutrients(ii))
        Next
        ds = CreateDataSet()
        dsSum = CreateDataSet()

        ' Grand totals over every date walked, which feed the overall total and average rows after
        ' the loop.
        alSUmRDA.Clear()
        For ii = 0 To aiNutrients.GetUpperBound(0)
            alSUmRDA.Add(0)
        Next

        'หาค่า RDA ของวิตตามิน ให้หมดก่อน
        alRDA = GetFoodRDA()
        valueFormula = 0
        valueSum2 = 0
        valueSum1 = 0
        recipeName = ""
        ' aAllListWeek holds dates newest first, so counting down from the end puts the oldest day
        ' at the top of both tables.
        For kk = aAllListWeek.Count - 1 To 0 Step -1

            'Get list of recipes that have preped at the date "aAllListWeek(kk)"
            sql = "select recipe_code from recipe_prep where pdate = ?"
            OleDbCmd = New OleDbCommand(sql, OleDbConn)
            ' OleDb binds ? placeholders by position, so the parameter name is only a label.
            OleDbCmd.Parameters.AddWithValue("pdate", aAllListWeek(kk).ToString)
            Dim OleDbReader As OleDbDataReader = OleDbCmd.ExecuteReader()
            alRecipes.Clear()
            While OleDbReader.Read()
                If Not OleDbReader(0) Is System.DBNull.Value Then
                    alRecipes.Add(OleDbReader(0))
                End If
            End While
            OleDbReader.Close()

            ' Each day opens with a heading row in both tables that carries the date from
            ' GetBEDate and blank nutrient cells.
            drsumg = ds.Tables("excelTable").NewRow
            drsumg("ชื่อสูตรอาหาร") = GetBEDate(aAllListWeek(kk))
            For jj = 0 To arrNutrients.GetUpperBound(0)
                drsumg(arrNutrients(jj)) = ""
            Next
            ds.Tables("excelTable").Rows.Add(drsumg)

            drsum = dsSum.Tables("excelTable").NewRow
            drsum("ชื่อสูตรอาหาร") = GetBEDate(aAllListWeek(kk))
            For jj = 0 To arrNutrients.GetUpperBound(0)
                drsum(arrNutrients(jj)) = ""
            Next
            dsSum.Tables("excelTable").Rows.Add(drsum)

            'หาค่า sum ให้กับแต่ละสารอาหาร ในแต่ละวัน
            alSum2.Clear()
            For jj = 0 To aiNutrients.GetUpperBound(0)
                alSum2.Add(0)
            Next
            For ii = 0 To alRecipes.Count - 1
                recipeName = GetRecipeName(alRecipes(ii))
                alData = CalNutrientPerPerson(recipeName)
                alFormula.Clear()
                alSum.Clear()
                alFormula.Add(recipeName)
                alSum.Add(recipeName)
                'Insert Values of Nutrients to DataSet according to RDA
                For jj = 0 To alData.Count - 1
                    ' Each per-person amount is added at the same position to both the grand total
                    ' and the day total.
                    alSUmRDA(jj) += alData(jj)
                    alSum2(jj) += alData(jj)
                    alSum.Add(alData(jj))
                    valueData = alData(jj)
                    ' For example, 400 against an RDA of 2000 gives (400/2000)*40 = 8, shown as
                    ' 8.00.
                    valueRDA = (alData(jj) / alRDA(jj)) * 40
                    alFormula.Add(valueRDA)
                Next
                drper = ds.Tables("excelTable").NewRow
                drper("ชื่อสูตรอาหาร") = alFormula(0)
                For jj = 0 To arrNutrients.GetUpperBound(0)
                    valueRDA = alFormula(jj + 1)
                    drper(arrNutrients(jj)) = valueRDA.ToString("##,##0.00")
                Next
                ds.Tables("excelTable").Rows.Add(drper)

                drsum = dsSum.Tables("excelTable").NewRow
                drsum("ชื่อสูตรอาหาร") = alSum(0)
                For jj = 0 To arrNutrients.GetUpperBound(0)
                    valueData = alSum(jj + 1)
                    ' Amounts strictly between 0 and 0.01 keep five decimals, so 0.004 shows as
                    ' 0.00400, while 0 and 0.01 show as 0.00 and 0.01.
                    If valueData > 0 And valueData < 0.01 Then
                        drsum(arrNutrients(jj)) = valueData.ToString("###,##0.00000")
                    Else
                        drsum(arrNutrients(jj)) = valueData.ToString("###,##0.00")
                    End If
                Next
                dsSum.Tables("excelTable").Rows.Add(drsum)
            Next

            ' After the recipes, the day's rows are built: a total row in both tables, and a
            ' rating row in ds only.
            alFormula.Clear()
            alSum.Clear()
            alSum1.Clear()
            alFormula.Add("รวม")
            alSum.Add("รวม")
            alSum1.Add("สรุป")
            For jj = 0 To alRDA.Count - 1
                valueData = alSum2(jj)
                ' This is computed before the RDA check, so an RDA of zero still reaches the total
                ' row as an infinite value even though its rating is blank.
                valueRDA = (alSum2(jj) / alRDA(jj)) * 40
                alSum.Add(alSum2(jj))
                alFormula.Add(valueRDA)

                If alRDA(jj) > 0 Then
                    ' Under 35, negatives included, is "x". From 35 up to below 45 is "/". From
                    ' 45, only indices 0 to 3 and 12 of arrNutrients get "o", and the rest stay
                    ' "/". For example, 42 gives "/".
                    If (valueRDA >= 0 And valueRDA < 35) Then
                        rating = "x"
                    ElseIf ((valueRDA < 0)) Then
                        rating = "x"
                    ElseIf (valueRDA >= 35 And valueRDA < 45) Then
                        rating = "/"
                    ElseIf (valueRDA >= 45) Then
                        Select Case jj
                            Case 0, 1, 2, 3, 12
                                rating = "o"
                            Case Else
                                rating = "/"
                        End Select
                    Else
                        ' This branch is reached only when valueRDA fails every comparison above,
                        ' as a NaN does.
                        rating = "ผิดพลาด"
                    End If
                Else
                    ' An RDA of zero or less gives no rating.
                    rating = ""
                End If
                alSum1.Add(rating)
            Next
            ' Per day, ds ends with the scaled total, the rating row and a blank separator, in
            ' that order.
            drsumg = ds.Tables("excelTable").NewRow
            drsumg("ชื่อสูตรอาหาร") = alFormula(0)
            For jj = 0 To arrNutrients.GetUpperBound(0)
                valueRDA = alFormula(jj + 1)
                drsumg(arrNutrients(jj)) = valueRDA.ToString("##,##0.00")
            Next
            ds.Tables("excelTable").Rows.Add(drsumg)

            drsum1 = ds.Tables("excelTable").NewRow
            drsum1("ชื่อสูตรอาหาร") = alSum1(0)
            For jj = 0 To arrNutrients.GetUpperBound(0)
                drsum1(arrNutrients(jj)) = alSum1(jj + 1)
            Next
            ds.Tables("excelTable").Rows.Add(drsum1)

            'ใส่แถวว่าง
            dr = ds.Tables("excelTable").NewRow
            dr("ชื่อสูตรอาหาร") = ""
            For jj = 0 To arrNutrients.GetUpperBound(0)
                dr(arrNutrients(jj)) = ""
            Next
            ds.Tables("excelTable").Rows.Add(dr)

            ' dsSum gets the raw day total and a blank separator, with no rating row.
            drper = dsSum.Tables("excelTable").NewRow
            drper("ชื่อสูตรอาหาร") = alSum(0)
            For jj = 0 To arrNutrients.GetUpperBound(0)
                valueData = alSum(jj + 1)
                If valueData > 0 And valueData < 0.01 Then
                    drper(arrNutrients(jj)) = valueData.ToString("###,##0.00000")
                Else
                    drper(arrNutrients(jj)) = valueData.ToString("###,##0.00")
                End If
            Next
            dsSum.Tables("excelTable").Rows.Add(drper)

            'ใส่แถวว่าง
            dr = dsSum.Tables("excelTable").NewRow
            dr("ชื่อสูตรอาหาร") = ""
            For jj = 0 To arrNutrients.GetUpperBound(0)
                dr(arrNutrients(jj)) = ""
            Next
            dsSum.Tables("excelTable").Rows.Add(dr)
        Next

        'exec sum and average and print result
        OleDbConn.Close()
        alFormula.Clear()
        alSum.Clear()
        alSum1.Clear()
        ' The label shows NOD, which can differ from the number of dates actually walked.
        alFormula.Add("รวม " & NOD.ToString & " วัน")
        alSum.Add("รวม " & NOD.ToString & " วัน")
        For jj = 0 To alRDA.Count - 1
            valueData = alSUmRDA(jj)
            ' The grand total is scaled with the same *40 formula as a single recipe, without
            ' dividing by NOD.
            valueRDA = (alSUmRDA(jj) / alRDA(jj)) * 40
            alSum.Add(alSUmRDA(jj))
            alFormula.Add(valueRDA)
        Next
        'add total result to sum table
        dr = ds.Tables("excelTable").NewRow
        dr("ชื่อสูตรอาหาร") = alFormula(0)
        For jj = 0 To arrNutrients.GetUpperBound(0)
            valueRDA = alFormula(jj + 1)
            dr(arrNutrients(jj)) = valueRDA.ToString("##,##0.00")
        Next
        ds.Tables("excelTable").Rows.Add(dr)

        drsum = dsSum.Tables("excelTable").NewRow
        drsum("ชื่อสูตรอาหาร") = alSum(0)
        For jj = 0 To arrNutrients.GetUpperBound(0)
            valueData = alSum(jj + 1)
            If valueData > 0 And valueData < 0.01 Then
                drsum(arrNutrients(jj)) = valueData.ToString("###,##0.00000")
            Else
                drsum(arrNutrients(jj)) = valueData.ToString("###,##0.00")
            End If
        Next
        dsSum.Tables("excelTable").Rows.Add(drsum)

        alFormula.Clear()
        alSum.Clear()
        alSum1.Clear()
        alFormula.Add("เฉลี่ย " & NOD.ToString & " วัน")
        alSum.Add("เฉลี่ย " & NOD.ToString & " วัน")
        alSum1.Add("สรุป")
        For jj = 0 To alRDA.Count - 1
            ' For example, a protein total of 150 over NOD 5 averages 30; against an RDA of 20
            ' that gives (30/20)*40 = 60, which rates "o" because protein is position 1.
            valueData = alSUmRDA(jj) / NOD
            valueRDA = (alSUmRDA(jj) / NOD) / alRDA(jj) * 40
            alSum.Add(valueData)
            alFormula.Add(valueRDA)
            ' The average uses the same rating thresholds as each day's summary row.
            If alRDA(jj) > 0 Then
                If (valueRDA >= 0 And valueRDA < 35) Then
                    rating = "x"
                ElseIf ((valueRDA < 0)) Then
                    rating = "x"
                ElseIf (valueRDA >= 35 And valueRDA < 45) Then
                    rating = "/"
                ElseIf (valueRDA >= 45) Then
                    Select Case jj
                        Case 0, 1, 2, 3, 12
                            rating = "o"
                        Case Else
                            rating = "/"
                    End Select
                Else
                    rating = "ผิดพลาด"
                End If
            Else
                rating = ""
            End If
            alSum1.Add(rating)
        Next
        'add result to sum table
        drsumg = ds.Tables("excelTable").NewRow
        drsumg("ชื่อสูตรอาหาร") = alFormula(0)
        For jj = 0 To arrNutrients.GetUpperBound(0)
            valueRDA = alFormula(jj + 1)
            drsumg(arrNutrients(jj)) = valueRDA.ToString("##,##0.00")
        Next
        ds.Tables("excelTable").Rows.Add(drsumg)

        drsum1 = ds.Tables("excelTable").NewRow
        drsum1("ชื่อสูตรอาหาร") = alSum1(0)
        For jj = 0 To arrNutrients.GetUpperBound(0)
            drsum1(arrNutrients(jj)) = alSum1(jj + 1)
        Next
        ds.Tables("excelTable").Rows.Add(drsum1)

        drper = dsSum.Tables("excelTable").NewRow
        drper("ชื่อสูตรอาหาร") = alSum(0)
        For jj = 0 To arrNutrients.GetUpperBound(0)
            valueData = alSum(jj + 1)
            If valueData > 0 And valueData < 0.01 Then
                drper(arrNutrients(jj)) = valueData.ToString("###,##0.00000")
            Else
                drper(arrNutrients(jj)) = valueData.ToString("###,##0.00")
            End If
        Next
        dsSum.Tables("excelTable").Rows.Add(drper)

        DataGridView3.DataSource = Nothing 'show winks datagridview
        DataGridView3.DataSource = ds.Tables("excelTable")
        ' The table always ends with the total, average and rating rows, so RowCount is at least 3
        ' and the scroll lands on the average rating.
        DataGridView3.FirstDisplayedScrollingRowIndex = DataGridView3.RowCount - 1

        DataGridView7.DataSource = Nothing 'show winks datagridview
        DataGridView7.DataSource = dsSum.Tables("excelTable")

    End Sub
    ''' <summary>
    ''' Collects the preparation dates for the chosen range, keeps the five newest in aAllListWeek
    ''' and lists them through ShowFoodPrepWeek. chkPrint is form state; it is set to 2 here and to
    ''' 3 by btnCalFormula2Day_Click.
    ''' </summary>
    Private Sub btnShowPrepFood_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPrepFood.Click
        chkPrint = 2
        Dim jj, kk As Integer
        Dim OleDbConn As OleDbConnection
        Dim OleDbCmd As OleDbCommand
        Dim sql As String
        Dim alList As New ArrayList
        Dim dtBC, dtBegin As Date
        Dim nMonth, nYear, sDayInMonth As Integer
        Dim aTmp() As String
        Dim BegWeek, EndWeek, endDate As Date
        Dim sDayOfWeek As Integer
        Dim sDate As String

        Dim oldCI As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        ' Under en-US, the implicit string-to-Date conversion below parses with the Gregorian
        ' calendar; the previous culture is put back before any database work.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        sDate = GetBCDate(lblSelectedDate.Text)
        dtBC = sDate 'เพราะเป็น ค.ศ.

        'preparing Start Day And End Day of selected Month
        dtBegin = dtBC
        ' GetBCDate's result is split on "-" with the year first and the month second; a string in
        ' any other shape would break these two assignments.
        aTmp = sDate.Split("-")
        nYear = aTmp(0)
        nMonth = aTmp(1)

        'if specific Month click must find individual Start Day And End Day of selected Month
        sDayInMonth = DateTime.DaysInMonth(nYear, nMonth) 'หาจำนวนวันในเดือน
        dtBegin = CDate(nYear.ToString & "-" & nMonth.ToString & "-" & "01") 'หาวันแรกของเดือน
        ' The last day of the month is the first day plus DaysInMonth minus one, so a 30-day month
        ' ends on day 30.
        endDate = dtBegin.AddDays(sDayInMonth - 1)
        'เก็บไว้กรณี หากเลือกเป็นสัปดาห์ วันแรกของวีคคำนวณจากวันที่เลือก
        sDayOfWeek = dtBC.DayOfWeek 'หาลำดับวันที่เลือกในสัปดาห์
        ' Both branches equal 1 - DayOfWeek, so BegWeek is the Monday and EndWeek the Friday
        ' (DayOfWeek 5) of the selected week. For example, a Wednesday (3) gives -2 and +2, while
        ' a Sunday (0) gives +1 and +5, which is the following Monday to Friday.
        BegWeek = dtBC.AddDays(IIf(((5 - sDayOfWeek) = 0), -4, -4 + (5 - sDayOfWeek)))
        EndWeek = dtBC.AddDays(5 - sDayOfWeek)

        System.Threading.Thread.CurrentThread.CurrentCulture = oldCI

        OleDbConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        OleDbConn.Open()
        'Get list of dates, Show full week need 7 days but it cut by endDate so show only days that have result
        'if Per week there will be have 7 rows but per month maybe 28, 29, 30, 31 rows
        sql = ""
        OleDbCmd = New OleDbCommand()
        ' All time lists every date. Week and month bind two bounds that OleDb matches to the ?
        ' marks in the order they are added, so pdate1 must be added before pdate2.
        If radPerWeek3.Checked Then
            sql = "select distinct pdate from recipe_prep order by pdate desc"
        ElseIf radPerWeek2.Checked Then
            sql = "select distinct pdate from recipe_prep where pdate between ? and ? order by pdate desc"
            OleDbCmd.Parameters.AddWithValue("pdate1", GetBCDate(BegWeek.ToString("dd/MM/yyyy")))
            OleDbCmd.Parameters.AddWithValue("pdate2", GetBCDate(EndWeek.ToString("dd/MM/yyyy")))
        ElseIf radPerMonth.Checked Then
            sql = "select distinct pdate from recipe_prep where pdate between ? and ? order by pdate desc"
            OleDbCmd.Parameters.AddWithValue("pdate1", GetBCDate(dtBegin.ToString("dd/MM/yyyy")))
            OleDbCmd.Parameters.AddWithValue("pdate2", GetBCDate(endDate.ToString("dd/MM/yyyy")))
        End If

        OleDbCmd.CommandText = sql
        OleDbCmd.Connection = OleDbConn
        Dim OleDbReader As OleDbDataReader = OleDbCmd.ExecuteReader()
        alList.Clear()
        While OleDbReader.Read()
            If Not OleDbReader(0) Is System.DBNull.Value Then
                alList.Add(OleDbReader(0))
            End If
        End While
        OleDbReader.Close()
        OleDbConn.Close()

        ' When no date is found, aAllListWeek and the grids keep their earlier contents.
        If alList.Count < 1 Then
            MsgBox("ไม่มีรายการสูตรอาหารจัดเตรียมไว้เลยครับ")
        Else
            ' kk starts at 1 and the loop stops once it passes 5, so at most the five newest dates
            ' are kept; if seven are found, only the first five in descending order remain.
            aAllListWeek.Clear()
            kk = 1
            For jj = 0 To alList.Count - 1
                aAllListWeek.Add(alList(jj))
                kk += 1
                If kk > 5 Then
                    Exit For
                End If
            Next
            kk -= 1

            ' Switches to the third tab before filling its grid.
            TabControl3.SelectedIndex = 2
            TabControl3.TabPages(2).Show()

            ShowFoodPrepWeek()
        End If
    End Sub

    ''' <summary>
    ''' Lists each date in aAllListWeek, oldest first, with one row per prepared recipe, followed by
    ''' a row with the day's person count and cost total and then a blank row.
    ''' </summary>
    Private Sub ShowFoodPrepWeek()
        Dim jj, kk As Integer
        Dim OleDbConn As OleDbConnection
        Dim OleDbCmd As OleDbCommand
        Dim sql As String
        Dim alList As New ArrayList
        Dim sumCost, costRecipe As Double
        Dim sumN, nPerson As Integer
        Dim dsObj, dsMenu As DataSet
        Dim aList() As String
        Dim dr, drsum, drsumG As DataRow

        aList = New String() {"วันที่", "ชื่อสูตรอาหาร", "จำนวนคน", "ค่าใช้จ่ายโดยประมาณ"}

        OleDbConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        OleDbConn.Open()
        al.Clear()
        ' al is shared with CalPrepareWeek, so it is reset to these four headers before the
        ' datasets are created.
        For jj = 0 To aList.GetUpperBound(0)
            al.Add(aList(jj))
        Next
        dsObj = CreateDataSet()
        dsMenu = CreateDataSet()
        'insert data to dataset
        For jj = aAllListWeek.Count - 1 To 0 Step -1
            sql = "select recipe_code from recipe_prep where pdate = ?"
            OleDbCmd = New OleDbCommand(sql, OleDbConn)
            OleDbCmd.Parameters.AddWithValue("pdate", aAllListWeek(jj).ToString)
            Dim OleDbReader As OleDbDataReader = OleDbCmd.ExecuteReader()
            alList.Clear()
            While OleDbReader.Read()
                If Not OleDbReader(0) Is System.DBNull.Value Then
                    alList.Add(OleDbReader(0))
                End If
            End While
            OleDbReader.Close()
            sumCost = 0
            sumN = 0
            For kk = 0 To alList.Count - 1
                dr = dsObj.Tables("excelTable").NewRow
                ' Only the first recipe row of a day shows the date, which groups the day's rows
                ' under one heading.
                If kk = 0 Then
                    dr(aList(0)) = GetBEDate(aAllListWeek(jj))
                Else
                    dr(aList(0)) = ""
                End If
                dr(aList(1)) = GetRecipeName(alList(kk))
                ' The person count is looked up through the recipe name, while the cost is looked
                ' up through the recipe code.
                nPerson = GetNPerson(GetRecipeName(alList(kk)))
                sumN += nPerson
                dr(aList(2)) = nPerson
                costRecipe = GetExpensePerFormula(alList(kk))
                sumCost += costRecipe
                ' This format prints 1234.5 as 1,234.50 and 0 as 0.00.
                dr(aList(3)) = costRecipe.ToString("#,###,##0.00")
                dsObj.Tables("excelTable").Rows.Add(dr)
            Next
            'add sum product cost
            drsum = dsObj.Tables("excelTable").NewRow
            ' A date with no recipe rows still gets this total row, with 0 persons and a cost of
            ' 0.00.
            drsum(aList(0)) = "รวม"
            drsum(aList(1)) = ""
            drsum(aList(2)) = sumN
            drsum(aList(3)) = sumCost.ToString("#,###,##0.00")
            dsObj.Tables("excelTable").Rows.Add(drsum)
            'add empty row
            drsumG = dsObj.Tables("excelTable").NewRow
            drsumG(aList(0)) = ""
            drsumG(aList(1)) = ""
            drsumG(aList(2)) = ""
            drsumG(aList(3)) = ""
            dsObj.Tables("excelTable").Rows.Add(drsumG)
        Next
        OleDbConn.Close()
        DataGridView8.DataSource = Nothing
        DataGridView8.DataSource = dsObj.Tables("excelTable")
        ' Each date adds at least a total row and a blank row, so the grid is not empty when
        ' aAllListWeek has any entry.
        DataGridView8.FirstDisplayedScrollingRowIndex = DataGridView8.RowCount - 1
    End Sub

    Private Sub dtpShowFormulaDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpShowFormulaDate.ValueChanged
        ' Mirrors the picker's text into the label through GetBEDate each time the date changes.
        lblShowFormulaDate.Text = GetBEDate(dtpShowFormulaDate.Text)
    End Sub

    Private Sub btnCalFormula2Day_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalFormula2Day.Click
        ' chkPrint is set to 3 before ShowFoodPrepExpense runs; btnShowPrepFood_Click sets it to
        ' 2.
        chkPrint = 3
        ShowFoodPrepExpense()
    End Sub

End Class
