' Browses recipes stored in a Jet OLE DB database one at a time and shows the chosen recipe's
' name, code, serving count, source and type on the form before calling DisplayComposition. Each
' browse handler opens a connection into the form-level MyConn, reads matching rows into the
' controls, closes the connection and turns the integer recipe_type into a combo box label. The
' next and previous handlers rely on lblPRecord holding the current recipe_code.
' GetExpensePerFormula prices a recipe by reading its composition and then looking up each
' ingredient's unit price. The remaining members export the grid, build single-table DataSets, and
' fill the form's combo boxes and dates on load.
Imports System.Data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums the cost of every ingredient of the recipe. It first buffers (ingredient code, grams)
    ''' pairs, then for each pair adds uprice * grams / ugrams. Example: 50 g with eatratio 80
    ''' becomes 62.5 g; with ugram 1000 and uprice 40 it adds 2.5. A recipe with no composition rows
    ''' returns 0.
    ''' </summary>
    Function GetExpensePerFormula(ByVal code As String) As Double
        Dim MyConn As OleDbConnection
        ' Parallel lists: entry aa of ar_code belongs with entry aa of ar_grams.
        Dim ar_code As ArrayList, ar_grams As ArrayList
        Dim cmd As OleDbCommand
        Dim dr As OleDbDataReader
        Dim aa As Integer
        Dim sql_food, sql_recipe As String
        Dim ugrams, uprice, eatratio, grams, cost_per As Double

        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        ar_code = New ArrayList
        ar_grams = New ArrayList
        ' return the ingredient and price here //////////////////
        sql_recipe = "select code,amount_gm from recipe_composition where recipe_code=?"
        cmd = New OleDbCommand(sql_recipe, MyConn)
        cmd.Parameters.Add(New OleDbParameter("Code", code))

        ' All composition rows are read into the lists and this reader is closed before the loop.
        ' The loop then runs new readers on the same connection, and the connection has only one
        ' reader open at a time.
        dr = cmd.ExecuteReader
        ar_code.Clear()
        ar_grams.Clear()
        Do While dr.Read
            ar_code.Add(dr.Item(0))
            ar_grams.Add(dr.Item(1))
        Loop
        dr.Close()

        cost_per = 0
        For aa = 0 To ar_code.Count - 1
            sql_food = "select ugram,uprice,eatratio from Syvitor_food where code=?"
            cmd = New OleDbCommand(sql_food, MyConn)
            cmd.Parameters.Add(New OleDbParameter("Code", ar_code.Item(aa)))

            dr = cmd.ExecuteReader
            ' Reset for each ingredient so that a food code with no row leaves ugrams at 0 and is
            ' skipped below, rather than reusing the previous ingredient's values. If several rows
            ' match, the last one read wins.
            ugrams = 0
            uprice = 0
            eatratio = 0
            Do While dr.Read
                ugrams = IIf(dr.Item(0) Is DBNull.Value, 0, dr.Item(0))
                uprice = IIf(dr.Item(1) Is DBNull.Value, 0, dr.Item(1))
                ' A missing edible ratio counts as 100, so the recipe amount is used unchanged.
                eatratio = IIf(dr.Item(2) Is DBNull.Value, 100, dr.Item(2))
            Loop
            dr.Close()
            ' Dividing by the edible fraction turns the recipe amount into the gross amount to
            ' buy. For example, 80 becomes 0.8, so 40 g needs 50 g.
            grams = ar_grams.Item(aa) / (eatratio / 100)  'ค่านี้คือค่าที่ปรุงแล้ว อยู่ในหน่วยกรัม

            ' A food with no unit weight adds nothing to the cost, which also avoids dividing by
            ' zero.
            If ugrams > 0 Then
                cost_per += uprice * grams / ugrams
            End If
        Next
        MyConn.Close()
        GetExpensePerFormula = cost_per

    End Function

    ''' <summary>
    ''' With an empty name box, loads the recipe with the highest recipe_code; otherwise matches
    ''' recipe_name exactly through a parameter. If several recipes share a name, the last row read
    ''' fills the controls. If nothing matches, the text fields keep their values, but recipeType
    ''' stays 0, so the type combo is cleared.
    ''' </summary>
    Private Sub btnPNRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPNRead.Click
        Dim sql As String
        Dim recipeType As Integer

        ' MyConn, cmda and dr here are form-level fields shared with the other browse handlers,
        ' not locals.
        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        If txtFormula1.Text = "" Then
            sql = "select recipe_name,recipe_code,person,project,recipe_type from recipe" & " where recipe_code=(select max(recipe_code) from recipe)"
        Else
            sql = "select recipe_name,recipe_code,person,project,recipe_type from recipe" & " where recipe_name=?"
        End If
        cmda = New OleDbCommand(sql, MyConn)
        If txtFormula1.Text <> "" Then
            cmda.Parameters.Add(New OleDbParameter("recipe_name", txtFormula1.Text))
        End If
        dr = cmda.ExecuteReader
        recipeType = 0
        While dr.Read
            txtFormula1.Text = dr.Item(0).ToString
            lblPRecord.Text = dr.Item(1).ToString
            TxtNPerson.Text = dr.Item(2).ToString
            txtFSource.Text = dr.Item(3).ToString
            ' A null type becomes 0, which clears the type combo below.
            recipeType = IIf(dr.Item(4) Is DBNull.Value, 0, dr.Item(4))
        End While
        dr.Close()
        MyConn.Close()
        ' Codes 1 to 4 map to fixed labels. Any other nonzero code matches no Case and leaves
        ' cmbFoodTypeE.Text as it was.
        If recipeType = 0 Then
            cmbFoodTypeE.Text = ""
        Else
            Select Case recipeType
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
        DisplayComposition()
    End Sub

    ''' <summary>
    ''' Moves to the smallest recipe_code greater than the one in lblPRecord. At the highest code it
    ''' reloads that same record instead of wrapping around. Example: with codes 3, 7 and 9, a label
    ''' of 7 loads 9, and a label of 9 loads 9 again.
    ''' </summary>
    Private Sub btnFNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFNext.Click
        Dim sql As String
        Dim maxCode, recipeType As Integer

        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        ' The highest code is read first to detect the last-record case.
        sql = "select max(recipe_code) from recipe"
        cmda = New OleDbCommand(sql, MyConn)
        dr = cmda.ExecuteReader
        maxCode = 0
        While dr.Read
            If dr.Item(0) IsNot DBNull.Value Then maxCode = dr.Item(0)
        End While
        dr.Close()

        sql = "select recipe_name,recipe_code,person,project,recipe_type "
        ' An empty label is treated as code 1 so the CInt below has a number. Non-numeric text
        ' still makes CInt throw.
        If lblPRecord.Text.Trim.Length < 1 Then
            lblPRecord.Text = 1
        End If
        If maxCode = CInt(lblPRecord.Text.Trim) Then
            sql = sql + " from recipe" & " where recipe_code=(select max(recipe_code) from recipe)"
        Else
            ' Gaps in the codes are skipped: with codes 3, 7 and 9, a label of 5 loads 7. If no
            ' greater code exists, the subquery yields null, no row is read, and the text fields
            ' stay unchanged.
            sql = sql + " from recipe" & " where recipe_code=(select min(recipe_code) from recipe where recipe_code>" & lblPRecord.Text.Trim & ")"
        End If
        cmda = New OleDbCommand(sql, MyConn)
        dr = cmda.ExecuteReader
        recipeType = 0
        While dr.Read
            txtFormula1.Text = dr.Item(0).ToString
            lblPRecord.Text = dr.Item(1).ToString
            TxtNPerson.Text = dr.Item(2).ToString
            txtFSource.Text = dr.Item(3).ToString
            recipeType = IIf(dr.Item(4) Is DBNull.Value, 0, dr.Item(4))
        End While
        dr.Close()
        MyConn.Close()
        If recipeType = 0 Then
            cmbFoodTypeE.Text = ""
        Else
            Select Case recipeType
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
        DisplayComposition()
    End Sub         ' "สูตรถัดไป"

    ''' <summary>
    ''' Mirror of btnFNext_Click. It moves to the largest recipe_code below lblPRecord and stays on
    ''' the lowest record instead of wrapping.
    ''' </summary>
    Private Sub btnFPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFPrevious.Click
        Dim sql As String
        Dim minCode, recipeType As Integer

        MyConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" & DBNameA)
        MyConn.Open()
        ' The lowest code is read first to detect the first-record case.
        sql = "select min(recipe_code) from recipe"
        cmda = New OleDbCommand(sql, MyConn)
        dr = cmda.ExecuteReader
        minCode = 0
        While dr.Read
            If dr.Item(0) IsNot DBNull.Value Then minCode = dr.Item(0)
        End While
        dr.Close()

        sql = "select recipe_name,recipe_code,person,project,recipe_type "
        If lblPRecord.Text.Trim.Length < 1 Then
            lblPRecord.Text = 1
        End If
        If minCode = CInt(lblPRecord.Text.Trim) Then
            sql = sql + " from recipe" & " where recipe_code=(select min(recipe_code) from recipe)"
        Else
            ' With codes 3, 7 and 9, a label of 9 loads 7, and a label of 3 is caught by the check
            ' above and reloads 3.
            sql = sql + " from recipe" & " where recipe_code=(select max(recipe_code) from recipe where recipe_code<" & lblPRecord.Text.Trim & ")"
        End If
        cmda = New OleDbCommand(sql, MyConn)
        dr = cmda.ExecuteReader
        recipeType = 0
        While dr.Read
            txtFormula1.Text = dr.Item(0).ToString
            lblPRecord.Text = dr.Item(1).ToString
            TxtNPerson.Text = dr.Item(2).ToString
            txtFSource.Text = dr.Item(3).ToString
            recipeType = IIf(dr.Item(4) Is DBNull.Value, 0, dr.Item(4))
        End While
        dr.Close()
        MyConn.Close()
        If recipeType = 0 Then
            cmbFoodTypeE.Text = ""
        Else
            Select Case recipeType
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
        DisplayComposition()
    End Sub         ' "สูตรก่อนหน้า"

    ''' <summary>
    ''' Exports the grid's data source only after a recipe has been shown or costed. When chkPrint
    ''' is 3, it uses the prepared-list export with a heading built from the person count and the
    ''' formula date, clearing lblSource first. Otherwise it uses the displayed recipe label as the
    ''' title.
    ''' </summary>
    Private Sub btnSaveMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveMark.Click
        If DataGridView2.DataSource Is Nothing Then
            MsgBox("กรุณาเลือกสูตรอาหารหรือคำนวณค่าใช้จ่ายก่อนครับ")
            Exit Sub
        End If
        If chkPrint = 3 Then
            Dim da As String
            da = "รายการค่าใช้จ่ายจำนวน " & txtPAmount.Text.Trim & " คน ของสูตรอาหารที่จัดเตรียมไว้วันที่ " & lblShowFormulaDate.Text
            lblSource.Text = ""
            ExportToExcelPrepare(DataGridView2.DataSource, da, "", lblSource.Text)
        Else
            ExportToExcel(DataGridView2.DataSource, lblDisplayRecipe.Text, "", lblSource.Text)
        End If
    End Sub

    ''' <summary>
    ''' Wraps the single table from CreateMyTable in a DataSet named Messages.
    ''' </summary>
    Private Function CreateDataSet() As DataSet
        Dim Ds As DataSet
        Ds = New DataSet("Messages")
        Ds.Tables.Add(CreateMyTable)
        Return Ds
    End Function
    ''' <summary>
    ''' Adds one string column per entry of al, in order. A repeated name in al makes Columns.Add
    ''' throw a DuplicateNameException.
    ''' </summary>
    Private Function CreateMyTable() As DataTable
        Dim MyTable As DataTable
        Dim i As Integer
        MyTable = New DataTable("excelTable")
        For i = 0 To al.Count - 1
            MyTable.Columns.Add(New DataColumn(al.Item(i), GetType(String)))
        Next
        Return MyTable
    End Function

    Private Function CreateDataSet2(ByVal ColName As Array, ByVal ColType As Array) As DataSet
        'String ColName(), int[] ColType() เป็นพารามิเตอร์ 
        Dim Ds As DataSet
        Ds = New DataSet("Messages")
        Ds.Tables.Add(CreateMyTable2(ColName, ColType))
        Return Ds
    End Function

    ''' <summary>
    ''' ColName and ColType are parallel arrays, so ColType needs at least as many entries as
    ''' ColName. Type codes are 1 Integer, 2 Double, 3 String, 4 ComboBox and 5 CheckBox. Any other
    ''' code adds no column, so the table can end up with fewer columns than names.
    ''' </summary>
    Private Function CreateMyTable2(ByVal ColName As Array, ByVal ColType As Array) As DataTable
        'String ColName(), int[] ColType() เป็นพารามิเตอร์ 
        Dim MyTable As DataTable
        Dim i, mycoltype As Integer
        MyTable = New DataTable("excelTable")
        For i = 0 To ColName.GetUpperBound(0)
            mycoltype = ColType(i)
            Select Case mycoltype
                Case 1
                    MyTable.Columns.Add(New DataColumn(ColName(i), GetType(Integer)))
                Case 2
                    MyTable.Columns.Add(New DataColumn(ColName(i), GetType(Double)))
                Case 3
                    MyTable.Columns.Add(New DataColumn(ColName(i), GetType(String)))
                Case 4
                    MyTable.Columns.Add(New DataColumn(ColName(i), GetType(ComboBox)))
                Case 5
                    MyTable.Columns.Add(New DataColumn(ColName(i), GetType(CheckBox)))

            End Select

        Next

        Return MyTable
    End Function

    ''' <summary>
    ''' Sets the author label and owner-draw mode on both tab controls. It defaults the food type
    ''' filter and both date labels, fills the 30 ingredient and 30 unit combo boxes, and preselects
    ''' the preparation dates.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        lblAuthor.Text = "จัดทำโดย Example Institute และ" & vbCrLf
        lblAuthor.Text &= "Example Agency "
        lblAuthor.Text &= "พ.ศ. 2552" & vbCrLf
        lblAuthor.Text &= "เอกสารอ้างอิง: ดูที่เมนูอธิบาย-->วิธีการใช้โปรแกรมอย่างย่อ-->เอกสารอ้างอิงที่ใช้ในโปรแกรม"

        TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed
        TabControl2.DrawMode = TabDrawMode.OwnerDrawFixed
        cmbFoodType.Text = "แสดงทั้งหมด"
        ' The displayed date comes from today's date in yyyy/MM/dd form, passed through GetBEDate.
        lblSelectedDate.Text = GetBEDate(Now.ToString("yyyy/MM/dd"))
        lblShowFormulaDate.Text = lblSelectedDate.Text
        ' The food list is read from the database once into cmbF1. This loop then copies each item
        ' into cmbF2 to cmbF30, so all 30 rows offer the same choices in the same order.
        cmbF1.Items.AddRange(GetCombobox("Syvitor_food"))
        For i = 0 To cmbF1.Items.Count - 1
            cmbF2.Items.Add(cmbF1.Items.Item(i))
            cmbF3.Items.Add(cmbF1.Items.Item(i))
            cmbF4.Items.Add(cmbF1.Items.Item(i))
            cmbF5.Items.Add(cmbF1.Items.Item(i))
            cmbF6.Items.Add(cmbF1.Items.Item(i))
            cmbF7.Items.Add(cmbF1.Items.Item(i))
            cmbF8.Items.Add(cmbF1.Items.Item(i))
            cmbF9.Items.Add(cmbF1.Items.Item(i))
            cmbF10.Items.Add(cmbF1.Items.Item(i))
            cmbF11.Items.Add(cmbF1.Items.Item(i))
            cmbF12.Items.Add(cmbF1.Items.Item(i))
            cmbF13.Items.Add(cmbF1.Items.Item(i))
            cmbF14.Items.Add(cmbF1.Items.Item(i))
            cmbF15.Items.Add(cmbF1.Items.Item(i))
            cmbF16.Items.Add(cmbF1.Items.Item(i))
            cmbF17.Items.Add(cmbF1.Items.Item(i))
            cmbF18.Items.Add(cmbF1.Items.Item(i))
            cmbF19.Items.Add(cmbF1.Items.Item(i))
            cmbF20.Items.Add(cmbF1.Items.Item(i))
            cmbF21.Items.Add(cmbF1.Items.Item(i))
            cmbF22.Items.Add(cmbF1.Items.Item(i))
            cmbF23.Items.Add(cmbF1.Items.Item(i))
            cmbF24.Items.Add(cmbF1.Items.Item(i))
            cmbF25.Items.Add(cmbF1.Items.Item(i))
            cmbF26.Items.Add(cmbF1.Items.Item(i))
            cmbF27.Items.Add(cmbF1.Items.Item(i))
            cmbF28.Items.Add(cmbF1.Items.Item(i))
            cmbF29.Items.Add(cmbF1.Items.Item(i))
            cmbF30.Items.Add(cmbF1.Items.Item(i))
        Next
        ' The same approach as above fills cmbOU2 to cmbOU30 from the single unit list loaded into
        ' cmbOU1.
        cmbOU1.Items.AddRange(GetComboboxUnit("Food_unit"))
        For i = 0 To cmbOU1.Items.Count - 1
            cmbOU2.Items.Add(cmbOU1.Items.Item(i))
            cmbOU3.Items.Add(cmbOU1.Items.Item(i))
            cmbOU4.Items.Add(cmbOU1.Items.Item(i))
            cmbOU5.Items.Add(cmbOU1.Items.Item(i))
            cmbOU6.Items.Add(cmbOU1.Items.Item(i))
            cmbOU7.Items.Add(cmbOU1.Items.Item(i))
            cmbOU8.Items.Add(cmbOU1.Items.Item(i))
            cmbOU9.Items.Add(cmbOU1.Items.Item(i))
            cmbOU10.Items.Add(cmbOU1.Items.Item(i))
            cmbOU11.Items.Add(cmbOU1.Items.Item(i))
            cmbOU12.Items.Add(cmbOU1.Items.Item(i))
            cmbOU13.Items.Add(cmbOU1.Items.Item(i))
            cmbOU14.Items.Add(cmbOU1.Items.Item(i))
            cmbOU15.Items.Add(cmbOU1.Items.Item(i))
            cmbOU16.Items.Add(cmbOU1.Items.Item(i))
            cmbOU17.Items.Add(cmbOU1.Items.Item(i))
            cmbOU18.Items.Add(cmbOU1.Items.Item(i))
            cmbOU19.Items.Add(cmbOU1.Items.Item(i))
            cmbOU20.Items.Add(cmbOU1.Items.Item(i))
            cmbOU21.Items.Add(cmbOU1.Items.Item(i))
            cmbOU22.Items.Add(cmbOU1.Items.Item(i))
            cmbOU23.Items.Add(cmbOU1.Items.Item(i))
            cmbOU24.Items.Add(cmbOU1.Items.Item(i))
            cmbOU25.Items.Add(cmbOU1.Items.Item(i))
            cmbOU26.Items.Add(cmbOU1.Items.Item(i))
            cmbOU27.Items.Add(cmbOU1.Items.Item(i))
            cmbOU28.Items.Add(cmbOU1.Items.Item(i))
            cmbOU29.Items.Add(cmbOU1.Items.Item(i))
            cmbOU30.Items.Add(cmbOU1.Items.Item(i))

        Next
        cmbListDate1.Items.AddRange(GetListDateCombobox("recipe_prep"))
        cmbListDate2.Items.AddRange(GetListDateCombobox("recipe_prep"))
        ' When recipe_prep has dates, both date combos start at the first listed item. Otherwise
        ' both show today's date through GetBEDate.
        If cmbListDate1.Items.Count > 0 Then
            cmbListDate1.Text = cmbListDate1.Items.Item(0)
            cmbListDate2.Text = cmbListDate2.Items.Item(0)
        Else
            cmbListDate1.Text = GetBEDate(Now.ToString("yyyy-MM-dd"))
            cmbListDate2.Text = GetBEDate(Now.ToString("yyyy-MM-dd"))
        End If


    End Sub

End Class
