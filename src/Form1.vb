' Declares the state of the main Windows Forms window: the controls it shows and the database and
' file handles its code shares. Most members are Friend WithEvents fields. Any method declared
' with a Handles clause on one of them is attached to whatever control the field currently holds,
' and reassigning the field moves those handlers to the new object. The numbered control families
' each run from 1 to 30 and are separate fields rather than arrays, so code that treats one as a
' set must name each field or look the controls up by name. Plain Dim fields are private to the
' class and keep their values across event handlers for the life of the form.
Imports Microsoft.Win32
Imports System.Net.ServicePoint
Imports Microsoft
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Drawing.Graphics
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Kept at class level so the current position it tracks over a bound list survives between
    ''' event handlers. It is Nothing until assigned, so any use of Position, Count or the move
    ''' operations must come after it is obtained from the form's BindingContext for a data source.
    ''' </summary>
    Dim cManager As CurrencyManager
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' RadioButtons that share one container behave as a single group: checking one unchecks the
    ''' others. CheckedChanged is raised for both the button that turns off and the one that turns
    ''' on, so handlers should test Checked before acting.
    ''' </summary>
    Friend WithEvents radPerMonth As System.Windows.Forms.RadioButton
    Friend WithEvents radPerWeek2 As System.Windows.Forms.RadioButton
    Friend WithEvents radPerWeek3 As System.Windows.Forms.RadioButton
    Friend WithEvents btnShowPrepFood As System.Windows.Forms.Button
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView8 As System.Windows.Forms.DataGridView
    Friend WithEvents btnCalFormula2Day As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Assigning Value outside MinDate..MaxDate raises ArgumentOutOfRangeException. Value also
    ''' carries a time of day, so comparisons meant to match whole days should use Value.Date.
    ''' </summary>
    Friend WithEvents dtpShowFormulaDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblShowFormulaDate As System.Windows.Forms.Label
    Friend WithEvents btnMeanPerWeek As System.Windows.Forms.Button

    ''' <summary>
    ''' Shared by every method of the form rather than created per call. Whoever opens it must close
    ''' it on every path, including after exceptions, or the connection stays held while the form is
    ''' open.
    ''' </summary>
    Dim MyConn As OleDbConnection
    ''' <summary>
    ''' Reused across methods, so its CommandText, Connection and Parameters hold whatever the last
    ''' caller set. A caller must reset all three before executing it.
    ''' </summary>
    Dim cmda As OleDbCommand
    ''' <summary>
    ''' While this reader is open it occupies its connection. It must be closed before the same
    ''' connection runs another command, and a reader left open from one handler blocks the next
    ''' one.
    ''' </summary>
    Dim dr As OleDbDataReader
    ''' <summary>
    ''' An Integer field starts at 0 and keeps whatever value the last handler stored, so any test
    ''' on it depends on the order in which handlers ran.
    ''' </summary>
    Dim chkPrint As Integer
    ''' <summary>
    ''' A MenuItem raises Click only when it belongs to a MainMenu or ContextMenu that is attached
    ''' to a form or control.
    ''' </summary>
    Friend WithEvents mnuFormulaManage As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' One of thirty ComboBoxes suffixed 1 to 30 and declared out of order. Only the suffix ties a
    ''' box to its position. When DropDownStyle permits typing, Text can hold a value that is not in
    ''' Items, so SelectedIndex can be -1 while Text is non-empty.
    ''' </summary>
    Friend WithEvents cmbF1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF15 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF14 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF13 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF9 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF2 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' txtU16 is declared apart from txtU1 to txtU15 and txtU17 to txtU30 further down, so the
    ''' series has thirty members even though the list skips 16 there.
    ''' </summary>
    Friend WithEvents txtU16 As System.Windows.Forms.TextBox
    Friend WithEvents cmbF16 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF24 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF23 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF22 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF21 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF20 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF19 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF18 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF17 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF29 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF28 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF27 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF26 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF25 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbF30 As System.Windows.Forms.ComboBox
    Friend WithEvents txtFSource As System.Windows.Forms.TextBox
    Friend WithEvents lblFoodSource As System.Windows.Forms.Label
    ''' <summary>
    ''' Thirty TextBoxes suffixed 1 to 30, declared from 16 and then 30 down to 1. Text is a String,
    ''' so any arithmetic on these values has to parse it first, and TryParse avoids an exception on
    ''' non-numeric entry.
    ''' </summary>
    Friend WithEvents txtUO16 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO30 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO29 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO28 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO27 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO26 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO25 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO24 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO23 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO22 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO21 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO20 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO19 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO18 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO17 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO15 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO14 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO13 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO12 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO11 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO10 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO9 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO8 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO7 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO6 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO5 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO4 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO3 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO2 As System.Windows.Forms.TextBox
    Friend WithEvents txtUO1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Same 1 to 30 numbering and declaration order as the txtUO series. If code walks both sets
    ''' together, they are only aligned by that shared suffix.
    ''' </summary>
    Friend WithEvents txtamntO16 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO30 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO29 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO28 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO27 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO26 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO25 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO24 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO23 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO22 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO21 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO20 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO19 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO18 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO17 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO15 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO14 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO13 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO12 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO11 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO10 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO9 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO8 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO7 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO6 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO5 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO4 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO3 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO2 As System.Windows.Forms.TextBox
    Friend WithEvents txtamntO1 As System.Windows.Forms.TextBox
    Friend WithEvents lblPRecord As System.Windows.Forms.Label
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents lblHigh As System.Windows.Forms.Label
    ''' <summary>
    ''' With ThreeState off, Checked fully reflects the box. If ThreeState is turned on, the
    ''' Indeterminate state also reports Checked as True, and only CheckState tells it apart.
    ''' </summary>
    Friend WithEvents chkChooseHigh As System.Windows.Forms.CheckBox
    Friend WithEvents lblToExcel As System.Windows.Forms.Label
    Friend WithEvents lblAmountbuy As System.Windows.Forms.Label
    ''' <summary>
    ''' A fifth 1-to-30 series, declared in runs of descending suffixes. Lookup by name through a
    ''' Controls collection only searches that collection's direct children, so boxes placed inside
    ''' a GroupBox or TabPage must be found through that container or with Controls.Find searching
    ''' all children.
    ''' </summary>
    Friend WithEvents cmbOU1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU13 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU9 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU19 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU18 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU17 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU16 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU15 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU14 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU20 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU27 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU26 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU25 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU24 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU23 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU22 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU21 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU30 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU29 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbOU28 As System.Windows.Forms.ComboBox
    Friend WithEvents lblSuggest As System.Windows.Forms.Label
    Friend WithEvents lblPrintEvaluate As System.Windows.Forms.Label
    Friend WithEvents btnPrintEvaluate As System.Windows.Forms.Button
    Friend WithEvents txtSuggestCorrect As System.Windows.Forms.TextBox
    Friend WithEvents lblEstimatePrice As System.Windows.Forms.Label
    Friend WithEvents radMeanPerPeriod As System.Windows.Forms.RadioButton
    Friend WithEvents radMeanPerWeek As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridView7 As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Non-visual components created for the form are added to this container so that disposing the
    ''' container disposes them together. It stays Nothing if no such component exists, so disposal
    ''' code must check for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage

    ''' <summary>
    ''' ShowDialog returns a DialogResult, and FileName is only meaningful when that result is OK.
    ''' On Cancel it keeps its previous value.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblFoodListing As System.Windows.Forms.Label
    Friend WithEvents lblDisplayRecipe As System.Windows.Forms.Label
    Friend WithEvents btnCalNutrient As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnFoodListing As System.Windows.Forms.Button
    Friend WithEvents txtSelect As System.Windows.Forms.TextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtPAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnWeekly As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grpWeek As System.Windows.Forms.GroupBox
    Friend WithEvents btnWkDelete As System.Windows.Forms.Button
    Friend WithEvents lblFoodNameE As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblFoodName As System.Windows.Forms.Label
    Friend WithEvents lblBuyKg As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblOthAmount As System.Windows.Forms.Label
    Friend WithEvents lblOthUnit As System.Windows.Forms.Label
    Friend WithEvents txtU1 As System.Windows.Forms.TextBox
    Friend WithEvents txtU2 As System.Windows.Forms.TextBox
    Friend WithEvents txtU3 As System.Windows.Forms.TextBox
    Friend WithEvents txtU4 As System.Windows.Forms.TextBox
    Friend WithEvents txtU5 As System.Windows.Forms.TextBox
    Friend WithEvents txtU6 As System.Windows.Forms.TextBox
    Friend WithEvents txtU7 As System.Windows.Forms.TextBox
    Friend WithEvents txtU8 As System.Windows.Forms.TextBox
    Friend WithEvents txtU9 As System.Windows.Forms.TextBox
    Friend WithEvents txtU10 As System.Windows.Forms.TextBox
    Friend WithEvents txtU11 As System.Windows.Forms.TextBox
    Friend WithEvents txtU12 As System.Windows.Forms.TextBox
    Friend WithEvents txtU13 As System.Windows.Forms.TextBox
    Friend WithEvents txtU14 As System.Windows.Forms.TextBox
    Friend WithEvents txtU15 As System.Windows.Forms.TextBox
    Friend WithEvents txtU17 As System.Windows.Forms.TextBox
    Friend WithEvents txtU18 As System.Windows.Forms.TextBox
    Friend WithEvents txtU19 As System.Windows.Forms.TextBox
    Friend WithEvents txtU20 As System.Windows.Forms.TextBox
    Friend WithEvents txtU21 As System.Windows.Forms.TextBox
    Friend WithEvents txtU22 As System.Windows.Forms.TextBox
    Friend WithEvents txtU23 As System.Windows.Forms.TextBox
    Friend WithEvents txtU24 As System.Windows.Forms.TextBox
    Friend WithEvents txtU25 As System.Windows.Forms.TextBox
    Friend WithEvents txtU26 As System.Windows.Forms.TextBox
    Friend WithEvents txtU27 As System.Windows.Forms.TextBox
    Friend WithEvents txtU28 As System.Windows.Forms.TextBox
    Friend WithEvents txtU29 As System.Windows.Forms.TextBox
    Friend WithEvents txtU30 As System.Windows.Forms.TextBox
    Friend WithEvents btnFEntrySave As System.Windows.Forms.Button
    Friend WithEvents txtFormula1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPNRead As System.Windows.Forms.Button
    Friend WithEvents btnFNext As System.Windows.Forms.Button
    Friend WithEvents btnFPrevious As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Value outside Minimum..Maximum raises ArgumentOutOfRangeException. With the default
    ''' range of 0 to 100, a step count larger than 100 must be scaled or Maximum raised before
    ''' updating.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents TxtNPerson As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    ''' <summary>
    ''' OverwritePrompt defaults to True, so choosing an existing file asks the user before
    ''' returning OK. The file itself is only written by the code that runs after the dialog
    ''' returns.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnSaveMark As System.Windows.Forms.Button
    ''' <summary>
    ''' The legacy menu type. It is shown only once assigned to the form's Menu property, and items
    ''' such as mnuNutrient1 and mnuExit are MenuItem objects inside it.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents mnuNutrient1 As System.Windows.Forms.MenuItem
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' A class-level String that starts as Nothing. It is separate from the dialogs' own FileName
    ''' properties, so it changes only where code assigns it.
    ''' </summary>
    Dim FileName As String
    ''' <summary>
    ''' A StreamReader keeps its file open until Close or Dispose is called. Because this one is a
    ''' field, it outlives any single method and must be closed explicitly once reading ends,
    ''' including when reading fails.
    ''' </summary>
    Dim sr As System.IO.StreamReader

#End Region

End Class
