' Builds a purchase-cost table for the recipes prepared on a chosen date, and restores menu ticks
' from the same prepared-recipe records, using a Jet database reached through OLE DB.
' ShowFoodPrepExpense works in stages. It reads the recipe codes stored for the date and gathers
' the distinct ingredients of those recipes. It then scales each ingredient to the person count
' typed by the user, rounds it up to purchasable units, prices it, and binds the rows plus a total
' row to DataGridView2. Double-clicking a date in DataGridView8 copies it into lblSelectedDate,
' which UpdatePrepareFood then reads to tick one matching recipe in each of four CheckedListBoxes
' through BinSearch. CheckExistingData is a separate existence test on one column of any table.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Resources

Partial Public Class Form1
    Inherits Form

#Region "resouces"

#End Region

    ''' <summary>
    ''' Each ingredient appears once in the output, with its quantity and cost summed over every
    ''' recipe prepared on lblShowFormulaDate.
    ''' </summary>
    Private Sub ShowFoodPrepExpense()
        Dim FoodWeightArr, listOfCompositionWeight, arr_formula_detail As ArrayList
        Dim listOfPrepComposition As ArrayList = New ArrayList
        Dim listOfRecipeCode As ArrayList = New ArrayList
        Dim myrow As DataRow

        FoodWeightArr = New ArrayList
        listOfCompositionWeight = New ArrayList
        arr_formula_detail = New ArrayList
        Dim displayWeight As String
        Dim myDR As OleDbDataReader
        Dim myCom As OleDbCommand
        Dim PerWeight, WeightQuan, RecipeDateCost As Double
        Dim TotalMoney, PerGroupMoney As Double
        Dim gm_amount, Unit_amount As Double
        Dim Truncate, tmp_Truncate As Double
        Dim tenths, recipePersons As Integer
        Dim Ratio As Double
        Dim Uom As String
        ' These four heading texts also serve as the column names used for every excelTable row
        ' written below.
        Dim FoodArr(3) As String
        FoodArr(0) = "ชื่อวัตถุดิบ"
        FoodArr(1) = "ปริมาณที่ซื้อ"
        FoodArr(2) = "ราคาที่ซื้อ"
        FoodArr(3) = "ราคา/หน่วย"


        ' A non-numeric person count stops the method before any database work. Later lines
        ' re-read txtPAmount with CDbl, so they rely on this check having passed.
        Try
            PerWeight = CDbl(txtPAmount.Text.Trim)
        Catch ex As Exception
            MsgBox("กรุณาใส่จำนวนคนให้ถูกต้องด้วยครับ")
            Exit Sub
        End Try
        '======================================
        Dim myconn As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)

        myconn.Open()
        Dim strSQL, strReplace, strCon As String 'ใช้เก็บ case ของแต่ละ recipe code
        ' al is a form-level list, so it is cleared and refilled with the four headings on every
        ' call.
        al.Clear()
        For i = 0 To FoodArr.GetUpperBound(0)
            al.Add(FoodArr(i))
        Next

        Dim formulaDataset As DataSet = CreateDataSet()
        Dim excelDataSet As DataSet = CreateDataSet()
        Try
            '======================================================

            strSQL = "select recipe_code from recipe_prep where pdate =?"
            ' The label date goes through GetBCDate before it is passed as the pdate parameter.
            myCom = New OleDbCommand(strSQL, myconn)
            myCom.Parameters.Add(New OleDbParameter("pdate", GetBCDate(lblShowFormulaDate.Text)))
            myDR = myCom.ExecuteReader
            listOfRecipeCode.Clear()
            While (myDR.Read())
                If myDR(0) IsNot DBNull.Value Then listOfRecipeCode.Add(myDR(0))
            End While
            myDR.Close()
            ' With no recipes, the method leaves before the grid is touched. The Finally block
            ' still runs on this exit.
            If listOfRecipeCode.Count < 1 Then
                MsgBox("ไม่มีสูตรอาหารที่จัดเตรียมไว้ในวันที่ " & lblShowFormulaDate.Text & " เลย")
                myconn.Close()
                Exit Sub
            End If

            ' strCon becomes an IN list such as " recipe_code in (3,7)", and Substring drops the
            ' trailing comma. It is kept because the per-ingredient query below reuses it, so only
            ' rows of the day's recipes are summed.
            strSQL = "select distinct code from recipe_composition where "
            strCon = " recipe_code in ("
            For i = 0 To listOfRecipeCode.Count - 1
                strCon &= listOfRecipeCode(i) & ","
            Next
            strCon = strCon.Substring(0, strCon.Length - 1) & ")"
            strSQL &= strCon
            myCom = New OleDbCommand(strSQL, myconn)
            myDR = myCom.ExecuteReader
            listOfPrepComposition.Clear()
            While (myDR.Read())
                If myDR(0) IsNot DBNull.Value Then listOfPrepComposition.Add(myDR(0))
            End While
            myDR.Close()
            TotalMoney = 0.0
            PerGroupMoney = 0.0

            For xi As Integer = 0 To listOfPrepComposition.Count - 1
                strSQL = "select  code,amount_gm,recipe_code from recipe_composition where code=? and " & strCon
                myCom = New OleDbCommand(strSQL, myconn)
                myCom.Parameters.Add(New OleDbParameter("code", listOfPrepComposition(xi)))
                myDR = myCom.ExecuteReader
                ' From here on, listOfRecipeCode holds the ingredient-code column and no longer
                ' holds recipe codes. The three lists are read together by the same index i.
                listOfRecipeCode.Clear() ' temparory copy code
                listOfCompositionWeight.Clear() ' temparory copy amount_gm
                arr_formula_detail.Clear() ' temparory copy recipe_code
                While (myDR.Read()) ' get data from db and put in listOfRecipeCode, listOfCompositionWeight and arr_formula_detail

                    If myDR(0) IsNot DBNull.Value Then listOfRecipeCode.Add(myDR(0))
                    If myDR(1) IsNot DBNull.Value Then listOfCompositionWeight.Add(myDR(1))
                    If myDR(2) IsNot DBNull.Value Then arr_formula_detail.Add(myDR(2))
                End While
                myDR.Close()
                RecipeDateCost = 0.0
                WeightQuan = 0.0
                Uom = ""

                myrow = formulaDataset.Tables("excelTable").NewRow
                myrow.Item(FoodArr(0)) = GetThaiName(listOfPrepComposition(xi))

                For i = 0 To listOfRecipeCode.Count - 1
                    ' The person count belongs to the recipe the current row came from, which is
                    ' looked up by name.
                    recipePersons = GetNPerson(GetRecipeName(arr_formula_detail(i)))
                    ' As used here, item 0 is a percentage divisor (empty means no adjustment),
                    ' item 1 is the unit name, item 2 is the price per purchase unit, and item 3
                    ' is the amount per purchase unit.
                    FoodWeightArr = GetBuyRatio(listOfRecipeCode(i), 0, 1)
                    ' Example: 50 g in a recipe for 10 people, cooked for 40 people, gives 200 g.
                    ' With item 0 equal to 80, that becomes 200 / 0.8 = 250 g.
                    If (FoodWeightArr(0).ToString = "") Then
                        PerWeight = listOfCompositionWeight(i) * CDbl(txtPAmount.Text) / recipePersons
                    Else
                        PerWeight = listOfCompositionWeight(i) * CDbl(txtPAmount.Text) / recipePersons / (FoodWeightArr(0) / 100)
                    End If
                    ' WeightQuan sums the scaled weights before any rounding, and only the
                    ' displayed quantity uses it.
                    WeightQuan += PerWeight
                    PerGroupMoney += PerWeight
                    ' These values are overwritten on each row, so the display and the unit-price
                    ' column use the last row read.
                    Uom = FoodWeightArr(1)
                    Ratio = FoodWeightArr(2)
                    Unit_amount = FoodWeightArr(3)
                        '----------------------------------------------------------------

                        If (Uom = "กิโลกรัม" Or Uom = "กรัม") Then
                            ' get Amount by gm ของมันมันหลังจุดทศนิยม
                        Truncate = PerWeight / FoodWeightArr(3) - Math.Truncate(PerWeight / FoodWeightArr(3))
                        ' For weight units, the fraction of a purchase unit is rounded up to the
                        ' next tenth. For example, 2.43 units becomes 0.43, then "0.43", then
                        ' tenths 4. Because 0.43 exceeds 0.4, the result is 0.5, giving 2.5 units.
                        ' Rounding to 9 places keeps floating noise from pushing exact tenths up,
                        ' and a zero fraction stays zero.
                        If Truncate > 0 And Truncate < 0.1 Then
                            Truncate = 0.1
                        Else
                            Dim S() As String = (Math.Truncate(Truncate * 100) / 100).ToString("#0.00").Split(".")
                            tenths = S(1).Substring(0, 1)
                            tmp_Truncate = tenths / 10
                            If Math.Round(Truncate - tmp_Truncate, 9) > 0.0 Then Truncate = tmp_Truncate + 0.1
                        End If
                        ' get fix amount in gm
                        PerWeight = Math.Truncate(PerWeight / FoodWeightArr(3)) + Truncate
                    Else
                        Truncate = PerWeight / FoodWeightArr(3) - Math.Truncate(PerWeight / FoodWeightArr(3))
                        ' Other units are rounded up to the next quarter. For example, 3.3 becomes
                        ' 3.5 and 3.8 becomes 4. A whole number matches no branch and is left
                        ' unchanged.
                        If Truncate > 0 And Truncate <= 0.25 Then
                            Truncate = 0.25
                        ElseIf Truncate > 0.25 And Truncate <= 0.5 Then
                            Truncate = 0.5
                        ElseIf Truncate > 0.5 And Truncate <= 0.75 Then
                            Truncate = 0.75
                        ElseIf Truncate > 0.75 And Truncate < 1 Then
                            Truncate = 1
                        End If
                        PerWeight = Math.Truncate(PerWeight / FoodWeightArr(3)) + Truncate

                    End If
                        ' Units times price gives the cost. Each recipe's share is rounded up
                        ' separately before being added, so the total can exceed the cost of
                        ' rounding the combined weight once.
                        PerWeight *= FoodWeightArr(2)
                    RecipeDateCost += PerWeight
                    TotalMoney += PerWeight
                Next
                strReplace = ""
                If Uom = "กิโลกรัม" Or Uom = "กรัม" Then

                        ' The display treats WeightQuan as grams and splits it into whole
                        ' kilograms plus a fraction, rounded up by the tenth rule. For example,
                        ' 2430 becomes 2 and 0.43, then 0.5, which shows as 2 kilograms 500 grams.
                        gm_amount = Math.Truncate(WeightQuan / 1000)
                        Truncate = WeightQuan / 1000 - gm_amount

                        If Truncate > 0 And Truncate < 0.1 Then
                            Truncate = 0.1
                        Else
                            Dim S() As String = (Math.Truncate(Truncate * 100) / 100).ToString("#0.00").Split(".")
                            tenths = S(1).Substring(0, 1)
                            tmp_Truncate = tenths / 10
                            If Math.Round(Truncate - tmp_Truncate, 9) > 0.0 Then Truncate = tmp_Truncate + 0.1
                        End If
                        ' When rounding reaches a full kilogram, it carries into the whole part.
                        ' For example, 1950 becomes 0.95, then 1, which shows as 2 kilograms.
                        If Truncate = 1 Then
                            gm_amount += Truncate
                            Truncate = 0
                        Else
                            Truncate = Math.Round(Truncate * 1000)
                        End If
                        If gm_amount > 0 And Truncate > 0 Then
                            displayWeight = gm_amount.ToString & " กิโลกรัม " & Truncate.ToString & " กรัม"
                        ElseIf gm_amount > 0 And Truncate = 0 Then
                            displayWeight = gm_amount.ToString & " กิโลกรัม"
                        ElseIf gm_amount = 0 And Truncate > 0 Then
                            displayWeight = Truncate.ToString & " กรัม"
                        Else
                            ' Weight that rounds to zero in both parts shows a no-data text
                            ' instead of a quantity.
                            displayWeight = "ไม่ได้ใส่ข้อมูล"
                        End If
                    Else
                        ' Example: 650 g with 200 g per unit gives 3.25, which shows as "3 1/4"
                        ' followed by the unit name.
                        gm_amount = Math.Truncate(WeightQuan / Unit_amount) 'ของมันมัน
                        Truncate = WeightQuan / Unit_amount - gm_amount ' ของมันมันหลังจุดทศนิยม
                        'ปัดเศษ ทศนิยม เป็น 1/4 หรือ 1/2 
                        If Truncate > 0 And Truncate <= 0.25 Then
                            strReplace = "1/4"
                        ElseIf Truncate > 0.25 And Truncate <= 0.5 Then
                            strReplace = "1/2"
                        ElseIf Truncate > 0.5 And Truncate <= 0.75 Then
                            strReplace = "3/4"
                        ElseIf Truncate > 0.75 And Truncate < 1 Then
                            ' A fraction above three quarters becomes one more whole unit, with no
                            ' fraction text.
                            gm_amount += 1
                        End If
                        'สร้าง รูปแบบการแสดงผล
                        If gm_amount > 0 Then
                            displayWeight = gm_amount.ToString & " " & strReplace & " " & Uom
                        Else
                   
                            ' Below one whole unit, only the fraction label and the unit name are
                            ' shown.
                            displayWeight = strReplace & " " & Uom
                        End If
                    End If
                myrow.Item(FoodArr(1)) = displayWeight
                    myrow.Item(FoodArr(2)) = RecipeDateCost.ToString("#,###,##0.00")
                    ' The unit-price cell shows the price per purchase unit followed by the unit
                    ' name.
                    myrow.Item(FoodArr(3)) = Ratio.ToString("#,###,##0.00") & "/" & Uom
                    formulaDataset.Tables("excelTable").Rows.Add(myrow)
            Next
            ' The closing row carries the sum of the rounded costs of all ingredients, with blank
            ' quantity and unit-price cells.
            myrow = formulaDataset.Tables("excelTable").NewRow
                myrow.Item(FoodArr(0)) = "รวมเงิน"
                myrow.Item(FoodArr(1)) = ""
                myrow.Item(FoodArr(2)) = TotalMoney.ToString("###,###,##0.00")
                myrow.Item(FoodArr(3)) = ""


                formulaDataset.Tables("excelTable").Rows.Add(myrow)
        Finally
            ' The connection closes on normal completion, on the early exit, and on an exception.
            ' Exceptions are not caught here, so they reach the caller.
            myconn.Close()
        End Try

        '=========================UPDATE เมนูอาหาร
        DisplayWeeklyFood(lblShowFormulaDate.Text, lblShowFormulaDate.Text)
        ' The weekly menu is refreshed for this single date (the same value is passed as both
        ' arguments), and then the first tab is selected.
        TabControl2.SelectedIndex = 0

        '=========================UPDATE เมนูอาหาร
        TabControl2.TabPages(0).Show()
        DataGridView2.DataSource = Nothing
        DataGridView2.DataSource = formulaDataset.Tables("excelTable")
        ' The grid scrolls to its last row, which is always the total row added above.
        DataGridView2.FirstDisplayedScrollingRowIndex = DataGridView2.RowCount - 1

    End Sub

    Private Sub DataGridView8_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView8.CellContentClick

    End Sub

    ''' <summary>
    ''' Any error, such as an empty cell or a failed date conversion, jumps to tailer1. The method
    ''' then ends silently without changing the label or the check boxes.
    ''' </summary>
    Private Sub DataGridView8_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView8.CellDoubleClick
        On Error GoTo tailer1
        Dim d As Date
        ' The result in d is not read later, so this line works only as a conversion check before
        ' the label is updated.
        d = CDate(GetBCDate(DataGridView8.CurrentRow.Cells(0).Value))
        lblSelectedDate.Text = DataGridView8.CurrentRow.Cells(0).Value


        'ให้ update เป็นอาหาร ซึ่งมี code ใน table prep เท่ากับ selected date
        UpdatePrepareFood()
