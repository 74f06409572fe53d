' Keeps a shared list of checked dishes in step with the four checklists chkLBMainDish,
' chkLBDesert, chkLBFruit and chkLBDrink, exports nutrient or recipe tables to Excel, opens a help
' file and owner-draws two tab controls. Each checklist handler prunes its own per-category list,
' rebuilds aAllList from all four checklists, then strips the items unchecked in its own
' checklist. It then resets chkPrint to 0, shows the first page of TabControl3 and calls
' CalPrepare. btnPrintEvaluate reads chkPrint to choose which grid and heading to export, so any
' checklist change returns printing to Case 0.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Syncs aChkMainDish and aAllList with chkLBMainDish after a change, then recalculates through
    ''' CalPrepare; the other three checklist handlers follow the same steps for their own list.
    ''' </summary>
    Private Sub chkLBMainDish_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLBMainDish.SelectedIndexChanged
        Dim I As Integer
        Dim j As Integer
        ' Zero makes btnPrintEvaluate take its Case 0 branch and export the current set's
        ' nutrients from DataGridView3.
        chkPrint = 0
' A For loop fixes its upper bound on entry, so after RemoveAt the GoTo restarts the scan with the
' new Count. With [A,B,C] and B unchecked, j=1 removes B and the scan restarts over [A,C].
M:      For j = 0 To aChkMainDish.Count - 1
            For I = 0 To chkLBMainDish.Items.Count - 1
                ' Under Option Strict Off, = between two Object items is resolved at run time, so
                ' matching depends on the items' runtime types.
                If chkLBMainDish.Items(I) = aChkMainDish.Item(j) And chkLBMainDish.GetItemChecked(I) = False Then
                    aChkMainDish.RemoveAt(j)
                    GoTo M
                End If
            Next
        Next
        ' Adds every item checked in any of the four checklists to aAllList once, since Contains
        ' skips items already present. Items already in the list keep their position and new ones
        ' are appended in the order of these loops.
        For I = 0 To chkLBDesert.Items.Count - 1
            If chkLBDesert.GetItemChecked(I) = True And aAllList.Contains(chkLBDesert.Items(I)) = False Then
                aAllList.Add(chkLBDesert.Items(I))
            End If
        Next
        For I = 0 To chkLBFruit.Items.Count - 1
            If chkLBFruit.GetItemChecked(I) = True And aAllList.Contains(chkLBFruit.Items(I)) = False Then
                aAllList.Add(chkLBFruit.Items(I))
            End If
        Next
        For I = 0 To chkLBDrink.Items.Count - 1
            If chkLBDrink.GetItemChecked(I) = True And aAllList.Contains(chkLBDrink.Items(I)) = False Then
                aAllList.Add(chkLBDrink.Items(I))
            End If
        Next
        ' The handler's own checklist is scanned last, so items newly checked there end up at the
        ' end of aAllList.
        For I = 0 To chkLBMainDish.Items.Count - 1
            If chkLBMainDish.GetItemChecked(I) = True And aAllList.Contains(chkLBMainDish.Items(I)) = False Then
                aAllList.Add(chkLBMainDish.Items(I))
            End If
        Next
