Imports food_management

''' <summary>
''' Checks the Excel exports. Each test saves two recipes, lists them and saves a one-dish menu for
''' a day, then presses an export button or menu item. Exported.Rows reads back the newest written
''' sheet as tab-split rows. btnSaveMark and btnPrintEvaluate write different sheets depending on
''' what the form last calculated or showed, so the tests change the view between exports.
''' </summary>
Public Class ExportTests
    ' Egg custard: 200 g egg and 100 g pork for 4, 151 kcal per 100 g, 75 g a person.
    Private Shared Function WithMenu() As Form1
        Dim form As Form1 = Ui.Open()
        Entry.Save(form, "ไข่ตุ๋น", 4, "อาหารคาว", "ไข่ไก่:200", "เนื้อหมู:100")
        Entry.Save(form, "กล้วยบวชชี", 2, "อาหารหวาน", "กล้วยน้ำว้า:150")
        Entry.List(form)
        Entry.Menu(form, #12/15/2026#, "ไข่ตุ๋น")
        Return form
    End Function

    <Fact>
    Public Sub SaveMarkExportsTheCalculatedRecipeOrTheDaysShoppingList()
        Dim form As Form1 = WithMenu()
        Ui.Tab(form, 0)
        ' Eight persons double the recipe's four, so the egg becomes 400 g, 400 / 0.88 / 60 = 7.58
        ' eggs, shown and charged as 7 3/4 at 4 baht, 31.00.
        form.txtPAmount.Text = "8"
        ' Pick clicks the recipe in the listing, and that recipe is what the mark export then
        ' writes.
        Entry.Pick(form, "ไข่ตุ๋น")
        form.btnSaveMark.PerformClick()
        Dim sheet = Exported.Rows()
        Assert.EndsWith("ไข่ตุ๋น สำหรับนักเรียน 8 คน", sheet(0)(0))
        Assert.Equal({"ไข่ไก่", "7 3/4 ฟอง", "400 กรัม", "31.00", "4 บาท/ฟอง"}, sheet(2))
        ' 31.00 for egg plus 200 g of pork at 140 baht a kilo, 28.00, gives 59.00.
        Assert.Equal({"รวมซื้อ", "", "", "59.00 บาท", ""}, sheet(4))
        ' The nutrients stay per person, so energy matches the four-person figures: 113.25 kcal,
        ' 8.09 %RDA.
        Assert.Equal({"พลังงาน", "113.25", "8.09", "x"}, sheet(9))

        form.dtpShowFormulaDate.Value = #12/15/2026#
        ' After calculating the day's formula, the same button exports that day's shopping list,
        ' still for 8 persons.
        form.btnCalFormula2Day.PerformClick()
        form.btnSaveMark.PerformClick()
        sheet = Exported.Rows()
        Assert.Equal("รายการค่าใช้จ่ายจำนวน 8 คน ของสูตรอาหารที่จัดเตรียมไว้วันที่ 15/12/2569", sheet(0)(0))
        Assert.Equal({"ไข่ไก่", "7 3/4 ฟอง", "31.00", "4.00/ฟอง"}, sheet(2))
        Assert.Equal({"รวมเงิน", "", "59.00", ""}, sheet(4))
        form.Close()
    End Sub

    <Fact>
    Public Sub PrintEvaluateExportsTheTickedSetTheMeansOrTheSavedMenus()
        Dim form As Form1 = WithMenu()
        Entry.Tick(form, "ไข่ตุ๋น")
        ' With a dish ticked, the export is the ticked set with each dish's %RDA.
        form.btnPrintEvaluate.PerformClick()
        Dim sheet = Exported.Rows()
        Assert.Equal("รายการสารอาหารของอาหารที่จัดเตรียมชุด ไข่ตุ๋น", sheet(0)(0))
        Assert.Equal({"ไข่ตุ๋น", "8.09"}, sheet(2).Take(2))

        form.radPerWeek3.Checked = True
        ' After the means are computed, the same button exports the mean sheet, which starts with
        ' the day's date and then its dish.
        form.btnMeanPerWeek.PerformClick()
        form.btnPrintEvaluate.PerformClick()
        sheet = Exported.Rows()
        Assert.Equal("รายการค่าเฉลี่ยสารอาหารต่อสัปดาห์ที่ได้จัดเตรียมไว้แล้ว", sheet(0)(0))
        Assert.Equal({"15/12/2569", "ไข่ตุ๋น"}, sheet.Skip(2).Take(2).Select(Function(r) r(0)))

        ' Once the saved menus are shown, the export lists them with their persons and cost.
        form.btnShowPrepFood.PerformClick()
        form.btnPrintEvaluate.PerformClick()
        sheet = Exported.Rows()
        Assert.Equal("รายการสูตรอาหารที่จัดเตรียมไว้แล้วต่อสัปดาห์", sheet(0)(0))
        Assert.Equal({"15/12/2569", "ไข่ตุ๋น", "4", "29.15"}, sheet(2))
        form.Close()
    End Sub

    <Fact>
    Public Sub MenuExportsGiveEveryRecipePer100GramsAndAsPercentOfTheAllowance()
        Dim form As Form1 = WithMenu()
        ' Values come out zero-padded to nine characters, so 110 is written as 000110.00.
        form.mnuCalFoodToExcel.PerformClick()
        Dim sheet = Exported.Rows()
        Assert.Equal({"ชื่อสูตรอาหาร", "พลังงาน/100Kcal"}, sheet(0).Take(2))
        ' Banana dessert is all banana: 110 kcal per 100 g.
        Assert.Equal({"กล้วยบวชชี 000110.00", "ไข่ตุ๋น 000151.00"}, sheet.Skip(1).Select(Function(r) r(0) & " " & r(1)))

        ' This export gives %RDA for a 75 g portion, 300 g shared by 4 persons.
        form.mnuCalMarkToExcel.PerformClick()
        sheet = Exported.Rows()
        ' 151 kcal per 100 g x 75 g / 100 x 40 / 560 = 8.09; banana 110 x 75 / 100 x 40 / 560 = 5.89.
        Assert.Equal({"กล้วยบวชชี 000005.89", "ไข่ตุ๋น 000008.09"}, sheet.Skip(1).Select(Function(r) r(0) & " " & r(1)))
        ' Every column follows food_RDA's order, as the evaluation tab does: egg custard's vitamin A,
        ' (200 x 140 + 100 x 2) / 300 g x 75 g / 100 x 40 / 200 = 14.10.
        Entry.Tick(form, "ไข่ตุ๋น")
        ' The sheet's column is found by its header and the grid's by its name, so both follow the
        ' same nutrient order.
        Dim shown = form.DataGridView3.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "ไข่ตุ๋น")
        Assert.Equal({14.1, 14.1}, {CDbl(shown.Cells("วิตามินเอ").Value), CDbl(sheet(2)(Array.IndexOf(sheet(0), "%วิตามินเอ")))})
        form.Close()
    End Sub
End Class
