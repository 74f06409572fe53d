Imports System.Collections.Generic
Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports food_management

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the main window on a fresh database made from the shipped schema, answers the message
''' boxes it shows, and raises the key and cell events that a user's input would.
''' </summary>
Module Ui
    Public Messages As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Private WithEvents boxes As Timer

    Public Function Open() As Form1
        Dim db As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mdb")
        Run(db, File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "food_recipe.sql")))
        Dim form As New Form1
        GetType(Form1).GetField("DBNameA", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, db)
        Messages.Clear()
        Answer = DialogResult.OK
        boxes = New Timer With {.Interval = 100, .Enabled = True}
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Private Sub boxes_Tick(sender As Object, e As EventArgs) Handles boxes.Tick
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.DialogResult = Answer
                Exit For
            End If
        Next
    End Sub

    Public Sub Run(db As String, sql As String)
        Using conn As New SqliteConnection("Data Source=" & db & ";Journal Mode=WAL")
            conn.Open()
            Using cmd As New SqliteCommand(sql, conn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Public Function Query(form As Form1, sql As String) As List(Of Object())
        Dim rows As New List(Of Object())
        Using conn As New SqliteConnection("Data Source=" & Db(form) & ";Journal Mode=WAL")
            conn.Open()
            Using cmd As New SqliteCommand(sql, conn), r As SqliteDataReader = cmd.ExecuteReader()
                While r.Read()
                    Dim row(r.FieldCount - 1) As Object
                    r.GetValues(row)
                    rows.Add(row)
                End While
            End Using
        End Using
        Return rows
    End Function

    Public Function Db(form As Form1) As String
        Return CStr(GetType(Form1).GetField("DBNameA", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form))
    End Function

    ''' <summary>Brings a tab forward, so that its buttons take clicks.</summary>
    Public Sub Tab(form As Form1, index As Integer)
        form.TabControl1.SelectedIndex = index
        Application.DoEvents()
    End Sub

    ''' <summary>Raises the KeyPress event of a control as typing ch into it does.</summary>
    Public Sub Press(control As Control, ch As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {New KeyPressEventArgs(ch)})
    End Sub
End Module

''' <summary>Types recipes into the recipe-entry tab as a user does.</summary>
Module Entry
    Public Function Field(form As Form1, name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    ''' <summary>Fills the header and one row per "food:grams" pair, then saves.</summary>
    Public Sub Save(form As Form1, name As String, persons As Integer, type As String, ParamArray rows As String())
        Ui.Tab(form, 2)
        form.txtFormula1.Text = name
        form.TxtNPerson.Text = persons.ToString()
        form.txtFSource.Text = "โรงเรียนทดสอบ"
        form.cmbFoodTypeE.Text = type
        For i As Integer = 0 To rows.Length - 1
            Dim part() As String = rows(i).Split(":"c)
            CType(Field(form, "cmbF" & (i + 1)), ComboBox).SelectedItem = part(0)
            Field(form, "txtamntO" & (i + 1)).Text = part(1)
        Next
        form.btnFEntrySave.PerformClick()
    End Sub

    ''' <summary>Lists every recipe on the calculate tab, which also fills the four dish lists.</summary>
    Public Sub List(form As Form1)
        Ui.Tab(form, 0)
        form.txtSelect.Text = "*"
        form.btnFoodListing.PerformClick()
    End Sub

    '''<summary>Clicks a recipe's name in the list on the calculate tab.</summary>
    Public Sub Pick(form As Form1, recipe As String)
        Dim row As Integer = form.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = recipe).Index
        form.DataGridView1.CurrentCell = form.DataGridView1.Rows(row).Cells(0)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.Instance Or BindingFlags.NonPublic).
            Invoke(form.DataGridView1, {New DataGridViewCellEventArgs(0, row)})
    End Sub

    ''' <summary>Ticks exactly the named dishes on the evaluation tab, as clicks on the lists do.</summary>
    Public Sub Tick(form As Form1, ParamArray dishes As String())
        Ui.Tab(form, 1)
        For Each list As CheckedListBox In {form.chkLBMainDish, form.chkLBDesert, form.chkLBFruit, form.chkLBDrink}
            For i As Integer = 0 To list.Items.Count - 1
                If list.GetItemChecked(i) <> dishes.Contains(CStr(list.Items(i))) Then
                    list.SetItemChecked(i, Not list.GetItemChecked(i))
                    list.SelectedIndex = -1
                    list.SelectedIndex = i
                End If
            Next
        Next
    End Sub

    ''' <summary>Saves the named dishes as the menu of a day.</summary>
    Public Sub Menu(form As Form1, day As Date, ParamArray dishes As String())
        Tick(form, dishes)
        form.DateTimePicker1.Value = day
        form.btnWkSave.PerformClick()
    End Sub
End Module

''' <summary>Reads the newest workbook that the Excel stand-in wrote, one array of cells a row.</summary>
Module Exported
    Public Function Rows() As String()()
        Dim newest = New IO.DirectoryInfo(IO.Path.GetTempPath()).GetFiles("Book*.txt").OrderBy(Function(f) f.LastWriteTimeUtc).Last()
        Return IO.File.ReadAllLines(newest.FullName).Select(Function(l) l.Split(ControlChars.Tab)).ToArray()
    End Function
End Module