' Removes from aAllList only the items unchecked in chkLBMainDish. An item unchecked in another
' checklist stays until that checklist's own handler runs. The restart works as in the first loop.
M1:     For j = 0 To aAllList.Count - 1
            For I = 0 To chkLBMainDish.Items.Count - 1
                If chkLBMainDish.Items(I) = aAllList.Item(j) And chkLBMainDish.GetItemChecked(I) = False Then
                    aAllList.RemoveAt(j)
                    GoTo M1
                End If
            Next
        Next


        ' Brings the first page of TabControl3 to the front before CalPrepare recalculates.
        TabControl3.SelectedIndex = 0
        TabControl3.TabPages(0).Show()
        CalPrepare()

    End Sub

    ''' <summary>
    ''' Same sync as the main-dish handler, using aChkDesert and pruning aAllList by chkLBDesert.
    ''' </summary>
    Private Sub chkLBDesert_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLBDesert.SelectedIndexChanged
        Dim I As Integer
        Dim j As Integer
        chkPrint = 0
M:      For j = 0 To aChkDesert.Count - 1
            For I = 0 To chkLBDesert.Items.Count - 1
                If chkLBDesert.Items(I) = aChkDesert.Item(j) And chkLBDesert.GetItemChecked(I) = False Then
                    aChkDesert.RemoveAt(j)
                    GoTo M
                End If
            Next
        Next 'j
        For I = 0 To chkLBFruit.Items.Count - 1
            If chkLBFruit.GetItemChecked(I) = True And aAllList.Contains(chkLBFruit.Items(I)) = False Then
                aAllList.Add(chkLBFruit.Items(I))
            End If
        Next
        For I = 0 To chkLBDrink.Items.Count - 1
            If chkLBDrink.GetItemChecked(I) = True And aAllList.Contains(chkLBDrink.Items(I)) = False Then
                aAllList.Add(chkLBDrink.Items(I))
            End If
        Next
        For I = 0 To chkLBMainDish.Items.Count - 1
            If chkLBMainDish.GetItemChecked(I) = True And aAllList.Contains(chkLBMainDish.Items(I)) = False Then
                aAllList.Add(chkLBMainDish.Items(I))
            End If
        Next
        For I = 0 To chkLBDesert.Items.Count - 1
            If chkLBDesert.GetItemChecked(I) = True And aAllList.Contains(chkLBDesert.Items(I)) = False Then
                aAllList.Add(chkLBDesert.Items(I))
            End If
        Next
M1:     For j = 0 To aAllList.Count - 1
            For I = 0 To chkLBDesert.Items.Count - 1
                If chkLBDesert.Items(I) = aAllList.Item(j) And chkLBDesert.GetItemChecked(I) = False Then
                    aAllList.RemoveAt(j)
                    GoTo M1
                End If
            Next
        Next


        TabControl3.SelectedIndex = 0
        TabControl3.TabPages(0).Show()
        CalPrepare()
    End Sub

    ''' <summary>
    ''' Same sync as the main-dish handler, using aChkFruit and pruning aAllList by chkLBFruit.
    ''' </summary>
    Private Sub chkLBFruit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLBFruit.SelectedIndexChanged
        Dim I As Integer
        Dim j As Integer
        chkPrint = 0
M:      For j = 0 To aChkFruit.Count - 1
            For I = 0 To chkLBFruit.Items.Count - 1
                If chkLBFruit.Items(I) = aChkFruit.Item(j) And chkLBFruit.GetItemChecked(I) = False Then
                    aChkFruit.RemoveAt(j)
                    GoTo M
                End If
            Next
        Next 'j
        For I = 0 To chkLBDrink.Items.Count - 1
            If chkLBDrink.GetItemChecked(I) = True And aAllList.Contains(chkLBDrink.Items(I)) = False Then
                aAllList.Add(chkLBDrink.Items(I))
            End If
        Next
        For I = 0 To chkLBMainDish.Items.Count - 1
            If chkLBMainDish.GetItemChecked(I) = True And aAllList.Contains(chkLBMainDish.Items(I)) = False Then
                aAllList.Add(chkLBMainDish.Items(I))
            End If
        Next
        For I = 0 To chkLBDesert.Items.Count - 1
            If chkLBDesert.GetItemChecked(I) = True And aAllList.Contains(chkLBDesert.Items(I)) = False Then
                aAllList.Add(chkLBDesert.Items(I))
            End If
        Next
        For I = 0 To chkLBFruit.Items.Count - 1
            If chkLBFruit.GetItemChecked(I) = True And aAllList.Contains(chkLBFruit.Items(I)) = False Then
                aAllList.Add(chkLBFruit.Items(I))
            End If
        Next
