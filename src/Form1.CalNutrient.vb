' Builds a recipe's ingredient list and per-person nutrient summary from a password-protected
' Access database and shows both in DataGridView2. CalNutrient reads the score divisors from
' food_mark and looks up the recipe named in txtFormula1. It scales each ingredient from the
' recipe's stored serving count to the count in txtPAmount and writes a row with eaten and
' purchased weights and price, using GetBuyRatio, GetKg, GetGram and ReadNutrient2. It then totals
' eighteen nutrient values, turns seven of them into per-person amounts and scores, and appends
' them below the ingredients in the same table. MyConn, cmda and dr are shared fields, and MyConn
' is closed in the Finally block. GetDecGram turns a string of up to three digits into a rounded
' multiple of 100.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs DBNameA pointing at the database and txtFormula1 holding an existing recipe name. The
    ''' rows added below are indexed by the exact column names in arrayc, so renaming one entry
    ''' means renaming every matching Item lookup.
    ''' </summary>
    Private Sub CalNutrient()
        MyConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
        "User ID=Admin;JET OLEDB:Database password=YOUR_DB_PASSWORD;" & _
        "Data Source=" & _
        DBNameA)
        ' Open runs before the Try, so a failure here leaves the method before the Finally block
        ' is reached. After this line, every exit closes MyConn.
        MyConn.Open()

        Dim i, j, RecipeCode As Integer
        Dim pAmount, pAmount2, Ratio, PersonT, PersonCodeForRecipe As Double
        Dim qEnergy, qProtein, qFat, qCarb, qSodium, qThiamine, qCopper, qMagnesium, qPhosphorus, qManganese As Double
        Dim qCalcium, qIron, qZinc, qCobalt, qFiber As Double
        Dim qMoisture, qAsh, qPotassium As Double
        ' Twelve slots, indexes 0 to 11, are filled in the order food_mark returns its rows.
        Dim mark(11) As Double
        Dim SUMqEnergy, TotalqAmount, TotalPrice As Double
        Dim EatAmount, BuyAmount As Double
        Dim qEnergy2 As Double
        Dim s As String
        Dim RecipeName As String
        Dim dt As DataSet
        Dim Rowexcel, Rowexcel0, Rowexcel00, RowNutrient As DataRow
        Dim strArray() As String
        Dim line() As String
        Dim word As String
        Dim pUnit, UnitType, UnitType2 As String
        Dim NutrientAmount, PurchaseAmount As New ArrayList

        'D E F I N E    C O L U M N S
        Dim arrayc() As String = _
            {"ชื่อวัตถุดิบ", "ปริมาณที่ใช้กิน", "หน่วยนับทั่วไป", "น้ำหนักที่กินเป็นกิโลกรัม", _
             "น้ำหนักที่กินเป็นกรัม", "น้ำหนักที่ซื้อเป็นกิโลกรัม", "น้ำหนักที่ซื้อเป็นกรัม", "ราคาต่อหน่วย(บาท)"}


        Try
            ' al is cleared first so that calling CalNutrient again does not add the eight column
            ' names a second time.
            al.Clear()
            For i = 0 To arrayc.GetUpperBound(0)
                ' Add column names
                al.Add(arrayc(i))
            Next i

            dt = CreateDataSet()
            RecipeName = txtFormula1.Text

            '  Q u e r y   d i s p l a y    p e r c e n t a g e
            Dim sql As String
            sql = "select nmark from food_mark"
            cmda = New OleDb.OleDbCommand(sql, MyConn)
            dr = cmda.ExecuteReader()
            ' i is reused here as the slot index into mark.
            i = 0

            While dr.Read()
                mark(i) = CDbl(dr(0))
                i = i + 1
            End While
            dr.Close()
            cmda.Dispose()

            '   G e t    R e c i p e   C o d e
            Dim contribution As String = ""
            ' If no recipe has this name, RecipeCode and PersonCodeForRecipe keep their value of 0
            ' and contribution stays empty.
            sql = "select recipe_code,person,project from recipe where recipe_name = ?"
            cmda = New OleDb.OleDbCommand(sql, MyConn)
            cmda.Parameters.Add(New System.Data.OleDb.OleDbParameter("RecipeName", txtFormula1.Text))
            dr = cmda.ExecuteReader
            If (dr.Read()) Then
                RecipeCode = CInt(dr.Item(0))
                PersonCodeForRecipe = CDbl(dr.Item(1))
                contribution = CStr(dr.Item(2))
            End If
            dr.Close()
            lblPRecord.Text = RecipeCode.ToString
            ' A blank or non-numeric servings box falls back to the recipe's own serving count, so
            ' the default output matches the recipe as stored.
            If Not IsNumeric(txtPAmount.Text.Trim) Then
                txtPAmount.Text = PersonCodeForRecipe.ToString
            End If

            PersonT = CDbl(txtPAmount.Text)

            ' G e t   a l l    f o o d   c o m p o s i t i o n s
            sql = "select amount_gm,code,amount_oth,unit_oth,thai_name from " & _
            "recipe_composition where recipe_code=?"
            cmda = New OleDb.OleDbCommand(sql, MyConn)
            cmda.Parameters.Add(New System.Data.OleDb.OleDbParameter("Code", RecipeCode))
            dr = cmda.ExecuteReader()

            ' I n i t i a l i z e   c o u n t   i n   e a c h   a t t r i b u t e
            qEnergy = 0
            qProtein = 0
            qFat = 0
            qCarb = 0
            qSodium = 0
            qPotassium = 0
            qCalcium = 0
            qMagnesium = 0
            qPhosphorus = 0
            qIron = 0
            qCopper = 0
            qManganese = 0
            qZinc = 0
            qCobalt = 0
            qThiamine = 0
            qMoisture = 0
            qAsh = 0
            qFiber = 0
            TotalqAmount = 0
            SUMqEnergy = 0
            TotalPrice = 0
            While (dr.Read)
                ' S u m   d a t a    t o   e a c h    a t t r i b u t e 
                If dr.Item(2) Is System.DBNull.Value Then
                    pAmount = 0
                ElseIf (dr.Item(2) = "") Then
                    pAmount = 0
                Else
                    pAmount = CDbl(dr.Item(2))
                End If
                If dr.Item(3) Is System.DBNull.Value Then
                    UnitType = ""
                Else
                    UnitType = CStr(dr.Item(3))
                End If
                pUnit = CStr(dr.Item(1))
                ' Both amounts are scaled from the recipe's serving count to PersonT. For example,
                ' 200 g in a 4-person recipe with PersonT 10 gives 200 * 10 / 4 = 500 g.
                EatAmount = CDbl(dr.Item(0)) * PersonT / PersonCodeForRecipe
                pAmount2 = pAmount * PersonT / PersonCodeForRecipe
                TotalqAmount = TotalqAmount + EatAmount
                ' Only three entries of the returned list are read. Entry 0 is the edible
                ' percentage, entry 1 is written after the slash in the price text, and entry 2 is
                ' the price.
                PurchaseAmount = GetBuyRatio(pUnit, 0, 1)
                ' Purchased weight is the eaten weight divided by the edible percentage, the first
                ' GetBuyRatio value. For example, 80 turns 500 g eaten into 625 g bought.
                BuyAmount = EatAmount / (PurchaseAmount(0) / 100)
                ' The price from GetBuyRatio is added once per ingredient and is not multiplied by
                ' the amount bought.
                TotalPrice = TotalPrice + PurchaseAmount(2)
                UnitType2 = CDbl(PurchaseAmount(2)).ToString("#,###,###.##") & "/" & PurchaseAmount(1)

                Rowexcel = dt.Tables("excelTable").NewRow()
                Rowexcel.Item("ชื่อวัตถุดิบ") = dr(4)
                Rowexcel.Item("ปริมาณที่ใช้กิน") = pAmount2.ToString("#,###,###.##")
                Rowexcel.Item("หน่วยนับทั่วไป") = UnitType
                Rowexcel.Item("น้ำหนักที่กินเป็นกิโลกรัม") = GetKg(EatAmount.ToString).ToString("#,###,###.##")
                Rowexcel.Item("น้ำหนักที่กินเป็นกรัม") = GetGram(EatAmount.ToString).ToString("#,###,###.##")
                Rowexcel.Item("น้ำหนักที่ซื้อเป็นกิโลกรัม") = GetKg(BuyAmount.ToString).ToString("#,###,###.##")
                Rowexcel.Item("น้ำหนักที่ซื้อเป็นกรัม") = GetGram(BuyAmount.ToString).ToString("#,###,###.##")
                Rowexcel.Item("ราคาต่อหน่วย(บาท)") = UnitType2
                dt.Tables("excelTable").Rows.Add(Rowexcel)

                ' The returned list is read by position, 0 to 17, in the order energy, protein,
                ' fat, carbohydrate, sodium, potassium, calcium, magnesium, phosphorus, iron,
                ' copper, manganese, zinc, cobalt, thiamine, moisture, ash, fiber.
                NutrientAmount = ReadNutrient2(EatAmount, pUnit)

                qEnergy = qEnergy + NutrientAmount(0)
                ' SUMqEnergy gets each running total added after every update. Below it is only
                ' tested for being above zero, which decides whether any nutrient is normalized.
                SUMqEnergy = SUMqEnergy + qEnergy
                qProtein = qProtein + NutrientAmount(1)
                SUMqEnergy = SUMqEnergy + qProtein
                qFat = qFat + NutrientAmount(2)
                SUMqEnergy = SUMqEnergy + qFat
                qCarb = qCarb + NutrientAmount(3)
                SUMqEnergy = SUMqEnergy + qCarb
                qSodium = qSodium + NutrientAmount(4)
                SUMqEnergy = SUMqEnergy + qSodium
                qPotassium = qPotassium + NutrientAmount(5)
                SUMqEnergy = SUMqEnergy + qPotassium
                qCalcium = qCalcium + NutrientAmount(6)
                SUMqEnergy = SUMqEnergy + qCalcium
                qMagnesium = qMagnesium + NutrientAmount(7)
                SUMqEnergy = SUMqEnergy + qMagnesium
                qPhosphorus = qPhosphorus + NutrientAmount(8)
                SUMqEnergy = SUMqEnergy + qPhosphorus
                qIron = qIron + NutrientAmount(9)
                SUMqEnergy = SUMqEnergy + qIron
                qCopper = qCopper + NutrientAmount(10)
                SUMqEnergy = SUMqEnergy + qCopper
                qManganese = qManganese + NutrientAmount(11)
                SUMqEnergy = SUMqEnergy + qManganese
                qZinc = qZinc + NutrientAmount(12)
                SUMqEnergy = SUMqEnergy + qZinc
                qCobalt = qCobalt + NutrientAmount(13)
                SUMqEnergy = SUMqEnergy + qCobalt
                qThiamine = qThiamine + NutrientAmount(14)
                SUMqEnergy = SUMqEnergy + qThiamine
                qMoisture = qMoisture + NutrientAmount(15)
                SUMqEnergy = SUMqEnergy + qMoisture
                qAsh = qAsh + NutrientAmount(16)
                SUMqEnergy = SUMqEnergy + qAsh
                qFiber = qFiber + NutrientAmount(17)
                SUMqEnergy = SUMqEnergy + qFiber
            End While
            dr.Close()
            cmda.Dispose()

            '   C a l u c a l t i n g normalized per 100 g. for each attribute a n d suming for total

            Ratio = TotalqAmount / PersonT

            ' Ratio holds the eaten grams per person. Normalizing to per 100 g and then
            ' multiplying by Ratio / 100 gives total / PersonT. For example, 2000 energy over 1000
            ' g for 10 persons gives 200 per 100 g, a Ratio of 100, and 200 per person.
            If SUMqEnergy > 0 Then
                qEnergy = qEnergy * 100 / TotalqAmount
                qProtein = qProtein * 100 / TotalqAmount
                qFat = qFat * 100 / TotalqAmount
                qCarb = qCarb * 100 / TotalqAmount
                qSodium = qSodium * 100 / TotalqAmount
                qPotassium = qPotassium * 100 / TotalqAmount
                qCalcium = qCalcium * 100 / TotalqAmount
                qMagnesium = qMagnesium * 100 / TotalqAmount
                qPhosphorus = qPhosphorus * 100 / TotalqAmount
                qIron = qIron * 100 / TotalqAmount
                qCopper = qCopper * 100 / TotalqAmount
                qManganese = qManganese * 100 / TotalqAmount
                qZinc = qZinc * 100 / TotalqAmount
                qCobalt = qCobalt * 100 / TotalqAmount
                qThiamine = qThiamine * 100 / TotalqAmount
                qMoisture = qMoisture * 100 / TotalqAmount
                qAsh = qAsh * 100 / TotalqAmount
                qFiber = qFiber * 100 / TotalqAmount
            Else
                ' With no positive totals, every nutrient is set to 0 and the division by
                ' TotalqAmount is skipped.
                qEnergy = 0
                qProtein = 0
                qFat = 0
                qCarb = 0
                qSodium = 0
                qPotassium = 0
                qCalcium = 0
                qMagnesium = 0
                qPhosphorus = 0
                qIron = 0
                qCopper = 0
                qManganese = 0
                qZinc = 0
                qCobalt = 0
                qThiamine = 0
                qMoisture = 0
                qAsh = 0
                qFiber = 0
            End If

            s = ""

            ' Each reported nutrient is converted to a per-person amount, and its score is that
            ' amount divided by its food_mark divisor.
            qEnergy = qEnergy * Ratio / 100
            qEnergy2 = qEnergy / mark(0)
            ' Each line has the form "name|amount|score" and ends with CRLF. The loop below parses
            ' these lines back into grid rows.
            s = "พลังงาน|" & qEnergy.ToString("#,###.##") & "|" & qEnergy2.ToString("#,###.##")
            ' A score below 12 gets a "*" attached. Because it is appended before CRLF, it ends up
            ' inside the score field when the line is parsed.
            If qEnergy2 < 12 Then
                s = s & "*" & vbCrLf
            Else
                s = s & vbCrLf
            End If

            qProtein = qProtein * Ratio / 100
            qEnergy2 = qProtein / mark(1)
            s = s & "โปรตีน|" & qProtein.ToString("#,###.##") & "|" & qEnergy2.ToString("#,###.##")
            If qEnergy2 < 12 Then
                s = s & "*" & vbCrLf
            Else
                s = s & vbCrLf
            End If

            qFat = qFat * Ratio / 100
            qEnergy2 = qFat / mark(2)
            s = s & "ไขมัน|" & qFat.ToString("#,###.##") & "|" & qEnergy2.ToString("#,###.##")
            If qEnergy2 < 12 Then
                s = s & "*" & vbCrLf
            Else
                s = s & vbCrLf
            End If

            qCarb = qCarb * Ratio / 100
            ' Carbohydrate uses no mark divisor, and its score is always set to 0.
            qEnergy2 = 0
            s = s & "คาร์โบไฮเดรต|" & qCarb.ToString("#,###.##") & "|" & qEnergy2.ToString("#,###.##") & vbCrLf

            qCalcium = qCalcium * Ratio / 100
            ' The mark indexes do not follow display order. Calcium uses slot 8, iron 9, thiamine
            ' 5 and fiber 3, and slots 4, 6, 7, 10 and 11 are not read here.
            qEnergy2 = qCalcium / mark(8)
            s = s & "แคลเซียม|" & qCalcium.ToString("#,###.##") & "|" & qEnergy2.ToString("#,###.##")
            If qEnergy2 < 12 Then
                s = s & "*" & vbCrLf
            Else
                s = s & vbCrLf
            End If

            qIron = qIron * Ratio / 100
            qEnergy2 = qIron / mark(9)
            s = s & "เหล็ก|" & qIron.ToString("#,###.##") & "|" & qEnergy2.ToString("#,###.##")
            If qEnergy2 < 12 Then
                s = s & "*" & vbCrLf
            Else
                s = s & vbCrLf
            End If

            qThiamine = qThiamine * Ratio / 100
            ' Thiamine is scored against mark(5).
            qEnergy2 = qThiamine / mark(5)
            s = s & "วิตามินบี 1|" & qThiamine.ToString("#,###.##") & "|" & qEnergy2.ToString("#,###.##")
            If qEnergy2 < 12 Then
                s = s & "*" & vbCrLf
            Else
                s = s & vbCrLf
            End If


            qFiber = qFiber * Ratio / 100
            ' Fiber is scored against mark(3).
            qEnergy2 = qFiber / mark(3)
            s = s & "ใยอาหาร|" & qFiber.ToString("#,###.##") & "|" & qEnergy2.ToString("#,###.##")
            If qEnergy2 < 12 Then
                s = s & "*" & vbCrLf
            Else
                s = s & vbCrLf
            End If

            ' This blank separator row and the header row after it reuse the arrayc columns
            ' "ปริมาณที่ใช้กิน" and "น้ำหนักที่กินเป็นกรัม".
            Rowexcel0 = dt.Tables("excelTable").NewRow()

            ' Only four of the eight columns are set in this row. The other four are left
            ' unassigned, and the same holds for the header and nutrient rows.
            Rowexcel0.Item("ชื่อวัตถุดิบ") = ""
            Rowexcel0.Item("ปริมาณที่ใช้กิน") = ""
            Rowexcel0.Item("หน่วยนับทั่วไป") = ""
            Rowexcel0.Item("น้ำหนักที่กินเป็นกรัม") = ""
            dt.Tables("excelTable").Rows.Add(Rowexcel0)


            Rowexcel00 = dt.Tables("excelTable").NewRow()

            Rowexcel00.Item("ชื่อวัตถุดิบ") = "ชื่อสารอาหาร"
            Rowexcel00.Item("ปริมาณที่ใช้กิน") = "ปริมาณที่ได้รับ"
            Rowexcel00.Item("หน่วยนับทั่วไป") = "คะแนน"
            Rowexcel00.Item("น้ำหนักที่กินเป็นกรัม") = ""
            dt.Tables("excelTable").Rows.Add(Rowexcel00)

            '  B u i l d   G r i d v i e w    V e r t i c a l 

            strArray = s.Split(ControlChars.Cr)
            ' Splitting on CR alone leaves the LF at the start of every later piece. The final
            ' piece holds only that trailing LF, so the loop stops one short of the upper bound.
            ' Seven nutrient lines give eight pieces, and j runs 0 to 6.
            For j = 0 To strArray.GetUpperBound(0) - 1
                line = strArray(j).Split("|"c)
                ' Trim removes the leading LF from the name. line(1) and line(2) are not trimmed,
                ' but they never contain the LF.
                word = line(0).Trim
                RowNutrient = dt.Tables("excelTable").NewRow()
                RowNutrient.Item("ชื่อวัตถุดิบ") = word
                RowNutrient.Item("ปริมาณที่ใช้กิน") = line(1)
                ' The score text can end in "*" when it was below 12.
                RowNutrient.Item("หน่วยนับทั่วไป") = line(2)
                RowNutrient.Item("น้ำหนักที่กินเป็นกรัม") = ""
                dt.Tables("excelTable").Rows.Add(RowNutrient)
            Next j

            ' The source text is appended rather than assigned, so each run adds to whatever the
            ' label already shows.
            lblSource.Text &= contribution

            ' Clearing DataSource first makes the grid rebuild its columns from the new table.
            DataGridView2.DataSource = Nothing

            DataGridView2.DataSource = dt.Tables("excelTable")
            lblDisplayRecipe.Text = "ส่วนประกอบสูตรอาหาร และปริมาณสารอาหารที่ได้รับจากสูตรอาหาร " & RecipeName
        Finally
            ' The connection is closed whether the body finishes or throws. There is no Catch, so
            ' errors pass on to the caller.
            MyConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Keeps at most the leading digit, rounded, then multiplies by 100. For example, "5" gives
    ''' 500, "250" gives 2.5, which Math.Round's round-half-to-even makes 2, so 200, and "75" gives
    ''' 8, so 800.
    ''' </summary>
    Function GetDecGram(ByVal strNum As String) As Integer

        Select Case strNum.Length
            Case 0
                GetDecGram = 0
            Case 1
                GetDecGram = CInt(strNum)
            Case 2
                GetDecGram = CInt(Math.Round(CInt(strNum) / 10))
            Case 3
                GetDecGram = CInt(Math.Round(CInt(strNum) / 100))
            ' With four or more characters a message is shown. GetDecGram is still at its default
            ' of 0, so 0 is returned.
            Case Else
                MsgBox("มีข้อผิดพลาด")
        End Select
        ' Assigning to the function name sets the return value, so this line scales whichever case
        ' ran.
        GetDecGram = GetDecGram * 100
        Return GetDecGram
    End Function

End Class
