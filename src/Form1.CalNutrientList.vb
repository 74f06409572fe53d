' Builds three views for a recipe chosen in DataGridView1: a shopping table, a nutrient table and
' an editable price grid. The shopping table gives each ingredient's purchase amount and price,
' scaled to the number of people in txtPAmount. The nutrient table compares per-person intake with
' RDA values. CalNutrientList makes one pass over the recipe's ingredient rows, adding up price
' and nutrient totals, and then fills each grid; GetUpdatePrice supplies one food's price row for
' the last grid. The click handler sets the order: reset the source label, copy the recipe name
' into txtFormula1, run DisplaySource, then calculate.
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in four stages on the form-level connection: recipe lookup, a loop over ingredient
    ''' rows that fills the shopping table and the nutrient totals, summary rows, and the RDA table.
    ''' The price grid is built after the Finally has closed that connection, because GetUpdatePrice
    ''' opens its own. If anything throws inside the Try, the grid updates after it do not run.
    ''' </summary>
    Private Sub CalNutrientList()
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        Dim PriceList As New ArrayList
        Dim NutrientList As New ArrayList
        Dim Matching As New ArrayList
        Dim RDAList As New ArrayList
        Dim BuyRatio As New ArrayList
        Dim rowPriceSum As DataRow, rowPriceTotal As DataRow
        Dim PerPerson As Double, BuyGram As Double, buyNum As Double
        Dim CalPrice As Double, TPrice As Double, weightCal As Double, gramCal As Double, GramCounter As Double
        Dim GramC As Double, UnitP As Double, PriceUnit As String, GramP As Double, GramPer As Double, UnitAmount As Double
        Dim index As Integer
        Dim VolCal As Integer
        Dim TDS As DataSet, NDS As DataSet
        Dim TSql As String, strFoodCode As String, Recipe As String, SourceT As String
        Dim strCalMatch() As String, strUnit() As String
        Dim strBuy As String
        Dim TAmount As Double, NAmount As Double
        Dim strPrice() As String
        Dim strArrayR() As String, strArrayA As String, strArrayE() As String
        Dim strUnitP As String, strPUnit As String
        Dim NRDA() As String
        Dim RCode As Integer, PRecord As Double, PAmount As Double
        Dim RDAMatch() As Integer
        Dim Intake As Double, PercentR As Double, Rating As String
        Dim rowPricePerPerson As DataRow
        Dim rowTemp As DataRow
        Try

            ' Matching gets one running total per entry here (24 slots). Each ingredient's
            ' nutrient list is added position by position, so the list returned by ReadNutrient2
            ' must follow this order.
            strCalMatch = {"Cal", "Prot", "Fat", "Carb", "Na", "K", "Ca", "Mg", "P", "Fe", "Cu", "Mn", "Zn", "Co", "B1", "Moist", "Ash", "Fiber", "choles", "Se", "Iodine", "VitA", "VitC", "VitB2"}
            NRDA = {"พลังงาน", "โปรตีน", "ไขมัน", "คาร์โบไฮเดรต", "ใยอาหาร", "วิตามินเอ", "วิตามินบี 1", "วิตามินบี 2", "วิตามินซี", "แคลเซียม", "เหล็ก", "ไอโอดีน", "โซเดียม", "สังกะสี"}
            ' Maps each NRDA row to a Matching slot. For example, row 4 reads Matching(17)
            ' ("Fiber") and row 12 reads Matching(4) ("Na"). NRDA and RDAMatch must keep the same
            ' length and order, and the RDA loop indexes both up to RDAList.Count - 1.
            RDAMatch = {0, 1, 2, 3, 17, 21, 14, 23, 22, 6, 9, 20, 4, 12}
            ' These captions are also the column keys used with rowPriceSum.Item below, so
            ' renaming one means renaming it in both places.
            strUnit = {"ชื่อวัตถุดิบ", "ปริมาณที่ซื้อ/ใช้", "น้ำหนักที่กิน", "ราคาที่ซื้อ", "ราคา/หน่วย"}

            al.Clear()
            For index = 0 To strUnit.GetUpperBound(0)
                al.Add(strUnit(index))
            Next index
            Matching.Clear()
            For index = 0 To strCalMatch.GetUpperBound(0)
                Matching.Add(0)
            Next index

            ' Rows for the shopping table are added to this dataset's "excelTable", addressed by
            ' the strUnit captions.
            TDS = CreateDataSet()
            Recipe = txtFormula1.Text
            SourceT = ""

            ' OleDb parameters are positional, so the single parameter fills the one "?"
            ' regardless of its name.
            TSql = "select recipe_code,person,project from recipe where recipe_name = ?"
            cmda = New OleDbCommand(TSql, MyConn)
            cmda.Parameters.Add(New OleDbParameter("RecipeName", txtFormula1.Text))
            dr = cmda.ExecuteReader()
            ' Only the first matching recipe is used. With no match, RCode and PRecord stay 0 and
            ' SourceT stays empty.
            If dr.Read Then
                RCode = dr(0)
                PRecord = dr(1)
                SourceT = dr(2).ToString
            End If
            dr.Close()

            lblPRecord.Text = RCode.ToString
            ' A non-numeric person count is replaced by the recipe's recorded count, then re-read.
            ' For example, "abc" with a recorded 10 becomes "10" and PAmount becomes 10.
            Try
                PAmount = CDbl(txtPAmount.Text)
            Catch ex As Exception
                txtPAmount.Text = PRecord.ToString
            End Try
            PAmount = CDbl(txtPAmount.Text)

            ' Each row is one ingredient: column 0 is recipe grams, 1 the food code, 2 the
            ' purchase quantity as text, 3 its unit, and 4 the display name.
            TSql = "select amount_gm,code,amount_oth,unit_oth,thai_name from recipe_composition where recipe_code=?"
            cmda = New OleDbCommand(TSql, MyConn)
            cmda.Parameters.Add(New OleDbParameter("Code", RCode))
            dr = cmda.ExecuteReader()
            TAmount = 0
            NAmount = 0
            TPrice = 0
            PriceList.Clear()
            While dr.Read
                If dr(3) Is DBNull.Value Then
                    strUnitP = ""
                Else
                    strUnitP = dr(3)
                End If

                ' A null or empty purchase quantity counts as 0. Text that CDbl cannot parse also
                ' gives 0, and the user is told to correct it.
                If dr(2) Is DBNull.Value Then
                    buyNum = 0
                Else
                    If dr(2) = "" Then
                        buyNum = 0
                    Else
                        Try
                            buyNum = CDbl(dr(2))
                        Catch ex As Exception
                            buyNum = 0
                            MessageBox.Show("จำนวนซื้อ " & dr(2) & " " & strUnitP & " มีตัวอักษรที่ไม่ใช่ตัวเลขอยู่ กรุณาแก้ไขด้วยครับ" & vbNewLine & "โดยเลือกตัวเลขที่มีค่ามากที่สุดมาใช้")
                        End Try
                    End If
                End If
                strFoodCode = dr(1)
                strPUnit = GetFoodUnit(strFoodCode)
                ' Scales recipe grams from the recorded person count to the requested one. For
                ' example, 200 g for 4 people with 10 requested gives 500 g.
                GramP = CDbl(dr(0)) * PAmount / PRecord
                UnitP = buyNum * PAmount / PRecord

                TAmount = TAmount + GramP

                ' The BuyRatio entries are read as follows: 0 is a percentage that edible grams
                ' are divided by, 1 is the unit name, 2 the price per unit, and 3 the unit size.
                BuyRatio = GetBuyRatio(strFoodCode, 0, 1)

                ' For example, GramP 500 with BuyRatio(0) = 80 gives BuyGram 625.
                BuyGram = GramP / (BuyRatio(0) / 100)

                ' Without a positive unit size no price is computed and the ingredient adds 0 to
                ' TPrice.
                If BuyRatio(3) > 0 Then
                    ' For weight units, the fractional number of units is rounded up to the next
                    ' tenth. Take BuyGram 625 and unit 1000: the ratio 0.625 truncates to 0.62,
                    ' its first decimal digit gives 0.6, and the remainder above 0.6 bumps it to
                    ' 0.7. gramCal is then 0.7.
                    If strPUnit = "กิโลกรัม" Or strPUnit = "กรัม" Then
                        GramCounter = BuyGram / BuyRatio(3)
                        GramC = GramCounter - Math.Truncate(BuyGram / BuyRatio(3))
                        If GramC > 0 And GramC < 0.1 Then
                            GramC = 0.1
                        Else
                            ' The fraction is reduced to its first decimal digit through a "#0.00"
                            ' string. Rounding the difference to 9 places keeps floating-point
                            ' noise, such as 0.3000000001, from bumping an exact tenth.
                            strArrayE = (Math.Truncate(GramC * 100) / 100).ToString("#0.00").Split(".")
                            VolCal = CInt(strArrayE(1).Substring(0, 1))
                            weightCal = VolCal / 10
                            If Math.Round(GramC - weightCal, 9) > 0 Then
                                GramC = weightCal + 0.1
                            End If
                        End If
                        gramCal = Math.Truncate(BuyGram / BuyRatio(3)) + GramC
                    Else
                        GramCounter = BuyGram / BuyRatio(3)
                        GramC = GramCounter - Math.Truncate(BuyGram / BuyRatio(3))
                        If GramC > 0 And GramC <= 0.25 Then
                            GramC = 0.25
                        ElseIf GramC > 0.25 And GramC <= 0.5 Then
                            GramC = 0.5
                        ElseIf GramC > 0.5 And GramC <= 0.75 Then
                            GramC = 0.75
                        ElseIf GramC > 0.75 And GramC < 1 Then
                            GramC = 1
                        End If
                        gramCal = Math.Truncate(BuyGram / BuyRatio(3)) + GramC
                    End If
                    ' The price is the unit price times the rounded-up unit count, for example 0.7
                    ' × BuyRatio(2).
                    CalPrice = BuyRatio(2) * gramCal
                Else
                    CalPrice = 0
                End If
                TPrice = TPrice + CalPrice
                PriceUnit = BuyRatio(2) & " บาท/" & BuyRatio(1)

                ' Food codes are kept in recipe order so the price grid can list the same
                ' ingredients after the connection is closed.
                PriceList.Add(strFoodCode)

                rowPriceSum = TDS.Tables.Item("excelTable").NewRow()
                rowPriceSum.Item("ชื่อวัตถุดิบ") = dr(4)
                strPUnit = strPUnit.Trim
                strBuy = ""
                strArrayA = ""

                ' An ingredient with no purchase unit gets a placeholder text instead of a
                ' quantity.
                If strPUnit = "" Then
                    rowPriceSum.Item("ปริมาณที่ซื้อ/ใช้") = "ยังไม่ได้ใส่ข้อมูล"
                Else
                    ' For weight units the buy text is always kilograms plus grams, derived from
                    ' grams divided by 1000. UnitAmount is not used on that path. weightCal is
                    ' reused as scratch in the tenths step.
                    weightCal = GramP / (BuyRatio(0) / 100)
                    UnitAmount = CDbl(BuyRatio(3))
                    If strPUnit = "กิโลกรัม" Or strPUnit = "กรัม" Then
                        GramPer = Math.Truncate(weightCal / 1000)
                        GramC = weightCal / 1000 - GramPer
                        If GramC > 0 And GramC < 0.1 Then
                            GramC = 0.1
                        Else
                            strArrayE = (Math.Truncate(GramC * 100) / 100).ToString("#0.00").Split(".")
                            VolCal = CInt(strArrayE(1).Substring(0, 1))
                            weightCal = VolCal / 10
                            If Math.Round(GramC - weightCal, 9) > 0 Then
                                GramC = weightCal + 0.1
                            End If
                        End If
                        ' A fraction rounded up to a whole 1 is carried into the kilogram count.
                        ' Otherwise tenths of a kilogram become grams; for example, 625 g gives
                        ' 0.7, shown as 700 g.
                        If GramC = 1 Then
                            GramPer = GramPer + GramC
                            GramC = 0
                        Else
                            GramC = Math.Round(GramC * 1000)
                        End If
                        ' The text includes only the non-zero parts. When both parts are zero, a
                        ' "not entered" message is shown.
                        If GramPer > 0 And GramC > 0 Then
                            strBuy = (GramPer.ToString & " กิโลกรัม " & GramC.ToString & " กรัม")
                        ElseIf GramPer > 0 And GramC = 0 Then
                            strBuy = (GramPer.ToString & " กิโลกรัม")
                        ElseIf GramPer = 0 And GramC > 0 Then
                            strBuy = (GramC.ToString & " กรัม")
                        Else
                            strBuy = ("ไม่ได้ใส่ข้อมูล")
                        End If
                    Else
                        ' Other units show whole units plus a 1/4, 1/2 or 3/4 label. A remainder
                        ' above 0.75 adds one whole unit instead. For example, 300 g with a 250 g
                        ' unit gives 1.2, shown as "1 1/4" plus the unit name.
                        GramPer = Math.Truncate(weightCal / UnitAmount)
                        GramC = weightCal / UnitAmount - GramPer
                        If GramC > 0 And GramC <= 0.25 Then
                            strArrayA = ("1/4")
                        ElseIf GramC > 0.25 And GramC <= 0.5 Then
                            strArrayA = ("1/2")
                        ElseIf GramC > 0.5 And GramC <= 0.75 Then
                            strArrayA = ("3/4")
                        ElseIf GramC > 0.75 And GramC < 1 Then
                            GramPer = GramPer + 1
                        End If
                        If GramPer > 0 Then
                            strBuy = (GramPer.ToString & " " & strArrayA & " " & strPUnit)
                        Else
                            strBuy = (strArrayA & " " & strPUnit)
                        End If
                    End If
                    rowPriceSum.Item("ปริมาณที่ซื้อ/ใช้") = strBuy
                End If

                ' The eaten weight is shown differently by size. Above 999 g it is kilograms plus
                ' a gram part taken from the two decimal digits: 1500 g gives "1.50", so
                ' GetDecGram("50") is used. Below 1 g it keeps two decimals. Otherwise it is
                ' rounded grams, and 0 g shows as "0".
                If GramP > 999 Then
                    GramPer = GramP / 1000
                    strArrayE = GramPer.ToString("#########0.00").Split(".")
                    gramCal = GetDecGram(strArrayE(1))
                    If gramCal = 0 Then
                        strBuy = (strArrayE(0) & " กิโลกรัม")
                    Else
                        strBuy = (strArrayE(0) & " กิโลกรัม " & gramCal.ToString("###") & " กรัม")
                    End If
                ElseIf GramP > 0 And GramP < 1 Then
                    strBuy = (GramP.ToString("0.00") & " กรัม")
                Else
                    strBuy = (Math.Round(GramP).ToString & " กรัม")
                End If
                rowPriceSum.Item("น้ำหนักที่กิน") = strBuy
                rowPriceSum.Item("ราคาที่ซื้อ") = CalPrice.ToString("#,###,##0.00")
                rowPriceSum.Item("ราคา/หน่วย") = PriceUnit
                TDS.Tables.Item("excelTable").Rows.Add(rowPriceSum)

                ' ReadNutrient2 returns a new list, so the Clear only empties the previous one.
                ' NAmount adds up every nutrient value and is used only to test whether any
                ' nutrient was found.
                NutrientList.Clear()
                NutrientList = ReadNutrient2(GramP, strFoodCode)

                For index = 0 To NutrientList.Count - 1
                    Matching(index) += NutrientList(index)
                    NAmount = NAmount + NutrientList(index)
                Next index
            End While
            dr.Close()

            ' The per-person cost divides the total price by the same person count used for
            ' scaling.
            PerPerson = TPrice / CDbl(txtPAmount.Text.Trim)

            ' Two summary rows follow the ingredient rows: the total purchase price and the
            ' per-person cost, labelled with the person count.
            rowPriceTotal = TDS.Tables.Item("excelTable").NewRow()
            rowPriceTotal.Item("ชื่อวัตถุดิบ") = "รวมซื้อ"
            rowPriceTotal.Item("ปริมาณที่ซื้อ/ใช้") = ""
            rowPriceTotal.Item("น้ำหนักที่กิน") = ""
            rowPriceTotal.Item("ราคาที่ซื้อ") = TPrice.ToString("###,###,##0.00") & " บาท"
            rowPriceTotal.Item("ราคา/หน่วย") = ""
            TDS.Tables.Item("excelTable").Rows.Add(rowPriceTotal)

            rowPricePerPerson = TDS.Tables.Item("excelTable").NewRow()
            rowPricePerPerson.Item("ชื่อวัตถุดิบ") = "ค่าใช้จ่ายต่อหัว (" & txtPAmount.Text.Trim & " คน)"
            rowPricePerPerson.Item("ปริมาณที่ซื้อ/ใช้") = ""
            rowPricePerPerson.Item("น้ำหนักที่กิน") = ""
            rowPricePerPerson.Item("ราคาที่ซื้อ") = PerPerson.ToString("#,###,##0.00") & " บาท"
            rowPricePerPerson.Item("ราคา/หน่วย") = ""
            TDS.Tables.Item("excelTable").Rows.Add(rowPricePerPerson)

            ' Setting DataSource to Nothing first forces the grid to rebind even when the same
            ' table object is assigned.
            DataGridView2.DataSource = Nothing
            DataGridView2.DataSource = TDS.Tables.Item("excelTable")

            strArrayR = {"ชื่อสารอาหาร", "ปริมาณที่ได้รับ", "%RDA", "สรุป"}
            al.Clear()
            For index = 0 To strArrayR.GetUpperBound(0)
                al.Add(strArrayR(index))
            Next index

            ' A fresh dataset whose "excelTable" rows are addressed by the strArrayR captions.
            NDS = CreateDataSet()
            TAmount = TAmount / PAmount

            ' Recipe totals become per-person intakes. When no nutrient was found, every slot is
            ' already 0.
            If NAmount > 0 Then
                For index = 0 To Matching.Count - 1
                    Matching(index) = Matching(index) / PAmount
                Next index
            End If

            RDAList = GetFoodRDA()

            For index = 0 To RDAList.Count - 1
                Intake = Matching(RDAMatch(index))
                ' For example, an intake of 20 against an RDA of 50 gives (20 / 50) × 40 = 16.
                PercentR = (Intake / RDAList(index)) * 40

                ' A non-positive RDA leaves the rating blank, while PercentR is still shown.
                If RDAList(index) > 0 Then
                    ' Below 35 is marked "x", and 35 up to but not including 45 is marked "/". From
                    ' 45, energy, protein, fat, carbohydrate and sodium are marked "o", and the rest
                    ' are marked "/".
                    If PercentR >= 0 And PercentR < 35 Then
                        Rating = "x"
                    ElseIf PercentR < 0 Then
                        Rating = "x"
                    ElseIf PercentR >= 35 And PercentR < 45 Then
                        Rating = "/"
                    ElseIf PercentR >= 45 Then
                        Select Case index
                            Case 0, 1, 2, 3, 12
                                Rating = "o"
                            Case 4, 6, 7, 8, 9, 10, 11
                                Rating = "/"
                            Case Else
                                Rating = "/"
                        End Select
                    Else
                        ' This branch is reached only when PercentR is NaN, because every
                        ' comparison above is false for NaN.
                        Rating = "ผิดพลาด"
                    End If
                Else
                    Rating = ""
                End If

                rowTemp = NDS.Tables.Item("excelTable").NewRow()
                rowTemp.Item("ชื่อสารอาหาร") = NRDA(index)
                ' Very small intakes get five decimals so they do not display as 0.00. For
                ' example, 0.004 shows as "0.00400".
                If Intake > 0 And Intake < 0.01 Then
                    rowTemp.Item("ปริมาณที่ได้รับ") = Intake.ToString("###,##0.00000")
                Else
                    rowTemp.Item("ปริมาณที่ได้รับ") = Intake.ToString("###,##0.00")
                End If
                rowTemp.Item("%RDA") = PercentR.ToString("###,##0.00")
                rowTemp.Item("สรุป") = Rating
                NDS.Tables.Item("excelTable").Rows.Add(rowTemp)
            Next index

        Finally
            ' The Finally closes the shared connection even when a query or conversion throws.
            MyConn.Close()
        End Try
        ' The DataGridView1 handler resets lblSource to its prefix before this runs, so the
        ' project name is appended once per selection.
        lblSource.Text &= SourceT
        DataGridView5.DataSource = Nothing
        DataGridView5.DataSource = NDS.Tables.Item("excelTable")

        lblDisplayRecipe.Text = "ส่วนประกอบสูตรอาหาร และปริมาณสารอาหารที่ได้รับจากสูตรอาหาร " & Recipe
        ' The price grid is rebuilt from scratch with five columns, keyed "ID0" to "ID4".
        DataGridView6.Rows.Clear()
        DataGridView6.Columns.Clear()
        strPrice = {"ID", "ชื่อวัตถุดิบ", "ราคาซื้อ(บาท)", "ต่อจำนวน", "หน่วย"}

        For index = 0 To strPrice.GetUpperBound(0)
            DataGridView6.Columns.Add("ID" & index.ToString, strPrice(index))
        Next index

        Dim PriceCombo As DataGridViewComboBoxCell, row As DataGridViewRow
        ' Each ingredient gets one row, in recipe order. RDAList is reused only as a temporary
        ' holder for GetUpdatePrice's result. A code with no price record gets a row that shows
        ' the code in a message.
        For index = 0 To PriceList.Count - 1
            RDAList.Clear()
            RDAList = GetUpdatePrice(PriceList(index))
            If RDAList.Count > 0 Then
                PriceCombo = New DataGridViewComboBoxCell
                PriceCombo.Items.Add(RDAList(1))
                PriceCombo.Items.Add("tbc")
                PriceCombo.Items.Add(RDAList(2))
                PriceCombo.ReadOnly = False

                row = New DataGridViewRow
                row.CreateCells(DataGridView6)
                With row
                    ' GetUpdatePrice returns ID, name, unit, price and amount. The grid puts price
                    ' and amount before unit, and a blank price shows as 0.
                    .Cells(0).Value = RDAList(0)
                    .Cells(1).Value = RDAList(1)
                    .Cells(2).Value = IIf(RDAList(3).ToString.Trim = "", 0, RDAList(3))
                    .Cells(3).Value = RDAList(4)
                    .Cells(4).Value = RDAList(2)
                End With
                DataGridView6.Rows.Add(row)
            Else
                PriceCombo = New DataGridViewComboBoxCell
                row = New DataGridViewRow
                row.CreateCells(DataGridView6)
                With row
                    .Cells(0).Value = ""
                    .Cells(1).Value = "ไม่มีวัตถุดิบรหัส " & PriceList(index) & " ในตาราง"
                    .Cells(2).Value = ""
                    .Cells(3).Value = ""
                    .Cells(4).Value = ""
                End With
                DataGridView6.Rows.Add(row)
            End If
        Next index
    End Sub

    ''' <summary>
    ''' Reads a food's ID, name, unit, unit price and unit amount by code on its own connection,
    ''' turning DBNull into "". The list is empty when no row matches and holds five values per
    ''' matching row; CalNutrientList reads only the first five.
    ''' </summary>
    Public Function GetUpdatePrice(ByVal strCode As String) As ArrayList
        Dim MyConn As OleDbConnection
        Dim TSql As String
        Dim cmdd As OleDbCommand
        Dim Tdr As OleDbDataReader
        Dim TList As New ArrayList

        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        TSql = "select ID,thai_name,unit,uprice,uamount from Syvitor_food where code=?"
        cmdd = New OleDbCommand(TSql, MyConn)
        cmdd.Parameters.Add(New OleDbParameter("Code", strCode))
        Tdr = cmdd.ExecuteReader
        TList.Clear()
        While Tdr.Read
            TList.Add(IIf(Tdr(0) Is DBNull.Value, "", Tdr(0)))
            TList.Add(IIf(Tdr(1) Is DBNull.Value, "", Tdr(1)))
            TList.Add(IIf(Tdr(2) Is DBNull.Value, "", Tdr(2)))
            TList.Add(IIf(Tdr(3) Is DBNull.Value, "", Tdr(3)))
            TList.Add(IIf(Tdr(4) Is DBNull.Value, "", Tdr(4)))
        End While
        Tdr.Close()
        MyConn.Close()
        Return TList
    End Function

    ''' <summary>
    ''' The order matters: DisplaySource and CalNutrientList both read txtFormula1, so the clicked
    ''' value must be copied first. ClearForm runs last.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        lblSource.Text = "แหล่งที่มา: "
        txtFormula1.Text = DataGridView1.CurrentCell.Value
        DisplaySource()
        CalNutrientList()
        ClearForm()
    End Sub

    ''' <summary>
    ''' Looks up the recipe by both name and the current txtFSource text. If nothing matches,
    ''' txtFSource is unchanged, RtypeE stays 0 and the type combo is cleared. Types 1 to 4 map to
    ''' fixed combo texts, and any other value leaves the combo text as it was.
    ''' </summary>
    Private Sub DisplaySource()
        Dim TSql As String, RtypeE As Integer
        Dim cmd As OleDbCommand
        Dim Tdr As OleDbDataReader
        Dim MyConn As OleDbConnection

        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        TSql = "select project,recipe_type from recipe where recipe_name=? and project=?"

        cmd = New OleDbCommand(TSql, MyConn)
        ' The parameters must be added in the same order as the two "?" markers: recipe name, then
        ' project.
        cmd.Parameters.Add(New OleDbParameter("Recipe Name", txtFormula1.Text.Trim))
        cmd.Parameters.Add(New OleDbParameter("Project Name", txtFSource.Text.Trim))
        Tdr = cmd.ExecuteReader
        If Tdr.Read Then
            txtFSource.Text = IIf(Tdr(0) Is DBNull.Value, "", Tdr(0))
            RtypeE = IIf(Tdr(1) Is DBNull.Value, 0, Tdr(1))
        End If
        Tdr.Close()
        MyConn.Close()
        If RtypeE = 0 Then
            cmbFoodTypeE.Text = ""
        Else
            Select Case RtypeE
                Case 1
                    cmbFoodTypeE.Text = "อาหารคาว"
                Case 2
                    cmbFoodTypeE.Text = "อาหารหวาน"
                Case 3
                    cmbFoodTypeE.Text = "ผลไม้"
                Case 4
                    cmbFoodTypeE.Text = "เครื่องดื่ม"
            End Select
        End If
    End Sub

    Private Sub txtSelect_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSelect.KeyPress
        ' Keys.Enter is 13, the character code of the Enter key, so pressing Enter runs
        ' StartSearch(0).
        If Asc(e.KeyChar) = Keys.Enter Then StartSearch(0)
    End Sub

    ''' <summary>
    ''' Returns True only for text made entirely of ASCII digits with a value of at least 1. For
    ''' example, "007" passes, while "0", "-3" and " 5" fail, since the space is not a digit. Inside
    ''' Form1 this member hides Visual Basic's own IsNumeric.
    ''' </summary>
    Function IsNumeric(ByVal strText As String) As Boolean
        Dim Result As Boolean
        Dim index As Integer
        Dim char1 As Integer
        If strText.Trim = "" Then Return False
        Result = True
        For index = 0 To strText.Length - 1
            char1 = Asc(strText.Substring(index, 1))
            If (char1 < 48) Or (char1 > 57) Then
                Result = False
                Exit For
            End If
        Next index
        If Result = True Then
            char1 = CInt(strText)
            If char1 < 1 Then
                Result = False
            End If
        End If
        IsNumeric = Result
    End Function

    Private Sub txtPAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPAmount.KeyPress
        ' Pressing Enter in the person-count box runs CalNutrient.
        If Asc(e.KeyChar) = Keys.Enter Then CalNutrient()
    End Sub
End Class