tailer1:
    End Sub
    ''' <summary>
    ''' This method reads lblSelectedDate, so that label must be set before it is called. The
    ''' connection is closed before any check box is changed.
    ''' </summary>
    Private Sub UpdatePrepareFood()
        Dim FoodCode As ArrayList
        Dim myCom As OleDbCommand
        Dim myconn As OleDbConnection
        Dim myDR As OleDbDataReader
        Dim strSQL As String
        Dim desertFound, fruitFound, drinkFound, mainDishFound As Integer
        Dim Selection As Integer

        ' ========================================
        SearchFoodGroup()
        myconn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        myconn.Open()
        FoodCode = New ArrayList
        strSQL = "select recipe_code from recipe_prep where pdate =?"
        myCom = New OleDbCommand(strSQL, myconn)
        myCom.Parameters.Add(New OleDbParameter("pdate", GetBCDate(lblSelectedDate.Text)))
        myDR = myCom.ExecuteReader
        FoodCode.Clear()
        While (myDR.Read())
            If myDR(0) IsNot DBNull.Value Then FoodCode.Add(myDR(0))
        End While
        myDR.Close()
        myconn.Close()
        'Desert=============================
        For xi = 0 To chkLBDesert.Items.Count - 1
            chkLBDesert.SetItemChecked(xi, False)
        Next xi
        desertFound = 0
        For xi = 0 To FoodCode.Count - 1
            Selection = BinSearch(chkLBDesert, GetRecipeName(FoodCode(xi)))
            If Selection >= 0 Then
                chkLBDesert.SetItemChecked(Selection, True)
                desertFound = 1
                Exit For
            End If
        Next xi

        'Fruit=============================
        For xi = 0 To chkLBFruit.Items.Count - 1
            chkLBFruit.SetItemChecked(xi, False)
        Next xi
        fruitFound = 0
        For xi = 0 To FoodCode.Count - 1
            Selection = BinSearch(chkLBFruit, GetRecipeName(FoodCode(xi)))
            If Selection >= 0 Then
                chkLBFruit.SetItemChecked(Selection, True)
                fruitFound = 1
                Exit For
            End If
        Next xi

        'Drink=============================
        For xi = 0 To chkLBDrink.Items.Count - 1
            chkLBDrink.SetItemChecked(xi, False)
        Next xi
        drinkFound = 0
        For xi = 0 To FoodCode.Count - 1
            Selection = BinSearch(chkLBDrink, GetRecipeName(FoodCode(xi)))
            If Selection >= 0 Then
                chkLBDrink.SetItemChecked(Selection, True)
                drinkFound = 1
                Exit For
            End If
        Next xi
        'Main Dish=============================
        For xi = 0 To chkLBMainDish.Items.Count - 1
            chkLBMainDish.SetItemChecked(xi, False)
        Next xi
        mainDishFound = 0
        For xi = 0 To FoodCode.Count - 1
            Selection = BinSearch(chkLBMainDish, GetRecipeName(FoodCode(xi)))
            If Selection >= 0 Then
                chkLBMainDish.SetItemChecked(Selection, True)
                mainDishFound = 1
                Exit For
            End If
        Next xi

        ' A single warning covers any group where no stored recipe name was found, and it asks the
        ' user to tick that group by hand.
        If (desertFound = 0 Or fruitFound = 0 Or drinkFound = 0 Or mainDishFound = 0) Then MsgBox("มีข้อผิดพลาดบางประการในการติ๊กรายการอาหารเดิมบางรายการด้วยโปรแกรม" & vbNewLine & "ช่วยติ๊กรายการที่โปรแกรมติ๊กไม่ได้ด้วยมือตามรายการอาหารไปก่อน แล้วแก้ไขใหม่ตามสะดวกครับ")


    End Sub


    ''' <summary>
    ''' The binary search needs Items sorted ascending under the same string comparison that = and
    ''' &lt; use here. Items are Objects, so each comparison is resolved at run time. An empty list
    ''' sets Last to -1, skips the loop, and returns -1.
    ''' </summary>
    Public Function BinSearch(ByVal SearchGroup As CheckedListBox, ByVal SearchItem As String) As Integer
        Dim First As Integer = 0
        Dim Last As Integer = SearchGroup.Items.Count - 1
        Dim Middle As Integer

        While (First <= Last)
            ' Example with five items, searching for index 3: First 0 and Last 4 give Middle 2.
            ' The item is greater, so First becomes 3, and the next Middle of 3 matches.
            Middle = (First + Last) \ 2
            'Compare object the slower but can comare with other data type
            If SearchItem = SearchGroup.Items(Middle) Then
                Return Middle
            ElseIf SearchItem < SearchGroup.Items(Middle) Then
                Last = Middle - 1
            ElseIf SearchItem > SearchGroup.Items(Middle) Then
                First = Middle + 1
            End If
        End While

        Return -1

    End Function

    ''' <summary>
    ''' Table and field names are joined into the SQL text, while the value goes in as the only
    ''' parameter. The result is 1 when at least one row matches and 0 otherwise.
    ''' </summary>
    Public Function CheckExistingData(ByVal strTable As String, ByVal strField As String, ByVal strValue As String) As Integer
        '---------------------- return interger ----------------------
        ' 0 = No record >>> OK for corrected
        ' 1 = found at least one record 
        '------------------------------------------------------------
        Dim myconn As OleDbConnection
        Dim myCom As OleDbCommand
        Dim myDR As OleDbDataReader
        Dim strSQL As String
        Dim iReturn As Integer
        myconn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        myconn.Open()
        strSQL = "select " & strField & "  from " & strTable & " where " & strField & "=?"

        myCom = New OleDbCommand(strSQL, myconn)

        myCom.Parameters.Add(New OleDbParameter("Value", strValue))
        myDR = myCom.ExecuteReader()
        iReturn = 0 ' Correct error
        ' Every matching row is read, and any row at all leaves iReturn at 1.
        While (myDR.Read())
            iReturn = 1
        End While
        myDR.Close()
        myconn.Close()
        Return iReturn
    End Function
End Class