M1:     For j = 0 To aAllList.Count - 1
            For I = 0 To chkLBFruit.Items.Count - 1
                If chkLBFruit.Items(I) = aAllList.Item(j) And chkLBFruit.GetItemChecked(I) = False Then
                    aAllList.RemoveAt(j)
                    GoTo M1
                End If
            Next
        Next

        TabControl3.SelectedIndex = 0
        TabControl3.TabPages(0).Show()
        CalPrepare()
    End Sub

    ''' <summary>
    ''' Same sync as the main-dish handler, using aChkDrink and pruning aAllList by chkLBDrink.
    ''' </summary>
    Private Sub chkLBDrink_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLBDrink.SelectedIndexChanged
        Dim I As Integer
        Dim j As Integer
        chkPrint = 0
M:      For j = 0 To aChkDrink.Count - 1
            For I = 0 To chkLBDrink.Items.Count - 1
                If chkLBDrink.Items(I) = aChkDrink.Item(j) And chkLBDrink.GetItemChecked(I) = False Then
                    aChkDrink.RemoveAt(j)
                    GoTo M
                End If
            Next
        Next 'j

        For I = 0 To chkLBMainDish.Items.Count - 1
            If chkLBMainDish.GetItemChecked(I) = True And aAllList.Contains(chkLBMainDish.Items(I)) = False Then
                aAllList.Add(chkLBMainDish.Items(I))
            End If
        Next
        For I = 0 To chkLBDesert.Items.Count - 1
            If chkLBDesert.GetItemChecked(I) = True And aAllList.Contains(chkLBDesert.Items(I)) = False Then
                aAllList.Add(chkLBDesert.Items(I))
            End If
        Next
        For I = 0 To chkLBFruit.Items.Count - 1
            If chkLBFruit.GetItemChecked(I) = True And aAllList.Contains(chkLBFruit.Items(I)) = False Then
                aAllList.Add(chkLBFruit.Items(I))
            End If
        Next
        For I = 0 To chkLBDrink.Items.Count - 1
            If chkLBDrink.GetItemChecked(I) = True And aAllList.Contains(chkLBDrink.Items(I)) = False Then
                aAllList.Add(chkLBDrink.Items(I))
            End If
        Next
M1:     For j = 0 To aAllList.Count - 1
            For I = 0 To chkLBDrink.Items.Count - 1
                If chkLBDrink.Items(I) = aAllList.Item(j) And chkLBDrink.GetItemChecked(I) = False Then
                    aAllList.RemoveAt(j)
                    GoTo M1
                End If
            Next
        Next

        TabControl3.SelectedIndex = 0
        TabControl3.TabPages(0).Show()
        CalPrepare()
    End Sub

    ''' <summary>
    ''' Builds a heading and passes a grid's DataSource to ExportToExcelPrepare. chkPrint picks the
    ''' grid and heading style, and lblSelectedDate supplies the month and year shown in the
    ''' heading.
    ''' </summary>
    Private Sub btnPrintEvaluate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintEvaluate.Click
        Dim i As Integer
        Dim j As Integer
        Dim year As Integer
        Dim aStr() As String
        Dim arrMonth() As String = New String(11) {"มกราคม", "กุมภาพันธ์", "มีนาคม", "เมษายน", "พฤษภาคม", "มิถุนายน", "กรกฎาคม", "สิงหาคม", "กันยายน", "ตุลาคม", "พฤศจิกายน", "ธันวาคม"}
        ' The label is split on "/" and read as day/month/year, so it needs at least three parts.
        ' For "15/3/2024", j becomes 2, which indexes the third name in arrMonth.
        aStr = lblSelectedDate.Text.Split("/"c)
        j = CInt(aStr(1)) - 1
        year = CInt(aStr(2))
        ' Years below 2501 are taken as Gregorian and moved to the Buddhist Era by adding 543, so
        ' 2024 becomes 2567. Larger years are used as they are.
        If year < 2501 Then year += 543
        Dim sHead As String
        sHead = ""
        ' Joins the checked items of all four checklists in a fixed order (main dish, dessert,
        ' fruit, drink), each followed by "+".
        If chkLBMainDish.CheckedItems.Count > 0 Then
            For i = 0 To chkLBMainDish.Items.Count - 1
                If chkLBMainDish.GetItemChecked(i) = True Then
                    sHead = sHead & chkLBMainDish.Items(i).ToString & "+"
                End If
            Next
        End If
        If chkLBDesert.CheckedItems.Count > 0 Then
            For i = 0 To chkLBDesert.Items.Count - 1
                If chkLBDesert.GetItemChecked(i) = True Then
                    sHead = sHead & chkLBDesert.Items(i).ToString & "+"
                End If
            Next
        End If
        If chkLBFruit.CheckedItems.Count > 0 Then
            For i = 0 To chkLBFruit.Items.Count - 1
                If chkLBFruit.GetItemChecked(i) = True Then
                    sHead = sHead & chkLBFruit.Items(i).ToString & "+"
                End If
            Next
        End If
        If chkLBDrink.CheckedItems.Count > 0 Then
            For i = 0 To chkLBDrink.Items.Count - 1
                If chkLBDrink.GetItemChecked(i) = True Then
                    sHead = sHead & chkLBDrink.Items(i).ToString & "+"
                End If
            Next
        End If
        ' Case 0 exports the nutrients of the current set, Case 1 exports period averages from
        ' DataGridView3, and Case 2 exports the recipe list from DataGridView8. Any other chkPrint
        ' value exports nothing.
        Select Case chkPrint
            Case 0
                If DataGridView3.DataSource Is Nothing Then
                    MsgBox("กรุณาเลือกสูตรอาหารเพื่อจัดเตรียมก่อนครับ")
                    Exit Sub
                End If
                ' Substring drops the trailing "+", so "A+B+" becomes "A+B" in the heading.
                sHead = "รายการสารอาหารของอาหารที่จัดเตรียมชุด " & sHead.Substring(0, sHead.Length - 1)
                lblSource.Text = "รายการสารอาหารที่นักเรียนได้รับต่อ 1 คน"
                ExportToExcelPrepare(DataGridView3.DataSource, sHead, "", lblSource.Text)
            Case 1
                If DataGridView3.DataSource Is Nothing Then
                    MsgBox("กรุณาเลือกสูตรอาหารที่จัดเตรียมไว้ก่อนครับ")
                    Exit Sub
                End If
                ' The radio buttons choose the heading. If none of the three is checked, sHead
                ' keeps the joined dish string, trailing "+" included.
                If radPerWeek3.Checked Then
                    sHead = "รายการค่าเฉลี่ยสารอาหารต่อสัปดาห์ที่ได้จัดเตรียมไว้แล้ว"
                ElseIf radPerWeek2.Checked Then
                    sHead = "รายการค่าเฉลี่ยสารอาหารต่อสัปดาห์ที่เลือกของเดือน" & arrMonth(j) & "  " & year.ToString
                ElseIf radPerMonth.Checked Then
                    sHead = "รายการค่าเฉลี่ยสารอาหารต่อเดือน" & arrMonth(j) & "  " & year.ToString
                End If
                lblSource.Text = "รายการสารอาหารที่นักเรียนได้รับต่อ 1 คน"
                ExportToExcelPrepare(DataGridView3.DataSource, sHead, "", lblSource.Text)
            Case 2
                If DataGridView8.DataSource Is Nothing Then
                    MsgBox("กรุณาเลือกสูตรอาหารที่จัดเตรียมไว้ก่อนครับ")
                    Exit Sub
                End If
                ' Sets a default heading, so Case 2 still has a title when none of the radio
                ' buttons is checked.
                sHead = "รายการสูตรอาหารที่จัดเตรียมไว้"
                If radPerWeek3.Checked Then
                    sHead = "รายการสูตรอาหารที่จัดเตรียมไว้แล้วต่อสัปดาห์"
                ElseIf radPerWeek2.Checked Then
                    sHead = "รายการสูตรอาหารที่จัดเตรียมไว้ต่อสัปดาห์ที่เลือกของเดือน" & arrMonth(j) & "  " & year.ToString
                ElseIf radPerMonth.Checked Then
                    sHead = "รายการสูตรอาหารที่จัดเตรียมไว้เดือน" & arrMonth(j) & "  " & year.ToString
                End If
                ' Clears lblSource so the recipe export carries no source line.
                lblSource.Text = ""
                ExportToExcelPrepare(DataGridView8.DataSource, sHead, "", lblSource.Text)
        End Select
    End Sub


    Private Sub mnuFoodPrebManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFoodPrebManual.Click
        ' Appends the help file name to the DBNameP folder prefix and turns backslashes into
        ' forward slashes. Process.Start then opens the file with the shell's default handler for
        ' its extension.
        FileName = DBNameP & "schoollunchmanagementsuggest.chm"
        FileName = FileName.Replace("\", "/")
        Process.Start(FileName)
    End Sub

    ''' <summary>
    ''' Owner-draws each tab of TabControl1 with a coloured background and centred white text.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim page As TabPage = TabControl1.TabPages(e.Index)
        Dim backBrush As SolidBrush
        Dim tabRect As Rectangle = TabControl1.GetTabRect(e.Index)
        backBrush = New SolidBrush(Color.Red)
        Dim sf As StringFormat
        Dim foreBrush As New SolidBrush(Color.White)
        sf = New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        ' For side tabs, the origin is moved to the tab's centre and rotated, 270 degrees for Left
        ' and 90 for Right, so the text runs along the tab.
        If TabControl1.Alignment = TabAlignment.Left Or TabControl1.Alignment = TabAlignment.Right Then
            Dim center As PointF
            Dim angle As Single = 90
            If TabControl1.Alignment = TabAlignment.Left Then
                angle = 270
            End If
            ' Integer division keeps the centre on whole pixels. A tab at (0,50) that is 30 wide
            ' and 100 high has its centre at (15,100).
            center = New PointF(tabRect.Left + tabRect.Width \ 2, tabRect.Top + tabRect.Height \ 2)
            e.Graphics.TranslateTransform(center.X, center.Y)
            e.Graphics.RotateTransform(angle)
            ' After rotation the width and height swap around the new origin. The example tab
            ' becomes (-50,-15,100,30).
            tabRect = New Rectangle(0 - tabRect.Height \ 2, 0 - tabRect.Width \ 2, tabRect.Height, tabRect.Width)
        End If
        ' Tabs 0 to 2 get their own colours, and any later tab keeps the red the brush was created
        ' with.
        Select Case e.Index
            Case 0
                backBrush.Color = Color.YellowGreen
            Case 1
                backBrush.Color = Color.BlueViolet
            Case 2
                backBrush.Color = Color.Green
        End Select
        e.Graphics.FillRectangle(backBrush, tabRect)
        e.Graphics.DrawString(page.Text, e.Font, foreBrush, tabRect, sf)
        ' Resetting the transform keeps this tab's rotation from carrying over to later drawing on
        ' the same Graphics.
        e.Graphics.ResetTransform()
        ' The brushes and StringFormat are created on each call, so they are disposed here to
        ' release their GDI+ resources.
        backBrush.Dispose()
        foreBrush.Dispose()
        sf.Dispose()
    End Sub

    ''' <summary>
    ''' Same drawing as TabControl1_DrawItem, applied to TabControl2's tabs.
    ''' </summary>
    Private Sub TabControl2_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl2.DrawItem
        Dim page As TabPage = TabControl2.TabPages(e.Index)
        Dim backBrush As SolidBrush
        Dim tabRect As Rectangle = TabControl2.GetTabRect(e.Index)
        backBrush = New SolidBrush(Color.Red)
        Dim sf As StringFormat
        Dim foreBrush As New SolidBrush(Color.White)
        sf = New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center
        If TabControl2.Alignment = TabAlignment.Left Or TabControl2.Alignment = TabAlignment.Right Then
            Dim center As PointF
            Dim angle As Single = 90
            If TabControl2.Alignment = TabAlignment.Left Then
                angle = 270
            End If
            center = New PointF(tabRect.Left + tabRect.Width \ 2, tabRect.Top + tabRect.Height \ 2)
            e.Graphics.TranslateTransform(center.X, center.Y)
            e.Graphics.RotateTransform(angle)
            tabRect = New Rectangle(0 - tabRect.Height \ 2, 0 - tabRect.Width \ 2, tabRect.Height, tabRect.Width)
        End If
        Select Case e.Index
            Case 0
                backBrush.Color = Color.YellowGreen
            Case 1
                backBrush.Color = Color.BlueViolet
            Case 2
                backBrush.Color = Color.Green
        End Select
        e.Graphics.FillRectangle(backBrush, tabRect)
        e.Graphics.DrawString(page.Text, e.Font, foreBrush, tabRect, sf)
        e.Graphics.ResetTransform()
        backBrush.Dispose()
        foreBrush.Dispose()
        sf.Dispose()
    End Sub

End Class
