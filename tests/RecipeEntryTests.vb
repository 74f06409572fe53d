Imports food_management

''' <summary>
''' Checks the recipe-entry tab: picking foods, moving between rows with Enter, saving, browsing,
''' updating, deleting, clearing and the nutrition preview. Most tests save through Entry.Save,
''' which types a header and numbered ingredient rows and clicks save. They then read the recipe and
''' recipe_composition tables with Ui.Query to see what was written. Refusals are seen in the
''' message box texts that Ui collects, and Ui.Answer sets the reply to a confirmation.
''' </summary>
Public Class RecipeEntryTests
    <Fact>
    Public Sub PickingAFoodFillsItsCodeAndEnterMovesToTheNextRow()
        Dim form As Form1 = Ui.Open()
        Ui.Tab(form, 2)
        ' Choosing a food by name fills that row's code box.
        form.cmbF1.SelectedItem = "ไข่ไก่"
        Assert.Equal("B001", form.txtFN1.Text)
        form.txtU1.Focus()
        ' Enter moves the focus to the same box on the next row, for unit boxes as for amount
        ' boxes, 17 to 18.
        Ui.Press(form.txtU1, ChrW(13))
        Assert.True(form.txtU2.Focused)
        Ui.Press(form.txtamntO17, ChrW(13))
        Assert.True(form.txtamntO18.Focused)
        form.Close()
    End Sub

    <Fact>
    Public Sub SavingWritesTheRecipeAndItsRowsUnderTheNextCodeAndRefusesAKnownName()
        Dim form As Form1 = Ui.Open()
        Entry.Save(form, "ไข่ตุ๋น", 4, "อาหารคาว", "ไข่ไก่:200", "เนื้อหมู:100")
        Entry.Save(form, "กล้วยบวชชี", 2, "อาหารหวาน", "กล้วยน้ำว้า:150")
        Dim recipes = Ui.Query(form, "select recipe_code,recipe_name,person,project,recipe_type from recipe order by recipe_code")
        ' Codes follow save order from 1; the food type is stored as a number, 1 for อาหารคาว and
        ' 2 for อาหารหวาน.
        Assert.Equal({1L, "ไข่ตุ๋น", 4L, "โรงเรียนทดสอบ", 1L}, recipes(0))
        Assert.Equal({2L, "กล้วยบวชชี", 2L, "โรงเรียนทดสอบ", 2L}, recipes(1))
        Dim rows = Ui.Query(form, "select recipe_code,code,thai_name,amount_gm from recipe_composition order by recipe_code,code")
        ' Each row keeps the food's code and name, with grams as a Double.
        Assert.Equal({1L, "B001", "ไข่ไก่", 200.0}, rows(0))
        Assert.Equal({1L, "C001", "เนื้อหมู", 100.0}, rows(1))
        Assert.Equal({2L, "E001", "กล้วยน้ำว้า", 150.0}, rows(2))

        ' Saving under an existing name is refused with a message and adds no recipe.
        Entry.Save(form, "ไข่ตุ๋น", 1, "อาหารคาว", "ไข่ไก่:50")
        Assert.Contains("มีสูตรอาหาชื่อนี้อยู่แล้วในตาราง กรุณาใส่ชื่อใหม่ หรือลบสูตรเก่าออกก่อนครับ", Ui.Messages)
        Assert.Equal(2, Ui.Query(form, "select * from recipe").Count)

        ' A later row that is not a number leaves nothing behind, so the mended recipe saves.
        Entry.Save(form, "แกงจืด", 2, "อาหารคาว", "ไข่ไก่:100", "ผักคะน้า:ร้อย")
        ' With text that is not a number in txtUO2, this save also writes nothing: still 2 recipes
        ' and 3 rows.
        form.txtUO2.Text = "สอง"
        Entry.Save(form, "แกงจืด", 2, "อาหารคาว", "ไข่ไก่:100", "ผักคะน้า:50")
        Assert.Equal(2, Ui.Query(form, "select * from recipe").Count)
        Assert.Equal(3, Ui.Query(form, "select * from recipe_composition").Count)
        ' Once txtUO2 is cleared, the recipe saves as code 3 with both of its rows, so the failed
        ' saves left no rows of their own.
        form.txtUO2.Text = ""
        Entry.Save(form, "แกงจืด", 2, "อาหารคาว", "ไข่ไก่:100", "ผักคะน้า:50")
        Assert.Equal({3L, 3L}, Ui.Query(form, "select recipe_code from recipe_composition where recipe_code=3").Select(Function(r) r(0)))
        form.Close()
    End Sub

    <Fact>
    Public Sub BrowsingLoadsTheHeaderAndIngredientRows()
        Dim form As Form1 = Ui.Open()
        Ui.Tab(form, 2)
        ' Next and Previous on an empty table leave the name blank rather than stopping the test.
        form.btnFNext.PerformClick()
        form.btnFPrevious.PerformClick()
        Assert.Equal("", form.txtFormula1.Text)
        Entry.Save(form, "ไข่ตุ๋น", 4, "อาหารคาว", "ไข่ไก่:200", "เนื้อหมู:100")
        Entry.Save(form, "กล้วยบวชชี", 2, "อาหารหวาน", "กล้วยน้ำว้า:150")
        Entry.Save(form, "นมสดเย็น", 1, "เครื่องดื่ม", "นมสด:200")
        ' First loads recipe 1: its header, then its rows in order.
        form.btnFirst.PerformClick()
        Assert.Equal({"ไข่ตุ๋น", "4", "อาหารคาว", "B001", "200", "C001", "100"},
                     {form.txtFormula1.Text, form.TxtNPerson.Text, form.cmbFoodTypeE.Text, form.txtFN1.Text, form.txtamntO1.Text, form.txtFN2.Text, form.txtamntO2.Text})
        form.btnFNext.PerformClick()
        ' Moving to a recipe with fewer rows blanks the rows it does not use.
        Assert.Equal({"กล้วยบวชชี", "E001", ""}, {form.txtFormula1.Text, form.txtFN1.Text, form.txtFN2.Text})
        form.btnLast.PerformClick()
        Assert.Equal({"นมสดเย็น", "เครื่องดื่ม"}, {form.txtFormula1.Text, form.cmbFoodTypeE.Text})
        form.btnFPrevious.PerformClick()
        Assert.Equal("กล้วยบวชชี", form.txtFormula1.Text)
        ' Reading by name loads the matching recipe: lblPRecord shows 1 and the first row's combo
        ' shows the food.
        form.txtFormula1.Text = "ไข่ตุ๋น"
        form.btnPNRead.PerformClick()
        Assert.Equal({"1", "ไข่ไก่"}, {form.lblPRecord.Text, form.cmbF1.Text})
        form.Close()
    End Sub

    <Fact>
    Public Sub UpdateRewritesTheLoadedRecipeAndDeleteRemovesIt()
        Dim form As Form1 = Ui.Open()
        Entry.Save(form, "ไข่ตุ๋น", 4, "อาหารคาว", "ไข่ไก่:200", "เนื้อหมู:100")
        form.txtFormula1.Text = "ไข่ตุ๋น"
        form.btnPNRead.PerformClick()
        form.txtFormula1.Text = "ไข่ตุ๋นหมูสับ"
        form.TxtNPerson.Text = "8"
        form.txtamntO1.Text = "400"
        form.cmbF2.SelectedItem = "เนื้ออกไก่"
        form.txtamntO2.Text = "ร้อย"
        ' An amount that is not a number makes the update write nothing, so the name, the persons
        ' and the two rows stay as saved.
        form.btnUpdate.PerformClick()
        Assert.Equal({"ไข่ตุ๋น", 4L, 2L}, Ui.Query(form, "select recipe_name,person,(select count(*) from recipe_composition) from recipe")(0))
        form.txtamntO2.Text = "100"
        ' The update rewrites the header and rows under the same code: 400 g egg and chicken
        ' breast C002, still two rows.
        form.btnUpdate.PerformClick()
        Assert.Equal({"ไข่ตุ๋นหมูสับ", 8L}, Ui.Query(form, "select recipe_name,person from recipe where recipe_code=1")(0))
        Dim rows = Ui.Query(form, "select code,amount_gm from recipe_composition where recipe_code=1 order by code")
        Assert.Equal({"B001", 400.0}, rows(0))
        Assert.Equal({"C002", 100.0}, rows(1))
        Assert.Equal(2, rows.Count)

        form.txtFormula1.Text = "ไข่ตุ๋นหมูสับ"
        form.btnPNRead.PerformClick()
        ' Delete asks first; answering Yes removes the recipe and its rows.
        Ui.Answer = DialogResult.Yes
        form.btnDelete.PerformClick()
        Assert.Empty(Ui.Query(form, "select * from recipe"))
        Assert.Empty(Ui.Query(form, "select * from recipe_composition"))
        form.Close()
    End Sub

    <Fact>
    Public Sub ClearFormBlanksTheRows()
        Dim form As Form1 = Ui.Open()
        Ui.Tab(form, 2)
        form.cmbF3.SelectedItem = "นมสด"
        form.txtamntO3.Text = "200"
        ' Clearing blanks the row's combo, code and amount.
        form.btnClearForm.PerformClick()
        Assert.Equal({"", "", ""}, {form.cmbF3.Text, form.txtFN3.Text, form.txtamntO3.Text})
        form.Close()
    End Sub

    <Fact>
    Public Sub ShowNutritionListsTheFourteenNutrientsPerPersonOrAsksForIngredients()
        Dim form As Form1 = Ui.Open()
        Ui.Tab(form, 2)
        ' With no ingredients, the button shows only this message.
        form.btnShowNutrition.PerformClick()
        Assert.Equal({"กรุณาใส่ข้อมูลส่วนประกอบอาหารก่อนครับ"}, Ui.Messages)

        ' 200 g egg and 100 g pork for 2: energy (310 + 143) / 2 = 226.5 kcal, 226.5 / 560 * 40 = 16.18.
        form.TxtNPerson.Text = "2"
        form.cmbF1.SelectedItem = "ไข่ไก่"
        form.txtamntO1.Text = "200"
        form.cmbF2.SelectedItem = "เนื้อหมู"
        form.txtamntO2.Text = "100"
        form.btnShowNutrition.PerformClick()
        Dim grid = form.DataGridView4
        Assert.Equal(14, grid.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        Assert.Equal({"พลังงาน", "226.50", "16.18", "x"}, Enumerable.Range(0, 4).Select(Function(c) CStr(grid.Rows(0).Cells(c).Value)).ToArray())
        form.Close()
    End Sub
End Class
