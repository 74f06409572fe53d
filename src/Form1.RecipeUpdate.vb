' Updates and deletes recipe records in the Jet database file named by DBNameA, and reads scaled
' values from syvitor_food. The update handler rewrites the recipe row, deletes all of its
' ingredient rows and reinserts one row per filled ingredient slot, all in one transaction on the
' form-level MyConn and cmda. The delete handler removes the recipe and its ingredients without a
' transaction. ReadNutrient and ReadNutrient2 each open their own local connection and return
' amount times stored value divided by 100. GetGram and GetKg split a gram total into a kilogram
' part and the remaining grams.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Rewrites the recipe identified by lblPRecord.Text from the form's contents. It stops before
    ''' touching the database when the recipe name is empty or CheckForm returns 0. It then runs the
    ''' update, the delete and the inserts on one connection, so a failed numeric parse can roll all
    ''' of them back.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If txtFormula1.Text = "" Then
            MessageBox.Show("กรุณาใส่ข้อมูลชื่อสูตรอาหาร แหล่งที่มาและชนิดของสูตรอาหารก่อนครับ")
            Exit Sub
        End If
        If CheckForm() = 0 Then
            MsgBox("กรุณาใส่ข้อมูลส่วนประกอบอาหารก่อนครับ")
            Exit Sub
        End If

        ' MyConn and cmda are form-level fields shared with btnDelete_Click; each handler creates
        ' a fresh connection and closes it on both its success and parse-failure exits.
        MyConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        Dim netFixedAmount As Double
        Dim netAmount As Double
        Dim tempI As Integer

        Dim intType As Integer
        ' Maps the four combo texts to type codes 1 to 4; any other text, including an empty box,
        ' leaves intType at its default 0, which is then written to recipe_type.
        If cmbFoodTypeE.Text.Trim = "อาหารคาว" Then
            intType = 1
        ElseIf cmbFoodTypeE.Text.Trim = "อาหารหวาน" Then
            intType = 2
        ElseIf cmbFoodTypeE.Text.Trim = "ผลไม้" Then
            intType = 3
        ElseIf cmbFoodTypeE.Text.Trim = "เครื่องดื่ม" Then
            intType = 4
        End If

        Dim strSQL As String

        ' OleDb binds "?" placeholders by position, not by parameter name. The Add calls below
        ' must stay in the same order as the placeholders.
        ' The update, the delete and the inserts are kept together or not at all.
        Dim tran As OleDb.OleDbTransaction = MyConn.BeginTransaction()
        ' recipe_code is matched against the label's text, so a recipe must already be loaded into
        ' lblPRecord; with no matching row the update changes nothing, yet the delete and inserts
        ' below still run.
        strSQL = "update recipe set person=?,recipe_name=?,project=?,recipe_type=? where recipe_code=?"
        cmda = New OleDb.OleDbCommand(strSQL, MyConn, tran)


        cmda.Parameters.Add(New OleDb.OleDbParameter("Person", TxtNPerson.Text))
        cmda.Parameters.Add(New OleDb.OleDbParameter("RecipeName", txtFormula1.Text))
        cmda.Parameters.Add(New OleDb.OleDbParameter("PSource", txtFSource.Text))
        cmda.Parameters.Add(New OleDb.OleDbParameter("RecipeType", intType))
        cmda.Parameters.Add(New OleDb.OleDbParameter("RecipeCode", lblPRecord.Text))
        cmda.ExecuteNonQuery()

        ' Existing ingredient rows are removed first so the inserts below replace the list rather
        ' than add to it; without this every unchanged ingredient would be stored twice.
        strSQL = "delete from recipe_composition where recipe_code=?"
        cmda = New OleDb.OleDbCommand(strSQL, MyConn, tran)
        cmda.Parameters.Add(New OleDb.OleDbParameter("RecipeCode", lblPRecord.Text))
        cmda.ExecuteNonQuery()

        ' The six arrays hold the 30 ingredient slots column by column, so index i in each array
        ' describes the same row of controls: code, name, kilograms, grams, other-unit amount and
        ' its unit.
        Dim aF(29) As String 'food
        Dim aUO(29) As String
        Dim aFT(29) As String
        Dim aO(29) As String 'amount
        Dim aU(29) As String
        Dim aOU(29) As String

        aF(0) = txtFN1.Text
        aF(1) = txtFN2.Text
        aF(2) = txtFN3.Text
        aF(3) = txtFN4.Text
        aF(4) = txtFN5.Text
        aF(5) = txtFN6.Text
        aF(6) = txtFN7.Text
        aF(7) = txtFN8.Text
        aF(8) = txtFN9.Text
        aF(9) = txtFN10.Text
        aF(10) = txtFN11.Text
        aF(11) = txtFN12.Text
        aF(12) = txtFN13.Text
        aF(13) = txtFN14.Text
        aF(14) = txtFN15.Text
        aF(15) = txtFN16.Text
        aF(16) = txtFN17.Text
        aF(17) = txtFN18.Text
        aF(18) = txtFN19.Text
        aF(19) = txtFN20.Text
        aF(20) = txtFN21.Text
        aF(21) = txtFN22.Text
        aF(22) = txtFN23.Text
        aF(23) = txtFN24.Text
        aF(24) = txtFN25.Text
        aF(25) = txtFN26.Text
        aF(26) = txtFN27.Text
        aF(27) = txtFN28.Text
        aF(28) = txtFN29.Text
        aF(29) = txtFN30.Text

        aFT(0) = cmbF1.Text
        aFT(1) = cmbF2.Text
        aFT(2) = cmbF3.Text
        aFT(3) = cmbF4.Text
        aFT(4) = cmbF5.Text
        aFT(5) = cmbF6.Text
        aFT(6) = cmbF7.Text
        aFT(7) = cmbF8.Text
        aFT(8) = cmbF9.Text
        aFT(9) = cmbF10.Text
        aFT(10) = cmbF11.Text
        aFT(11) = cmbF12.Text
        aFT(12) = cmbF13.Text
        aFT(13) = cmbF14.Text
        aFT(14) = cmbF15.Text
        aFT(15) = cmbF16.Text
        aFT(16) = cmbF17.Text
        aFT(17) = cmbF18.Text
        aFT(18) = cmbF19.Text
        aFT(19) = cmbF20.Text
        aFT(20) = cmbF21.Text
        aFT(21) = cmbF22.Text
        aFT(22) = cmbF23.Text
        aFT(23) = cmbF24.Text
        aFT(24) = cmbF25.Text
        aFT(25) = cmbF26.Text
        aFT(26) = cmbF27.Text
        aFT(27) = cmbF28.Text
        aFT(28) = cmbF29.Text
        aFT(29) = cmbF30.Text


        aU(0) = txtU1.Text
        aU(1) = txtU2.Text
        aU(2) = txtU3.Text
        aU(3) = txtU4.Text
        aU(4) = txtU5.Text
        aU(5) = txtU6.Text
        aU(6) = txtU7.Text
        aU(7) = txtU8.Text
        aU(8) = txtU9.Text
        aU(9) = txtU10.Text
        aU(10) = txtU11.Text
        aU(11) = txtU12.Text
        aU(12) = txtU13.Text
        aU(13) = txtU14.Text
        aU(14) = txtU15.Text
        aU(15) = txtU16.Text
        aU(16) = txtU17.Text
        aU(17) = txtU18.Text
        aU(18) = txtU19.Text
        aU(19) = txtU20.Text
        aU(20) = txtU21.Text
        aU(21) = txtU22.Text
        aU(22) = txtU23.Text
        aU(23) = txtU24.Text
        aU(24) = txtU25.Text
        aU(25) = txtU26.Text
        aU(26) = txtU27.Text
        aU(27) = txtU28.Text
        aU(28) = txtU29.Text
        aU(29) = txtU30.Text

        aO(0) = txtamntO1.Text
        aO(1) = txtamntO2.Text
        aO(2) = txtamntO3.Text
        aO(3) = txtamntO4.Text
        aO(4) = txtamntO5.Text
        aO(5) = txtamntO6.Text
        aO(6) = txtamntO7.Text
        aO(7) = txtamntO8.Text
        aO(8) = txtamntO9.Text
        aO(9) = txtamntO10.Text
        aO(10) = txtamntO11.Text
        aO(11) = txtamntO12.Text
        aO(12) = txtamntO13.Text
        aO(13) = txtamntO14.Text
        aO(14) = txtamntO15.Text
        aO(15) = txtamntO16.Text
        aO(16) = txtamntO17.Text
        aO(17) = txtamntO18.Text
        aO(18) = txtamntO19.Text
        aO(19) = txtamntO20.Text
        aO(20) = txtamntO21.Text
        aO(21) = txtamntO22.Text
        aO(22) = txtamntO23.Text
        aO(23) = txtamntO24.Text
        aO(24) = txtamntO25.Text
        aO(25) = txtamntO26.Text
        aO(26) = txtamntO27.Text
        aO(27) = txtamntO28.Text
        aO(28) = txtamntO29.Text
        aO(29) = txtamntO30.Text

        aUO(0) = txtUO1.Text
        aUO(1) = txtUO2.Text
        aUO(2) = txtUO3.Text
        aUO(3) = txtUO4.Text
        aUO(4) = txtUO5.Text
        aUO(5) = txtUO6.Text
        aUO(6) = txtUO7.Text
        aUO(7) = txtUO8.Text
        aUO(8) = txtUO9.Text
        aUO(9) = txtUO10.Text
        aUO(10) = txtUO11.Text
        aUO(11) = txtUO12.Text
        aUO(12) = txtUO13.Text
        aUO(13) = txtUO14.Text
        aUO(14) = txtUO15.Text
        aUO(15) = txtUO16.Text
        aUO(16) = txtUO17.Text
        aUO(17) = txtUO18.Text
        aUO(18) = txtUO19.Text
        aUO(19) = txtUO20.Text
        aUO(20) = txtUO21.Text
        aUO(21) = txtUO22.Text
        aUO(22) = txtUO23.Text
        aUO(23) = txtUO24.Text
        aUO(24) = txtUO25.Text
        aUO(25) = txtUO26.Text
        aUO(26) = txtUO27.Text
        aUO(27) = txtUO28.Text
        aUO(28) = txtUO29.Text
        aUO(29) = txtUO30.Text

        aOU(0) = cmbOU1.Text
        aOU(1) = cmbOU2.Text
        aOU(2) = cmbOU3.Text
        aOU(3) = cmbOU4.Text
        aOU(4) = cmbOU5.Text
        aOU(5) = cmbOU6.Text
        aOU(6) = cmbOU7.Text
        aOU(7) = cmbOU8.Text
        aOU(8) = cmbOU9.Text
        aOU(9) = cmbOU10.Text
        aOU(10) = cmbOU11.Text
        aOU(11) = cmbOU12.Text
        aOU(12) = cmbOU13.Text
        aOU(13) = cmbOU14.Text
        aOU(14) = cmbOU15.Text
        aOU(15) = cmbOU16.Text
        aOU(16) = cmbOU17.Text
        aOU(17) = cmbOU18.Text
        aOU(18) = cmbOU19.Text
        aOU(19) = cmbOU20.Text
        aOU(20) = cmbOU21.Text
        aOU(21) = cmbOU22.Text
        aOU(22) = cmbOU23.Text
        aOU(23) = cmbOU24.Text
        aOU(24) = cmbOU25.Text
        aOU(25) = cmbOU26.Text
        aOU(26) = cmbOU27.Text
        aOU(27) = cmbOU28.Text
        aOU(28) = cmbOU29.Text
        aOU(29) = cmbOU30.Text

        ' A slot is saved only when its code box is non-blank after trimming; blank slots are
        ' skipped wherever they occur, so gaps between filled slots are allowed.
        For tempI = 0 To 29
            If aF(tempI).Trim <> "" Then
                ' netAmount is reset per slot and becomes grams plus kilograms times 1000; for
                ' example kilograms "1.5" and grams "200" give 200 + 1500 = 1700, stored as
                ' amount_gm. Both boxes empty give 0.
                netAmount = 0
                Try
                    If aO(tempI) <> "" Then
                        netAmount = netAmount + CDbl(aO(tempI))
                    End If
                    If aU(tempI) <> "" Then
                        netAmount = netAmount + CDbl(aU(tempI)) * 1000
                    End If
                Catch ex As Exception
                    MessageBox.Show("ปริมาณที่กิน " & aU(tempI) & " กิโลกรัม " & aO(tempI) & " กรัม มีตัวอักษรที่ไม่ใช่ตัวเลขอยู่ กรุณาแก้ไขด้วยครับ")
                    ' Rolling back undoes the recipe update, the ingredient delete and any rows
                    ' already inserted for earlier slots, so the stored recipe stays as it was
                    ' before the click.
                    tran.Rollback()
                    MyConn.Close()
                    Exit Sub
                End Try
                ' The other-unit amount is parsed only to reject non-numeric text; the insert
                ' stores the original text from aUO, not netFixedAmount. A blank value skips the
                ' check.
                If aUO(tempI).Trim <> "" Then
                    Try
                        netFixedAmount = CDbl(aUO(tempI))
                    Catch ex As Exception
                        netFixedAmount = 0
                        MessageBox.Show("จำนวนซื้อ " & aUO(tempI) & " " & aOU(tempI) & " มีตัวอักษรที่ไม่ใช่ตัวเลขอยู่ กรุณาแก้ไขด้วยครับ" & vbCrLf & "โดยเลือกตัวเลขที่มีค่ามากที่สุดมาใช้")
                        tran.Rollback()
                        MyConn.Close()
                        Exit Sub
                    End Try
                End If

                ' Placeholder order is recipe code, ingredient code from the text box, name from
                ' the combo, other-unit amount text, its unit, then the computed grams.
                strSQL = "INSERT INTO recipe_composition (recipe_code,code,thai_name," _
                        & "amount_oth,unit_oth,amount_gm) values(?,?,?,?,?,?)"
                cmda = New OleDb.OleDbCommand(strSQL, MyConn, tran)

                cmda.Parameters.Add(New OleDb.OleDbParameter("Code", lblPRecord.Text))
                cmda.Parameters.Add(New OleDb.OleDbParameter("FoodCode", aF(tempI)))
                cmda.Parameters.Add(New OleDb.OleDbParameter("FoodName", aFT(tempI)))
                cmda.Parameters.Add(New OleDb.OleDbParameter("AmountOther", aUO(tempI)))
                cmda.Parameters.Add(New OleDb.OleDbParameter("UnitOther", aOU(tempI)))
                cmda.Parameters.Add(New OleDb.OleDbParameter("AmountGram", netAmount))
                cmda.ExecuteNonQuery()
                cmda.Dispose()

            End If
        Next

        ' Commit is reached only after every filled slot has been inserted; ClearForm runs after
        ' the success message, so the form is reset only on a completed save.
        tran.Commit()
        MyConn.Close()
        MessageBox.Show("แก้ไขข้อมูลในฐานข้อมูลเสร็จแล้ว")
        ClearForm()
    End Sub

    ''' <summary>
    ''' Deletes the loaded recipe and its ingredients after a Yes/No confirmation. The two deletes
    ''' run as separate commands with no transaction, the recipe row first, then its composition
    ''' rows.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim answer As MsgBoxResult

        If txtFormula1.Text = "" Then
            MessageBox.Show("กรุณาใส่ข้อมูลชื่อสูตรอาหาร แหล่งที่มาและชนิดของสูตรอาหารก่อนครับ")
            Exit Sub
        End If

        answer = MessageBox.Show("แน่ใจว่าจะลบสูตรอาหารนี้หรือไม่", _
                    "เตือนก่อนลบสูตรอาหาร", MessageBoxButtons.YesNo, _
                     MessageBoxIcon.Question)

        ' The dialog offers only Yes and No, so any answer other than No goes on to delete.
        If answer = MsgBoxResult.No Then Exit Sub

        MyConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        Dim strSQL As String

        strSQL = "delete from recipe where recipe_code=?"
        cmda = New OleDb.OleDbCommand(strSQL, MyConn)
        cmda.Parameters.Add(New OleDb.OleDbParameter("RecipeCode", lblPRecord.Text))
        cmda.ExecuteNonQuery()

        strSQL = "delete from recipe_composition where recipe_code=?"
        cmda = New OleDb.OleDbCommand(strSQL, MyConn)
        cmda.Parameters.Add(New OleDb.OleDbParameter("RecipeCode", lblPRecord.Text))
        cmda.ExecuteNonQuery()


        MyConn.Close()
        ClearForm()
        MessageBox.Show("ลบข้อมูลสูตรอาหารชื่อ " & txtFormula1.Text & " เรียบร้อยแล้ว")
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Returns FoodAmount times the named column's value for FoodCode divided by 100; for example
    ''' amount 250 and a stored value of 12 give 30. A missing food shows a message and a null
    ''' column counts as 0, and both cases return 0.
    ''' </summary>
    Public Function ReadNutrient(ByVal Nutrient As String, ByVal FoodAmount As Double, ByVal FoodCode As String) As Double
        Dim MyConn As OleDb.OleDbConnection
        Dim cmo As OleDb.OleDbCommand
        Dim strSQL As String
        Dim dro As OleDb.OleDbDataReader
        Dim foodpercent As Double
        Dim nutrientBD As Double
        MyConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        ' The column name is joined into the SQL text, so Nutrient must name an existing column of
        ' syvitor_food; only the code is bound as a parameter.
        strSQL = "select " & Nutrient & "  from syvitor_food where code=?"


        cmo = New OleDb.OleDbCommand(strSQL, MyConn)
        cmo.Parameters.Add(New OleDb.OleDbParameter("Code", FoodCode))
        dro = cmo.ExecuteReader()
        nutrientBD = 0
        If dro.Read() Then
            If dro(0) Is DBNull.Value Then
                nutrientBD = 0
            Else
                ' Assigning the reader's Object value to a Double depends on Option Strict Off for
                ' the conversion.
                nutrientBD = dro(0)
            End If
        Else
            MessageBox.Show("Not found food code = " & FoodCode)
        End If
        cmo.Dispose()
        dro.Close()
        foodpercent = FoodAmount * nutrientBD / 100
        MyConn.Close()
        Return foodpercent
    End Function
    ''' <summary>
    ''' Returns one scaled value per name in str, in the same order, so callers can pick a value by
    ''' its position in that list. A food that is not found shows a message and yields the same
    ''' count of zeros.
    ''' </summary>
    Public Function ReadNutrient2(ByVal FoodAmount As Double, ByVal FoodCode As String) As ArrayList
        Dim AllNutrient As New ArrayList
        Dim MyConn As OleDb.OleDbConnection
        Dim cmo As OleDb.OleDbCommand
        Dim str() As String = {"Cal", "Prot", "Fat", "Carb", "Na", "K", "Ca", _
                                "Mg", "P", "Fe", "Cu", "Mn", "Zn", "Co", "B1", _
                                "Moist", "Ash", "Fiber", "choles", "Se", "Iodine", "VitA", "VitC", "VitB2"}
        Dim dro As OleDb.OleDbDataReader
        Dim foodpercent As Double
        Dim nutrientBD As Double
        Dim i As Integer
        Dim strNutrient As String
        MyConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()

        strNutrient = "select "
        For i = 0 To str.GetUpperBound(0)
            strNutrient = strNutrient & str(i) & ","
        Next
        ' Substring drops the trailing comma left by the loop, so "select Cal,Prot," becomes
        ' "select Cal,Prot".
        strNutrient = strNutrient.Substring(0, strNutrient.Length - 1) & "  from syvitor_food where code=?"


        cmo = New OleDb.OleDbCommand(strNutrient, MyConn)
        cmo.Parameters.Add(New OleDb.OleDbParameter("Code", FoodCode))


        dro = cmo.ExecuteReader()

        nutrientBD = 0
        AllNutrient.Clear()
        If dro.Read() Then
            For i = 0 To str.Length - 1
                ' Reader column i holds str(i) because the select list was built in the same
                ' order; a null counts as 0.
                If dro(i) Is DBNull.Value Then
                    nutrientBD = 0
                Else
                    nutrientBD = dro(i)
                End If
                foodpercent = FoodAmount * nutrientBD / 100
                AllNutrient.Add(foodpercent)
            Next
        Else
            MessageBox.Show("Not found food code = " & FoodCode)
            For i = 0 To str.Length - 1
                AllNutrient.Add(0)
            Next
        End If

        cmo.Dispose()

        dro.Close()

        MyConn.Close()

        Return AllNutrient

    End Function
    ''' <summary>
    ''' Returns the part of a gram total below 1000; for example "2500" gives 500. Blank or
    ''' whitespace gives 0, and non-numeric text makes CDbl throw. The Mod result is converted to
    ''' Integer, so any fraction is rounded.
    ''' </summary>
    Public Function GetGram(ByVal strGram As String) As Integer
        If strGram.Trim = "" Then
            GetGram = 0
        Else
            GetGram = CDbl(strGram) Mod 1000
        End If
    End Function
    ''' <summary>
    ''' Subtracts GetGram's remainder from the total and divides by 1000. For example "2500" gives
    ''' (2500 - 500) / 1000 = 2, so with GetGram the total splits into 2 kilograms and 500 grams.
    ''' Blank input gives 0.
    ''' </summary>
    Public Function GetKg(ByVal strGram As String) As Integer
        Dim tKg As Double
        Dim tGram As Integer
        If strGram.Trim = "" Then
            GetKg = 0
        Else
            tGram = GetGram(strGram)
            tKg = (CDbl(strGram) - tGram) / 1000
            GetKg = tKg
        End If
    End Function
End Class
