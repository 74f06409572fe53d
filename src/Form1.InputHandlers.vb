Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Drawing.Text
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter (character code 13) in each unit field from txtU17 onward moves focus to the next
    ''' numbered field, ending at txtU30. Each handler names its successor, so adding or renaming a
    ''' field means editing the handler before it.
    ''' </summary>
    Private Sub txtU17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU17.KeyPress

        ' Asc turns the typed character into its code, and Keys.Enter converts to the same
        ' integer, so only Enter passes the test. Every other key, including digits and Tab, falls
        ' through and keeps its normal behaviour. e.Handled is left False, so default processing
        ' of the Enter key is not suppressed.
        If (Asc(e.KeyChar) = Keys.Enter) Then
            ' Focus returns False without moving anything when txtU18 cannot take focus, for
            ' example while it is hidden or disabled. The return value is ignored here, so in that
            ' case the caret stays in txtU17.
            Me.txtU18.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Each handler is bound with a Handles clause, which needs the control declared WithEvents on
    ''' the form. Renaming txtU18 in the designer therefore breaks this clause at compile time
    ''' rather than silently unhooking it.
    ''' </summary>
    Private Sub txtU18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU18.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU19.Focus()
        End If

    End Sub

    Private Sub txtU19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU19.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU20.Focus()
        End If

    End Sub

    Private Sub txtU20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU20.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU21.Focus()
        End If

    End Sub

    Private Sub txtU21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU21.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU22.Focus()
        End If

    End Sub

    Private Sub txtU22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU22.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU23.Focus()
        End If

    End Sub

    Private Sub txtU23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU23.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU24.Focus()
        End If

    End Sub

    Private Sub txtU24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU24.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU25.Focus()
        End If

    End Sub

    Private Sub txtU25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU25.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU26.Focus()
        End If

    End Sub

    Private Sub txtU26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU26.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU27.Focus()
        End If

    End Sub

    Private Sub txtU27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU27.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU28.Focus()
        End If

    End Sub

    Private Sub txtU28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU28.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtU29.Focus()
        End If

    End Sub

    Private Sub txtU29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtU29.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            ' Last link of the txtU chain. No handler in this file moves focus on from txtU30, so
            ' Enter there only gets default text box processing.
            Me.txtU30.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The same Enter chain for the amount fields, txtamntO1 through txtamntO30.
    ''' </summary>
    Private Sub txtamntO1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO1.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            ' The successor is named directly and not found through tab order. Enter navigation is
            ' therefore independent of the TabIndex values set in the designer, and the two can
            ' differ.
            Me.txtamntO2.Focus()
        End If

    End Sub

    Private Sub txtamntO2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO2.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO3.Focus()
        End If

    End Sub

    Private Sub txtamntO3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO3.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO4.Focus()
        End If

    End Sub

    Private Sub txtamntO4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO4.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO5.Focus()
        End If

    End Sub

    Private Sub txtamntO5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO5.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO6.Focus()
        End If

    End Sub

    Private Sub txtamntO6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO6.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO7.Focus()
        End If

    End Sub

    Private Sub txtamntO7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO7.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO8.Focus()
        End If

    End Sub

    Private Sub txtamntO8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO8.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO9.Focus()
        End If

    End Sub

    Private Sub txtamntO9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO9.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO10.Focus()
        End If

    End Sub

    Private Sub txtamntO10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO10.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            ' The numbering goes from one digit to two here with no change in behaviour. The chain
            ' follows the numeric suffix, not the alphabetical order of the control names.
            Me.txtamntO11.Focus()
        End If

    End Sub

    Private Sub txtamntO11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO11.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO12.Focus()
        End If

    End Sub

    Private Sub txtamntO12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO12.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO13.Focus()
        End If

    End Sub

    Private Sub txtamntO13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO13.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO14.Focus()
        End If

    End Sub

    Private Sub txtamntO14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO14.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO15.Focus()
        End If

    End Sub

    Private Sub txtamntO15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO15.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO16.Focus()
        End If

    End Sub

    Private Sub txtamntO16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO16.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO17.Focus()
        End If

    End Sub

    Private Sub txtamntO17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO17.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO18.Focus()
        End If

    End Sub

    Private Sub txtamntO18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO18.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO19.Focus()
        End If

    End Sub

    Private Sub txtamntO19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO19.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO20.Focus()
        End If

    End Sub

    Private Sub txtamntO20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO20.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO21.Focus()
        End If

    End Sub

    Private Sub txtamntO21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO21.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO22.Focus()
        End If

    End Sub

    Private Sub txtamntO22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO22.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO23.Focus()
        End If

    End Sub

    Private Sub txtamntO23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO23.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO24.Focus()
        End If

    End Sub

    Private Sub txtamntO24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO24.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO25.Focus()
        End If

    End Sub

    Private Sub txtamntO25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO25.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO26.Focus()
        End If

    End Sub

    Private Sub txtamntO26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO26.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO27.Focus()
        End If

    End Sub

    Private Sub txtamntO27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO27.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO28.Focus()
        End If

    End Sub

    Private Sub txtamntO28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO28.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtamntO29.Focus()
        End If

    End Sub

    Private Sub txtamntO29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtamntO29.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            ' Last link of the amount chain. No handler in this file moves focus on from
            ' txtamntO30.
            Me.txtamntO30.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The same Enter chain for the unit fields, txtUO1 through txtUO30.
    ''' </summary>
    Private Sub txtUO1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO1.KeyPress

        ' The txtUO chain is kept apart from the txtU chain above. Enter in txtU29 goes to txtU30
        ' and never to a txtUO field, and no handler here links one chain to another.
        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO2.Focus()
        End If

    End Sub

    Private Sub txtUO2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO2.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO3.Focus()
        End If

    End Sub

    Private Sub txtUO3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO3.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO4.Focus()
        End If

    End Sub

    Private Sub txtUO4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO4.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO5.Focus()
        End If

    End Sub

    Private Sub txtUO5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO5.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO6.Focus()
        End If

    End Sub

    Private Sub txtUO6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO6.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO7.Focus()
        End If

    End Sub

    Private Sub txtUO7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO7.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO8.Focus()
        End If

    End Sub

    Private Sub txtUO8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO8.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO9.Focus()
        End If

    End Sub

    Private Sub txtUO9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO9.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO10.Focus()
        End If

    End Sub

    Private Sub txtUO10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO10.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO11.Focus()
        End If

    End Sub

    Private Sub txtUO11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO11.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO12.Focus()
        End If

    End Sub

    Private Sub txtUO12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO12.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO13.Focus()
        End If

    End Sub

    Private Sub txtUO13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO13.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO14.Focus()
        End If

    End Sub

    Private Sub txtUO14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO14.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO15.Focus()
        End If

    End Sub

    Private Sub txtUO15_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO15.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO16.Focus()
        End If

    End Sub

    Private Sub txtUO16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO16.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO17.Focus()
        End If

    End Sub

    Private Sub txtUO17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO17.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO18.Focus()
        End If

    End Sub

    Private Sub txtUO18_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO18.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO19.Focus()
        End If

    End Sub

    Private Sub txtUO19_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO19.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO20.Focus()
        End If

    End Sub

    Private Sub txtUO20_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO20.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO21.Focus()
        End If

    End Sub

    Private Sub txtUO21_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO21.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO22.Focus()
        End If

    End Sub

    Private Sub txtUO22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO22.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO23.Focus()
        End If

    End Sub

    Private Sub txtUO23_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO23.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO24.Focus()
        End If

    End Sub

    Private Sub txtUO24_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO24.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO25.Focus()
        End If

    End Sub

    Private Sub txtUO25_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO25.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO26.Focus()
        End If

    End Sub

    Private Sub txtUO26_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO26.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO27.Focus()
        End If

    End Sub

    Private Sub txtUO27_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO27.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO28.Focus()
        End If

    End Sub

    Private Sub txtUO28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO28.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            Me.txtUO29.Focus()
        End If

    End Sub

    Private Sub txtUO29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUO29.KeyPress

        If (Asc(e.KeyChar) = Keys.Enter) Then
            ' Last link of the txtUO chain. Nothing in this file moves focus on from txtUO30.
            Me.txtUO30.Focus()
        End If

    End Sub

    Private Sub btnClearForm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearForm.Click
        ' The click handler holds no logic of its own. Everything the button does comes from
        ' ClearForm, so changing what clearing does means changing ClearForm.
        Call ClearForm()
    End Sub

    ''' <summary>
    ''' Each menu item selects the first tab, then calls StartSearch with its own category number: 1
    ''' for mnuShowMainDish, 2 for mnuShowDesert, 3 for mnuShowFruit, 4 for mnuShowDrink. The
    ''' mapping exists only in these four calls.
    ''' </summary>
    Private Sub mnuShowMainDish_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowMainDish.Click

        ' If another tab was selected, setting the index switches the visible page and raises the
        ' tab control's SelectedIndexChanged event. That happens before StartSearch runs, so the
        ' search starts with the first page already in front.
        TabControl1.SelectedIndex = 0
        TabControl1.TabPages(0).Show()
        Call StartSearch(1)

    End Sub

    Private Sub mnuShowDesert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowDesert.Click

        TabControl1.SelectedIndex = 0
        TabControl1.TabPages(0).Show()
        Call StartSearch(2)

    End Sub

    Private Sub mnuShowFruit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowFruit.Click

        TabControl1.SelectedIndex = 0
        TabControl1.TabPages(0).Show()
        Call StartSearch(3)

    End Sub

    Private Sub mnuShowDrink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowDrink.Click

        TabControl1.SelectedIndex = 0
        TabControl1.TabPages(0).Show()
        Call StartSearch(4)

    End Sub

    ''' <summary>
    ''' Returns one value per nutrient for a single serving of the recipe named Formula1, in NutName
    ''' order. It opens the shared MyConn and closes it before returning.
    ''' </summary>
    Function CalNutrientPerPerson(ByVal Formula1 As String) As ArrayList
        ' Each call builds a new connection and stores it in the form field MyConn, replacing
        ' whatever that field held. The Jet 4.0 OLE DB provider opens an Access database file,
        ' whose path comes from DBNameA.
        MyConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;JET OLEDB:Database password=DB_PASSWORD;Data Source=" & DBNameA)
        ' The connection must be open before either command below executes. It stays open through
        ' both queries and the ingredient loop, and is closed just before the return.
        MyConn.Open()
        Dim RDAInPerson As New ArrayList
        Dim NutTotalChoose As New ArrayList
        Dim NutNumCode As New ArrayList
        Dim NutNameChoose As New ArrayList
        Dim NutSumChoose As New ArrayList
        Dim AmountInKgS As Double
        Dim FoodWeight As Double
        Dim FoodAmount As Double
        Dim NewAmount As Double
        Dim UnitAmount As Double
        Dim PersonS As Double
        Dim NutAmount As Double
        Dim TotalNutrient As Double
        Dim TotalNutAmount As Double
        Dim TotalFoodWeight As Double
        Dim CodeInRecipe As Integer
        Dim strSQL As String
        Dim NutCode As String
        Dim ProjectS As String
        Dim StrAmount As String
        ' NutSumChoose below gets one slot per entry here, 24 in all. ReadNutrient2 results are
        ' added by index, so its list must follow this order and hold no more than 24 values. A
        ' longer list throws ArgumentOutOfRangeException in the summing loop.
        Dim ChooseNutName() As String = {"Cal", "Prot", "Fat", "Carb", "Na", "K", "Ca", "Mg", "P", "Fe", "Cu", "Mn", "Zn", "Co", "B1", "Moist", "Ash", "Fiber", "choles", "Se", "Iodine", "VitA", "VitC", "VitB2"}
        ' Fourteen labels, one for each entry of ChooseNutPosition. The function returns only
        ' numbers, so these labels give the meaning of each result position rather than appearing
        ' in the result.
        Dim NutName() As String = {"พลังงาน", "โปรตีน", "ไขมัน", "คาร์โบไฮเดรต", "ใยอาหาร", "วิตามินเอ", _
                          "วิตามินบี 1", "วิตามินบี 2", "วิตามินซี", _
                          "แคลเซียม", "เหล็ก", "ไอโอดีน", "โซเดียม", "สังกะสี"}
        ' Maps each NutName label, in order, to its index in ChooseNutName. For example, the fifth
        ' label takes 17 (Fiber) and the last takes 12 (Zn). Both arrays must keep the same length
        ' and the same order.
        Dim ChooseNutPosition() As Integer = {0, 1, 2, 3, 17, 21, 14, 23, 22, 6, 9, 20, 4, 12}

        NutNameChoose.Clear()
        ' NutNameChoose collects the fourteen positions as boxed Integers, not the label strings.
        ' The result further down indexes ChooseNutPosition directly, not this list.
        For i As Integer = 0 To ChooseNutPosition.GetUpperBound(0)
            NutNameChoose.Add(ChooseNutPosition(i))
        Next

        NutSumChoose.Clear()
        ' The zeros are added as boxed Integers. The late-bound additions in the ingredient loop
        ' replace each slot with the sum's type, so a slot becomes a Double once a Double value is
        ' added to it.
        For i As Integer = 0 To ChooseNutName.GetUpperBound(0)
            NutSumChoose.Add(0)
        Next
        ' The ? placeholder is bound by position. OleDb ignores the parameter name when matching,
        ' so the order of the Parameters.Add calls is what ties Formula1 to recipe_name.
        strSQL = "select recipe_code,person,project from recipe where recipe_name = ?"

        cmda = New OleDb.OleDbCommand(strSQL, MyConn)
        cmda.Parameters.Add(New OleDbParameter("RecipeName", Formula1))
        ' cmda and dr are not declared in this function. Each call therefore overwrites those
        ' form-level fields, and whatever they held before is replaced.
        dr = cmda.ExecuteReader

        ' If no recipe has this name, CodeInRecipe and PersonS keep their default value of 0.
        If dr.Read Then
            ' The columns are converted implicitly: recipe_code to Integer and person to Double. A
            ' null recipe_code or person throws InvalidCastException here. project goes through
            ' ToString, which yields an empty string for DBNull. Only the first returned row is
            ' read, so when two recipes share a name, the first row the query returns wins.
            CodeInRecipe = dr(0)
            PersonS = dr(1)
            ProjectS = dr(2).ToString
        End If
        ' This reader must be closed before the next ExecuteReader on the same connection, because
        ' an OleDb connection allows only one open data reader at a time.
        dr.Close()

        ' TotalFoodWeight equals PersonS, so the factor TotalFoodWeight / PersonS below is 1. For
        ' example, amount_gm 250 with 4 persons gives 250 * 4 / 4 = 250 g.
        TotalFoodWeight = PersonS

        strSQL = "select amount_gm,code,amount_oth,unit_oth,thai_name from recipe_composition where recipe_code=?"

        cmda = New OleDb.OleDbCommand(strSQL, MyConn)
        ' Binds the code found by the first query. When no recipe matched, the code is 0, and the
        ' loop reads whatever composition rows have recipe_code 0.
        cmda.Parameters.Add(New OleDbParameter("Code", CodeInRecipe))

        dr = cmda.ExecuteReader
        ' Despite its name, TotalNutrient accumulates grams of ingredients, which gives the total
        ' weight of the recipe. TotalNutAmount sums every nutrient value of every ingredient and
        ' serves only as the non-zero test before scaling.
        TotalNutrient = 0
        TotalNutAmount = 0

        FoodWeight = 0

        ' One pass per composition row of the recipe. Columns are read by position, so the select
        ' list order matters: 0 is amount_gm, 1 is code, 2 is amount_oth and 3 is unit_oth.
        While dr.Read

            ' A null or empty amount_oth counts as 0.
            If dr(2) Is System.DBNull.Value Then
                AmountInKgS = 0
            Else
                If dr(2) = "" Then 'Check การว่างของ string
                    AmountInKgS = 0
                Else
                    ' The Object is converted to Double here. Text that is not a number throws
                    ' InvalidCastException at this assignment.
                    AmountInKgS = dr(2)  'amono unit
                End If
            End If
            If dr(3) Is System.DBNull.Value Then
                StrAmount = ""
            Else
                StrAmount = dr(3)
            End If

            NutCode = dr(1)
            ' If person is 0 and rows still come back, this is 0 divided by 0 in Double arithmetic
            ' and gives NaN. That NaN then spreads into every nutrient sum and into the returned
            ' values.
            NewAmount = (dr(0) * TotalFoodWeight) / PersonS
            UnitAmount = (AmountInKgS * TotalFoodWeight) / PersonS

            TotalNutrient = TotalNutrient + NewAmount

            NutNumCode.Clear()
            ' ReadNutrient2 is given the grams of this ingredient and its code. Its values are
            ' summed per nutrient across all ingredients.
            NutNumCode = ReadNutrient2(NewAmount, NutCode)
            ' Values are added slot by slot, so the order of the ingredients does not change the
            ' sums. An empty list from ReadNutrient2 adds nothing for that ingredient.
            For i As Integer = 0 To NutNumCode.Count - 1
                NutSumChoose(i) = NutSumChoose(i) + NutNumCode(i)
                TotalNutAmount = TotalNutAmount + NutNumCode(i)
            Next

        End While

        dr.Close()

        ' Grams of recipe per person. For example, 1000 g of ingredients for 4 persons gives 250
        ' g.
        If TotalFoodWeight > 0 Then FoodAmount = TotalNutrient / TotalFoodWeight

        ' When every nutrient sum is zero, for example with no ingredient rows, scaling is skipped
        ' and the sums stay 0. Otherwise each sum becomes an amount per 100 g of recipe: 20 g
        ' protein in 1000 g gives 2.
        If TotalNutAmount > 0 Then
            For i As Integer = 0 To NutSumChoose.Count - 1
                ' The divisor is the total grams in TotalNutrient, not TotalNutAmount. If every
                ' amount_gm is 0 while some nutrient value is positive, the division gives
                ' Infinity for that slot.
                NutSumChoose(i) = (NutSumChoose(i) * 100) / TotalNutrient
            Next
        End If

        ' Only the count of this list is used, and its values are never read here. Its length
        ' alone decides how many nutrients the function returns.
        RDAInPerson = GetFoodRDA()
        NutTotalChoose.Clear()

        ' The loop runs to the RDA count, so GetFoodRDA must return no more than the 14 entries of
        ' ChooseNutPosition, or ChooseNutPosition(i) throws IndexOutOfRangeException. Entry i of
        ' the result pairs with NutName(i).
        For i As Integer = 0 To RDAInPerson.Count - 1
            ' The per-100 g value times grams per person, over 100. For example, 2 per 100 g at
            ' 250 g per person gives 5 per serving.
            NutAmount = (NutSumChoose(ChooseNutPosition(i)) * FoodAmount) / 100
            ' Entries are appended in loop order, so index i of the result holds the nutrient at
            ' ChooseNutPosition(i). With fewer than 14 RDA entries, the trailing nutrients are
            ' simply absent from the result.
            NutTotalChoose.Add(NutAmount)
        Next

        ' MyConn is closed but stays assigned. The next call to this function replaces it with a
        ' fresh connection object.
        MyConn.Close()
        Return NutTotalChoose
    End Function

    ''' <summary>
    ''' Returns the 24 nutrient values per 100 g of the recipe in ChooseNutName order, followed by
    ''' grams per person as a 25th entry. It uses its own connection, so MyConn is not touched.
    ''' </summary>
    Function CalRecipe100(ByVal Formula1 As String) As ArrayList
        Dim NutNumCode As ArrayList
        Dim NutNameChoose As ArrayList
        Dim NutSumChoose As ArrayList
        Dim cmdR As OleDb.OleDbCommand
        Dim AmountInKgS As Double
        Dim FoodWeight As Double
        Dim FoodAmount As Double
        Dim NutAmount As Double
        Dim NewAmount As Double
        Dim PersonS As Double
        Dim TotalNutrient As Double
        Dim TotalNutAmount As Double
        Dim TotalFoodWeight As Double
        Dim drR As OleDb.OleDbDataReader
        Dim CodeInRecipe As Integer
        ' A local connection, with its own command cmdR and reader drR. This function leaves the
        ' form fields MyConn, cmda and dr as they were, so it does not disturb a reader open on
        ' them.
        Dim MyConnR As New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=DB_PASSWORD;Data Source=" & DBNameA)
        MyConnR.Open()
        NutNumCode = New ArrayList
        NutSumChoose = New ArrayList
        NutNameChoose = New ArrayList
        Dim strSQL As String
        Dim NutCode As String
        Dim ProjectS As String
        Dim StrAmount As String
        Dim ChooseNutName() As String = {"Cal", "Prot", "Fat", "Carb", "Na", "K", "Ca", "Mg", "P", "Fe", "Cu", "Mn", "Zn", "Co", "B1", "Moist", "Ash", "Fiber", "choles", "Se", "Iodine", "VitA", "VitC", "VitB2"}
        Dim NutName() As String = {"พลังงาน", "โปรตีน", "ไขมัน", "ใยอาหาร", "วิตามินเอ", _
                              "วิตามินบี 1", "วิตามินบี 2", "วิตามินซี", "แคลเซียม", "เหล็ก", "คาร์โบไฮเดรต", "ไอโอดีน", "โซเดียม", "สังกะสี"}
        ' Carbohydrate (3) sits after Fe here, matching this NutName order. These positions reach
        ' only NutNameChoose, which is not returned, so they do not reorder the result.
        Dim ChooseNutPosition() As Integer = {0, 1, 2, 17, 21, 14, 23, 22, 6, 9, 3, 20, 4, 12}

        ' Filled exactly as in CalNutrientPerPerson. The list is local and is discarded when the
        ' function returns.
        NutNameChoose.Clear()
        For i As Integer = 0 To ChooseNutPosition.GetUpperBound(0)
            NutNameChoose.Add(ChooseNutPosition(i))
        Next

        NutSumChoose.Clear()
        ' These zero slots become the first 24 entries of the returned list, in ChooseNutName
        ' order.
        For i As Integer = 0 To ChooseNutName.GetUpperBound(0)
            NutSumChoose.Add(0)
        Next
        strSQL = "select recipe_code,person,project from recipe where recipe_name = ?"
        cmdR = New OleDb.OleDbCommand(strSQL, MyConnR)
        cmdR.Parameters.Add(New OleDbParameter("RecipeName", Formula1))
        drR = cmdR.ExecuteReader

        ' As in CalNutrientPerPerson, a name with no match leaves CodeInRecipe and PersonS at 0.
        If drR.Read Then
            ' The same implicit conversions as in CalNutrientPerPerson: a null recipe_code or
            ' person throws InvalidCastException, while a null project becomes an empty string.
            CodeInRecipe = drR(0)
            PersonS = drR(1)
            ProjectS = drR(2).ToString
        End If
        ' Closed before cmdR is replaced and run again on MyConnR, since the connection allows
        ' only one open reader.
        drR.Close()
        TotalFoodWeight = PersonS

        strSQL = "select amount_gm,code,amount_oth,unit_oth,thai_name from recipe_composition where recipe_code=?"
        cmdR = New OleDb.OleDbCommand(strSQL, MyConnR)
        cmdR.Parameters.Add(New OleDbParameter("Code", CodeInRecipe))
        drR = cmdR.ExecuteReader
        ' TotalNutrient again collects ingredient grams, here taken straight from the fresh
        ' weights. TotalNutAmount is only the non-zero test.
        TotalNutrient = 0
        TotalNutAmount = 0

        FoodWeight = 0

        ' Columns are read by position, in the same order as the select list, exactly as in
        ' CalNutrientPerPerson.
        While drR.Read

            ' A null or empty amount_oth counts as 0.
            If drR(2) Is System.DBNull.Value Then
                AmountInKgS = 0
            Else
                If drR(2) = "" Then 'Check การว่างของ string
                    AmountInKgS = 0
                Else
                    ' Non-numeric text in amount_oth throws InvalidCastException at this
                    ' conversion.
                    AmountInKgS = drR(2)  'amono unit
                End If
            End If
            If drR(3) Is System.DBNull.Value Then
                StrAmount = ""
            Else
                StrAmount = drR(3)
            End If

            NutCode = drR(1)
            ' The fresh weight is used as is, with no per-person factor. The factor in
            ' CalNutrientPerPerson works out to 1, so both functions sum the same grams.
            NutAmount = drR(0)   'drR(0) fresh weight
            NewAmount = AmountInKgS * TotalFoodWeight / PersonS

            TotalNutrient = TotalNutrient + (NutAmount)

            NutNumCode.Clear()
            ' Here ReadNutrient2 receives the raw amount_gm through NutAmount. Despite its name,
            ' NutAmount holds grams of the ingredient, not a nutrient value.
            NutNumCode = ReadNutrient2(NutAmount, NutCode)

            For i As Integer = 0 To NutNumCode.Count - 1
                ' Slot-by-slot accumulation as before. A ReadNutrient2 list longer than the 24
                ' slots throws ArgumentOutOfRangeException here too.
                NutSumChoose(i) = NutSumChoose(i) + NutNumCode(i)
                TotalNutAmount = TotalNutAmount + NutNumCode(i)
            Next

        End While

        drR.Close()
        ' The reader and connection are closed before the arithmetic, which needs only the local
        ' totals.
        MyConnR.Close()
        ' FoodAmount stays 0 when person is 0, and that 0 becomes the last entry of the returned
        ' list.
        If TotalFoodWeight > 0 Then FoodAmount = TotalNutrient / TotalFoodWeight


        If TotalNutAmount > 0 Then
            For i As Integer = 0 To NutSumChoose.Count - 1
                ' The same per-100 g scaling as in CalNutrientPerPerson, with the same guard for
                ' all-zero sums.
                NutSumChoose(i) = (NutSumChoose(i) * 100) / TotalNutrient
            Next
        End If

        ' Appended after the 24 nutrient values, so it is read at index 24. For example, 1000 g
        ' for 4 persons gives 250.
        NutSumChoose.Add(FoodAmount)
        ' If the recipe has no ingredient rows, the first 24 entries are all 0, and only the last
        ' one carries grams per person.
        Return NutSumChoose

    End Function

End Class
