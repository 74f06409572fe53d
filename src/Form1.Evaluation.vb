' Computes a per-person nutrient table from up to 30 rows of food name and amount boxes, and
' writes edited purchase units and prices back to the database. In btnShowNutrition_Click, each
' row's amount becomes grams and ReadNutrient2 gives that food's nutrient list, which is summed
' into CalR. The sums are scaled to one person and compared with GetFoodRDA values into a
' DataGridView4 table. btnUpdatePrice_Click reads DataGridView6, converts each amount to grams
' with GetBuyRatio or GetStandardGram, and runs one UPDATE per row. CheckForm, ClearForm and the
' KeyPress handlers all work over the same numbered 1 to 30 control sets.
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs in stages: read the 30 input rows, convert amounts to grams, sum each food's nutrients
    ''' into CalR, scale CalR to per 100 g and then to one person, grade each row against its RDA
    ''' value, and bind the result. Nothing is wrapped in Try, so a CDbl failure on any box ends the
    ''' handler with an exception.
    ''' </summary>
    Private Sub btnShowNutrition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowNutrition.Click
        ' The guard counts the cmbF combo boxes, while the names used for the lookup below are
        ' read from the txtFN boxes.
        If Me.CheckForm = 0 Then
            MsgBox("กรุณาใส่ข้อมูลส่วนประกอบอาหารก่อนครับ")
            Exit Sub
        End If
        Dim foodNames, rdaValues, nutrients As ArrayList
        Dim CalR As New ArrayList
        nutrients = New ArrayList
        foodNames = New ArrayList
        rdaValues = New ArrayList

        Dim gramsPerPerson As Double
        Dim foodamntArrGram As Double()
        Dim nutrientSum, persons, grams, sumgram, amountPerPerson, percentRDA As Double
        Dim i, i2 As Integer

        Dim dsNutritionsRDA As DataSet 'DataSet of nutrition&RDA
        Dim foodNameAllArr As String()
        Dim foodunitArr, foodamntArr As String()
        Dim testSign As String
        Dim aMainRow As DataRow

        ' CalR gets one slot per entry here (24 slots), and ReadNutrient2's list is added into
        ' CalR by position, so its values must come in this same order.
        Dim HorSubArr() As String = {"Cal", "Prot", "Fat", "Carb", "Na", "K", "Ca", "Mg", "P", "Fe", "Cu", "Mn", "Zn", "Co", "B1", "Moist", "Ash", "Fiber", "choles", "Se", "Iodine", "VitA", "VitC", "VitB2"}
        Dim HorMainArr2() As String = {"พลังงาน", "โปรตีน", "ไขมัน", "คาร์โบไฮเดรต", "ใยอาหาร", "วิตามินเอ", "วิตามินบี 1", "วิตามินบี 2", "วิตามินซี", "แคลเซียม", "เหล็ก", "ไอโอดีน", "โซเดียม", "สังกะสี"}

        ' Maps each HorMainArr2 row to its HorSubArr slot, e.g. row 4 to 17 (Fiber) and row 12 to
        ' 4 (Na). Both arrays must keep the same length and order, and GetFoodRDA must return its
        ' values in this row order, since the loop below runs to rdaValues.Count.
        Dim MainIndex() As Integer = {0, 1, 2, 3, 17, 21, 14, 23, 22, 6, 9, 20, 4, 12}

        ' These four header strings are also the column keys written on each excelTable row below,
        ' so they must match the table's column names.
        Dim HorMainArr As String() = {"ชื่อสารอาหาร", "ปริมาณที่ได้รับ", "%RDA", "สรุป"}

        al.Clear()
        For i = 0 To HorMainArr.GetUpperBound(0)
            al.Add(HorMainArr(i))
        Next
        dsNutritionsRDA = CreateDataSet()

        ' Every slot starts at 0, so a nutrient no food supplies still gives a zero amount rather
        ' than a missing entry.
        CalR.Clear()
        For i = 0 To HorSubArr.GetUpperBound(0)
            CalR.Add(0)
        Next

        ' Indexes 0 to 29 give 30 entries, one per numbered control 1 to 30.
        ReDim foodNameAllArr(29)
        ReDim foodamntArr(29)
        ReDim foodunitArr(29)
        ReDim foodamntArrGram(29)

        foodNameAllArr(0) = txtFN1.Text
        foodNameAllArr(1) = txtFN2.Text
        foodNameAllArr(2) = txtFN3.Text
        foodNameAllArr(3) = txtFN4.Text
        foodNameAllArr(4) = txtFN5.Text
        foodNameAllArr(5) = txtFN6.Text
        foodNameAllArr(6) = txtFN7.Text
        foodNameAllArr(7) = txtFN8.Text
        foodNameAllArr(8) = txtFN9.Text
        foodNameAllArr(9) = txtFN10.Text
        foodNameAllArr(10) = txtFN11.Text
        foodNameAllArr(11) = txtFN12.Text
        foodNameAllArr(12) = txtFN13.Text
        foodNameAllArr(13) = txtFN14.Text
        foodNameAllArr(14) = txtFN15.Text
        foodNameAllArr(15) = txtFN16.Text
        foodNameAllArr(16) = txtFN17.Text
        foodNameAllArr(17) = txtFN18.Text
        foodNameAllArr(18) = txtFN19.Text
        foodNameAllArr(19) = txtFN20.Text
        foodNameAllArr(20) = txtFN21.Text
        foodNameAllArr(21) = txtFN22.Text
        foodNameAllArr(22) = txtFN23.Text
        foodNameAllArr(23) = txtFN24.Text
        foodNameAllArr(24) = txtFN25.Text
        foodNameAllArr(25) = txtFN26.Text
        foodNameAllArr(26) = txtFN27.Text
        foodNameAllArr(27) = txtFN28.Text
        foodNameAllArr(28) = txtFN29.Text
        foodNameAllArr(29) = txtFN30.Text

        foodamntArr(0) = txtamntO1.Text
        foodamntArr(1) = txtamntO2.Text
        foodamntArr(2) = txtamntO3.Text
        foodamntArr(3) = txtamntO4.Text
        foodamntArr(4) = txtamntO5.Text
        foodamntArr(5) = txtamntO6.Text
        foodamntArr(6) = txtamntO7.Text
        foodamntArr(7) = txtamntO8.Text
        foodamntArr(8) = txtamntO9.Text
        foodamntArr(9) = txtamntO10.Text
        foodamntArr(10) = txtamntO11.Text
        foodamntArr(11) = txtamntO12.Text
        foodamntArr(12) = txtamntO13.Text
        foodamntArr(13) = txtamntO14.Text
        foodamntArr(14) = txtamntO15.Text
        foodamntArr(15) = txtamntO16.Text
        foodamntArr(16) = txtamntO17.Text
        foodamntArr(17) = txtamntO18.Text
        foodamntArr(18) = txtamntO19.Text
        foodamntArr(19) = txtamntO20.Text
        foodamntArr(20) = txtamntO21.Text
        foodamntArr(21) = txtamntO22.Text
        foodamntArr(22) = txtamntO23.Text
        foodamntArr(23) = txtamntO24.Text
        foodamntArr(24) = txtamntO25.Text
        foodamntArr(25) = txtamntO26.Text
        foodamntArr(26) = txtamntO27.Text
        foodamntArr(27) = txtamntO28.Text
        foodamntArr(28) = txtamntO29.Text
        foodamntArr(29) = txtamntO30.Text

        foodunitArr(0) = txtU1.Text
        foodunitArr(1) = txtU2.Text
        foodunitArr(2) = txtU3.Text
        foodunitArr(3) = txtU4.Text
        foodunitArr(4) = txtU5.Text
        foodunitArr(5) = txtU6.Text
        foodunitArr(6) = txtU7.Text
        foodunitArr(7) = txtU8.Text
        foodunitArr(8) = txtU9.Text
        foodunitArr(9) = txtU10.Text
        foodunitArr(10) = txtU11.Text
        foodunitArr(11) = txtU12.Text
        foodunitArr(12) = txtU13.Text
        foodunitArr(13) = txtU14.Text
        foodunitArr(14) = txtU15.Text
        foodunitArr(15) = txtU16.Text
        foodunitArr(16) = txtU17.Text
        foodunitArr(17) = txtU18.Text
        foodunitArr(18) = txtU19.Text
        foodunitArr(19) = txtU20.Text
        foodunitArr(20) = txtU21.Text
        foodunitArr(21) = txtU22.Text
        foodunitArr(22) = txtU23.Text
        foodunitArr(23) = txtU24.Text
        foodunitArr(24) = txtU25.Text
        foodunitArr(25) = txtU26.Text
        foodunitArr(26) = txtU27.Text
        foodunitArr(27) = txtU28.Text
        foodunitArr(28) = txtU29.Text
        foodunitArr(29) = txtU30.Text

        ' The txtU value is scaled by 1000 and the txtamntO value is added; e.g. "1.5" and "200"
        ' give 1700, and a blank txtU with "250" gives 250. Non-numeric text makes CDbl throw.
        For j As Integer = 0 To foodunitArr.GetUpperBound(0)
            If foodunitArr(j).Trim <> "" Then
                grams = CDbl(foodunitArr(j)) * 1000
                If foodamntArr(j).Trim <> "" Then
                    grams += CDbl(foodamntArr(j))
                End If
            Else
                grams = 0
                If foodamntArr(j).Trim <> "" Then
                    grams = CDbl(foodamntArr(j))
                End If
            End If
            foodamntArrGram(j) = grams
        Next

        ' Both sums must start at zero here, since the loop below only adds to them.
        sumgram = 0
        nutrientSum = 0

        ' A blank box makes CDbl throw; a value of 0 makes gramsPerPerson infinite or NaN under
        ' Double division.
        persons = CDbl(TxtNPerson.Text.Trim)

        foodNames.Clear()
        For i = 0 To foodNameAllArr.GetUpperBound(0)
            If foodNameAllArr(i).Trim <> "" Then
                foodNames.Add(foodNameAllArr(i))
            End If
        Next

        ' Amounts are taken by the name's position in the compacted foodNames list, not by its input
        ' row, so names are expected in consecutive rows starting from the first.
        For i = 0 To foodNames.Count - 1
            sumgram += foodamntArrGram(i)
            nutrients.Clear()
            ' The returned list is added into CalR slot by slot, so it may hold at most as many
            ' values as CalR has slots; a longer list makes CalR(j) go out of range.
            nutrients = ReadNutrient2(foodamntArrGram(i), CStr(foodNames(i)))
            For j As Integer = 0 To nutrients.Count - 1
                CalR(j) += nutrients(j)
                ' nutrientSum is only tested for being above zero.
                nutrientSum += nutrients(j)
            Next
        Next

        ' e.g. 600 g in total for 3 persons gives 200 g per person.
        gramsPerPerson = sumgram / persons

        ' CalR becomes per 100 g of the whole mix; e.g. 30 in total over 600 g gives 5. When
        ' nutrientSum is not positive, CalR is left as raw sums.
        If nutrientSum > 0 Then
            For i2 = 0 To CalR.Count - 1
                CalR(i2) = (CalR(i2) * 100) / sumgram
            Next
        End If

        ' Row ipass of the output uses rdaValues(ipass), HorMainArr2(ipass) and MainIndex(ipass),
        ' so GetFoodRDA may return at most 14 values.
        rdaValues = GetFoodRDA() 'Controll of nutrition
        Dim ipass As Integer
        For ipass = 0 To rdaValues.Count - 1

            ' Undoes the per-100 g scale for one person: CalR 5 and 200 g per person give 10,
            ' which is the slot total divided by persons.
            amountPerPerson = (CalR(MainIndex(ipass)) * gramsPerPerson) / 100 'Nutrition value
            ' The ratio is multiplied by 40, not 100; e.g. amount 10 against an RDA of 20 gives
            ' 20, which grades "x". Amount 20 gives 40, which grades "/".
            percentRDA = (amountPerPerson / rdaValues(ipass)) * 40
            If rdaValues(ipass) > 0 Then
                ' Bands: below 35 (negatives included) gives "x", 35 up to 45 gives "/", and 45 or
                ' more is decided per row below.
                If percentRDA >= 0 And percentRDA < 35 Then
                    testSign = "x"
                ElseIf percentRDA < 0 Then
                    testSign = "x"
                ElseIf percentRDA >= 35 And percentRDA < 45 Then
                    testSign = "/"
                ElseIf percentRDA >= 45 Then
                    Select Case ipass
                        ' Through MainIndex, rows 0 to 3 and 12 are Cal, Prot, Fat, Carb and Na;
                        ' only these get "o" from 45, the rest get "/".
                        Case 0, 1, 2, 3, 12
                            testSign = "o"
                        Case Else
                            testSign = "/"
                    End Select
                Else
                    ' Reached only when percentRDA is NaN, since each comparison above is then
                    ' false; e.g. zero persons with a zero CalR slot gives 0 times infinity.
                    testSign = "ผิดพลาด"
                End If
            Else
                ' An RDA of zero or less leaves the grade blank, but percentRDA is still computed
                ' and shown, as infinity or NaN after the division.
                testSign = ""
            End If

            aMainRow = dsNutritionsRDA.Tables("excelTable").NewRow
            aMainRow("ชื่อสารอาหาร") = HorMainArr2(ipass)
            ' Positive amounts below 0.01 get five decimals so they do not show as 0.00; e.g.
            ' 0.0042 becomes "0.00420".
            If amountPerPerson > 0 And amountPerPerson < 0.01 Then
                aMainRow("ปริมาณที่ได้รับ") = amountPerPerson.ToString("###,##0.00000")
            Else
                aMainRow("ปริมาณที่ได้รับ") = amountPerPerson.ToString("###,##0.00")
            End If
            aMainRow("%RDA") = percentRDA.ToString("##,##0.00")
            aMainRow("สรุป") = testSign
            dsNutritionsRDA.Tables("excelTable").Rows.Add(aMainRow)

        Next

        ' The grid is unbound before the new table is assigned, so the previous binding is dropped
        ' first.
        DataGridView4.DataSource = Nothing
        DataGridView4.DataSource = dsNutritionsRDA.Tables("excelTable")

    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        ' The label shows GetBEDate's conversion of the picker's text each time the date changes.
        lblSelectedDate.Text = GetBEDate(DateTimePicker1.Text)
    End Sub

    ''' <summary>
    ''' Writes unit, price, amount and a derived gram value from each DataGridView6 row back to
    ''' Syvitor_food.
    ''' </summary>
    Private Sub btnUpdatePrice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdatePrice.Click

        Dim buyratio As New ArrayList

        Dim storedUnit As String
        Dim price, storedAmount, storedGram As Double
        Dim unitGram As Double
        Dim Ckey As Integer
        Dim strSql As String
        Dim amountGram As Double
        Dim unit As String
        Dim objCmdSql As OleDbCommand
        Dim objCnAccess As OleDbConnection
        ' A single connection serves every row's UPDATE and is closed on each of the three exits:
        ' the unit check, the Catch, and normal completion.
        objCnAccess = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        objCnAccess.Open()

        Dim i As Integer
        unit = ""

        Try
            ' Stops one row before the last, so the grid's final row is never written.
            For i = 0 To (DataGridView6.RowCount - 2)
                ' Column positions are fixed: 0 is the record ID, 2 the price, 3 the amount and 4
                ' the unit.
                Ckey = CInt(DataGridView6.Item(0, i).Value)
                ' DBNull cells become 0; IIf evaluates both branches, and both are harmless here.
                amountGram = CDbl(IIf(DataGridView6.Item(3, i).Value Is DBNull.Value, 0, DataGridView6.Item(3, i).Value))
                unit = CStr(DataGridView6.Item(4, i).Value)
                price = CDbl(IIf(DataGridView6.Item(2, i).Value Is DBNull.Value, 0, DataGridView6.Item(2, i).Value))

                ' As read below, item 1 is the stored unit, item 3 the stored gram value and item
                ' 4 the stored amount; the list must hold at least five items or indexing throws
                ' into the Catch.
                buyratio = GetBuyRatio("", Ckey, 2)
                storedUnit = buyratio(1).ToString
                storedAmount = CDbl(buyratio(4))
                storedGram = CDbl(buyratio(3))

                ' Kept as the result when the entered and stored units match none of the cases
                ' below; e.g. "ขีด" entered against any other stored unit.
                unitGram = storedGram

                Select Case unit
                    Case "ขีด", "กรัม"
                        Select Case storedUnit
                            Case "ขีด", "กรัม"
                                ' e.g. storedGram 500, storedAmount 100 and 300 entered give 1500.
                                unitGram = storedGram * amountGram / storedAmount
                            Case "กิโลกรัม"
                                ' The stored amount is scaled by 10 in the divisor; e.g.
                                ' storedGram 1000, storedAmount 1 and 3 entered give 300.
                                unitGram = storedGram * amountGram / (storedAmount * 10)
                        End Select

                    Case "กิโลกรัม"
                        Select Case storedUnit
                            Case "ขีด"
                                ' 1 kg is 10 ขีด; e.g. storedGram 100, storedAmount 1 and 2 entered give 2000.
                                unitGram = storedGram * (amountGram * 10) / storedAmount
                            Case "กรัม"
                                ' The entered amount is scaled by 1000 first; e.g. storedGram 100, storedAmount
                                ' 50 and 2 entered give 4000.
                                unitGram = storedGram * (amountGram * 1000) / storedAmount
                            Case "กิโลกรัม"
                                ' With the same unit on both sides, the result scales by the plain
                                ' ratio; e.g. storedGram 1000, storedAmount 1 and 2 entered give
                                ' 2000.
                                unitGram = storedGram * amountGram / storedAmount
                        End Select

                    Case Else
                        ' Any other entered unit takes its gram value from GetStandardGram,
                        ' whatever the stored unit is.
                        unitGram = GetStandardGram(unit, amountGram)

                End Select

                ' A result below 1 stops the whole loop; rows already updated keep their change,
                ' since each UPDATE runs on its own.
                If unitGram < 1 Then
                    MsgBox("ไม่มีข้อมูลการแปลงหน่วยซื้อ [" & unit & "] เป็นกรัมในฐานข้อมูล" & vbNewLine & "กรุณาเลือกหน่วยซื้ออื่นที่สะดวกใหม่ครับ")
                    objCnAccess.Close()
                    Exit Sub

                End If

                ' OleDb binds "?" placeholders by position, so the five Parameters.Add calls must
                ' stay in this exact order; the parameter names have no effect.
                strSql = "update Syvitor_food set unit=?,uprice=?,uamount=?,ugram=? where ID=?"
                objCmdSql = New OleDbCommand(strSql, objCnAccess)
                objCmdSql.Parameters.Add(New OleDbParameter("Unit", unit))
                objCmdSql.Parameters.Add(New OleDbParameter("Price", price))
                objCmdSql.Parameters.Add(New OleDbParameter("Amount", amountGram))
                objCmdSql.Parameters.Add(New OleDbParameter("AmountGram", unitGram))
                objCmdSql.Parameters.Add(New OleDbParameter("ID", Ckey))
                objCmdSql.ExecuteNonQuery()

            Next

        Catch ex As Exception
            ' Any failure in the loop lands here, including a cast error on price or amount and an
            ' error from the lookups, and the remaining rows are skipped.
            MsgBox(ex.Message & "ช่วยใส่ราคาให้ถูกต้องด้วยนะครับ")
            objCnAccess.Close()
            Exit Sub
        End Try

        objCnAccess.Close()

        MsgBox("แก้ไขข้อมูลเรียบร้อยแล้วครับ")

    End Sub

    ''' <summary>
    ''' Returns how many of cmbF1 to cmbF30 hold non-blank text, from 0 to 30; the shown caller only
    ''' tests it for zero.
    ''' </summary>
    Function CheckForm() As Integer
        Dim i As Integer = 0
        If cmbF1.Text.Trim <> "" Then i = i + 1
        If cmbF2.Text.Trim <> "" Then i = i + 1
        If cmbF3.Text.Trim <> "" Then i = i + 1
        If cmbF4.Text.Trim <> "" Then i = i + 1
        If cmbF5.Text.Trim <> "" Then i = i + 1
        If cmbF6.Text.Trim <> "" Then i = i + 1
        If cmbF7.Text.Trim <> "" Then i = i + 1
        If cmbF8.Text.Trim <> "" Then i = i + 1
        If cmbF9.Text.Trim <> "" Then i = i + 1
        If cmbF10.Text.Trim <> "" Then i = i + 1
        If cmbF11.Text.Trim <> "" Then i = i + 1
        If cmbF12.Text.Trim <> "" Then i = i + 1
        If cmbF13.Text.Trim <> "" Then i = i + 1
        If cmbF14.Text.Trim <> "" Then i = i + 1
        If cmbF15.Text.Trim <> "" Then i = i + 1
        If cmbF16.Text.Trim <> "" Then i = i + 1
        If cmbF17.Text.Trim <> "" Then i = i + 1
        If cmbF18.Text.Trim <> "" Then i = i + 1
        If cmbF19.Text.Trim <> "" Then i = i + 1
        If cmbF20.Text.Trim <> "" Then i = i + 1
        If cmbF21.Text.Trim <> "" Then i = i + 1
        If cmbF22.Text.Trim <> "" Then i = i + 1
        If cmbF23.Text.Trim <> "" Then i = i + 1
        If cmbF24.Text.Trim <> "" Then i = i + 1
        If cmbF25.Text.Trim <> "" Then i = i + 1
        If cmbF26.Text.Trim <> "" Then i = i + 1
        If cmbF27.Text.Trim <> "" Then i = i + 1
        If cmbF28.Text.Trim <> "" Then i = i + 1
        If cmbF29.Text.Trim <> "" Then i = i + 1
        If cmbF30.Text.Trim <> "" Then i = i + 1

        Return i
    End Function

    ''' <summary>
    ''' Blanks all five 30-control sets (cmbF, txtamntO, txtU, txtUO, cmbOU, txtFN) but leaves
    ''' TxtNPerson and the grids untouched.
    ''' </summary>
    Private Sub ClearForm()

        cmbF1.Text = ""
        cmbF2.Text = ""
        cmbF3.Text = ""
        cmbF4.Text = ""
        cmbF5.Text = ""
        cmbF6.Text = ""
        cmbF7.Text = ""
        cmbF8.Text = ""
        cmbF9.Text = ""
        cmbF10.Text = ""
        cmbF11.Text = ""
        cmbF12.Text = ""
        cmbF13.Text = ""
        cmbF14.Text = ""
        cmbF15.Text = ""
        cmbF16.Text = ""
        cmbF17.Text = ""
        cmbF18.Text = ""
        cmbF19.Text = ""
        cmbF20.Text = ""
        cmbF21.Text = ""
        cmbF22.Text = ""
        cmbF23.Text = ""
        cmbF24.Text = ""
        cmbF25.Text = ""
        cmbF26.Text = ""
        cmbF27.Text = ""
        cmbF28.Text = ""
        cmbF29.Text = ""
        cmbF30.Text = ""

        txtamntO1.Text = ""
        txtamntO2.Text = ""
        txtamntO3.Text = ""
        txtamntO4.Text = ""
        txtamntO5.Text = ""
        txtamntO6.Text = ""
        txtamntO7.Text = ""
        txtamntO8.Text = ""
        txtamntO9.Text = ""
        txtamntO10.Text = ""
        txtamntO11.Text = ""
        txtamntO12.Text = ""
        txtamntO13.Text = ""
        txtamntO14.Text = ""
        txtamntO15.Text = ""
        txtamntO16.Text = ""
        txtamntO17.Text = ""
        txtamntO18.Text = ""
        txtamntO19.Text = ""
        txtamntO20.Text = ""
        txtamntO21.Text = ""
        txtamntO22.Text = ""
        txtamntO23.Text = ""
        txtamntO24.Text = ""
        txtamntO25.Text = ""
        txtamntO26.Text = ""
        txtamntO27.Text = ""
        txtamntO28.Text = ""
        txtamntO29.Text = ""
        txtamntO30.Text = ""

        txtU1.Text = ""
        txtU2.Text = ""
        txtU3.Text = ""
        txtU4.Text = ""
        txtU5.Text = ""
        txtU6.Text = ""
        txtU7.Text = ""
        txtU8.Text = ""
        txtU9.Text = ""
        txtU10.Text = ""
        txtU11.Text = ""
        txtU12.Text = ""
        txtU13.Text = ""
        txtU14.Text = ""
        txtU15.Text = ""
        txtU16.Text = ""
        txtU17.Text = ""
        txtU18.Text = ""
        txtU19.Text = ""
        txtU20.Text = ""
        txtU21.Text = ""
        txtU22.Text = ""
        txtU23.Text = ""
        txtU24.Text = ""
        txtU25.Text = ""
        txtU26.Text = ""
        txtU27.Text = ""
        txtU28.Text = ""
        txtU29.Text = ""
        txtU30.Text = ""

        txtUO1.Text = ""
        txtUO2.Text = ""
        txtUO3.Text = ""
        txtUO4.Text = ""
        txtUO5.Text = ""
        txtUO6.Text = ""
        txtUO7.Text = ""
        txtUO8.Text = ""
        txtUO9.Text = ""
        txtUO10.Text = ""
        txtUO11.Text = ""
        txtUO12.Text = ""
        txtUO13.Text = ""
        txtUO14.Text = ""
        txtUO15.Text = ""
        txtUO16.Text = ""
        txtUO17.Text = ""
        txtUO18.Text = ""
        txtUO19.Text = ""
        txtUO20.Text = ""
        txtUO21.Text = ""
        txtUO22.Text = ""
        txtUO23.Text = ""
        txtUO24.Text = ""
        txtUO25.Text = ""
        txtUO26.Text = ""
        txtUO27.Text = ""
        txtUO28.Text = ""
        txtUO29.Text = ""
        txtUO30.Text = ""

        cmbOU1.Text = ""
        cmbOU2.Text = ""
        cmbOU3.Text = ""
        cmbOU4.Text = ""
        cmbOU5.Text = ""
        cmbOU6.Text = ""
        cmbOU7.Text = ""
        cmbOU8.Text = ""
        cmbOU9.Text = ""
        cmbOU10.Text = ""
        cmbOU11.Text = ""
        cmbOU12.Text = ""
        cmbOU13.Text = ""
        cmbOU14.Text = ""
        cmbOU15.Text = ""
        cmbOU16.Text = ""
        cmbOU17.Text = ""
        cmbOU18.Text = ""
        cmbOU19.Text = ""
        cmbOU20.Text = ""
        cmbOU21.Text = ""
        cmbOU22.Text = ""
        cmbOU23.Text = ""
        cmbOU24.Text = ""
        cmbOU25.Text = ""
        cmbOU26.Text = ""
        cmbOU27.Text = ""
        cmbOU28.Text = ""
        cmbOU29.Text = ""
        cmbOU30.Text = ""

        txtFN1.Text = ""
        txtFN2.Text = ""
        txtFN3.Text = ""
        txtFN4.Text = ""
        txtFN5.Text = ""
        txtFN6.Text = ""
        txtFN7.Text = ""
        txtFN8.Text = ""
        txtFN9.Text = ""
        txtFN10.Text = ""
        txtFN11.Text = ""
        txtFN12.Text = ""
        txtFN13.Text = ""
        txtFN14.Text = ""
        txtFN15.Text = ""
        txtFN16.Text = ""
        txtFN17.Text = ""
        txtFN18.Text = ""
        txtFN19.Text = ""
        txtFN20.Text = ""
        txtFN21.Text = ""
        txtFN22.Text = ""
        txtFN23.Text = ""
        txtFN24.Text = ""
        txtFN25.Text = ""
        txtFN26.Text = ""
        txtFN27.Text = ""
        txtFN28.Text = ""
        txtFN29.Text = ""
        txtFN30.Text = ""

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next txtU box down the column; the key press is not marked handled,
    ''' so the box still receives it.
    ''' </summary>
    Private Sub txtU1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU2.Focus()
        End If
    End Sub

    Private Sub txtU2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU2.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU3.Focus()
        End If
    End Sub

    Private Sub txtU3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU3.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU4.Focus()
        End If
    End Sub

    Private Sub txtU4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU4.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU5.Focus()
        End If
    End Sub

    Private Sub txtU5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU5.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU6.Focus()
        End If
    End Sub

    Private Sub txtU6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU6.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU7.Focus()
        End If
    End Sub

    Private Sub txtU7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU7.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU8.Focus()
        End If
    End Sub

    Private Sub txtU8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU8.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU9.Focus()
        End If
    End Sub

    Private Sub txtU9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU9.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU10.Focus()
        End If
    End Sub

    Private Sub txtU10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU10.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU11.Focus()
        End If
    End Sub

    Private Sub txtU11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU11.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU12.Focus()
        End If
    End Sub

    Private Sub txtU12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU12.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU13.Focus()
        End If
    End Sub

    Private Sub txtU13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU13.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU14.Focus()
        End If
    End Sub

    Private Sub txtU14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU14.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU15.Focus()
        End If
    End Sub

    Private Sub txtU15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU15.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU16.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the handlers above: Enter in txtU16 moves focus on to txtU17.
    ''' </summary>
    Private Sub txtU16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU16.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            txtU17.Focus()
        End If
    End Sub

End Class
