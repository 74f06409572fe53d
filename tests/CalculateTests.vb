Imports food_management

''' <summary>
''' Each test opens its own form and closes it before it ends. Grids are read back as text by row,
''' and prices, weights and nutrients are checked against worked numbers.
''' </summary>
Public Class CalculateTests
    ''' <summary>
    ''' Row indexes start at 0. CStr turns each cell value into text, so a whole row can be compared
    ''' with one string array.
    ''' </summary>
    Private Shared Function Cells(grid As DataGridView, row As Integer) As String()
        Return grid.Rows(row).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToArray()
    End Function

    ''' <summary>
    ''' Reads only column 0 of every row, which is the dish name, so the order of the listed dishes
    ''' can be checked.
    ''' </summary>
    Private Shared Function Names(grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    ' Egg 200 g and pork 100 g for 4; for 8 diners: 400 g egg (edible 88%) and 200 g pork.
    Private Shared Function WithRecipes() As Form1
        ' Saves three recipes: two are อาหารคาว and one is อาหารหวาน. Their diner counts are 4, 2
        ' and 4, which the later per-person numbers divide by.
        Dim form As Form1 = Ui.Open()
        Entry.Save(form, "ไข่ตุ๋น", 4, "อาหารคาว", "ไข่ไก่:200", "เนื้อหมู:100")
        Entry.Save(form, "กล้วยบวชชี", 2, "อาหารหวาน", "กล้วยน้ำว้า:150")
        Entry.Save(form, "กุ้งผัดผัก", 4, "อาหารคาว", "กุ้งขาว:100", "ผักคะน้า:200")
        Entry.List(form)
        Return form
    End Function

    <Fact>
    Public Sub ListingFillsTheGridAndTheFourDishListsByNameAndType()
        Dim form As Form1 = WithRecipes()
        ' The expected order follows the character codes of the names. กล้วย comes before กุ้ง
        ' because ล sorts before ุ, and the leading vowel ไ sorts after ก.
        Assert.Equal({"กล้วยบวชชี", "กุ้งผัดผัก", "ไข่ตุ๋น"}, Names(form.DataGridView1))
        Assert.Equal({"กุ้งผัดผัก", "ไข่ตุ๋น"}, form.chkLBMainDish.Items.Cast(Of String))
        Assert.Equal({"กล้วยบวชชี"}, form.chkLBDesert.Items.Cast(Of String))
        form.txtSelect.Text = "ไข่"
        ' Pressing Enter, character 13, in txtSelect runs the filter. Only the one name containing
        ' ไข่ is left.
        Ui.Press(form.txtSelect, ChrW(13))
        Assert.Equal({"ไข่ตุ๋น"}, Names(form.DataGridView1))
        form.txtSelect.Text = "*"
        form.mnuShowDesert.PerformClick()
        Assert.Equal({"กล้วยบวชชี"}, Names(form.DataGridView1))
        Assert.Empty(form.chkLBMainDish.Items)
        form.Close()
    End Sub

    <Fact>
    Public Sub ClickingARecipeWorksOutItsShoppingListNutrientsAndPrices()
        Dim form As Form1 = Ui.Open()
        Ui.Tab(form, 0)
        ' Pressing the button with no recipe chosen only shows a message.
        form.btnCalNutrient.PerformClick()
        Assert.Equal({"กรุณาเลือกสูตรอาหารก่อนครับ"}, Ui.Messages)
        form.Close()

        form = WithRecipes()
        form.txtPAmount.Text = "8"
        Entry.Pick(form, "ไข่ตุ๋น")
        ' 400 g / 0.88 = 454.5 g of egg at 60 g each: 7 3/4 eggs at 4 baht; 200 g of pork at 140 baht/kg.
        Assert.Equal({"ไข่ไก่", "7 3/4 ฟอง", "400 กรัม", "31.00", "4 บาท/ฟอง"}, Cells(form.DataGridView2, 0))
        Assert.Equal({"เนื้อหมู", "200 กรัม", "200 กรัม", "28.00", "140 บาท/กิโลกรัม"}, Cells(form.DataGridView2, 1))
        ' The total row adds the two line costs: 31 + 28 = 59.
        Assert.Equal("59.00 บาท", Cells(form.DataGridView2, 2)(3))
        ' (400 x 155 + 200 x 143) / 100 / 8 = 113.25 kcal a person, 113.25 / 560 x 40 = 8.09.
        Assert.Equal({"พลังงาน", "113.25", "8.09", "x"}, Cells(form.DataGridView5, 0))
        Assert.Equal(14, form.DataGridView5.RowCount)
        ' The columns in DataGridView6 are ID, name, price, amount and unit, matching the columns
        ' that btnUpdatePrice later writes back.
        Assert.Equal({"2", "ไข่ไก่", "4", "1", "ฟอง"}, Cells(form.DataGridView6, 0))

        form.txtPAmount.Text = "16"
        ' With 16 diners, 800 / 0.88 = 909.1 g, and 909.1 / 60 = 15.15 eggs. That rounds up to 15
        ' 1/4 eggs, and 15.25 x 4 = 61 baht.
        form.btnCalNutrient.PerformClick()
        Assert.Equal("61.00", Cells(form.DataGridView2, 0)(3))
        form.Close()
    End Sub

    <Fact>
    Public Sub AlmostWholeAndExactTenthKilogramsAreBoughtAsTheyAreAndAMissingSourceIsNoError()
        Dim form As Form1 = Ui.Open()
        Entry.Save(form, "หมูไก่ทอด", 1, "อาหารคาว", "เนื้อหมู:998", "เนื้ออกไก่:2200")
        ' Clears project on every recipe row, so the pick is checked with no source value.
        Ui.Run(Ui.Db(form), "update recipe set project=null")
        Entry.List(form)
        form.txtPAmount.Text = "1"
        Entry.Pick(form, "หมูไก่ทอด")
        ' 998 g is one whole kilogram at 140 baht; 2.2 kg of chicken at 90 baht/kg stays 2.2 kg.
        Assert.Equal({"เนื้อหมู", "1 กิโลกรัม", "998 กรัม", "140.00", "140 บาท/กิโลกรัม"}, Cells(form.DataGridView2, 0))
        Assert.Equal({"เนื้ออกไก่", "2 กิโลกรัม 200 กรัม", "2 กิโลกรัม 200 กรัม", "198.00", "90 บาท/กิโลกรัม"}, Cells(form.DataGridView2, 1))

        Entry.Menu(form, #12/15/2026#, "หมูไก่ทอด")
        Ui.Tab(form, 0)
        form.dtpShowFormulaDate.Value = #12/15/2026#
        form.btnCalFormula2Day.PerformClick()
        ' The prepared-day list shows the same bought weights and costs. Its price column gives
        ' the unit price with two decimals.
        Assert.Equal({"เนื้อหมู", "1 กิโลกรัม", "140.00", "140.00/กิโลกรัม"}, Cells(form.DataGridView2, 0))
        Assert.Equal({"เนื้ออกไก่", "2 กิโลกรัม 200 กรัม", "198.00", "90.00/กิโลกรัม"}, Cells(form.DataGridView2, 1))
        form.Close()
    End Sub

    <Fact>
    Public Sub EnterInTheDinerCountListsEatenAndBoughtWeights()
        Dim form As Form1 = WithRecipes()
        form.txtFormula1.Text = "ไข่ตุ๋น"
        form.txtPAmount.Text = "8"
        ' Pressing Enter in the diner count works out the recipe named in txtFormula1.
        Ui.Press(form.txtPAmount, ChrW(13))
        Dim grid = form.DataGridView2
        ' 400 g of egg eaten at an edible 88% is 454.5 g bought.
        Assert.Equal("400", grid.Rows(0).Cells("น้ำหนักที่กินเป็นกรัม").Value)
        ' 400 / 0.88 = 454.5 g, which the grid shows rounded to 455.
        Assert.Equal("455", grid.Rows(0).Cells("น้ำหนักที่ซื้อเป็นกรัม").Value)
        Assert.Equal({"พลังงาน", "113.25"}, {CStr(grid.Rows(4).Cells(0).Value), CStr(grid.Rows(4).Cells("ปริมาณที่ใช้กิน").Value)})
        form.Close()
    End Sub

    <Fact>
    Public Sub UpdatePriceWritesTheGridBackToTheFoodTable()
        Dim form As Form1 = WithRecipes()
        form.txtPAmount.Text = "4"
        Entry.Pick(form, "กุ้งผัดผัก")
        Dim grid = form.DataGridView6
        Assert.Equal({"5", "กุ้งขาว", "35", "1", "ขีด"}, Cells(grid, 0))
        ' Shrimp kept per ขีด is now bought at 320 baht for 1 กิโลกรัม, that is 1000 g.
        grid.Rows(0).Cells(2).Value = "320"
        grid.Rows(0).Cells(4).Value = "กิโลกรัม"
        form.TabControl2.SelectedIndex = 2
        Application.DoEvents()
        form.btnUpdatePrice.PerformClick()
        Assert.Equal({"กิโลกรัม", 320.0, 1.0, 1000.0}, Ui.Query(form, "select unit,uprice,uamount,ugram from Syvitor_food where ID=5")(0))
        Assert.Equal("แก้ไขข้อมูลเรียบร้อยแล้วครับ", Ui.Messages.Last())

        ' The text ราคา cannot be read as a price, so row 1 is reported instead of saved.
        grid.Rows(1).Cells(2).Value = "ราคา"
        form.btnUpdatePrice.PerformClick()
        Assert.EndsWith("ช่วยใส่ราคาให้ถูกต้องด้วยนะครับ", Ui.Messages.Last())
        form.Close()
    End Sub

    <Fact>
    Public Sub WeeklyCountsEachRecipeAndShowsTheMeanNutrientsOfTheWindow()
        Dim form As Form1 = WithRecipes()
        Entry.Menu(form, #12/14/2026#, "ไข่ตุ๋น", "กล้วยบวชชี")
        Entry.Menu(form, #12/15/2026#, "ไข่ตุ๋น")
        Ui.Tab(form, 0)
        form.radMeanPerWeek.Checked = True
        form.btnWeekly.PerformClick()
        Assert.Equal({"ไข่ตุ๋น", "2"}, Cells(form.DataGridView1, 0))
        Assert.Equal({"กล้วยบวชชี", "1"}, Cells(form.DataGridView1, 1))
        ' Two weekdays: egg custard twice (113.25 kcal a person each) and banana once
        ' (150 x 110 / 100 / 2 = 82.5), so (2 x 113.25 + 82.5) / 2 = 154.5 kcal a day.
        Assert.Equal(1, form.TabControl2.SelectedIndex)
        Assert.Equal({"พลังงาน", "154.5"}, Cells(form.DataGridView5, 0).Take(2))

        form.radMeanPerPeriod.Checked = True
        ' Dates are typed with the Thai year, 2026 + 543 = 2569, in the day/month/year form that
        ' GetBEDate produces.
        form.cmbListDate1.Text = "15/12/2569"
        form.cmbListDate2.Text = "15/12/2569"
        form.btnWeekly.PerformClick()
        Assert.Equal({"ไข่ตุ๋น", "1"}, Cells(form.DataGridView1, 0))
        ' Only the one menu on 15/12/2569 falls in this period, so the mean is that single day's
        ' 113.25 kcal.
        Assert.Equal({"พลังงาน", "113.25"}, Cells(form.DataGridView5, 0).Take(2))
        form.Close()
    End Sub

    <Fact>
    Public Sub DeletingADateRangeRemovesThoseMenusAndReloadsTheDates()
        Dim form As Form1 = WithRecipes()
        Entry.Menu(form, #12/14/2026#, "ไข่ตุ๋น")
        Entry.Menu(form, #12/15/2026#, "ไข่ตุ๋น")
        Entry.Menu(form, #12/16/2026#, "กล้วยบวชชี")
        Entry.List(form)
        form.cmbListDate1.Text = "15/12/2569"
        form.cmbListDate2.Text = "16/12/2569"
        Ui.Answer = DialogResult.Yes
        form.btnWkDelete.PerformClick()
        ' pdate is kept as year-month-day text with the Western year, the form GetBCDate produces.
        Assert.Equal({"2026-12-14"}, Ui.Query(form, "select distinct pdate from recipe_prep").Select(Function(r) r(0)))
        ' The reloaded date list shows the one remaining day through GetBEDate: "2026-12-14"
        ' becomes "14/12/2569".
        Assert.Equal({"14/12/2569"}, form.cmbListDate1.Items.Cast(Of String))
        form.Close()
    End Sub

    <Fact>
    Public Sub ShoppingListForAPreparedDayCostsItsDishesForTheDiners()
        Dim form As Form1 = WithRecipes()
        Entry.Menu(form, #12/15/2026#, "ไข่ตุ๋น", "กล้วยบวชชี")
        Ui.Tab(form, 0)
        form.dtpShowFormulaDate.Value = #12/15/2026#
        ' The label shows the picked day with the Thai year.
        Assert.Equal("15/12/2569", form.lblShowFormulaDate.Text)
        form.txtPAmount.Text = "8"
        form.btnCalFormula2Day.PerformClick()
        ' Bananas: 150 g for 2 is 600 g for 8, / 0.7 = 857 g at 80 g each: 10 3/4 at 2 baht.
        Assert.Equal({"ไข่ไก่", "7 3/4 ฟอง", "31.00", "4.00/ฟอง"}, Cells(form.DataGridView2, 0))
        Assert.Equal({"กล้วยน้ำว้า", "10 3/4 ผล", "21.50", "2.00/ผล"}, Cells(form.DataGridView2, 2))
        ' The total row adds the three line costs: 31 for egg, 28 for pork and 21.50 for banana,
        ' which makes 80.50.
        Assert.Equal({"รวมเงิน", "", "80.50", ""}, Cells(form.DataGridView2, 3))
        form.Close()
    End Sub
End Class
