' Shows one recipe on the form: a header row from the recipe table, then up to thirty ingredient
' rows from recipe_composition. The two navigation handlers pick the recipe with the smallest or
' largest recipe_code, fill the header controls and put the code into lblPRecord. They then call
' DisplayComposition, which reads that label as its query parameter, so the label must be set
' first. The handlers share the class-level MyConn, cmda and dr. Option Strict Off lets the IIf
' results, which are Object, be assigned straight to String and Integer targets.
Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient
Imports System.data.OleDb
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the ingredient rows of the recipe whose code is in lblPRecord.Text and spreads them
    ''' across the thirty numbered rows of controls, one row per record in reader order.
    ''' </summary>
    Private Sub DisplayComposition()
        Dim compConn As OleDbConnection
        Dim myCommand As OleDb.OleDbCommand
        Dim dr As OleDbDataReader
        Dim sqlstring As String

        ' Uses its own local connection and reader, so the class-level MyConn and dr used by the
        ' navigation handlers are left untouched.
        compConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" + DBNameA)
        compConn.Open()

        ' OLE DB matches parameters by position, not by name, so the single ? is bound to the one
        ' parameter added below whatever it is called.
        sqlstring = "select code,amount_gm,amount_oth,unit_oth,thai_name from recipe_composition" & " where recipe_code=?"
        myCommand = New OleDb.OleDbCommand(sqlstring, compConn)

        myCommand.Parameters.Add(New OleDb.OleDbParameter("RecipeCode", lblPRecord.Text))

        dr = myCommand.ExecuteReader()

        ' Each array has thirty slots, indexes 0 to 29, one per control row. The arrays follow the
        ' selected columns: strF holds code, strA amount_gm, strO amount_oth, strUO unit_oth and
        ' strName thai_name.
        Dim strF(29) As String
        Dim strA(29) As String
        Dim strO(29) As String
        Dim strUO(29) As String
        Dim strName(29) As String
        Dim CNT As Integer
        ' Pre-filling every slot with "" lets rows beyond the result clear the form. For example,
        ' a recipe with 3 ingredients fills slots 0 to 2, and rows 4 to 30 are then blanked
        ' instead of keeping the previous recipe's values.
        For CNT = 0 To 29
            strF(CNT) = ""
            strA(CNT) = ""
            strO(CNT) = ""
            strUO(CNT) = ""
            strName(CNT) = ""
        Next

        CNT = 0
        ' CNT is the next free slot, so the loop assumes a recipe has at most thirty composition
        ' rows.
        Do While (dr.Read())
            ' IIf evaluates both branches, but only the chosen one is kept. A DBNull column
            ' becomes "", and any other value is converted to String.
            strF(CNT) = IIf(dr.Item(0) Is DBNull.Value, "", dr.Item(0))
            strA(CNT) = IIf(dr.Item(1) Is DBNull.Value, "", dr.Item(1))
            strO(CNT) = IIf(dr.Item(2) Is DBNull.Value, "", dr.Item(2))
            strUO(CNT) = IIf(dr.Item(3) Is DBNull.Value, "", dr.Item(3))
            strName(CNT) = IIf(dr.Item(4) Is DBNull.Value, "", dr.Item(4))
            CNT = CNT + 1
        Loop
        dr.Close()

        ' The ingredient names go into the cmbF combo boxes by position: slot 0 to cmbF1 up to
        ' slot 29 to cmbF30.
        cmbF1.Text = strName(0)
        cmbF2.Text = strName(1)
        cmbF3.Text = strName(2)
        cmbF4.Text = strName(3)
        cmbF5.Text = strName(4)
        cmbF6.Text = strName(5)
        cmbF7.Text = strName(6)
        cmbF8.Text = strName(7)
        cmbF9.Text = strName(8)
        cmbF10.Text = strName(9)
        cmbF11.Text = strName(10)
        cmbF12.Text = strName(11)
        cmbF13.Text = strName(12)
        cmbF14.Text = strName(13)
        cmbF15.Text = strName(14)
        cmbF16.Text = strName(15)
        cmbF17.Text = strName(16)
        cmbF18.Text = strName(17)
        cmbF19.Text = strName(18)
        cmbF20.Text = strName(19)
        cmbF21.Text = strName(20)
        cmbF22.Text = strName(21)
        cmbF23.Text = strName(22)
        cmbF24.Text = strName(23)
        cmbF25.Text = strName(24)
        cmbF26.Text = strName(25)
        cmbF27.Text = strName(26)
        cmbF28.Text = strName(27)
        cmbF29.Text = strName(28)
        cmbF30.Text = strName(29)

        ' GetGram is called twice per row, once for the test and once for the value. A result of
        ' zero, including an empty slot, shows as a blank box; any other result is shown as text.
        txtamntO1.Text = IIf(GetGram(strA(0)) = 0, "", GetGram(strA(0)))
        txtamntO2.Text = IIf(GetGram(strA(1)) = 0, "", GetGram(strA(1)))
        txtamntO3.Text = IIf(GetGram(strA(2)) = 0, "", GetGram(strA(2)))
        txtamntO4.Text = IIf(GetGram(strA(3)) = 0, "", GetGram(strA(3)))
        txtamntO5.Text = IIf(GetGram(strA(4)) = 0, "", GetGram(strA(4)))
        txtamntO6.Text = IIf(GetGram(strA(5)) = 0, "", GetGram(strA(5)))
        txtamntO7.Text = IIf(GetGram(strA(6)) = 0, "", GetGram(strA(6)))
        txtamntO8.Text = IIf(GetGram(strA(7)) = 0, "", GetGram(strA(7)))
        txtamntO9.Text = IIf(GetGram(strA(8)) = 0, "", GetGram(strA(8)))
        txtamntO10.Text = IIf(GetGram(strA(9)) = 0, "", GetGram(strA(9)))
        txtamntO11.Text = IIf(GetGram(strA(10)) = 0, "", GetGram(strA(10)))
        txtamntO12.Text = IIf(GetGram(strA(11)) = 0, "", GetGram(strA(11)))
        txtamntO13.Text = IIf(GetGram(strA(12)) = 0, "", GetGram(strA(12)))
        txtamntO14.Text = IIf(GetGram(strA(13)) = 0, "", GetGram(strA(13)))
        txtamntO15.Text = IIf(GetGram(strA(14)) = 0, "", GetGram(strA(14)))
        txtamntO16.Text = IIf(GetGram(strA(15)) = 0, "", GetGram(strA(15)))
        txtamntO17.Text = IIf(GetGram(strA(16)) = 0, "", GetGram(strA(16)))
        txtamntO18.Text = IIf(GetGram(strA(17)) = 0, "", GetGram(strA(17)))
        txtamntO19.Text = IIf(GetGram(strA(18)) = 0, "", GetGram(strA(18)))
        txtamntO20.Text = IIf(GetGram(strA(19)) = 0, "", GetGram(strA(19)))
        txtamntO21.Text = IIf(GetGram(strA(20)) = 0, "", GetGram(strA(20)))
        txtamntO22.Text = IIf(GetGram(strA(21)) = 0, "", GetGram(strA(21)))
        txtamntO23.Text = IIf(GetGram(strA(22)) = 0, "", GetGram(strA(22)))
        txtamntO24.Text = IIf(GetGram(strA(23)) = 0, "", GetGram(strA(23)))
        txtamntO25.Text = IIf(GetGram(strA(24)) = 0, "", GetGram(strA(24)))
        txtamntO26.Text = IIf(GetGram(strA(25)) = 0, "", GetGram(strA(25)))
        txtamntO27.Text = IIf(GetGram(strA(26)) = 0, "", GetGram(strA(26)))
        txtamntO28.Text = IIf(GetGram(strA(27)) = 0, "", GetGram(strA(27)))
        txtamntO29.Text = IIf(GetGram(strA(28)) = 0, "", GetGram(strA(28)))
        txtamntO30.Text = IIf(GetGram(strA(29)) = 0, "", GetGram(strA(29)))

        ' The txtU boxes are filled from the same amount_gm slots, through GetKg, and also show a
        ' zero result as blank.
        txtU1.Text = IIf(GetKg(strA(0)) = 0, "", GetKg(strA(0)))
        txtU2.Text = IIf(GetKg(strA(1)) = 0, "", GetKg(strA(1)))
        txtU3.Text = IIf(GetKg(strA(2)) = 0, "", GetKg(strA(2)))
        txtU4.Text = IIf(GetKg(strA(3)) = 0, "", GetKg(strA(3)))
        txtU5.Text = IIf(GetKg(strA(4)) = 0, "", GetKg(strA(4)))
        txtU6.Text = IIf(GetKg(strA(5)) = 0, "", GetKg(strA(5)))
        txtU7.Text = IIf(GetKg(strA(6)) = 0, "", GetKg(strA(6)))
        txtU8.Text = IIf(GetKg(strA(7)) = 0, "", GetKg(strA(7)))
        txtU9.Text = IIf(GetKg(strA(8)) = 0, "", GetKg(strA(8)))
        txtU10.Text = IIf(GetKg(strA(9)) = 0, "", GetKg(strA(9)))
        txtU11.Text = IIf(GetKg(strA(10)) = 0, "", GetKg(strA(10)))
        txtU12.Text = IIf(GetKg(strA(11)) = 0, "", GetKg(strA(11)))
        txtU13.Text = IIf(GetKg(strA(12)) = 0, "", GetKg(strA(12)))
        txtU14.Text = IIf(GetKg(strA(13)) = 0, "", GetKg(strA(13)))
        txtU15.Text = IIf(GetKg(strA(14)) = 0, "", GetKg(strA(14)))
        txtU16.Text = IIf(GetKg(strA(15)) = 0, "", GetKg(strA(15)))
        txtU17.Text = IIf(GetKg(strA(16)) = 0, "", GetKg(strA(16)))
        txtU18.Text = IIf(GetKg(strA(17)) = 0, "", GetKg(strA(17)))
        txtU19.Text = IIf(GetKg(strA(18)) = 0, "", GetKg(strA(18)))
        txtU20.Text = IIf(GetKg(strA(19)) = 0, "", GetKg(strA(19)))
        txtU21.Text = IIf(GetKg(strA(20)) = 0, "", GetKg(strA(20)))
        txtU22.Text = IIf(GetKg(strA(21)) = 0, "", GetKg(strA(21)))
        txtU23.Text = IIf(GetKg(strA(22)) = 0, "", GetKg(strA(22)))
        txtU24.Text = IIf(GetKg(strA(23)) = 0, "", GetKg(strA(23)))
        txtU25.Text = IIf(GetKg(strA(24)) = 0, "", GetKg(strA(24)))
        txtU26.Text = IIf(GetKg(strA(25)) = 0, "", GetKg(strA(25)))
        txtU27.Text = IIf(GetKg(strA(26)) = 0, "", GetKg(strA(26)))
        txtU28.Text = IIf(GetKg(strA(27)) = 0, "", GetKg(strA(27)))
        txtU29.Text = IIf(GetKg(strA(28)) = 0, "", GetKg(strA(28)))
        txtU30.Text = IIf(GetKg(strA(29)) = 0, "", GetKg(strA(29)))


        ' Only a value that trims to exactly "0" is hidden. For example, " 0 " becomes blank,
        ' while "0.0" or "00" are shown unchanged.
        txtUO1.Text = IIf(strO(0).Trim = "0", "", strO(0))
        txtUO2.Text = IIf(strO(1).Trim = "0", "", strO(1))
        txtUO3.Text = IIf(strO(2).Trim = "0", "", strO(2))
        txtUO4.Text = IIf(strO(3).Trim = "0", "", strO(3))
        txtUO5.Text = IIf(strO(4).Trim = "0", "", strO(4))
        txtUO6.Text = IIf(strO(5).Trim = "0", "", strO(5))
        txtUO7.Text = IIf(strO(6).Trim = "0", "", strO(6))
        txtUO8.Text = IIf(strO(7).Trim = "0", "", strO(7))
        txtUO9.Text = IIf(strO(8).Trim = "0", "", strO(8))
        txtUO10.Text = IIf(strO(9).Trim = "0", "", strO(9))
        txtUO11.Text = IIf(strO(10).Trim = "0", "", strO(10))
        txtUO12.Text = IIf(strO(11).Trim = "0", "", strO(11))
        txtUO13.Text = IIf(strO(12).Trim = "0", "", strO(12))
        txtUO14.Text = IIf(strO(13).Trim = "0", "", strO(13))
        txtUO15.Text = IIf(strO(14).Trim = "0", "", strO(14))
        txtUO16.Text = IIf(strO(15).Trim = "0", "", strO(15))
        txtUO17.Text = IIf(strO(16).Trim = "0", "", strO(16))
        txtUO18.Text = IIf(strO(17).Trim = "0", "", strO(17))
        txtUO19.Text = IIf(strO(18).Trim = "0", "", strO(18))
        txtUO20.Text = IIf(strO(19).Trim = "0", "", strO(19))
        txtUO21.Text = IIf(strO(20).Trim = "0", "", strO(20))
        txtUO22.Text = IIf(strO(21).Trim = "0", "", strO(21))
        txtUO23.Text = IIf(strO(22).Trim = "0", "", strO(22))
        txtUO24.Text = IIf(strO(23).Trim = "0", "", strO(23))
        txtUO25.Text = IIf(strO(24).Trim = "0", "", strO(24))
        txtUO26.Text = IIf(strO(25).Trim = "0", "", strO(25))
        txtUO27.Text = IIf(strO(26).Trim = "0", "", strO(26))
        txtUO28.Text = IIf(strO(27).Trim = "0", "", strO(27))
        txtUO29.Text = IIf(strO(28).Trim = "0", "", strO(28))
        txtUO30.Text = IIf(strO(29).Trim = "0", "", strO(29))

        ' The unit text from unit_oth is copied as read, with no zero test.
        cmbOU1.Text = strUO(0)
        cmbOU2.Text = strUO(1)
        cmbOU3.Text = strUO(2)
        cmbOU4.Text = strUO(3)
        cmbOU5.Text = strUO(4)
        cmbOU6.Text = strUO(5)
        cmbOU7.Text = strUO(6)
        cmbOU8.Text = strUO(7)
        cmbOU9.Text = strUO(8)
        cmbOU10.Text = strUO(9)
        cmbOU11.Text = strUO(10)
        cmbOU12.Text = strUO(11)
        cmbOU13.Text = strUO(12)
        cmbOU14.Text = strUO(13)
        cmbOU15.Text = strUO(14)
        cmbOU16.Text = strUO(15)
        cmbOU17.Text = strUO(16)
        cmbOU18.Text = strUO(17)
        cmbOU19.Text = strUO(18)
        cmbOU20.Text = strUO(19)
        cmbOU21.Text = strUO(20)
        cmbOU22.Text = strUO(21)
        cmbOU23.Text = strUO(22)
        cmbOU24.Text = strUO(23)
        cmbOU25.Text = strUO(24)
        cmbOU26.Text = strUO(25)
        cmbOU27.Text = strUO(26)
        cmbOU28.Text = strUO(27)
        cmbOU29.Text = strUO(28)
        cmbOU30.Text = strUO(29)

        ' The code column goes into the txtFN boxes, so the same index ties each code to its name,
        ' amounts and unit in the matching row.
        txtFN1.Text = strF(0)
        txtFN2.Text = strF(1)
        txtFN3.Text = strF(2)
        txtFN4.Text = strF(3)
        txtFN5.Text = strF(4)
        txtFN6.Text = strF(5)
        txtFN7.Text = strF(6)
        txtFN8.Text = strF(7)
        txtFN9.Text = strF(8)
        txtFN10.Text = strF(9)
        txtFN11.Text = strF(10)
        txtFN12.Text = strF(11)
        txtFN13.Text = strF(12)
        txtFN14.Text = strF(13)
        txtFN15.Text = strF(14)
        txtFN16.Text = strF(15)
        txtFN17.Text = strF(16)
        txtFN18.Text = strF(17)
        txtFN19.Text = strF(18)
        txtFN20.Text = strF(19)
        txtFN21.Text = strF(20)
        txtFN22.Text = strF(21)
        txtFN23.Text = strF(22)
        txtFN24.Text = strF(23)
        txtFN25.Text = strF(24)
        txtFN26.Text = strF(25)
        txtFN27.Text = strF(26)
        txtFN28.Text = strF(27)
        txtFN29.Text = strF(28)
        txtFN30.Text = strF(29)
        compConn.Close()
    End Sub


    ''' <summary>
    ''' Shows the recipe whose recipe_code equals the smallest value in the recipe table, as ordered
    ''' by that column's own type.
    ''' </summary>
    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        ' Assigns the shared class-level connection that the btnLast handler also reuses.
        MyConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" + DBNameA)

        MyConn.Open()

        Dim recipeType As Integer
        Dim SQLstr As String
        SQLstr = "select recipe_name,recipe_code,person,project,recipe_type from recipe where recipe_code=(select min(recipe_code) from recipe)"
        cmda = New OleDb.OleDbCommand(SQLstr, MyConn)

        dr = cmda.ExecuteReader()
        ' Resetting to 0 means an empty table or a NULL recipe_type both lead to the blank food
        ' type below.
        recipeType = 0
        ' If no row comes back, the text boxes and lblPRecord keep their earlier values, so
        ' DisplayComposition reloads the composition of whatever code was already in the label.
        Do While (dr.Read())
            txtFormula1.Text = dr(0).ToString
            lblPRecord.Text = dr(1).ToString
            TxtNPerson.Text = dr(2).ToString
            txtFSource.Text = dr(3).ToString
            ' A NULL recipe_type becomes 0; any other value is converted to Integer under Option
            ' Strict Off.
            recipeType = IIf(dr.Item(4) Is DBNull.Value, 0, dr.Item(4))
        Loop
        dr.Close()

        ' Closed here because DisplayComposition opens a separate connection of its own.
        MyConn.Close()

        ' Codes 1 to 4 each select one of four fixed captions. There is no Case Else, so a code
        ' such as 5 leaves cmbFoodTypeE showing whatever text it had before.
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

        ' Must run after lblPRecord has been set above, since DisplayComposition takes its recipe
        ' code from that label.
        DisplayComposition()

    End Sub

    ''' <summary>
    ''' Works the same way as btnFirst_Click, but picks the recipe with the largest recipe_code
    ''' through the max subquery.
    ''' </summary>
    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        MyConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; JET OLEDB:Database password=YOUR_DB_PASSWORD;Data Source=" + DBNameA)

        MyConn.Open()

        Dim recipeType As Integer
        Dim SQLstr As String
        SQLstr = "select recipe_name,recipe_code,person,project,recipe_type from recipe where recipe_code=(select max(recipe_code) from recipe)"
        cmda = New OleDb.OleDbCommand(SQLstr, MyConn)

        dr = cmda.ExecuteReader()

        ' As in btnFirst_Click, starting from 0 makes a missing row or a NULL type clear the
        ' food-type box.
        recipeType = 0
        Do While (dr.Read())
            txtFormula1.Text = dr(0).ToString
            lblPRecord.Text = dr(1).ToString
            TxtNPerson.Text = dr(2).ToString
            txtFSource.Text = dr(3).ToString
            recipeType = IIf(dr.Item(4) Is DBNull.Value, 0, dr.Item(4))
        Loop
        dr.Close()

        MyConn.Close()

        ' The code-to-caption mapping is repeated from btnFirst_Click, so a change to the captions
        ' has to be made in both handlers.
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

        ' Refreshes the ingredient rows for the code just placed in lblPRecord.
        DisplayComposition()

    End Sub

End Class
