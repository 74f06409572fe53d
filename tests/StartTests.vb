Imports food_management

''' <summary>
''' Checks that a fresh main window opens visible with its three tabs and five top menus, the food
''' and unit combos filled, and no message box shown.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensWithItsTabsMenuAndPickers()
        Dim form As Form1 = Ui.Open()
        Assert.True(form.Visible)
        Assert.Equal({"คำนวณสูตรอาหาร", "การประเมินสูตรอาหาร", "นำเข้าสูตรอาหาร"},
                     form.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray())
        Assert.Equal(5, form.Menu.MenuItems.Count)
        Assert.Contains("ไข่ไก่", form.cmbF1.Items.Cast(Of String))
        Assert.Equal(12, form.cmbF30.Items.Count)
        Assert.Contains("ช้อนโต๊ะ", form.cmbOU1.Items.Cast(Of String))
        Assert.Empty(Ui.Messages)
        form.Close()
    End Sub
End Class
