Imports food_management

''' <summary>
''' Checks the evaluation tab end to end on a fresh form holding five saved recipes, one per dish
''' type. Each test ticks dishes, saves daily menus, averages them or filters the dish lists, then
''' reads the results back from the grids, the checked lists and the database. Column gathers one
''' grid column as strings and skips the blank new-row line, so a whole column can be compared as
''' one array. The expected figures come from the per-person kcal worked out above WithRecipes.
''' </summary>
Public Class EvaluationTests
    Private Shared Function Column(grid As DataGridView, col As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(col).Value)).ToArray()
    End Function

    ' One dish of each type. Egg custard gives (200 x 155 + 100 x 143) / 100 / 4 = 113.25 kcal a
    ' person (8.09 %RDA); banana (150 x 110) / 100 / 2 = 82.5 kcal (5.89 %RDA).
    Private Shared Function WithRecipes() As Form1
        ' Each Open makes a new temporary database, so recipe codes restart at 1: custard 1,
        ' shrimp 2, banana 3, pumpkin 4, milk 5.
        Dim form As Form1 = Ui.Open()
        ' Each "food:grams" pair picks the food in the combo by its exact name, so the name must
        ' be one the list holds.
        Entry.Save(form, "ไข่ตุ๋น", 4, "อาหารคาว", "ไข่ไก่:200", "เนื้อหมู:100")
        Entry.Save(form, "กุ้งผัดผัก", 4, "อาหารคาว", "กุ้งขาว:100", "ผักคะน้า:200")
        Entry.Save(form, "กล้วยบวชชี", 2, "อาหารหวาน", "กล้วยน้ำว้า:150")
        Entry.Save(form, "ฟักทองนึ่ง", 2, "ผลไม้", "ฟักทอง:200")
        Entry.Save(form, "นมสดเย็น", 1, "เครื่องดื่ม", "นมสด:200")
        ' Listing every recipe fills the dish lists on the evaluation tab; without it Tick would
        ' find no items to check.
        Entry.List(form)
        Return form
    End Function

    <Fact>
    Public Sub TickingDishesShowsTheirPercentAndAmountsWithTotals()
        Dim form As Form1 = WithRecipes()
        Entry.Tick(form, "ไข่ตุ๋น", "กล้วยบวชชี")
        ' The row order of DataGridView3 is not what is tested, so the names are sorted ordinally;
        ' besides one row per ticked dish, the grid holds the total and summary rows.
        Assert.Equal({"กล้วยบวชชี", "รวม", "สรุป", "ไข่ตุ๋น"}, Column(form.DataGridView3, 0).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray())
        Dim total = form.DataGridView3.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "รวม")
        ' The total row sums the %RDA values of the ticked dishes: 8.09 + 5.89 = 13.98.
        Assert.Equal("13.98", total.Cells("พลังงาน").Value)
        ' The kcal of the ticked set, 113.25 + 82.5 = 195.75, appears in column 1 of
        ' DataGridView7.
        Assert.Contains("195.75", Column(form.DataGridView7, 1))

        ' Tick leaves exactly the named dishes checked, so this unticks the custard and the grid
        ' drops its row.
        Entry.Tick(form, "กล้วยบวชชี")
        Assert.Equal({"กล้วยบวชชี", "รวม", "สรุป"}, Column(form.DataGridView3, 0))
        form.Close()
    End Sub

    <Fact>
    Public Sub SavingAMenuReplacesThatDaysDishesAndReloadsTheDates()
        Dim form As Form1 = WithRecipes()
        ' The label shows the picked date in the Buddhist era: 2026 + 543 = 2569.
        Ui.Tab(form, 1)
        form.DateTimePicker1.Value = #12/15/2026#
        Assert.Equal("15/12/2569", form.lblSelectedDate.Text)
        ' A second menu for the same day replaces the first, so only recipe 2, the shrimp dish,
        ' remains for that date.
        Entry.Menu(form, #12/15/2026#, "ไข่ตุ๋น", "กล้วยบวชชี")
        Entry.Menu(form, #12/15/2026#, "กุ้งผัดผัก")
        ' pdate is matched as 'yyyy-MM-dd' text, and SQLite hands back the integer code as a Long,
        ' hence 2L.
        Assert.Equal({2L}, Ui.Query(form, "select recipe_code from recipe_prep where pdate='2026-12-15'").Select(Function(r) r(0)))
        ' The date list is reloaded after each save and holds that day once, not once per save.
        Assert.Equal({"15/12/2569"}, form.cmbListDate1.Items.Cast(Of String))
        form.Close()
    End Sub

    <Fact>
    Public Sub MeanOfSavedMenusListsEachDayWithTheTotalAndMean()
        Dim form As Form1 = WithRecipes()
        Entry.Menu(form, #12/14/2026#, "ไข่ตุ๋น")
        Entry.Menu(form, #12/15/2026#, "กล้วยบวชชี")
        form.radPerWeek3.Checked = True
        form.btnMeanPerWeek.PerformClick()
        ' Each day gives a date row, its dishes, a total row and a blank separator, and the sheet
        ' ends with the total and the mean over both days.
        Assert.Equal({"14/12/2569", "ไข่ตุ๋น", "รวม", "", "15/12/2569", "กล้วยบวชชี", "รวม", "", "รวม 2 วัน", "เฉลี่ย 2 วัน"}, Column(form.DataGridView7, 0))
        ' (113.25 + 82.5) / 2 days = 97.88 kcal a day, 6.99 %RDA.
        Assert.Equal({"195.75", "97.88"}, Column(form.DataGridView7, 1).Skip(8))
        ' After the first ten rows, column 1 ends with the summed 13.98 %RDA, half of it (6.99)
        ' and x.
        Assert.Equal({"13.98", "6.99", "x"}, Column(form.DataGridView3, 1).Skip(10))
        form.Close()
    End Sub

    <Fact>
    Public Sub SavedMenusAreListedAndADoubleClickTicksThemAgain()
        Dim form As Form1 = WithRecipes()
        ' Four dishes go on one day, one from each list, so the double-click below has several
        ' lists to restore.
        Entry.Menu(form, #12/15/2026#, "ไข่ตุ๋น", "กล้วยบวชชี", "ฟักทองนึ่ง", "นมสดเย็น")
        ' Tick with no names unticks every dish, so any dish checked after the double-click was
        ' checked by it.
        Entry.Tick(form)
        form.btnShowPrepFood.PerformClick()
        Dim grid = form.DataGridView8
        ' The first row gives the date, the dish and its persons; its cost is 200 / 0.88 / 60 x 4
        ' = 15.15 baht of egg plus 100 / 1000 x 140 = 14.00 of pork, 29.15.
        Assert.Equal({"15/12/2569", "ไข่ตุ๋น", "4"}, {CStr(grid.Rows(0).Cells(0).Value), CStr(grid.Rows(0).Cells(1).Value), CStr(grid.Rows(0).Cells(2).Value)})
        ' Egg custard: 200 g egg / 0.88 at 4 baht an egg of 60 g, 100 g pork at 140 baht a kilo.
        Assert.Equal("29.15", grid.Rows(0).Cells(3).Value)

        ' OnCellDoubleClick is protected, so it is called through reflection to raise the event
        ' that a real double-click on row 0 raises.
        grid.CurrentCell = grid.Rows(0).Cells(0)
        GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).
            Invoke(grid, {New DataGridViewCellEventArgs(0, 0)})
        ' The double-click restores that day's date and checks each dish in its own type's list.
        Assert.Equal("15/12/2569", form.lblSelectedDate.Text)
        Assert.Equal({"ไข่ตุ๋น"}, form.chkLBMainDish.CheckedItems.Cast(Of String))
        Assert.Equal({"นมสดเย็น"}, form.chkLBDrink.CheckedItems.Cast(Of String))
        ' Ui records the text of every message box, so an error box would show up here.
        Assert.Empty(Ui.Messages.Where(Function(m) m.StartsWith("มีข้อผิดพลาด")))
        form.Close()
    End Sub

    <Fact>
    Public Sub FilteringByTypeAndNameAndRankingByANutrient()
        Dim form As Form1 = WithRecipes()
        Ui.Tab(form, 1)
        ' The type and the name fragment together leave only the main dishes whose names contain
        ' the fragment.
        form.cmbFoodType.Text = "อาหารคาว"
        form.txtShowByType.Text = "กุ้ง"
        form.btnShowByType.PerformClick()
        Assert.Equal({"กุ้งผัดผัก"}, form.chkLBMainDish.Items.Cast(Of String))
        form.txtShowByType.Text = "*"
        ' Pressing Enter in the filter box lists the dishes just as the button does, and "*"
        ' matches every main dish.
        Ui.Press(form.txtShowByType, ChrW(13))
        Assert.Equal({"กุ้งผัดผัก", "ไข่ตุ๋น"}, form.chkLBMainDish.Items.Cast(Of String))

        ' Per 100 g: fibre 1.67 g shrimp with kale, 0.4 pumpkin with egg, 0 egg custard; vitamin A
        ' 369, 307, 94 for pumpkin, shrimp, custard; energy 151 custard, 58 pumpkin, 49 shrimp.
        Entry.Save(form, "ฟักทองผัดไข่", 1, "อาหารคาว", "ฟักทอง:200", "ไข่ไก่:50")
        ' Save switched to the entry tab, so the evaluation tab is brought forward again before
        ' its button is clicked.
        Ui.Tab(form, 1)
        form.txtShowByType.Text = "*"
        ' With chkChooseHigh checked, the list is ordered by the nutrient picked in
        ' cmbSearchHiNutrient, highest first.
        form.chkChooseHigh.Checked = True
        ' Index 3 ranks by fibre: 1.67 before 0.4 before 0.
        form.cmbSearchHiNutrient.SelectedIndex = 3
        form.btnShowByType.PerformClick()
        Assert.Equal({"กุ้งผัดผัก", "ฟักทองผัดไข่", "ไข่ตุ๋น"}, form.chkLBMainDish.Items.Cast(Of String))
        ' Index 4 ranks by vitamin A: 369 for the pumpkin, 307 for the shrimp, 94 for the custard.
        form.cmbSearchHiNutrient.SelectedIndex = 4
        form.btnShowByType.PerformClick()
        Assert.Equal({"ฟักทองผัดไข่", "กุ้งผัดผัก", "ไข่ตุ๋น"}, form.chkLBMainDish.Items.Cast(Of String))
        ' Index 0 ranks by energy: 151, 58, 49.
        form.cmbSearchHiNutrient.SelectedIndex = 0
        form.btnShowByType.PerformClick()
        Assert.Equal({"ไข่ตุ๋น", "ฟักทองผัดไข่", "กุ้งผัดผัก"}, form.chkLBMainDish.Items.Cast(Of String))
        ' Six rows match the six recipes saved in this test.
        Assert.Equal(6, Ui.Query(form, "select * from recipe100").Count)
        form.Close()
    End Sub
End Class
