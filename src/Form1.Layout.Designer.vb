Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtpShowFormulaDate = New System.Windows.Forms.DateTimePicker()
        Me.lblShowFormulaDate = New System.Windows.Forms.Label()
        Me.btnCalFormula2Day = New System.Windows.Forms.Button()
        Me.btnCalNutrient = New System.Windows.Forms.Button()
        Me.txtPAmount = New System.Windows.Forms.TextBox()
        Me.lblToExcel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSaveMark = New System.Windows.Forms.Button()
        Me.lblAuthor = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblEstimatePrice = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lblSuggestion = New System.Windows.Forms.Label()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.txtSuggestCorrect = New System.Windows.Forms.TextBox()
        Me.btnUpdatePrice = New System.Windows.Forms.Button()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.lblSource = New System.Windows.Forms.Label()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.grpWeek = New System.Windows.Forms.GroupBox()
        Me.radMeanPerPeriod = New System.Windows.Forms.RadioButton()
        Me.radMeanPerWeek = New System.Windows.Forms.RadioButton()
        Me.cmbListDate2 = New System.Windows.Forms.ComboBox()
        Me.cmbListDate1 = New System.Windows.Forms.ComboBox()
        Me.btnWeekly = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnWkDelete = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtSelect = New System.Windows.Forms.TextBox()
        Me.btnFoodListing = New System.Windows.Forms.Button()
        Me.lblDisplayRecipe = New System.Windows.Forms.Label()
        Me.lblFoodListing = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnShowPrepFood = New System.Windows.Forms.Button()
        Me.radPerWeek3 = New System.Windows.Forms.RadioButton()
        Me.radPerMonth = New System.Windows.Forms.RadioButton()
        Me.radPerWeek2 = New System.Windows.Forms.RadioButton()
        Me.btnMeanPerWeek = New System.Windows.Forms.Button()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.DataGridView7 = New System.Windows.Forms.DataGridView()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.DataGridView8 = New System.Windows.Forms.DataGridView()
        Me.lblPrintEvaluate = New System.Windows.Forms.Label()
        Me.btnPrintEvaluate = New System.Windows.Forms.Button()
        Me.chkChooseHigh = New System.Windows.Forms.CheckBox()
        Me.lblHigh = New System.Windows.Forms.Label()
        Me.cmbSearchHiNutrient = New System.Windows.Forms.ComboBox()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.lblSelectedDate = New System.Windows.Forms.Label()
        Me.btnWkSave = New System.Windows.Forms.Button()
        Me.cmbFoodType = New System.Windows.Forms.ComboBox()
        Me.lblShowByType = New System.Windows.Forms.Label()
        Me.txtShowByType = New System.Windows.Forms.TextBox()
        Me.btnShowByType = New System.Windows.Forms.Button()
        Me.lblShowNutrientGet = New System.Windows.Forms.Label()
        Me.lblDrink = New System.Windows.Forms.Label()
        Me.lblFruit = New System.Windows.Forms.Label()
        Me.lblDesert = New System.Windows.Forms.Label()
        Me.lblMainDish = New System.Windows.Forms.Label()
        Me.chkLBDrink = New System.Windows.Forms.CheckedListBox()
        Me.chkLBFruit = New System.Windows.Forms.CheckedListBox()
        Me.chkLBDesert = New System.Windows.Forms.CheckedListBox()
        Me.chkLBMainDish = New System.Windows.Forms.CheckedListBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.lblSuggest = New System.Windows.Forms.Label()
        Me.lblAmountbuy = New System.Windows.Forms.Label()
        Me.cmbFoodTypeE = New System.Windows.Forms.ComboBox()
        Me.lblFoodTypeE = New System.Windows.Forms.Label()
        Me.lblBuyGm = New System.Windows.Forms.Label()
        Me.lblBuyInstruction = New System.Windows.Forms.Label()
        Me.lblPRecord = New System.Windows.Forms.Label()
        Me.txtFSource = New System.Windows.Forms.TextBox()
        Me.lblFoodSource = New System.Windows.Forms.Label()
        Me.TxtNPerson = New System.Windows.Forms.TextBox()
        Me.lblOthAmount = New System.Windows.Forms.Label()
        Me.lblOthUnit = New System.Windows.Forms.Label()
        Me.lblBuyKg = New System.Windows.Forms.Label()
        Me.lblFoodName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFormula1 = New System.Windows.Forms.TextBox()
        Me.lblFoodNameE = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbOU30 = New System.Windows.Forms.ComboBox()
        Me.cmbOU29 = New System.Windows.Forms.ComboBox()
        Me.cmbOU28 = New System.Windows.Forms.ComboBox()
        Me.cmbOU27 = New System.Windows.Forms.ComboBox()
        Me.cmbOU26 = New System.Windows.Forms.ComboBox()
        Me.cmbOU25 = New System.Windows.Forms.ComboBox()
        Me.cmbOU24 = New System.Windows.Forms.ComboBox()
        Me.cmbOU23 = New System.Windows.Forms.ComboBox()
        Me.cmbOU22 = New System.Windows.Forms.ComboBox()
        Me.cmbOU21 = New System.Windows.Forms.ComboBox()
        Me.cmbOU20 = New System.Windows.Forms.ComboBox()
        Me.cmbOU19 = New System.Windows.Forms.ComboBox()
        Me.cmbOU18 = New System.Windows.Forms.ComboBox()
        Me.cmbOU17 = New System.Windows.Forms.ComboBox()
        Me.cmbOU16 = New System.Windows.Forms.ComboBox()
        Me.cmbOU15 = New System.Windows.Forms.ComboBox()
        Me.cmbOU14 = New System.Windows.Forms.ComboBox()
        Me.cmbOU13 = New System.Windows.Forms.ComboBox()
        Me.cmbOU12 = New System.Windows.Forms.ComboBox()
        Me.cmbOU11 = New System.Windows.Forms.ComboBox()
        Me.cmbOU10 = New System.Windows.Forms.ComboBox()
        Me.cmbOU9 = New System.Windows.Forms.ComboBox()
        Me.cmbOU8 = New System.Windows.Forms.ComboBox()
        Me.cmbOU7 = New System.Windows.Forms.ComboBox()
        Me.cmbOU6 = New System.Windows.Forms.ComboBox()
        Me.cmbOU5 = New System.Windows.Forms.ComboBox()
        Me.cmbOU4 = New System.Windows.Forms.ComboBox()
        Me.cmbOU3 = New System.Windows.Forms.ComboBox()
        Me.cmbOU2 = New System.Windows.Forms.ComboBox()
        Me.cmbOU1 = New System.Windows.Forms.ComboBox()
        Me.lblSuggest2 = New System.Windows.Forms.Label()
        Me.btnShowNutrition = New System.Windows.Forms.Button()
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.txtU1 = New System.Windows.Forms.TextBox()
        Me.txtU2 = New System.Windows.Forms.TextBox()
        Me.txtU3 = New System.Windows.Forms.TextBox()
        Me.txtUO16 = New System.Windows.Forms.TextBox()
        Me.txtU4 = New System.Windows.Forms.TextBox()
        Me.cmbF30 = New System.Windows.Forms.ComboBox()
        Me.txtUO30 = New System.Windows.Forms.TextBox()
        Me.cmbF29 = New System.Windows.Forms.ComboBox()
        Me.txtU5 = New System.Windows.Forms.TextBox()
        Me.cmbF28 = New System.Windows.Forms.ComboBox()
        Me.txtUO29 = New System.Windows.Forms.TextBox()
        Me.cmbF27 = New System.Windows.Forms.ComboBox()
        Me.txtU6 = New System.Windows.Forms.TextBox()
        Me.cmbF26 = New System.Windows.Forms.ComboBox()
        Me.txtUO28 = New System.Windows.Forms.TextBox()
        Me.cmbF25 = New System.Windows.Forms.ComboBox()
        Me.txtU7 = New System.Windows.Forms.TextBox()
        Me.cmbF24 = New System.Windows.Forms.ComboBox()
        Me.txtUO27 = New System.Windows.Forms.TextBox()
        Me.cmbF23 = New System.Windows.Forms.ComboBox()
        Me.txtU8 = New System.Windows.Forms.TextBox()
        Me.cmbF22 = New System.Windows.Forms.ComboBox()
        Me.txtUO26 = New System.Windows.Forms.TextBox()
        Me.cmbF21 = New System.Windows.Forms.ComboBox()
        Me.txtU9 = New System.Windows.Forms.TextBox()
        Me.cmbF20 = New System.Windows.Forms.ComboBox()
        Me.txtUO25 = New System.Windows.Forms.TextBox()
        Me.cmbF19 = New System.Windows.Forms.ComboBox()
        Me.txtU10 = New System.Windows.Forms.TextBox()
        Me.cmbF18 = New System.Windows.Forms.ComboBox()
        Me.txtUO24 = New System.Windows.Forms.TextBox()
        Me.cmbF17 = New System.Windows.Forms.ComboBox()
        Me.txtU11 = New System.Windows.Forms.TextBox()
        Me.cmbF16 = New System.Windows.Forms.ComboBox()
        Me.txtUO23 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.cmbF15 = New System.Windows.Forms.ComboBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtU12 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cmbF14 = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtUO22 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.cmbF13 = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtUO21 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.cmbF12 = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtU13 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmbF11 = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtUO20 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.cmbF10 = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtU14 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.cmbF9 = New System.Windows.Forms.ComboBox()
        Me.txtUO19 = New System.Windows.Forms.TextBox()
        Me.cmbF8 = New System.Windows.Forms.ComboBox()
        Me.txtU15 = New System.Windows.Forms.TextBox()
        Me.cmbF7 = New System.Windows.Forms.ComboBox()
        Me.txtUO18 = New System.Windows.Forms.TextBox()
        Me.cmbF6 = New System.Windows.Forms.ComboBox()
        Me.txtU16 = New System.Windows.Forms.TextBox()
        Me.cmbF5 = New System.Windows.Forms.ComboBox()
        Me.txtUO17 = New System.Windows.Forms.TextBox()
        Me.cmbF4 = New System.Windows.Forms.ComboBox()
        Me.txtU17 = New System.Windows.Forms.TextBox()
        Me.cmbF3 = New System.Windows.Forms.ComboBox()
        Me.txtUO15 = New System.Windows.Forms.TextBox()
        Me.cmbF2 = New System.Windows.Forms.ComboBox()
        Me.txtU18 = New System.Windows.Forms.TextBox()
        Me.cmbF1 = New System.Windows.Forms.ComboBox()
        Me.txtUO14 = New System.Windows.Forms.TextBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.txtU19 = New System.Windows.Forms.TextBox()
        Me.txtU20 = New System.Windows.Forms.TextBox()
        Me.txtUO13 = New System.Windows.Forms.TextBox()
        Me.btnFEntrySave = New System.Windows.Forms.Button()
        Me.txtU21 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClearForm = New System.Windows.Forms.Button()
        Me.btnFirst = New System.Windows.Forms.Button()
        Me.btnLast = New System.Windows.Forms.Button()
        Me.btnFPrevious = New System.Windows.Forms.Button()
        Me.btnFNext = New System.Windows.Forms.Button()
        Me.btnPNRead = New System.Windows.Forms.Button()
        Me.txtUO12 = New System.Windows.Forms.TextBox()
        Me.txtU22 = New System.Windows.Forms.TextBox()
        Me.txtUO11 = New System.Windows.Forms.TextBox()
        Me.txtU23 = New System.Windows.Forms.TextBox()
        Me.txtUO10 = New System.Windows.Forms.TextBox()
        Me.txtU24 = New System.Windows.Forms.TextBox()
        Me.txtUO9 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtU25 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtUO8 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtU26 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtUO7 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtU27 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtUO6 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtUO5 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtU28 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtUO4 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtU29 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtUO3 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtU30 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtUO2 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtamntO8 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtUO1 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtamntO1 = New System.Windows.Forms.TextBox()
        Me.txtamntO2 = New System.Windows.Forms.TextBox()
        Me.txtamntO16 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtamntO3 = New System.Windows.Forms.TextBox()
        Me.txtamntO30 = New System.Windows.Forms.TextBox()
        Me.txtamntO4 = New System.Windows.Forms.TextBox()
        Me.txtamntO29 = New System.Windows.Forms.TextBox()
        Me.txtamntO5 = New System.Windows.Forms.TextBox()
        Me.txtamntO28 = New System.Windows.Forms.TextBox()
        Me.txtamntO6 = New System.Windows.Forms.TextBox()
        Me.txtamntO27 = New System.Windows.Forms.TextBox()
        Me.txtamntO7 = New System.Windows.Forms.TextBox()
        Me.txtamntO26 = New System.Windows.Forms.TextBox()
        Me.txtamntO9 = New System.Windows.Forms.TextBox()
        Me.txtamntO25 = New System.Windows.Forms.TextBox()
        Me.txtamntO10 = New System.Windows.Forms.TextBox()
        Me.txtamntO24 = New System.Windows.Forms.TextBox()
        Me.txtamntO23 = New System.Windows.Forms.TextBox()
        Me.txtamntO11 = New System.Windows.Forms.TextBox()
        Me.txtamntO22 = New System.Windows.Forms.TextBox()
        Me.txtamntO12 = New System.Windows.Forms.TextBox()
        Me.txtamntO21 = New System.Windows.Forms.TextBox()
        Me.txtamntO13 = New System.Windows.Forms.TextBox()
        Me.txtamntO20 = New System.Windows.Forms.TextBox()
        Me.txtamntO14 = New System.Windows.Forms.TextBox()
        Me.txtamntO19 = New System.Windows.Forms.TextBox()
        Me.txtamntO15 = New System.Windows.Forms.TextBox()
        Me.txtamntO18 = New System.Windows.Forms.TextBox()
        Me.txtamntO17 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtFN30 = New System.Windows.Forms.TextBox()
        Me.txtFN29 = New System.Windows.Forms.TextBox()
        Me.txtFN28 = New System.Windows.Forms.TextBox()
        Me.txtFN27 = New System.Windows.Forms.TextBox()
        Me.txtFN26 = New System.Windows.Forms.TextBox()
        Me.txtFN25 = New System.Windows.Forms.TextBox()
        Me.txtFN24 = New System.Windows.Forms.TextBox()
        Me.txtFN23 = New System.Windows.Forms.TextBox()
        Me.txtFN22 = New System.Windows.Forms.TextBox()
        Me.txtFN21 = New System.Windows.Forms.TextBox()
        Me.txtFN20 = New System.Windows.Forms.TextBox()
        Me.txtFN19 = New System.Windows.Forms.TextBox()
        Me.txtFN18 = New System.Windows.Forms.TextBox()
        Me.txtFN16 = New System.Windows.Forms.TextBox()
        Me.txtFN17 = New System.Windows.Forms.TextBox()
        Me.txtFN15 = New System.Windows.Forms.TextBox()
        Me.txtFN14 = New System.Windows.Forms.TextBox()
        Me.txtFN13 = New System.Windows.Forms.TextBox()
        Me.txtFN12 = New System.Windows.Forms.TextBox()
        Me.txtFN11 = New System.Windows.Forms.TextBox()
        Me.txtFN10 = New System.Windows.Forms.TextBox()
        Me.txtFN9 = New System.Windows.Forms.TextBox()
        Me.txtFN8 = New System.Windows.Forms.TextBox()
        Me.txtFN7 = New System.Windows.Forms.TextBox()
        Me.txtFN6 = New System.Windows.Forms.TextBox()
        Me.txtFN5 = New System.Windows.Forms.TextBox()
        Me.txtFN4 = New System.Windows.Forms.TextBox()
        Me.txtFN3 = New System.Windows.Forms.TextBox()
        Me.txtFN2 = New System.Windows.Forms.TextBox()
        Me.txtFN1 = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.mnuNutrient1 = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuFormulaManage = New System.Windows.Forms.MenuItem()
        Me.mnuCalFoodToExcel = New System.Windows.Forms.MenuItem()
        Me.mnuCalMarkToExcel = New System.Windows.Forms.MenuItem()
        Me.mnuListFoodItem = New System.Windows.Forms.MenuItem()
        Me.mnuShowMainDish = New System.Windows.Forms.MenuItem()
        Me.mnuShowDesert = New System.Windows.Forms.MenuItem()
        Me.mnuShowFruit = New System.Windows.Forms.MenuItem()
        Me.mnuShowDrink = New System.Windows.Forms.MenuItem()
        Me.mnuSuggestion = New System.Windows.Forms.MenuItem()
        Me.mnuFoodPrebManual = New System.Windows.Forms.MenuItem()
        Me.mnuDescribe = New System.Windows.Forms.MenuItem()
        Me.mnuHowtoUseShort = New System.Windows.Forms.MenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWeek.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1014, 607)
        Me.TabControl1.TabIndex = 2
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.lblAuthor)
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.Controls.Add(Me.lblSource)
        Me.TabPage3.Controls.Add(Me.DataGridView1)
        Me.TabPage3.Controls.Add(Me.grpWeek)
        Me.TabPage3.Controls.Add(Me.txtSelect)
        Me.TabPage3.Controls.Add(Me.btnFoodListing)
        Me.TabPage3.Controls.Add(Me.lblDisplayRecipe)
        Me.TabPage3.Controls.Add(Me.lblFoodListing)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1006, 581)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "คำนวณสูตรอาหาร"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.LavenderBlush
        Me.GroupBox2.Controls.Add(Me.dtpShowFormulaDate)
        Me.GroupBox2.Controls.Add(Me.lblShowFormulaDate)
        Me.GroupBox2.Controls.Add(Me.btnCalFormula2Day)
        Me.GroupBox2.Controls.Add(Me.btnCalNutrient)
        Me.GroupBox2.Controls.Add(Me.txtPAmount)
        Me.GroupBox2.Controls.Add(Me.lblToExcel)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnSaveMark)
        Me.GroupBox2.Location = New System.Drawing.Point(557, 391)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(409, 110)
        Me.GroupBox2.TabIndex = 111
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "คำนวณค่าใช้จ่ายของวัตถุดิบที่ต้องซื้อตามจำนวนคนที่เลือก"
        '
        'dtpShowFormulaDate
        '
        Me.dtpShowFormulaDate.CustomFormat = "yyyy/MM/dd"
        Me.dtpShowFormulaDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpShowFormulaDate.Location = New System.Drawing.Point(379, 48)
        Me.dtpShowFormulaDate.Name = "dtpShowFormulaDate"
        Me.dtpShowFormulaDate.Size = New System.Drawing.Size(20, 20)
        Me.dtpShowFormulaDate.TabIndex = 125
        '
        'lblShowFormulaDate
        '
        Me.lblShowFormulaDate.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lblShowFormulaDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblShowFormulaDate.Location = New System.Drawing.Point(308, 51)
        Me.lblShowFormulaDate.Name = "lblShowFormulaDate"
        Me.lblShowFormulaDate.Size = New System.Drawing.Size(68, 15)
        Me.lblShowFormulaDate.TabIndex = 124
        Me.lblShowFormulaDate.Text = "วันที่เลือก"
        '
        'btnCalFormula2Day
        '
        Me.btnCalFormula2Day.AutoSize = True
        Me.btnCalFormula2Day.BackColor = System.Drawing.Color.BurlyWood
        Me.btnCalFormula2Day.Location = New System.Drawing.Point(144, 47)
        Me.btnCalFormula2Day.Name = "btnCalFormula2Day"
        Me.btnCalFormula2Day.Size = New System.Drawing.Size(163, 23)
        Me.btnCalFormula2Day.TabIndex = 111
        Me.btnCalFormula2Day.Text = "คำนวณตามสูตรที่จัดเตรียมวันที่"
        Me.btnCalFormula2Day.UseVisualStyleBackColor = False
        '
        'btnCalNutrient
        '
        Me.btnCalNutrient.AutoSize = True
        Me.btnCalNutrient.BackColor = System.Drawing.Color.MistyRose
        Me.btnCalNutrient.Location = New System.Drawing.Point(10, 48)
        Me.btnCalNutrient.Name = "btnCalNutrient"
        Me.btnCalNutrient.Size = New System.Drawing.Size(121, 23)
        Me.btnCalNutrient.TabIndex = 6
        Me.btnCalNutrient.Text = "คำนวณตามสูตรที่เลือก"
        Me.btnCalNutrient.UseVisualStyleBackColor = False
        '
        'txtPAmount
        '
        Me.txtPAmount.Location = New System.Drawing.Point(111, 19)
        Me.txtPAmount.Name = "txtPAmount"
        Me.txtPAmount.Size = New System.Drawing.Size(53, 20)
        Me.txtPAmount.TabIndex = 7
        '
        'lblToExcel
        '
        Me.lblToExcel.AutoSize = True
        Me.lblToExcel.BackColor = System.Drawing.Color.PeachPuff
        Me.lblToExcel.Location = New System.Drawing.Point(161, 80)
        Me.lblToExcel.Name = "lblToExcel"
        Me.lblToExcel.Size = New System.Drawing.Size(214, 13)
        Me.lblToExcel.TabIndex = 31
        Me.lblToExcel.Text = "เพื่อพิมพ์หรือจัดรูปแบบรายงานตามที่ต้องการ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(170, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "คน"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "ปริมาณอาหารสำหรับ"
        '
        'btnSaveMark
        '
        Me.btnSaveMark.AutoSize = True
        Me.btnSaveMark.Location = New System.Drawing.Point(9, 75)
        Me.btnSaveMark.Name = "btnSaveMark"
        Me.btnSaveMark.Size = New System.Drawing.Size(135, 23)
        Me.btnSaveMark.TabIndex = 25
        Me.btnSaveMark.Text = "ส่งผลการคำนวณไป excel"
        '
        'lblAuthor
        '
        Me.lblAuthor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAuthor.Location = New System.Drawing.Point(5, 513)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(414, 59)
        Me.lblAuthor.TabIndex = 110
        Me.lblAuthor.Text = "คณะผู้จัดทำ"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Location = New System.Drawing.Point(290, 32)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(653, 316)
        Me.TabControl2.TabIndex = 30
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lblEstimatePrice)
        Me.TabPage2.Controls.Add(Me.DataGridView2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(645, 290)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "ส่วนประกอบอาหาร"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblEstimatePrice
        '
        Me.lblEstimatePrice.BackColor = System.Drawing.Color.Lavender
        Me.lblEstimatePrice.Location = New System.Drawing.Point(3, 256)
        Me.lblEstimatePrice.Name = "lblEstimatePrice"
        Me.lblEstimatePrice.Size = New System.Drawing.Size(636, 31)
        Me.lblEstimatePrice.TabIndex = 28
        Me.lblEstimatePrice.Text = resources.GetString("lblEstimatePrice.Text")
        '
        'DataGridView2
        '
        Me.DataGridView2.AllowUserToAddRows = False
        Me.DataGridView2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView2.DefaultCellStyle = DataGridViewCellStyle29
        Me.DataGridView2.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.Size = New System.Drawing.Size(633, 247)
        Me.DataGridView2.TabIndex = 27
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.lblSuggestion)
        Me.TabPage5.Controls.Add(Me.DataGridView5)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(645, 290)
        Me.TabPage5.TabIndex = 1
        Me.TabPage5.Text = "ปริมาณสารอาหารที่ได้รับ"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'lblSuggestion
        '
        Me.lblSuggestion.AutoSize = True
        Me.lblSuggestion.BackColor = System.Drawing.Color.Plum
        Me.lblSuggestion.Location = New System.Drawing.Point(6, 3)
        Me.lblSuggestion.Name = "lblSuggestion"
        Me.lblSuggestion.Size = New System.Drawing.Size(201, 13)
        Me.lblSuggestion.TabIndex = 30
        Me.lblSuggestion.Text = "ปริมาณสารอาหารที่นักเรียนได้รับต่อ 1 คน"
        '
        'DataGridView5
        '
        Me.DataGridView5.AllowUserToAddRows = False
        Me.DataGridView5.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView5.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView5.Location = New System.Drawing.Point(6, 19)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.Size = New System.Drawing.Size(633, 265)
        Me.DataGridView5.TabIndex = 28
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.txtSuggestCorrect)
        Me.TabPage6.Controls.Add(Me.btnUpdatePrice)
        Me.TabPage6.Controls.Add(Me.DataGridView6)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(645, 290)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "ปรับปรุงราคาวัตถุดิบ"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'txtSuggestCorrect
        '
        Me.txtSuggestCorrect.BackColor = System.Drawing.Color.Linen
        Me.txtSuggestCorrect.Location = New System.Drawing.Point(111, 206)
        Me.txtSuggestCorrect.Multiline = True
        Me.txtSuggestCorrect.Name = "txtSuggestCorrect"
        Me.txtSuggestCorrect.Size = New System.Drawing.Size(531, 78)
        Me.txtSuggestCorrect.TabIndex = 30
        Me.txtSuggestCorrect.Text = resources.GetString("txtSuggestCorrect.Text")
        '
        'btnUpdatePrice
        '
        Me.btnUpdatePrice.AutoSize = True
        Me.btnUpdatePrice.BackColor = System.Drawing.Color.PaleGreen
        Me.btnUpdatePrice.Location = New System.Drawing.Point(23, 235)
        Me.btnUpdatePrice.Name = "btnUpdatePrice"
        Me.btnUpdatePrice.Size = New System.Drawing.Size(47, 23)
        Me.btnUpdatePrice.TabIndex = 29
        Me.btnUpdatePrice.Text = "บันทึก"
        Me.btnUpdatePrice.UseVisualStyleBackColor = False
        '
        'DataGridView6
        '
        Me.DataGridView6.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView6.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView6.Location = New System.Drawing.Point(6, 6)
        Me.DataGridView6.Name = "DataGridView6"
        Me.DataGridView6.Size = New System.Drawing.Size(636, 194)
        Me.DataGridView6.TabIndex = 28
        '
        'lblSource
        '
        Me.lblSource.AutoSize = True
        Me.lblSource.BackColor = System.Drawing.Color.PeachPuff
        Me.lblSource.Location = New System.Drawing.Point(291, 351)
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Size = New System.Drawing.Size(55, 13)
        Me.lblSource.TabIndex = 29
        Me.lblSource.Text = "แหล่งที่มา:"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView1.Location = New System.Drawing.Point(3, 32)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(278, 316)
        Me.DataGridView1.TabIndex = 26
        '
        'grpWeek
        '
        Me.grpWeek.Controls.Add(Me.radMeanPerPeriod)
        Me.grpWeek.Controls.Add(Me.radMeanPerWeek)
        Me.grpWeek.Controls.Add(Me.cmbListDate2)
        Me.grpWeek.Controls.Add(Me.cmbListDate1)
        Me.grpWeek.Controls.Add(Me.btnWeekly)
        Me.grpWeek.Controls.Add(Me.Label5)
        Me.grpWeek.Controls.Add(Me.btnWkDelete)
        Me.grpWeek.Controls.Add(Me.Label6)
        Me.grpWeek.Location = New System.Drawing.Point(7, 391)
        Me.grpWeek.Name = "grpWeek"
        Me.grpWeek.Size = New System.Drawing.Size(367, 98)
        Me.grpWeek.TabIndex = 20
        Me.grpWeek.TabStop = False
        Me.grpWeek.Text = "แสดงความถี่และสูตรอาหารที่เตรียมไว้"
        '
        'radMeanPerPeriod
        '
        Me.radMeanPerPeriod.AutoSize = True
        Me.radMeanPerPeriod.Location = New System.Drawing.Point(285, 18)
        Me.radMeanPerPeriod.Name = "radMeanPerPeriod"
        Me.radMeanPerPeriod.Size = New System.Drawing.Size(78, 17)
        Me.radMeanPerPeriod.TabIndex = 122
        Me.radMeanPerPeriod.Text = "ต่อช่วงเวลา"
        Me.radMeanPerPeriod.UseVisualStyleBackColor = True
        '
        'radMeanPerWeek
        '
        Me.radMeanPerWeek.Checked = True
        Me.radMeanPerWeek.Location = New System.Drawing.Point(206, 18)
        Me.radMeanPerWeek.Name = "radMeanPerWeek"
        Me.radMeanPerWeek.Size = New System.Drawing.Size(70, 19)
        Me.radMeanPerWeek.TabIndex = 121
        Me.radMeanPerWeek.TabStop = True
        Me.radMeanPerWeek.Text = "ต่อสัปดาห์"
        Me.radMeanPerWeek.UseVisualStyleBackColor = True
        '
        'cmbListDate2
        '
        Me.cmbListDate2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbListDate2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbListDate2.FormattingEnabled = True
        Me.cmbListDate2.Location = New System.Drawing.Point(201, 45)
        Me.cmbListDate2.Name = "cmbListDate2"
        Me.cmbListDate2.Size = New System.Drawing.Size(106, 21)
        Me.cmbListDate2.TabIndex = 119
        '
        'cmbListDate1
        '
        Me.cmbListDate1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbListDate1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbListDate1.FormattingEnabled = True
        Me.cmbListDate1.Location = New System.Drawing.Point(68, 43)
        Me.cmbListDate1.Name = "cmbListDate1"
        Me.cmbListDate1.Size = New System.Drawing.Size(106, 21)
        Me.cmbListDate1.TabIndex = 118
        '
        'btnWeekly
        '
        Me.btnWeekly.AutoSize = True
        Me.btnWeekly.BackColor = System.Drawing.Color.GreenYellow
        Me.btnWeekly.Location = New System.Drawing.Point(51, 16)
        Me.btnWeekly.Name = "btnWeekly"
        Me.btnWeekly.Size = New System.Drawing.Size(142, 23)
        Me.btnWeekly.TabIndex = 14
        Me.btnWeekly.Text = "แสดงสูตรอาหารที่เตรียมไว้"
        Me.btnWeekly.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "ระหว่างวันที่"
        '
        'btnWkDelete
        '
        Me.btnWkDelete.AutoSize = True
        Me.btnWkDelete.BackColor = System.Drawing.Color.Red
        Me.btnWkDelete.Location = New System.Drawing.Point(20, 69)
        Me.btnWkDelete.Name = "btnWkDelete"
        Me.btnWkDelete.Size = New System.Drawing.Size(193, 23)
        Me.btnWkDelete.TabIndex = 22
        Me.btnWkDelete.Text = "ลบสูตรอาหารที่เตรียมไว้ตามวันที่เลือก"
        Me.btnWkDelete.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(179, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(19, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "ถึง"
        '
        'txtSelect
        '
        Me.txtSelect.Location = New System.Drawing.Point(141, 355)
        Me.txtSelect.Name = "txtSelect"
        Me.txtSelect.Size = New System.Drawing.Size(140, 20)
        Me.txtSelect.TabIndex = 12
        Me.txtSelect.Text = "*"
        '
        'btnFoodListing
        '
        Me.btnFoodListing.AutoSize = True
        Me.btnFoodListing.BackColor = System.Drawing.Color.YellowGreen
        Me.btnFoodListing.Location = New System.Drawing.Point(9, 352)
        Me.btnFoodListing.Name = "btnFoodListing"
        Me.btnFoodListing.Size = New System.Drawing.Size(123, 23)
        Me.btnFoodListing.TabIndex = 11
        Me.btnFoodListing.Text = "แสดงสูตรอาหารตามชื่อ"
        Me.btnFoodListing.UseVisualStyleBackColor = False
        '
        'lblDisplayRecipe
        '
        Me.lblDisplayRecipe.AutoSize = True
        Me.lblDisplayRecipe.BackColor = System.Drawing.Color.Bisque
        Me.lblDisplayRecipe.Location = New System.Drawing.Point(287, 15)
        Me.lblDisplayRecipe.Name = "lblDisplayRecipe"
        Me.lblDisplayRecipe.Size = New System.Drawing.Size(248, 13)
        Me.lblDisplayRecipe.TabIndex = 3
        Me.lblDisplayRecipe.Text = "ส่วนประกอบสูตรอาหาร และปริมาณสารอาหารที่ได้รับ"
        '
        'lblFoodListing
        '
        Me.lblFoodListing.AutoSize = True
        Me.lblFoodListing.BackColor = System.Drawing.Color.BlanchedAlmond
        Me.lblFoodListing.Location = New System.Drawing.Point(2, 16)
        Me.lblFoodListing.Name = "lblFoodListing"
        Me.lblFoodListing.Size = New System.Drawing.Size(124, 13)
        Me.lblFoodListing.TabIndex = 1
        Me.lblFoodListing.Text = "รายการสูตรอาหารทั้งหมด"
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.btnShowPrepFood)
        Me.TabPage1.Controls.Add(Me.radPerWeek3)
        Me.TabPage1.Controls.Add(Me.radPerMonth)
        Me.TabPage1.Controls.Add(Me.radPerWeek2)
        Me.TabPage1.Controls.Add(Me.btnMeanPerWeek)
        Me.TabPage1.Controls.Add(Me.TabControl3)
        Me.TabPage1.Controls.Add(Me.lblPrintEvaluate)
        Me.TabPage1.Controls.Add(Me.btnPrintEvaluate)
        Me.TabPage1.Controls.Add(Me.chkChooseHigh)
        Me.TabPage1.Controls.Add(Me.lblHigh)
        Me.TabPage1.Controls.Add(Me.cmbSearchHiNutrient)
        Me.TabPage1.Controls.Add(Me.DateTimePicker1)
        Me.TabPage1.Controls.Add(Me.lblSelectedDate)
        Me.TabPage1.Controls.Add(Me.btnWkSave)
        Me.TabPage1.Controls.Add(Me.cmbFoodType)
        Me.TabPage1.Controls.Add(Me.lblShowByType)
        Me.TabPage1.Controls.Add(Me.txtShowByType)
        Me.TabPage1.Controls.Add(Me.btnShowByType)
        Me.TabPage1.Controls.Add(Me.lblShowNutrientGet)
        Me.TabPage1.Controls.Add(Me.lblDrink)
        Me.TabPage1.Controls.Add(Me.lblFruit)
        Me.TabPage1.Controls.Add(Me.lblDesert)
        Me.TabPage1.Controls.Add(Me.lblMainDish)
        Me.TabPage1.Controls.Add(Me.chkLBDrink)
        Me.TabPage1.Controls.Add(Me.chkLBFruit)
        Me.TabPage1.Controls.Add(Me.chkLBDesert)
        Me.TabPage1.Controls.Add(Me.chkLBMainDish)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1006, 581)
        Me.TabPage1.TabIndex = 4
        Me.TabPage1.Text = "การประเมินสูตรอาหาร"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnShowPrepFood
        '
        Me.btnShowPrepFood.AutoSize = True
        Me.btnShowPrepFood.BackColor = System.Drawing.Color.LightGreen
        Me.btnShowPrepFood.Location = New System.Drawing.Point(669, 206)
        Me.btnShowPrepFood.Name = "btnShowPrepFood"
        Me.btnShowPrepFood.Size = New System.Drawing.Size(144, 23)
        Me.btnShowPrepFood.TabIndex = 135
        Me.btnShowPrepFood.Text = "แสดงสูตรอาหารที่เก็บไว้"
        Me.btnShowPrepFood.UseVisualStyleBackColor = False
        '
        'radPerWeek3
        '
        Me.radPerWeek3.AutoSize = True
        Me.radPerWeek3.Checked = True
        Me.radPerWeek3.Location = New System.Drawing.Point(832, 189)
        Me.radPerWeek3.Name = "radPerWeek3"
        Me.radPerWeek3.Size = New System.Drawing.Size(164, 17)
        Me.radPerWeek3.TabIndex = 134
        Me.radPerWeek3.TabStop = True
        Me.radPerWeek3.Text = "ต่อสัปดาห์เฉพาะข้อมูลที่เก็บไว้"
        Me.radPerWeek3.UseVisualStyleBackColor = True
        '
        'radPerMonth
        '
        Me.radPerMonth.AutoSize = True
        Me.radPerMonth.Location = New System.Drawing.Point(908, 207)
        Me.radPerMonth.Name = "radPerMonth"
        Me.radPerMonth.Size = New System.Drawing.Size(64, 17)
        Me.radPerMonth.TabIndex = 133
        Me.radPerMonth.Text = "ต่อเดือน"
        Me.radPerMonth.UseVisualStyleBackColor = True
        '
        'radPerWeek2
        '
        Me.radPerWeek2.Location = New System.Drawing.Point(832, 205)
        Me.radPerWeek2.Name = "radPerWeek2"
        Me.radPerWeek2.Size = New System.Drawing.Size(70, 19)
        Me.radPerWeek2.TabIndex = 132
        Me.radPerWeek2.Text = "ต่อสัปดาห์"
        Me.radPerWeek2.UseVisualStyleBackColor = True
        '
        'btnMeanPerWeek
        '
        Me.btnMeanPerWeek.AutoSize = True
        Me.btnMeanPerWeek.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.btnMeanPerWeek.Location = New System.Drawing.Point(669, 183)
        Me.btnMeanPerWeek.Name = "btnMeanPerWeek"
        Me.btnMeanPerWeek.Size = New System.Drawing.Size(144, 23)
        Me.btnMeanPerWeek.TabIndex = 131
        Me.btnMeanPerWeek.Text = "แสดงค่าเฉลี่ยของสารอาหาร"
        Me.btnMeanPerWeek.UseVisualStyleBackColor = False
        '
        'TabControl3
        '
        Me.TabControl3.Controls.Add(Me.TabPage7)
        Me.TabControl3.Controls.Add(Me.TabPage8)
        Me.TabControl3.Controls.Add(Me.TabPage9)
        Me.TabControl3.Location = New System.Drawing.Point(4, 236)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(999, 342)
        Me.TabControl3.TabIndex = 130
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.DataGridView3)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(991, 316)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "%RDA"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView3.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView3.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView3.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView3.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(985, 310)
        Me.DataGridView3.TabIndex = 29
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.DataGridView7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(991, 316)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "ปริมาณสารอาหาร"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'DataGridView7
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView7.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView7.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView7.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView7.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView7.Name = "DataGridView7"
        Me.DataGridView7.Size = New System.Drawing.Size(985, 310)
        Me.DataGridView7.TabIndex = 30
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.DataGridView8)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(991, 316)
        Me.TabPage9.TabIndex = 2
        Me.TabPage9.Text = "สูตรอาหารที่จัดเตรียมไว้"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'DataGridView8
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView8.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView8.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridView8.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView8.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView8.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridView8.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.Size = New System.Drawing.Size(985, 310)
        Me.DataGridView8.TabIndex = 30
        '
        'lblPrintEvaluate
        '
        Me.lblPrintEvaluate.AutoSize = True
        Me.lblPrintEvaluate.BackColor = System.Drawing.Color.PeachPuff
        Me.lblPrintEvaluate.Location = New System.Drawing.Point(707, 102)
        Me.lblPrintEvaluate.Name = "lblPrintEvaluate"
        Me.lblPrintEvaluate.Size = New System.Drawing.Size(214, 13)
        Me.lblPrintEvaluate.TabIndex = 129
        Me.lblPrintEvaluate.Text = "เพื่อพิมพ์หรือจัดรูปแบบรายงานตามที่ต้องการ"
        '
        'btnPrintEvaluate
        '
        Me.btnPrintEvaluate.AutoSize = True
        Me.btnPrintEvaluate.BackColor = System.Drawing.SystemColors.Info
        Me.btnPrintEvaluate.Location = New System.Drawing.Point(754, 78)
        Me.btnPrintEvaluate.Name = "btnPrintEvaluate"
        Me.btnPrintEvaluate.Size = New System.Drawing.Size(135, 23)
        Me.btnPrintEvaluate.TabIndex = 128
        Me.btnPrintEvaluate.Text = "ส่งผลการคำนวณไป excel"
        Me.btnPrintEvaluate.UseVisualStyleBackColor = False
        '
        'chkChooseHigh
        '
        Me.chkChooseHigh.AutoSize = True
        Me.chkChooseHigh.BackColor = System.Drawing.Color.Goldenrod
        Me.chkChooseHigh.Location = New System.Drawing.Point(678, 55)
        Me.chkChooseHigh.Name = "chkChooseHigh"
        Me.chkChooseHigh.Size = New System.Drawing.Size(86, 17)
        Me.chkChooseHigh.TabIndex = 127
        Me.chkChooseHigh.Text = "ที่มีสารอาหาร"
        Me.chkChooseHigh.UseVisualStyleBackColor = False
        '
        'lblHigh
        '
        Me.lblHigh.AutoSize = True
        Me.lblHigh.BackColor = System.Drawing.Color.Goldenrod
        Me.lblHigh.Location = New System.Drawing.Point(888, 59)
        Me.lblHigh.Name = "lblHigh"
        Me.lblHigh.Size = New System.Drawing.Size(108, 13)
        Me.lblHigh.TabIndex = 126
        Me.lblHigh.Text = "สูงแสดงเป็นอันดับที่ 1"
        '
        'cmbSearchHiNutrient
        '
        Me.cmbSearchHiNutrient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSearchHiNutrient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSearchHiNutrient.FormattingEnabled = True
        Me.cmbSearchHiNutrient.Items.AddRange(New Object() {"พลังงาน", "โปรตีน", "ไขมัน", "ใยอาหาร", "วิตามินเอ", "วิตามินบี 1", "วิตามินบี 2", "วิตามินซี", "แคลเซียม", "เหล็ก", "คาร์โบไฮเดรต", "ไอโอดีน", "โซเดียม", "สังกะสี"})
        Me.cmbSearchHiNutrient.Location = New System.Drawing.Point(767, 54)
        Me.cmbSearchHiNutrient.Name = "cmbSearchHiNutrient"
        Me.cmbSearchHiNutrient.Size = New System.Drawing.Size(116, 21)
        Me.cmbSearchHiNutrient.TabIndex = 125
        Me.cmbSearchHiNutrient.Text = "พลังงาน"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "yyyy/MM/dd"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(906, 140)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(20, 20)
        Me.DateTimePicker1.TabIndex = 123
        '
        'lblSelectedDate
        '
        Me.lblSelectedDate.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lblSelectedDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSelectedDate.Location = New System.Drawing.Point(835, 143)
        Me.lblSelectedDate.Name = "lblSelectedDate"
        Me.lblSelectedDate.Size = New System.Drawing.Size(68, 15)
        Me.lblSelectedDate.TabIndex = 122
        Me.lblSelectedDate.Text = "วันที่เลือก"
        '
        'btnWkSave
        '
        Me.btnWkSave.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.btnWkSave.Location = New System.Drawing.Point(669, 131)
        Me.btnWkSave.Name = "btnWkSave"
        Me.btnWkSave.Size = New System.Drawing.Size(160, 39)
        Me.btnWkSave.TabIndex = 121
        Me.btnWkSave.Text = "เก็บ/แก้ไข สูตรอาหารที่เลือกเพื่อนำไว้เตรียมในวันที่"
        Me.btnWkSave.UseVisualStyleBackColor = False
        '
        'cmbFoodType
        '
        Me.cmbFoodType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFoodType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFoodType.FormattingEnabled = True
        Me.cmbFoodType.Items.AddRange(New Object() {"แสดงทั้งหมด", "อาหารคาว", "อาหารหวาน", "ผลไม้", "เครื่องดื่ม"})
        Me.cmbFoodType.Location = New System.Drawing.Point(767, 32)
        Me.cmbFoodType.Name = "cmbFoodType"
        Me.cmbFoodType.Size = New System.Drawing.Size(116, 21)
        Me.cmbFoodType.TabIndex = 119
        '
        'lblShowByType
        '
        Me.lblShowByType.AutoSize = True
        Me.lblShowByType.BackColor = System.Drawing.Color.Khaki
        Me.lblShowByType.Location = New System.Drawing.Point(666, 35)
        Me.lblShowByType.Name = "lblShowByType"
        Me.lblShowByType.Size = New System.Drawing.Size(97, 13)
        Me.lblShowByType.TabIndex = 33
        Me.lblShowByType.Text = "และเป็นอาหารชนิด"
        '
        'txtShowByType
        '
        Me.txtShowByType.Location = New System.Drawing.Point(767, 9)
        Me.txtShowByType.Name = "txtShowByType"
        Me.txtShowByType.Size = New System.Drawing.Size(116, 20)
        Me.txtShowByType.TabIndex = 32
        Me.txtShowByType.Text = "*"
        '
        'btnShowByType
        '
        Me.btnShowByType.AutoSize = True
        Me.btnShowByType.BackColor = System.Drawing.Color.YellowGreen
        Me.btnShowByType.Location = New System.Drawing.Point(641, 6)
        Me.btnShowByType.Name = "btnShowByType"
        Me.btnShowByType.Size = New System.Drawing.Size(123, 23)
        Me.btnShowByType.TabIndex = 31
        Me.btnShowByType.Text = "แสดงสูตรอาหารตามชื่อ"
        Me.btnShowByType.UseVisualStyleBackColor = False
        '
        'lblShowNutrientGet
        '
        Me.lblShowNutrientGet.AutoSize = True
        Me.lblShowNutrientGet.BackColor = System.Drawing.Color.LightGreen
        Me.lblShowNutrientGet.Location = New System.Drawing.Point(8, 208)
        Me.lblShowNutrientGet.Name = "lblShowNutrientGet"
        Me.lblShowNutrientGet.Size = New System.Drawing.Size(154, 13)
        Me.lblShowNutrientGet.TabIndex = 30
        Me.lblShowNutrientGet.Text = "สารอาหารที่ได้ต่อนักเรียน 1 คน"
        '
        'lblDrink
        '
        Me.lblDrink.AutoSize = True
        Me.lblDrink.BackColor = System.Drawing.Color.Orchid
        Me.lblDrink.Location = New System.Drawing.Point(487, 2)
        Me.lblDrink.Name = "lblDrink"
        Me.lblDrink.Size = New System.Drawing.Size(50, 13)
        Me.lblDrink.TabIndex = 28
        Me.lblDrink.Text = "เครื่องดื่ม"
        '
        'lblFruit
        '
        Me.lblFruit.AutoSize = True
        Me.lblFruit.BackColor = System.Drawing.Color.LightGreen
        Me.lblFruit.Location = New System.Drawing.Point(333, 2)
        Me.lblFruit.Name = "lblFruit"
        Me.lblFruit.Size = New System.Drawing.Size(33, 13)
        Me.lblFruit.TabIndex = 27
        Me.lblFruit.Text = "ผลไม้"
        '
        'lblDesert
        '
        Me.lblDesert.AutoSize = True
        Me.lblDesert.BackColor = System.Drawing.Color.Pink
        Me.lblDesert.Location = New System.Drawing.Point(176, 3)
        Me.lblDesert.Name = "lblDesert"
        Me.lblDesert.Size = New System.Drawing.Size(62, 13)
        Me.lblDesert.TabIndex = 12
        Me.lblDesert.Text = "อาหารหวาน"
        '
        'lblMainDish
        '
        Me.lblMainDish.AutoSize = True
        Me.lblMainDish.BackColor = System.Drawing.Color.Khaki
        Me.lblMainDish.Location = New System.Drawing.Point(19, 3)
        Me.lblMainDish.Name = "lblMainDish"
        Me.lblMainDish.Size = New System.Drawing.Size(54, 13)
        Me.lblMainDish.TabIndex = 11
        Me.lblMainDish.Text = "อาหารคาว"
        '
        'chkLBDrink
        '
        Me.chkLBDrink.CheckOnClick = True
        Me.chkLBDrink.FormattingEnabled = True
        Me.chkLBDrink.HorizontalScrollbar = True
        Me.chkLBDrink.Location = New System.Drawing.Point(486, 20)
        Me.chkLBDrink.Name = "chkLBDrink"
        Me.chkLBDrink.Size = New System.Drawing.Size(145, 184)
        Me.chkLBDrink.TabIndex = 5
        '
        'chkLBFruit
        '
        Me.chkLBFruit.CheckOnClick = True
        Me.chkLBFruit.FormattingEnabled = True
        Me.chkLBFruit.HorizontalScrollbar = True
        Me.chkLBFruit.Location = New System.Drawing.Point(327, 20)
        Me.chkLBFruit.Name = "chkLBFruit"
        Me.chkLBFruit.Size = New System.Drawing.Size(153, 184)
        Me.chkLBFruit.TabIndex = 4
        '
        'chkLBDesert
        '
        Me.chkLBDesert.CheckOnClick = True
        Me.chkLBDesert.FormattingEnabled = True
        Me.chkLBDesert.HorizontalScrollbar = True
        Me.chkLBDesert.Location = New System.Drawing.Point(171, 21)
        Me.chkLBDesert.Name = "chkLBDesert"
        Me.chkLBDesert.Size = New System.Drawing.Size(150, 184)
        Me.chkLBDesert.TabIndex = 3
        '
        'chkLBMainDish
        '
        Me.chkLBMainDish.CheckOnClick = True
        Me.chkLBMainDish.FormattingEnabled = True
        Me.chkLBMainDish.HorizontalScrollbar = True
        Me.chkLBMainDish.Location = New System.Drawing.Point(8, 21)
        Me.chkLBMainDish.Name = "chkLBMainDish"
        Me.chkLBMainDish.Size = New System.Drawing.Size(157, 184)
        Me.chkLBMainDish.TabIndex = 2
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.lblSuggest)
        Me.TabPage4.Controls.Add(Me.lblAmountbuy)
        Me.TabPage4.Controls.Add(Me.cmbFoodTypeE)
        Me.TabPage4.Controls.Add(Me.lblFoodTypeE)
        Me.TabPage4.Controls.Add(Me.lblBuyGm)
        Me.TabPage4.Controls.Add(Me.lblBuyInstruction)
        Me.TabPage4.Controls.Add(Me.lblPRecord)
        Me.TabPage4.Controls.Add(Me.txtFSource)
        Me.TabPage4.Controls.Add(Me.lblFoodSource)
        Me.TabPage4.Controls.Add(Me.TxtNPerson)
        Me.TabPage4.Controls.Add(Me.lblOthAmount)
        Me.TabPage4.Controls.Add(Me.lblOthUnit)
        Me.TabPage4.Controls.Add(Me.lblBuyKg)
        Me.TabPage4.Controls.Add(Me.lblFoodName)
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.txtFormula1)
        Me.TabPage4.Controls.Add(Me.lblFoodNameE)
        Me.TabPage4.Controls.Add(Me.Label74)
        Me.TabPage4.Controls.Add(Me.Panel1)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1006, 581)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "นำเข้าสูตรอาหาร"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'lblSuggest
        '
        Me.lblSuggest.AutoSize = True
        Me.lblSuggest.BackColor = System.Drawing.Color.MistyRose
        Me.lblSuggest.Location = New System.Drawing.Point(495, 33)
        Me.lblSuggest.Name = "lblSuggest"
        Me.lblSuggest.Size = New System.Drawing.Size(348, 26)
        Me.lblSuggest.TabIndex = 220
        Me.lblSuggest.Text = "หมายเหตุ: ปริมาณซื้อสามารถใส่จำนวนเป็นจุดทศนิยมได้เช่น 1.2 กิโลกรัม" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         " &
    "        พยายามใช้ชื่อหน่วยนับที่กำหนดไว้ให้และง่ายต่อการซื้อเช่น ขีด"
        '
        'lblAmountbuy
        '
        Me.lblAmountbuy.BackColor = System.Drawing.Color.PaleGreen
        Me.lblAmountbuy.Location = New System.Drawing.Point(355, 36)
        Me.lblAmountbuy.Name = "lblAmountbuy"
        Me.lblAmountbuy.Size = New System.Drawing.Size(134, 13)
        Me.lblAmountbuy.TabIndex = 219
        Me.lblAmountbuy.Text = "ปริมาณที่ซื้อ"
        Me.lblAmountbuy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbFoodTypeE
        '
        Me.cmbFoodTypeE.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFoodTypeE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFoodTypeE.FormattingEnabled = True
        Me.cmbFoodTypeE.Items.AddRange(New Object() {"อาหารคาว", "อาหารหวาน", "ผลไม้", "เครื่องดื่ม"})
        Me.cmbFoodTypeE.Location = New System.Drawing.Point(663, 8)
        Me.cmbFoodTypeE.Name = "cmbFoodTypeE"
        Me.cmbFoodTypeE.Size = New System.Drawing.Size(87, 21)
        Me.cmbFoodTypeE.TabIndex = 216
        Me.cmbFoodTypeE.Text = "อาหารคาว"
        '
        'lblFoodTypeE
        '
        Me.lblFoodTypeE.AutoSize = True
        Me.lblFoodTypeE.BackColor = System.Drawing.Color.Khaki
        Me.lblFoodTypeE.Location = New System.Drawing.Point(567, 11)
        Me.lblFoodTypeE.Name = "lblFoodTypeE"
        Me.lblFoodTypeE.Size = New System.Drawing.Size(94, 13)
        Me.lblFoodTypeE.TabIndex = 215
        Me.lblFoodTypeE.Text = "ชนิดของสูตรอาหาร"
        '
        'lblBuyGm
        '
        Me.lblBuyGm.AutoSize = True
        Me.lblBuyGm.BackColor = System.Drawing.Color.PaleGreen
        Me.lblBuyGm.Location = New System.Drawing.Point(287, 53)
        Me.lblBuyGm.Name = "lblBuyGm"
        Me.lblBuyGm.Size = New System.Drawing.Size(27, 13)
        Me.lblBuyGm.TabIndex = 214
        Me.lblBuyGm.Text = "กรัม"
        '
        'lblBuyInstruction
        '
        Me.lblBuyInstruction.BackColor = System.Drawing.Color.PaleGreen
        Me.lblBuyInstruction.Location = New System.Drawing.Point(196, 38)
        Me.lblBuyInstruction.Name = "lblBuyInstruction"
        Me.lblBuyInstruction.Size = New System.Drawing.Size(134, 13)
        Me.lblBuyInstruction.TabIndex = 213
        Me.lblBuyInstruction.Text = "ปริมาณที่กิน"
        Me.lblBuyInstruction.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPRecord
        '
        Me.lblPRecord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPRecord.Location = New System.Drawing.Point(669, 56)
        Me.lblPRecord.Name = "lblPRecord"
        Me.lblPRecord.Size = New System.Drawing.Size(73, 15)
        Me.lblPRecord.TabIndex = 210
        Me.lblPRecord.Visible = False
        '
        'txtFSource
        '
        Me.txtFSource.Location = New System.Drawing.Point(373, 8)
        Me.txtFSource.Name = "txtFSource"
        Me.txtFSource.Size = New System.Drawing.Size(188, 20)
        Me.txtFSource.TabIndex = 149
        '
        'lblFoodSource
        '
        Me.lblFoodSource.AutoSize = True
        Me.lblFoodSource.Location = New System.Drawing.Point(255, 11)
        Me.lblFoodSource.Name = "lblFoodSource"
        Me.lblFoodSource.Size = New System.Drawing.Size(117, 13)
        Me.lblFoodSource.TabIndex = 148
        Me.lblFoodSource.Text = "แหล่งที่มาของสูตรอาหาร"
        '
        'TxtNPerson
        '
        Me.TxtNPerson.Location = New System.Drawing.Point(102, 30)
        Me.TxtNPerson.Name = "TxtNPerson"
        Me.TxtNPerson.Size = New System.Drawing.Size(48, 20)
        Me.TxtNPerson.TabIndex = 110
        Me.TxtNPerson.Text = "10"
        '
        'lblOthAmount
        '
        Me.lblOthAmount.AutoSize = True
        Me.lblOthAmount.BackColor = System.Drawing.Color.MistyRose
        Me.lblOthAmount.Location = New System.Drawing.Point(356, 53)
        Me.lblOthAmount.Name = "lblOthAmount"
        Me.lblOthAmount.Size = New System.Drawing.Size(40, 13)
        Me.lblOthAmount.TabIndex = 100
        Me.lblOthAmount.Text = "จำนวน"
        '
        'lblOthUnit
        '
        Me.lblOthUnit.AutoSize = True
        Me.lblOthUnit.BackColor = System.Drawing.Color.MistyRose
        Me.lblOthUnit.Location = New System.Drawing.Point(429, 53)
        Me.lblOthUnit.Name = "lblOthUnit"
        Me.lblOthUnit.Size = New System.Drawing.Size(63, 13)
        Me.lblOthUnit.TabIndex = 99
        Me.lblOthUnit.Text = "ชื่อหน่วยนับ"
        '
        'lblBuyKg
        '
        Me.lblBuyKg.AutoSize = True
        Me.lblBuyKg.BackColor = System.Drawing.Color.PaleGreen
        Me.lblBuyKg.Location = New System.Drawing.Point(201, 53)
        Me.lblBuyKg.Name = "lblBuyKg"
        Me.lblBuyKg.Size = New System.Drawing.Size(45, 13)
        Me.lblBuyKg.TabIndex = 8
        Me.lblBuyKg.Text = "กิโลกรัม"
        '
        'lblFoodName
        '
        Me.lblFoodName.AutoSize = True
        Me.lblFoodName.BackColor = System.Drawing.Color.PaleGreen
        Me.lblFoodName.Location = New System.Drawing.Point(43, 53)
        Me.lblFoodName.Name = "lblFoodName"
        Me.lblFoodName.Size = New System.Drawing.Size(107, 13)
        Me.lblFoodName.TabIndex = 7
        Me.lblFoodName.Text = "ชื่อส่วนประกอบอาหาร"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "ส่วนประกอบอาหารสำหรับ"
        '
        'txtFormula1
        '
        Me.txtFormula1.Location = New System.Drawing.Point(76, 7)
        Me.txtFormula1.Name = "txtFormula1"
        Me.txtFormula1.Size = New System.Drawing.Size(176, 20)
        Me.txtFormula1.TabIndex = 5
        '
        'lblFoodNameE
        '
        Me.lblFoodNameE.AutoSize = True
        Me.lblFoodNameE.Location = New System.Drawing.Point(8, 8)
        Me.lblFoodNameE.Name = "lblFoodNameE"
        Me.lblFoodNameE.Size = New System.Drawing.Size(68, 13)
        Me.lblFoodNameE.TabIndex = 4
        Me.lblFoodNameE.Text = "ชื่อสูตรอาหาร"
        '
        'Label74
        '
        Me.Label74.Location = New System.Drawing.Point(158, 32)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(24, 16)
        Me.Label74.TabIndex = 105
        Me.Label74.Text = "คน"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmbOU30)
        Me.Panel1.Controls.Add(Me.cmbOU29)
        Me.Panel1.Controls.Add(Me.cmbOU28)
        Me.Panel1.Controls.Add(Me.cmbOU27)
        Me.Panel1.Controls.Add(Me.cmbOU26)
        Me.Panel1.Controls.Add(Me.cmbOU25)
        Me.Panel1.Controls.Add(Me.cmbOU24)
        Me.Panel1.Controls.Add(Me.cmbOU23)
        Me.Panel1.Controls.Add(Me.cmbOU22)
        Me.Panel1.Controls.Add(Me.cmbOU21)
        Me.Panel1.Controls.Add(Me.cmbOU20)
        Me.Panel1.Controls.Add(Me.cmbOU19)
        Me.Panel1.Controls.Add(Me.cmbOU18)
        Me.Panel1.Controls.Add(Me.cmbOU17)
        Me.Panel1.Controls.Add(Me.cmbOU16)
        Me.Panel1.Controls.Add(Me.cmbOU15)
        Me.Panel1.Controls.Add(Me.cmbOU14)
        Me.Panel1.Controls.Add(Me.cmbOU13)
        Me.Panel1.Controls.Add(Me.cmbOU12)
        Me.Panel1.Controls.Add(Me.cmbOU11)
        Me.Panel1.Controls.Add(Me.cmbOU10)
        Me.Panel1.Controls.Add(Me.cmbOU9)
        Me.Panel1.Controls.Add(Me.cmbOU8)
        Me.Panel1.Controls.Add(Me.cmbOU7)
        Me.Panel1.Controls.Add(Me.cmbOU6)
        Me.Panel1.Controls.Add(Me.cmbOU5)
        Me.Panel1.Controls.Add(Me.cmbOU4)
        Me.Panel1.Controls.Add(Me.cmbOU3)
        Me.Panel1.Controls.Add(Me.cmbOU2)
        Me.Panel1.Controls.Add(Me.cmbOU1)
        Me.Panel1.Controls.Add(Me.lblSuggest2)
        Me.Panel1.Controls.Add(Me.btnShowNutrition)
        Me.Panel1.Controls.Add(Me.DataGridView4)
        Me.Panel1.Controls.Add(Me.txtU1)
        Me.Panel1.Controls.Add(Me.txtU2)
        Me.Panel1.Controls.Add(Me.txtU3)
        Me.Panel1.Controls.Add(Me.txtUO16)
        Me.Panel1.Controls.Add(Me.txtU4)
        Me.Panel1.Controls.Add(Me.cmbF30)
        Me.Panel1.Controls.Add(Me.txtUO30)
        Me.Panel1.Controls.Add(Me.cmbF29)
        Me.Panel1.Controls.Add(Me.txtU5)
        Me.Panel1.Controls.Add(Me.cmbF28)
        Me.Panel1.Controls.Add(Me.txtUO29)
        Me.Panel1.Controls.Add(Me.cmbF27)
        Me.Panel1.Controls.Add(Me.txtU6)
        Me.Panel1.Controls.Add(Me.cmbF26)
        Me.Panel1.Controls.Add(Me.txtUO28)
        Me.Panel1.Controls.Add(Me.cmbF25)
        Me.Panel1.Controls.Add(Me.txtU7)
        Me.Panel1.Controls.Add(Me.cmbF24)
        Me.Panel1.Controls.Add(Me.txtUO27)
        Me.Panel1.Controls.Add(Me.cmbF23)
        Me.Panel1.Controls.Add(Me.txtU8)
        Me.Panel1.Controls.Add(Me.cmbF22)
        Me.Panel1.Controls.Add(Me.txtUO26)
        Me.Panel1.Controls.Add(Me.cmbF21)
        Me.Panel1.Controls.Add(Me.txtU9)
        Me.Panel1.Controls.Add(Me.cmbF20)
        Me.Panel1.Controls.Add(Me.txtUO25)
        Me.Panel1.Controls.Add(Me.cmbF19)
        Me.Panel1.Controls.Add(Me.txtU10)
        Me.Panel1.Controls.Add(Me.cmbF18)
        Me.Panel1.Controls.Add(Me.txtUO24)
        Me.Panel1.Controls.Add(Me.cmbF17)
        Me.Panel1.Controls.Add(Me.txtU11)
        Me.Panel1.Controls.Add(Me.cmbF16)
        Me.Panel1.Controls.Add(Me.txtUO23)
        Me.Panel1.Controls.Add(Me.Label39)
        Me.Panel1.Controls.Add(Me.cmbF15)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.txtU12)
        Me.Panel1.Controls.Add(Me.Label37)
        Me.Panel1.Controls.Add(Me.cmbF14)
        Me.Panel1.Controls.Add(Me.Label36)
        Me.Panel1.Controls.Add(Me.txtUO22)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.cmbF13)
        Me.Panel1.Controls.Add(Me.Label34)
        Me.Panel1.Controls.Add(Me.txtUO21)
        Me.Panel1.Controls.Add(Me.Label33)
        Me.Panel1.Controls.Add(Me.cmbF12)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.txtU13)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.cmbF11)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.txtUO20)
        Me.Panel1.Controls.Add(Me.Label29)
        Me.Panel1.Controls.Add(Me.cmbF10)
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.txtU14)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.cmbF9)
        Me.Panel1.Controls.Add(Me.txtUO19)
        Me.Panel1.Controls.Add(Me.cmbF8)
        Me.Panel1.Controls.Add(Me.txtU15)
        Me.Panel1.Controls.Add(Me.cmbF7)
        Me.Panel1.Controls.Add(Me.txtUO18)
        Me.Panel1.Controls.Add(Me.cmbF6)
        Me.Panel1.Controls.Add(Me.txtU16)
        Me.Panel1.Controls.Add(Me.cmbF5)
        Me.Panel1.Controls.Add(Me.txtUO17)
        Me.Panel1.Controls.Add(Me.cmbF4)
        Me.Panel1.Controls.Add(Me.txtU17)
        Me.Panel1.Controls.Add(Me.cmbF3)
        Me.Panel1.Controls.Add(Me.txtUO15)
        Me.Panel1.Controls.Add(Me.cmbF2)
        Me.Panel1.Controls.Add(Me.txtU18)
        Me.Panel1.Controls.Add(Me.cmbF1)
        Me.Panel1.Controls.Add(Me.txtUO14)
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnUpdate)
        Me.Panel1.Controls.Add(Me.txtU19)
        Me.Panel1.Controls.Add(Me.txtU20)
        Me.Panel1.Controls.Add(Me.txtUO13)
        Me.Panel1.Controls.Add(Me.btnFEntrySave)
        Me.Panel1.Controls.Add(Me.txtU21)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.txtUO12)
        Me.Panel1.Controls.Add(Me.txtU22)
        Me.Panel1.Controls.Add(Me.txtUO11)
        Me.Panel1.Controls.Add(Me.txtU23)
        Me.Panel1.Controls.Add(Me.txtUO10)
        Me.Panel1.Controls.Add(Me.txtU24)
        Me.Panel1.Controls.Add(Me.txtUO9)
        Me.Panel1.Controls.Add(Me.Label26)
        Me.Panel1.Controls.Add(Me.txtU25)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.txtUO8)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.txtU26)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.txtUO7)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.txtU27)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.txtUO6)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.txtUO5)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.txtU28)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.txtUO4)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.txtU29)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.txtUO3)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.txtU30)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.txtUO2)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.txtamntO8)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtUO1)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtamntO1)
        Me.Panel1.Controls.Add(Me.txtamntO2)
        Me.Panel1.Controls.Add(Me.txtamntO16)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtamntO3)
        Me.Panel1.Controls.Add(Me.txtamntO30)
        Me.Panel1.Controls.Add(Me.txtamntO4)
        Me.Panel1.Controls.Add(Me.txtamntO29)
        Me.Panel1.Controls.Add(Me.txtamntO5)
        Me.Panel1.Controls.Add(Me.txtamntO28)
        Me.Panel1.Controls.Add(Me.txtamntO6)
        Me.Panel1.Controls.Add(Me.txtamntO27)
        Me.Panel1.Controls.Add(Me.txtamntO7)
        Me.Panel1.Controls.Add(Me.txtamntO26)
        Me.Panel1.Controls.Add(Me.txtamntO9)
        Me.Panel1.Controls.Add(Me.txtamntO25)
        Me.Panel1.Controls.Add(Me.txtamntO10)
        Me.Panel1.Controls.Add(Me.txtamntO24)
        Me.Panel1.Controls.Add(Me.txtamntO23)
        Me.Panel1.Controls.Add(Me.txtamntO11)
        Me.Panel1.Controls.Add(Me.txtamntO22)
        Me.Panel1.Controls.Add(Me.txtamntO12)
        Me.Panel1.Controls.Add(Me.txtamntO21)
        Me.Panel1.Controls.Add(Me.txtamntO13)
        Me.Panel1.Controls.Add(Me.txtamntO20)
        Me.Panel1.Controls.Add(Me.txtamntO14)
        Me.Panel1.Controls.Add(Me.txtamntO19)
        Me.Panel1.Controls.Add(Me.txtamntO15)
        Me.Panel1.Controls.Add(Me.txtamntO18)
        Me.Panel1.Controls.Add(Me.txtamntO17)
        Me.Panel1.Location = New System.Drawing.Point(11, 73)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(915, 722)
        Me.Panel1.TabIndex = 212
        '
        'cmbOU30
        '
        Me.cmbOU30.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU30.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU30.DropDownWidth = 200
        Me.cmbOU30.FormattingEnabled = True
        Me.cmbOU30.Location = New System.Drawing.Point(418, 643)
        Me.cmbOU30.Name = "cmbOU30"
        Me.cmbOU30.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU30.TabIndex = 257
        '
        'cmbOU29
        '
        Me.cmbOU29.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU29.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU29.DropDownWidth = 200
        Me.cmbOU29.FormattingEnabled = True
        Me.cmbOU29.Location = New System.Drawing.Point(418, 620)
        Me.cmbOU29.Name = "cmbOU29"
        Me.cmbOU29.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU29.TabIndex = 256
        '
        'cmbOU28
        '
        Me.cmbOU28.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU28.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU28.DropDownWidth = 200
        Me.cmbOU28.FormattingEnabled = True
        Me.cmbOU28.Location = New System.Drawing.Point(418, 598)
        Me.cmbOU28.Name = "cmbOU28"
        Me.cmbOU28.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU28.TabIndex = 255
        '
        'cmbOU27
        '
        Me.cmbOU27.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU27.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU27.DropDownWidth = 200
        Me.cmbOU27.FormattingEnabled = True
        Me.cmbOU27.Location = New System.Drawing.Point(418, 575)
        Me.cmbOU27.Name = "cmbOU27"
        Me.cmbOU27.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU27.TabIndex = 254
        '
        'cmbOU26
        '
        Me.cmbOU26.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU26.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU26.DropDownWidth = 200
        Me.cmbOU26.FormattingEnabled = True
        Me.cmbOU26.Location = New System.Drawing.Point(418, 553)
        Me.cmbOU26.Name = "cmbOU26"
        Me.cmbOU26.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU26.TabIndex = 253
        '
        'cmbOU25
        '
        Me.cmbOU25.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU25.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU25.DropDownWidth = 200
        Me.cmbOU25.FormattingEnabled = True
        Me.cmbOU25.Location = New System.Drawing.Point(418, 531)
        Me.cmbOU25.Name = "cmbOU25"
        Me.cmbOU25.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU25.TabIndex = 252
        '
        'cmbOU24
        '
        Me.cmbOU24.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU24.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU24.DropDownWidth = 200
        Me.cmbOU24.FormattingEnabled = True
        Me.cmbOU24.Location = New System.Drawing.Point(418, 509)
        Me.cmbOU24.Name = "cmbOU24"
        Me.cmbOU24.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU24.TabIndex = 251
        '
        'cmbOU23
        '
        Me.cmbOU23.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU23.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU23.DropDownWidth = 200
        Me.cmbOU23.FormattingEnabled = True
        Me.cmbOU23.Location = New System.Drawing.Point(418, 487)
        Me.cmbOU23.Name = "cmbOU23"
        Me.cmbOU23.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU23.TabIndex = 250
        '
        'cmbOU22
        '
        Me.cmbOU22.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU22.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU22.DropDownWidth = 200
        Me.cmbOU22.FormattingEnabled = True
        Me.cmbOU22.Location = New System.Drawing.Point(418, 464)
        Me.cmbOU22.Name = "cmbOU22"
        Me.cmbOU22.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU22.TabIndex = 249
        '
        'cmbOU21
        '
        Me.cmbOU21.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU21.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU21.DropDownWidth = 200
        Me.cmbOU21.FormattingEnabled = True
        Me.cmbOU21.Location = New System.Drawing.Point(418, 442)
        Me.cmbOU21.Name = "cmbOU21"
        Me.cmbOU21.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU21.TabIndex = 248
        '
        'cmbOU20
        '
        Me.cmbOU20.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU20.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU20.DropDownWidth = 200
        Me.cmbOU20.FormattingEnabled = True
        Me.cmbOU20.Location = New System.Drawing.Point(418, 419)
        Me.cmbOU20.Name = "cmbOU20"
        Me.cmbOU20.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU20.TabIndex = 247
        '
        'cmbOU19
        '
        Me.cmbOU19.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU19.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU19.DropDownWidth = 200
        Me.cmbOU19.FormattingEnabled = True
        Me.cmbOU19.Location = New System.Drawing.Point(418, 397)
        Me.cmbOU19.Name = "cmbOU19"
        Me.cmbOU19.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU19.TabIndex = 246
        '
        'cmbOU18
        '
        Me.cmbOU18.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU18.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU18.DropDownWidth = 200
        Me.cmbOU18.FormattingEnabled = True
        Me.cmbOU18.Location = New System.Drawing.Point(418, 376)
        Me.cmbOU18.Name = "cmbOU18"
        Me.cmbOU18.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU18.TabIndex = 245
        '
        'cmbOU17
        '
        Me.cmbOU17.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU17.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU17.DropDownWidth = 200
        Me.cmbOU17.FormattingEnabled = True
        Me.cmbOU17.Location = New System.Drawing.Point(418, 355)
        Me.cmbOU17.Name = "cmbOU17"
        Me.cmbOU17.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU17.TabIndex = 244
        '
        'cmbOU16
        '
        Me.cmbOU16.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU16.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU16.DropDownWidth = 200
        Me.cmbOU16.FormattingEnabled = True
        Me.cmbOU16.Location = New System.Drawing.Point(418, 334)
        Me.cmbOU16.Name = "cmbOU16"
        Me.cmbOU16.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU16.TabIndex = 244
        '
        'cmbOU15
        '
        Me.cmbOU15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU15.DropDownWidth = 200
        Me.cmbOU15.FormattingEnabled = True
        Me.cmbOU15.Location = New System.Drawing.Point(418, 313)
        Me.cmbOU15.Name = "cmbOU15"
        Me.cmbOU15.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU15.TabIndex = 244
        '
        'cmbOU14
        '
        Me.cmbOU14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU14.DropDownWidth = 200
        Me.cmbOU14.FormattingEnabled = True
        Me.cmbOU14.Location = New System.Drawing.Point(418, 291)
        Me.cmbOU14.Name = "cmbOU14"
        Me.cmbOU14.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU14.TabIndex = 244
        '
        'cmbOU13
        '
        Me.cmbOU13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU13.DropDownWidth = 200
        Me.cmbOU13.FormattingEnabled = True
        Me.cmbOU13.Location = New System.Drawing.Point(418, 269)
        Me.cmbOU13.Name = "cmbOU13"
        Me.cmbOU13.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU13.TabIndex = 244
        '
        'cmbOU12
        '
        Me.cmbOU12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU12.DropDownWidth = 200
        Me.cmbOU12.FormattingEnabled = True
        Me.cmbOU12.Location = New System.Drawing.Point(418, 247)
        Me.cmbOU12.Name = "cmbOU12"
        Me.cmbOU12.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU12.TabIndex = 244
        '
        'cmbOU11
        '
        Me.cmbOU11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU11.DropDownWidth = 200
        Me.cmbOU11.FormattingEnabled = True
        Me.cmbOU11.Location = New System.Drawing.Point(418, 225)
        Me.cmbOU11.Name = "cmbOU11"
        Me.cmbOU11.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU11.TabIndex = 244
        '
        'cmbOU10
        '
        Me.cmbOU10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU10.DropDownWidth = 200
        Me.cmbOU10.FormattingEnabled = True
        Me.cmbOU10.Location = New System.Drawing.Point(418, 203)
        Me.cmbOU10.Name = "cmbOU10"
        Me.cmbOU10.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU10.TabIndex = 244
        '
        'cmbOU9
        '
        Me.cmbOU9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU9.DropDownWidth = 200
        Me.cmbOU9.FormattingEnabled = True
        Me.cmbOU9.Location = New System.Drawing.Point(418, 181)
        Me.cmbOU9.Name = "cmbOU9"
        Me.cmbOU9.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU9.TabIndex = 244
        '
        'cmbOU8
        '
        Me.cmbOU8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU8.DropDownWidth = 200
        Me.cmbOU8.FormattingEnabled = True
        Me.cmbOU8.Location = New System.Drawing.Point(418, 159)
        Me.cmbOU8.Name = "cmbOU8"
        Me.cmbOU8.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU8.TabIndex = 244
        '
        'cmbOU7
        '
        Me.cmbOU7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU7.DropDownWidth = 200
        Me.cmbOU7.FormattingEnabled = True
        Me.cmbOU7.Location = New System.Drawing.Point(418, 137)
        Me.cmbOU7.Name = "cmbOU7"
        Me.cmbOU7.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU7.TabIndex = 244
        '
        'cmbOU6
        '
        Me.cmbOU6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU6.DropDownWidth = 200
        Me.cmbOU6.FormattingEnabled = True
        Me.cmbOU6.Location = New System.Drawing.Point(418, 115)
        Me.cmbOU6.Name = "cmbOU6"
        Me.cmbOU6.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU6.TabIndex = 244
        '
        'cmbOU5
        '
        Me.cmbOU5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU5.DropDownWidth = 200
        Me.cmbOU5.FormattingEnabled = True
        Me.cmbOU5.Location = New System.Drawing.Point(418, 93)
        Me.cmbOU5.Name = "cmbOU5"
        Me.cmbOU5.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU5.TabIndex = 244
        '
        'cmbOU4
        '
        Me.cmbOU4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU4.DropDownWidth = 200
        Me.cmbOU4.FormattingEnabled = True
        Me.cmbOU4.Location = New System.Drawing.Point(418, 71)
        Me.cmbOU4.Name = "cmbOU4"
        Me.cmbOU4.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU4.TabIndex = 244
        '
        'cmbOU3
        '
        Me.cmbOU3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU3.DropDownWidth = 200
        Me.cmbOU3.FormattingEnabled = True
        Me.cmbOU3.Location = New System.Drawing.Point(418, 49)
        Me.cmbOU3.Name = "cmbOU3"
        Me.cmbOU3.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU3.TabIndex = 244
        '
        'cmbOU2
        '
        Me.cmbOU2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU2.DropDownWidth = 200
        Me.cmbOU2.FormattingEnabled = True
        Me.cmbOU2.Location = New System.Drawing.Point(418, 26)
        Me.cmbOU2.Name = "cmbOU2"
        Me.cmbOU2.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU2.TabIndex = 244
        '
        'cmbOU1
        '
        Me.cmbOU1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbOU1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbOU1.DropDownWidth = 200
        Me.cmbOU1.FormattingEnabled = True
        Me.cmbOU1.Location = New System.Drawing.Point(418, 3)
        Me.cmbOU1.Name = "cmbOU1"
        Me.cmbOU1.Size = New System.Drawing.Size(66, 21)
        Me.cmbOU1.TabIndex = 243
        '
        'lblSuggest2
        '
        Me.lblSuggest2.AutoSize = True
        Me.lblSuggest2.BackColor = System.Drawing.Color.Turquoise
        Me.lblSuggest2.Location = New System.Drawing.Point(496, 167)
        Me.lblSuggest2.Name = "lblSuggest2"
        Me.lblSuggest2.Size = New System.Drawing.Size(154, 13)
        Me.lblSuggest2.TabIndex = 242
        Me.lblSuggest2.Text = "สารอาหารที่ได้ต่อนักเรียน 1 คน"
        '
        'btnShowNutrition
        '
        Me.btnShowNutrition.BackColor = System.Drawing.Color.LawnGreen
        Me.btnShowNutrition.Location = New System.Drawing.Point(519, 135)
        Me.btnShowNutrition.Name = "btnShowNutrition"
        Me.btnShowNutrition.Size = New System.Drawing.Size(89, 23)
        Me.btnShowNutrition.TabIndex = 241
        Me.btnShowNutrition.Text = "แสดงสารอาหาร"
        Me.btnShowNutrition.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnShowNutrition.UseVisualStyleBackColor = False
        '
        'DataGridView4
        '
        Me.DataGridView4.AllowUserToAddRows = False
        Me.DataGridView4.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView4.Location = New System.Drawing.Point(495, 182)
        Me.DataGridView4.Name = "DataGridView4"
        Me.DataGridView4.Size = New System.Drawing.Size(353, 379)
        Me.DataGridView4.TabIndex = 240
        '
        'txtU1
        '
        Me.txtU1.Location = New System.Drawing.Point(185, 3)
        Me.txtU1.Name = "txtU1"
        Me.txtU1.Size = New System.Drawing.Size(55, 20)
        Me.txtU1.TabIndex = 11
        Me.txtU1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtU2
        '
        Me.txtU2.Location = New System.Drawing.Point(185, 27)
        Me.txtU2.Name = "txtU2"
        Me.txtU2.Size = New System.Drawing.Size(55, 20)
        Me.txtU2.TabIndex = 14
        Me.txtU2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtU3
        '
        Me.txtU3.Location = New System.Drawing.Point(185, 49)
        Me.txtU3.Name = "txtU3"
        Me.txtU3.Size = New System.Drawing.Size(56, 20)
        Me.txtU3.TabIndex = 17
        Me.txtU3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUO16
        '
        Me.txtUO16.Location = New System.Drawing.Point(335, 335)
        Me.txtUO16.Name = "txtUO16"
        Me.txtUO16.Size = New System.Drawing.Size(64, 20)
        Me.txtUO16.TabIndex = 209
        Me.txtUO16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtU4
        '
        Me.txtU4.Location = New System.Drawing.Point(186, 71)
        Me.txtU4.Name = "txtU4"
        Me.txtU4.Size = New System.Drawing.Size(55, 20)
        Me.txtU4.TabIndex = 20
        Me.txtU4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF30
        '
        Me.cmbF30.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF30.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF30.FormattingEnabled = True
        Me.cmbF30.Location = New System.Drawing.Point(32, 641)
        Me.cmbF30.MaxDropDownItems = 50
        Me.cmbF30.Name = "cmbF30"
        Me.cmbF30.Size = New System.Drawing.Size(147, 21)
        Me.cmbF30.TabIndex = 147
        '
        'txtUO30
        '
        Me.txtUO30.Location = New System.Drawing.Point(334, 643)
        Me.txtUO30.Name = "txtUO30"
        Me.txtUO30.Size = New System.Drawing.Size(64, 20)
        Me.txtUO30.TabIndex = 208
        Me.txtUO30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF29
        '
        Me.cmbF29.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF29.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF29.FormattingEnabled = True
        Me.cmbF29.Location = New System.Drawing.Point(32, 619)
        Me.cmbF29.MaxDropDownItems = 50
        Me.cmbF29.Name = "cmbF29"
        Me.cmbF29.Size = New System.Drawing.Size(147, 21)
        Me.cmbF29.TabIndex = 146
        '
        'txtU5
        '
        Me.txtU5.Location = New System.Drawing.Point(186, 92)
        Me.txtU5.Name = "txtU5"
        Me.txtU5.Size = New System.Drawing.Size(55, 20)
        Me.txtU5.TabIndex = 23
        Me.txtU5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF28
        '
        Me.cmbF28.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF28.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF28.FormattingEnabled = True
        Me.cmbF28.Location = New System.Drawing.Point(32, 597)
        Me.cmbF28.MaxDropDownItems = 50
        Me.cmbF28.Name = "cmbF28"
        Me.cmbF28.Size = New System.Drawing.Size(147, 21)
        Me.cmbF28.TabIndex = 145
        '
        'txtUO29
        '
        Me.txtUO29.Location = New System.Drawing.Point(334, 621)
        Me.txtUO29.Name = "txtUO29"
        Me.txtUO29.Size = New System.Drawing.Size(64, 20)
        Me.txtUO29.TabIndex = 207
        Me.txtUO29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF27
        '
        Me.cmbF27.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF27.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF27.FormattingEnabled = True
        Me.cmbF27.Location = New System.Drawing.Point(32, 575)
        Me.cmbF27.MaxDropDownItems = 50
        Me.cmbF27.Name = "cmbF27"
        Me.cmbF27.Size = New System.Drawing.Size(147, 21)
        Me.cmbF27.TabIndex = 144
        '
        'txtU6
        '
        Me.txtU6.Location = New System.Drawing.Point(186, 113)
        Me.txtU6.Name = "txtU6"
        Me.txtU6.Size = New System.Drawing.Size(55, 20)
        Me.txtU6.TabIndex = 26
        Me.txtU6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF26
        '
        Me.cmbF26.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF26.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF26.FormattingEnabled = True
        Me.cmbF26.Location = New System.Drawing.Point(32, 553)
        Me.cmbF26.MaxDropDownItems = 50
        Me.cmbF26.Name = "cmbF26"
        Me.cmbF26.Size = New System.Drawing.Size(147, 21)
        Me.cmbF26.TabIndex = 143
        '
        'txtUO28
        '
        Me.txtUO28.Location = New System.Drawing.Point(334, 598)
        Me.txtUO28.Name = "txtUO28"
        Me.txtUO28.Size = New System.Drawing.Size(64, 20)
        Me.txtUO28.TabIndex = 206
        Me.txtUO28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF25
        '
        Me.cmbF25.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF25.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF25.FormattingEnabled = True
        Me.cmbF25.Location = New System.Drawing.Point(32, 531)
        Me.cmbF25.MaxDropDownItems = 50
        Me.cmbF25.Name = "cmbF25"
        Me.cmbF25.Size = New System.Drawing.Size(147, 21)
        Me.cmbF25.TabIndex = 142
        '
        'txtU7
        '
        Me.txtU7.Location = New System.Drawing.Point(186, 135)
        Me.txtU7.Name = "txtU7"
        Me.txtU7.Size = New System.Drawing.Size(55, 20)
        Me.txtU7.TabIndex = 29
        Me.txtU7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF24
        '
        Me.cmbF24.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF24.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF24.FormattingEnabled = True
        Me.cmbF24.Location = New System.Drawing.Point(32, 509)
        Me.cmbF24.MaxDropDownItems = 50
        Me.cmbF24.Name = "cmbF24"
        Me.cmbF24.Size = New System.Drawing.Size(147, 21)
        Me.cmbF24.TabIndex = 141
        '
        'txtUO27
        '
        Me.txtUO27.Location = New System.Drawing.Point(334, 575)
        Me.txtUO27.Name = "txtUO27"
        Me.txtUO27.Size = New System.Drawing.Size(64, 20)
        Me.txtUO27.TabIndex = 205
        Me.txtUO27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF23
        '
        Me.cmbF23.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF23.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF23.FormattingEnabled = True
        Me.cmbF23.Location = New System.Drawing.Point(32, 487)
        Me.cmbF23.MaxDropDownItems = 50
        Me.cmbF23.Name = "cmbF23"
        Me.cmbF23.Size = New System.Drawing.Size(147, 21)
        Me.cmbF23.TabIndex = 140
        '
        'txtU8
        '
        Me.txtU8.Location = New System.Drawing.Point(186, 157)
        Me.txtU8.Name = "txtU8"
        Me.txtU8.Size = New System.Drawing.Size(55, 20)
        Me.txtU8.TabIndex = 32
        Me.txtU8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF22
        '
        Me.cmbF22.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF22.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF22.FormattingEnabled = True
        Me.cmbF22.Location = New System.Drawing.Point(32, 465)
        Me.cmbF22.MaxDropDownItems = 50
        Me.cmbF22.Name = "cmbF22"
        Me.cmbF22.Size = New System.Drawing.Size(147, 21)
        Me.cmbF22.TabIndex = 139
        '
        'txtUO26
        '
        Me.txtUO26.Location = New System.Drawing.Point(334, 552)
        Me.txtUO26.Name = "txtUO26"
        Me.txtUO26.Size = New System.Drawing.Size(64, 20)
        Me.txtUO26.TabIndex = 204
        Me.txtUO26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF21
        '
        Me.cmbF21.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF21.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF21.FormattingEnabled = True
        Me.cmbF21.Location = New System.Drawing.Point(32, 443)
        Me.cmbF21.MaxDropDownItems = 50
        Me.cmbF21.Name = "cmbF21"
        Me.cmbF21.Size = New System.Drawing.Size(147, 21)
        Me.cmbF21.TabIndex = 138
        '
        'txtU9
        '
        Me.txtU9.Location = New System.Drawing.Point(186, 179)
        Me.txtU9.Name = "txtU9"
        Me.txtU9.Size = New System.Drawing.Size(56, 20)
        Me.txtU9.TabIndex = 35
        Me.txtU9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF20
        '
        Me.cmbF20.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF20.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF20.FormattingEnabled = True
        Me.cmbF20.Location = New System.Drawing.Point(32, 421)
        Me.cmbF20.MaxDropDownItems = 50
        Me.cmbF20.Name = "cmbF20"
        Me.cmbF20.Size = New System.Drawing.Size(147, 21)
        Me.cmbF20.TabIndex = 137
        '
        'txtUO25
        '
        Me.txtUO25.Location = New System.Drawing.Point(334, 531)
        Me.txtUO25.Name = "txtUO25"
        Me.txtUO25.Size = New System.Drawing.Size(64, 20)
        Me.txtUO25.TabIndex = 203
        Me.txtUO25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF19
        '
        Me.cmbF19.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF19.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF19.FormattingEnabled = True
        Me.cmbF19.Location = New System.Drawing.Point(32, 399)
        Me.cmbF19.MaxDropDownItems = 50
        Me.cmbF19.Name = "cmbF19"
        Me.cmbF19.Size = New System.Drawing.Size(147, 21)
        Me.cmbF19.TabIndex = 136
        '
        'txtU10
        '
        Me.txtU10.Location = New System.Drawing.Point(186, 201)
        Me.txtU10.Name = "txtU10"
        Me.txtU10.Size = New System.Drawing.Size(56, 20)
        Me.txtU10.TabIndex = 38
        Me.txtU10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF18
        '
        Me.cmbF18.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF18.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF18.FormattingEnabled = True
        Me.cmbF18.Location = New System.Drawing.Point(32, 377)
        Me.cmbF18.MaxDropDownItems = 50
        Me.cmbF18.Name = "cmbF18"
        Me.cmbF18.Size = New System.Drawing.Size(147, 21)
        Me.cmbF18.TabIndex = 135
        '
        'txtUO24
        '
        Me.txtUO24.Location = New System.Drawing.Point(334, 510)
        Me.txtUO24.Name = "txtUO24"
        Me.txtUO24.Size = New System.Drawing.Size(64, 20)
        Me.txtUO24.TabIndex = 202
        Me.txtUO24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF17
        '
        Me.cmbF17.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF17.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF17.FormattingEnabled = True
        Me.cmbF17.Location = New System.Drawing.Point(32, 355)
        Me.cmbF17.MaxDropDownItems = 50
        Me.cmbF17.Name = "cmbF17"
        Me.cmbF17.Size = New System.Drawing.Size(147, 21)
        Me.cmbF17.TabIndex = 134
        '
        'txtU11
        '
        Me.txtU11.Location = New System.Drawing.Point(186, 223)
        Me.txtU11.Name = "txtU11"
        Me.txtU11.Size = New System.Drawing.Size(56, 20)
        Me.txtU11.TabIndex = 41
        Me.txtU11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF16
        '
        Me.cmbF16.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF16.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF16.FormattingEnabled = True
        Me.cmbF16.Location = New System.Drawing.Point(32, 333)
        Me.cmbF16.MaxDropDownItems = 50
        Me.cmbF16.Name = "cmbF16"
        Me.cmbF16.Size = New System.Drawing.Size(147, 21)
        Me.cmbF16.TabIndex = 133
        '
        'txtUO23
        '
        Me.txtUO23.Location = New System.Drawing.Point(334, 487)
        Me.txtUO23.Name = "txtUO23"
        Me.txtUO23.Size = New System.Drawing.Size(64, 20)
        Me.txtUO23.TabIndex = 201
        Me.txtUO23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(13, 644)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(19, 13)
        Me.Label39.TabIndex = 96
        Me.Label39.Text = "30"
        '
        'cmbF15
        '
        Me.cmbF15.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF15.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF15.FormattingEnabled = True
        Me.cmbF15.Location = New System.Drawing.Point(32, 311)
        Me.cmbF15.MaxDropDownItems = 50
        Me.cmbF15.Name = "cmbF15"
        Me.cmbF15.Size = New System.Drawing.Size(147, 21)
        Me.cmbF15.TabIndex = 131
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(12, 622)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(19, 13)
        Me.Label38.TabIndex = 93
        Me.Label38.Text = "29"
        '
        'txtU12
        '
        Me.txtU12.Location = New System.Drawing.Point(186, 245)
        Me.txtU12.Name = "txtU12"
        Me.txtU12.Size = New System.Drawing.Size(56, 20)
        Me.txtU12.TabIndex = 44
        Me.txtU12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(12, 601)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(19, 13)
        Me.Label37.TabIndex = 90
        Me.Label37.Text = "28"
        '
        'cmbF14
        '
        Me.cmbF14.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF14.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF14.FormattingEnabled = True
        Me.cmbF14.Location = New System.Drawing.Point(32, 289)
        Me.cmbF14.MaxDropDownItems = 50
        Me.cmbF14.Name = "cmbF14"
        Me.cmbF14.Size = New System.Drawing.Size(147, 21)
        Me.cmbF14.TabIndex = 130
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(12, 579)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(19, 13)
        Me.Label36.TabIndex = 87
        Me.Label36.Text = "27"
        '
        'txtUO22
        '
        Me.txtUO22.Location = New System.Drawing.Point(334, 465)
        Me.txtUO22.Name = "txtUO22"
        Me.txtUO22.Size = New System.Drawing.Size(64, 20)
        Me.txtUO22.TabIndex = 200
        Me.txtUO22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(12, 557)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(19, 13)
        Me.Label35.TabIndex = 84
        Me.Label35.Text = "26"
        '
        'cmbF13
        '
        Me.cmbF13.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF13.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF13.FormattingEnabled = True
        Me.cmbF13.Location = New System.Drawing.Point(32, 267)
        Me.cmbF13.MaxDropDownItems = 50
        Me.cmbF13.Name = "cmbF13"
        Me.cmbF13.Size = New System.Drawing.Size(147, 21)
        Me.cmbF13.TabIndex = 129
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 534)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(19, 13)
        Me.Label34.TabIndex = 81
        Me.Label34.Text = "25"
        '
        'txtUO21
        '
        Me.txtUO21.Location = New System.Drawing.Point(334, 442)
        Me.txtUO21.Name = "txtUO21"
        Me.txtUO21.Size = New System.Drawing.Size(64, 20)
        Me.txtUO21.TabIndex = 199
        Me.txtUO21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(12, 513)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(19, 13)
        Me.Label33.TabIndex = 78
        Me.Label33.Text = "24"
        '
        'cmbF12
        '
        Me.cmbF12.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF12.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF12.FormattingEnabled = True
        Me.cmbF12.Location = New System.Drawing.Point(32, 245)
        Me.cmbF12.MaxDropDownItems = 50
        Me.cmbF12.Name = "cmbF12"
        Me.cmbF12.Size = New System.Drawing.Size(147, 21)
        Me.cmbF12.TabIndex = 128
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(12, 490)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(19, 13)
        Me.Label32.TabIndex = 75
        Me.Label32.Text = "23"
        '
        'txtU13
        '
        Me.txtU13.Location = New System.Drawing.Point(187, 267)
        Me.txtU13.Name = "txtU13"
        Me.txtU13.Size = New System.Drawing.Size(56, 20)
        Me.txtU13.TabIndex = 47
        Me.txtU13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(12, 469)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(19, 13)
        Me.Label31.TabIndex = 72
        Me.Label31.Text = "22"
        '
        'cmbF11
        '
        Me.cmbF11.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF11.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF11.FormattingEnabled = True
        Me.cmbF11.Location = New System.Drawing.Point(32, 223)
        Me.cmbF11.MaxDropDownItems = 50
        Me.cmbF11.Name = "cmbF11"
        Me.cmbF11.Size = New System.Drawing.Size(147, 21)
        Me.cmbF11.TabIndex = 127
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 446)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(19, 13)
        Me.Label30.TabIndex = 69
        Me.Label30.Text = "21"
        '
        'txtUO20
        '
        Me.txtUO20.Location = New System.Drawing.Point(334, 419)
        Me.txtUO20.Name = "txtUO20"
        Me.txtUO20.Size = New System.Drawing.Size(64, 20)
        Me.txtUO20.TabIndex = 198
        Me.txtUO20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(12, 425)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(19, 13)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "20"
        '
        'cmbF10
        '
        Me.cmbF10.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF10.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF10.FormattingEnabled = True
        Me.cmbF10.Location = New System.Drawing.Point(32, 201)
        Me.cmbF10.MaxDropDownItems = 50
        Me.cmbF10.Name = "cmbF10"
        Me.cmbF10.Size = New System.Drawing.Size(147, 21)
        Me.cmbF10.TabIndex = 126
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(12, 402)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(19, 13)
        Me.Label28.TabIndex = 63
        Me.Label28.Text = "19"
        '
        'txtU14
        '
        Me.txtU14.Location = New System.Drawing.Point(187, 289)
        Me.txtU14.Name = "txtU14"
        Me.txtU14.Size = New System.Drawing.Size(56, 20)
        Me.txtU14.TabIndex = 50
        Me.txtU14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(12, 380)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(19, 13)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "18"
        '
        'cmbF9
        '
        Me.cmbF9.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF9.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF9.FormattingEnabled = True
        Me.cmbF9.Location = New System.Drawing.Point(32, 179)
        Me.cmbF9.MaxDropDownItems = 50
        Me.cmbF9.Name = "cmbF9"
        Me.cmbF9.Size = New System.Drawing.Size(147, 21)
        Me.cmbF9.TabIndex = 125
        '
        'txtUO19
        '
        Me.txtUO19.Location = New System.Drawing.Point(335, 398)
        Me.txtUO19.Name = "txtUO19"
        Me.txtUO19.Size = New System.Drawing.Size(64, 20)
        Me.txtUO19.TabIndex = 197
        Me.txtUO19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF8
        '
        Me.cmbF8.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF8.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF8.FormattingEnabled = True
        Me.cmbF8.Location = New System.Drawing.Point(32, 157)
        Me.cmbF8.MaxDropDownItems = 50
        Me.cmbF8.Name = "cmbF8"
        Me.cmbF8.Size = New System.Drawing.Size(147, 21)
        Me.cmbF8.TabIndex = 124
        '
        'txtU15
        '
        Me.txtU15.Location = New System.Drawing.Point(187, 311)
        Me.txtU15.Name = "txtU15"
        Me.txtU15.Size = New System.Drawing.Size(56, 20)
        Me.txtU15.TabIndex = 53
        Me.txtU15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF7
        '
        Me.cmbF7.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF7.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF7.FormattingEnabled = True
        Me.cmbF7.Location = New System.Drawing.Point(32, 135)
        Me.cmbF7.MaxDropDownItems = 50
        Me.cmbF7.Name = "cmbF7"
        Me.cmbF7.Size = New System.Drawing.Size(147, 21)
        Me.cmbF7.TabIndex = 123
        '
        'txtUO18
        '
        Me.txtUO18.Location = New System.Drawing.Point(335, 377)
        Me.txtUO18.Name = "txtUO18"
        Me.txtUO18.Size = New System.Drawing.Size(64, 20)
        Me.txtUO18.TabIndex = 196
        Me.txtUO18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF6
        '
        Me.cmbF6.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF6.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF6.FormattingEnabled = True
        Me.cmbF6.Location = New System.Drawing.Point(32, 113)
        Me.cmbF6.MaxDropDownItems = 50
        Me.cmbF6.Name = "cmbF6"
        Me.cmbF6.Size = New System.Drawing.Size(147, 21)
        Me.cmbF6.TabIndex = 122
        '
        'txtU16
        '
        Me.txtU16.Location = New System.Drawing.Point(187, 333)
        Me.txtU16.Name = "txtU16"
        Me.txtU16.Size = New System.Drawing.Size(55, 20)
        Me.txtU16.TabIndex = 132
        Me.txtU16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF5
        '
        Me.cmbF5.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF5.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF5.FormattingEnabled = True
        Me.cmbF5.Location = New System.Drawing.Point(32, 91)
        Me.cmbF5.MaxDropDownItems = 50
        Me.cmbF5.Name = "cmbF5"
        Me.cmbF5.Size = New System.Drawing.Size(147, 21)
        Me.cmbF5.TabIndex = 121
        '
        'txtUO17
        '
        Me.txtUO17.Location = New System.Drawing.Point(335, 356)
        Me.txtUO17.Name = "txtUO17"
        Me.txtUO17.Size = New System.Drawing.Size(64, 20)
        Me.txtUO17.TabIndex = 195
        Me.txtUO17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF4
        '
        Me.cmbF4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF4.FormattingEnabled = True
        Me.cmbF4.Location = New System.Drawing.Point(32, 69)
        Me.cmbF4.MaxDropDownItems = 50
        Me.cmbF4.Name = "cmbF4"
        Me.cmbF4.Size = New System.Drawing.Size(147, 21)
        Me.cmbF4.TabIndex = 120
        '
        'txtU17
        '
        Me.txtU17.Location = New System.Drawing.Point(187, 355)
        Me.txtU17.Name = "txtU17"
        Me.txtU17.Size = New System.Drawing.Size(55, 20)
        Me.txtU17.TabIndex = 59
        Me.txtU17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF3
        '
        Me.cmbF3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF3.FormattingEnabled = True
        Me.cmbF3.Location = New System.Drawing.Point(32, 47)
        Me.cmbF3.MaxDropDownItems = 50
        Me.cmbF3.Name = "cmbF3"
        Me.cmbF3.Size = New System.Drawing.Size(147, 21)
        Me.cmbF3.TabIndex = 119
        '
        'txtUO15
        '
        Me.txtUO15.Location = New System.Drawing.Point(335, 313)
        Me.txtUO15.Name = "txtUO15"
        Me.txtUO15.Size = New System.Drawing.Size(65, 20)
        Me.txtUO15.TabIndex = 194
        Me.txtUO15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF2
        '
        Me.cmbF2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF2.FormattingEnabled = True
        Me.cmbF2.Location = New System.Drawing.Point(32, 25)
        Me.cmbF2.MaxDropDownItems = 50
        Me.cmbF2.Name = "cmbF2"
        Me.cmbF2.Size = New System.Drawing.Size(147, 21)
        Me.cmbF2.TabIndex = 118
        '
        'txtU18
        '
        Me.txtU18.Location = New System.Drawing.Point(187, 377)
        Me.txtU18.Name = "txtU18"
        Me.txtU18.Size = New System.Drawing.Size(55, 20)
        Me.txtU18.TabIndex = 62
        Me.txtU18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbF1
        '
        Me.cmbF1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbF1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbF1.DropDownWidth = 200
        Me.cmbF1.FormattingEnabled = True
        Me.cmbF1.Location = New System.Drawing.Point(32, 3)
        Me.cmbF1.MaxDropDownItems = 50
        Me.cmbF1.Name = "cmbF1"
        Me.cmbF1.Size = New System.Drawing.Size(147, 21)
        Me.cmbF1.TabIndex = 117
        '
        'txtUO14
        '
        Me.txtUO14.Location = New System.Drawing.Point(334, 290)
        Me.txtUO14.Name = "txtUO14"
        Me.txtUO14.Size = New System.Drawing.Size(65, 20)
        Me.txtUO14.TabIndex = 193
        Me.txtUO14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.MistyRose
        Me.btnDelete.Location = New System.Drawing.Point(629, 133)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(89, 23)
        Me.btnDelete.TabIndex = 112
        Me.btnDelete.Text = "ลบสูตรอาหารนี้"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.LightBlue
        Me.btnUpdate.Location = New System.Drawing.Point(611, 91)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(67, 23)
        Me.btnUpdate.TabIndex = 111
        Me.btnUpdate.Text = "แก้ไขข้อมูล"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'txtU19
        '
        Me.txtU19.Location = New System.Drawing.Point(187, 399)
        Me.txtU19.Name = "txtU19"
        Me.txtU19.Size = New System.Drawing.Size(55, 20)
        Me.txtU19.TabIndex = 65
        Me.txtU19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtU20
        '
        Me.txtU20.Location = New System.Drawing.Point(186, 421)
        Me.txtU20.Name = "txtU20"
        Me.txtU20.Size = New System.Drawing.Size(55, 20)
        Me.txtU20.TabIndex = 68
        Me.txtU20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUO13
        '
        Me.txtUO13.Location = New System.Drawing.Point(335, 268)
        Me.txtUO13.Name = "txtUO13"
        Me.txtUO13.Size = New System.Drawing.Size(64, 20)
        Me.txtUO13.TabIndex = 192
        Me.txtUO13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnFEntrySave
        '
        Me.btnFEntrySave.BackColor = System.Drawing.Color.PaleGreen
        Me.btnFEntrySave.Location = New System.Drawing.Point(518, 91)
        Me.btnFEntrySave.Name = "btnFEntrySave"
        Me.btnFEntrySave.Size = New System.Drawing.Size(90, 23)
        Me.btnFEntrySave.TabIndex = 101
        Me.btnFEntrySave.Text = "บันทึกข้อมูล"
        Me.btnFEntrySave.UseVisualStyleBackColor = False
        '
        'txtU21
        '
        Me.txtU21.Location = New System.Drawing.Point(186, 443)
        Me.txtU21.Name = "txtU21"
        Me.txtU21.Size = New System.Drawing.Size(55, 20)
        Me.txtU21.TabIndex = 71
        Me.txtU21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnClearForm)
        Me.GroupBox1.Controls.Add(Me.btnFirst)
        Me.GroupBox1.Controls.Add(Me.btnLast)
        Me.GroupBox1.Controls.Add(Me.btnFPrevious)
        Me.GroupBox1.Controls.Add(Me.btnFNext)
        Me.GroupBox1.Controls.Add(Me.btnPNRead)
        Me.GroupBox1.Location = New System.Drawing.Point(534, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(180, 77)
        Me.GroupBox1.TabIndex = 105
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "อ่านข้อมูล"
        '
        'btnClearForm
        '
        Me.btnClearForm.AutoSize = True
        Me.btnClearForm.BackColor = System.Drawing.Color.IndianRed
        Me.btnClearForm.Location = New System.Drawing.Point(6, 30)
        Me.btnClearForm.Name = "btnClearForm"
        Me.btnClearForm.Size = New System.Drawing.Size(41, 23)
        Me.btnClearForm.TabIndex = 107
        Me.btnClearForm.Text = "Clear"
        Me.btnClearForm.UseVisualStyleBackColor = False
        '
        'btnFirst
        '
        Me.btnFirst.AutoSize = True
        Me.btnFirst.BackColor = System.Drawing.Color.Turquoise
        Me.btnFirst.Location = New System.Drawing.Point(63, 44)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.Size = New System.Drawing.Size(29, 23)
        Me.btnFirst.TabIndex = 106
        Me.btnFirst.Text = "<<"
        Me.btnFirst.UseVisualStyleBackColor = False
        '
        'btnLast
        '
        Me.btnLast.AutoSize = True
        Me.btnLast.BackColor = System.Drawing.Color.Turquoise
        Me.btnLast.Location = New System.Drawing.Point(146, 44)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.Size = New System.Drawing.Size(29, 23)
        Me.btnLast.TabIndex = 105
        Me.btnLast.Text = ">>"
        Me.btnLast.UseVisualStyleBackColor = False
        '
        'btnFPrevious
        '
        Me.btnFPrevious.AutoSize = True
        Me.btnFPrevious.BackColor = System.Drawing.Color.LightCoral
        Me.btnFPrevious.Location = New System.Drawing.Point(95, 44)
        Me.btnFPrevious.Name = "btnFPrevious"
        Me.btnFPrevious.Size = New System.Drawing.Size(23, 23)
        Me.btnFPrevious.TabIndex = 104
        Me.btnFPrevious.Text = "<"
        Me.btnFPrevious.UseVisualStyleBackColor = False
        '
        'btnFNext
        '
        Me.btnFNext.AutoSize = True
        Me.btnFNext.BackColor = System.Drawing.Color.LightCoral
        Me.btnFNext.Location = New System.Drawing.Point(121, 44)
        Me.btnFNext.Name = "btnFNext"
        Me.btnFNext.Size = New System.Drawing.Size(23, 23)
        Me.btnFNext.TabIndex = 103
        Me.btnFNext.Text = ">"
        Me.btnFNext.UseVisualStyleBackColor = False
        '
        'btnPNRead
        '
        Me.btnPNRead.AutoSize = True
        Me.btnPNRead.Location = New System.Drawing.Point(66, 16)
        Me.btnPNRead.Name = "btnPNRead"
        Me.btnPNRead.Size = New System.Drawing.Size(101, 23)
        Me.btnPNRead.TabIndex = 102
        Me.btnPNRead.Text = "อ่านจากชื่อปัจจุบัน"
        '
        'txtUO12
        '
        Me.txtUO12.Location = New System.Drawing.Point(335, 246)
        Me.txtUO12.Name = "txtUO12"
        Me.txtUO12.Size = New System.Drawing.Size(64, 20)
        Me.txtUO12.TabIndex = 191
        Me.txtUO12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtU22
        '
        Me.txtU22.Location = New System.Drawing.Point(186, 465)
        Me.txtU22.Name = "txtU22"
        Me.txtU22.Size = New System.Drawing.Size(55, 20)
        Me.txtU22.TabIndex = 74
        Me.txtU22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUO11
        '
        Me.txtUO11.Location = New System.Drawing.Point(335, 224)
        Me.txtUO11.Name = "txtUO11"
        Me.txtUO11.Size = New System.Drawing.Size(64, 20)
        Me.txtUO11.TabIndex = 190
        Me.txtUO11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtU23
        '
        Me.txtU23.Location = New System.Drawing.Point(186, 487)
        Me.txtU23.Name = "txtU23"
        Me.txtU23.Size = New System.Drawing.Size(55, 20)
        Me.txtU23.TabIndex = 77
        Me.txtU23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUO10
        '
        Me.txtUO10.Location = New System.Drawing.Point(335, 203)
        Me.txtUO10.Name = "txtUO10"
        Me.txtUO10.Size = New System.Drawing.Size(64, 20)
        Me.txtUO10.TabIndex = 189
        Me.txtUO10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtU24
        '
        Me.txtU24.Location = New System.Drawing.Point(186, 509)
        Me.txtU24.Name = "txtU24"
        Me.txtU24.Size = New System.Drawing.Size(55, 20)
        Me.txtU24.TabIndex = 80
        Me.txtU24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUO9
        '
        Me.txtUO9.Location = New System.Drawing.Point(335, 181)
        Me.txtUO9.Name = "txtUO9"
        Me.txtUO9.Size = New System.Drawing.Size(64, 20)
        Me.txtUO9.TabIndex = 188
        Me.txtUO9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(12, 359)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(19, 13)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "17"
        '
        'txtU25
        '
        Me.txtU25.Location = New System.Drawing.Point(186, 531)
        Me.txtU25.Name = "txtU25"
        Me.txtU25.Size = New System.Drawing.Size(55, 20)
        Me.txtU25.TabIndex = 83
        Me.txtU25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(12, 336)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(19, 13)
        Me.Label25.TabIndex = 54
        Me.Label25.Text = "16"
        '
        'txtUO8
        '
        Me.txtUO8.Location = New System.Drawing.Point(335, 159)
        Me.txtUO8.Name = "txtUO8"
        Me.txtUO8.Size = New System.Drawing.Size(63, 20)
        Me.txtUO8.TabIndex = 187
        Me.txtUO8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 315)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(19, 13)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "15"
        '
        'txtU26
        '
        Me.txtU26.Location = New System.Drawing.Point(186, 552)
        Me.txtU26.Name = "txtU26"
        Me.txtU26.Size = New System.Drawing.Size(55, 20)
        Me.txtU26.TabIndex = 86
        Me.txtU26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(14, 291)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(19, 13)
        Me.Label23.TabIndex = 48
        Me.Label23.Text = "14"
        '
        'txtUO7
        '
        Me.txtUO7.Location = New System.Drawing.Point(335, 137)
        Me.txtUO7.Name = "txtUO7"
        Me.txtUO7.Size = New System.Drawing.Size(63, 20)
        Me.txtUO7.TabIndex = 186
        Me.txtUO7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(13, 271)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "13"
        '
        'txtU27
        '
        Me.txtU27.Location = New System.Drawing.Point(186, 574)
        Me.txtU27.Name = "txtU27"
        Me.txtU27.Size = New System.Drawing.Size(55, 20)
        Me.txtU27.TabIndex = 89
        Me.txtU27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(12, 249)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 16)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "12"
        '
        'txtUO6
        '
        Me.txtUO6.Location = New System.Drawing.Point(335, 114)
        Me.txtUO6.Name = "txtUO6"
        Me.txtUO6.Size = New System.Drawing.Size(63, 20)
        Me.txtUO6.TabIndex = 185
        Me.txtUO6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(12, 226)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(24, 16)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "11"
        '
        'txtUO5
        '
        Me.txtUO5.Location = New System.Drawing.Point(335, 92)
        Me.txtUO5.Name = "txtUO5"
        Me.txtUO5.Size = New System.Drawing.Size(63, 20)
        Me.txtUO5.TabIndex = 184
        Me.txtUO5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 204)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(19, 13)
        Me.Label19.TabIndex = 36
        Me.Label19.Text = "10"
        '
        'txtU28
        '
        Me.txtU28.Location = New System.Drawing.Point(186, 597)
        Me.txtU28.Name = "txtU28"
        Me.txtU28.Size = New System.Drawing.Size(55, 20)
        Me.txtU28.TabIndex = 92
        Me.txtU28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(18, 182)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 16)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "9"
        '
        'txtUO4
        '
        Me.txtUO4.Location = New System.Drawing.Point(335, 71)
        Me.txtUO4.Name = "txtUO4"
        Me.txtUO4.Size = New System.Drawing.Size(63, 20)
        Me.txtUO4.TabIndex = 183
        Me.txtUO4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(18, 160)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 16)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "8"
        '
        'txtU29
        '
        Me.txtU29.Location = New System.Drawing.Point(186, 620)
        Me.txtU29.Name = "txtU29"
        Me.txtU29.Size = New System.Drawing.Size(55, 20)
        Me.txtU29.TabIndex = 95
        Me.txtU29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(18, 139)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 16)
        Me.Label16.TabIndex = 27
        Me.Label16.Text = "7"
        '
        'txtUO3
        '
        Me.txtUO3.Location = New System.Drawing.Point(335, 48)
        Me.txtUO3.Name = "txtUO3"
        Me.txtUO3.Size = New System.Drawing.Size(64, 20)
        Me.txtUO3.TabIndex = 182
        Me.txtUO3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(18, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(16, 16)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "6"
        '
        'txtU30
        '
        Me.txtU30.Location = New System.Drawing.Point(186, 643)
        Me.txtU30.Name = "txtU30"
        Me.txtU30.Size = New System.Drawing.Size(55, 20)
        Me.txtU30.TabIndex = 98
        Me.txtU30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(18, 96)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(16, 16)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "5"
        '
        'txtUO2
        '
        Me.txtUO2.Location = New System.Drawing.Point(335, 26)
        Me.txtUO2.Name = "txtUO2"
        Me.txtUO2.Size = New System.Drawing.Size(63, 20)
        Me.txtUO2.TabIndex = 181
        Me.txtUO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(18, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 16)
        Me.Label13.TabIndex = 18
        Me.Label13.Text = "4"
        '
        'txtamntO8
        '
        Me.txtamntO8.Location = New System.Drawing.Point(262, 157)
        Me.txtamntO8.Name = "txtamntO8"
        Me.txtamntO8.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO8.TabIndex = 157
        Me.txtamntO8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(18, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(16, 16)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "3"
        '
        'txtUO1
        '
        Me.txtUO1.AcceptsReturn = True
        Me.txtUO1.Location = New System.Drawing.Point(335, 3)
        Me.txtUO1.Name = "txtUO1"
        Me.txtUO1.Size = New System.Drawing.Size(63, 20)
        Me.txtUO1.TabIndex = 180
        Me.txtUO1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(18, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(16, 16)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "2"
        '
        'txtamntO1
        '
        Me.txtamntO1.Location = New System.Drawing.Point(262, 3)
        Me.txtamntO1.Name = "txtamntO1"
        Me.txtamntO1.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO1.TabIndex = 150
        Me.txtamntO1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO2
        '
        Me.txtamntO2.Location = New System.Drawing.Point(262, 25)
        Me.txtamntO2.Name = "txtamntO2"
        Me.txtamntO2.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO2.TabIndex = 151
        Me.txtamntO2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO16
        '
        Me.txtamntO16.Location = New System.Drawing.Point(263, 334)
        Me.txtamntO16.Name = "txtamntO16"
        Me.txtamntO16.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO16.TabIndex = 179
        Me.txtamntO16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(18, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 16)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "1"
        '
        'txtamntO3
        '
        Me.txtamntO3.Location = New System.Drawing.Point(262, 47)
        Me.txtamntO3.Name = "txtamntO3"
        Me.txtamntO3.Size = New System.Drawing.Size(56, 20)
        Me.txtamntO3.TabIndex = 152
        Me.txtamntO3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO30
        '
        Me.txtamntO30.Location = New System.Drawing.Point(262, 642)
        Me.txtamntO30.Name = "txtamntO30"
        Me.txtamntO30.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO30.TabIndex = 178
        Me.txtamntO30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO4
        '
        Me.txtamntO4.Location = New System.Drawing.Point(262, 70)
        Me.txtamntO4.Name = "txtamntO4"
        Me.txtamntO4.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO4.TabIndex = 153
        Me.txtamntO4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO29
        '
        Me.txtamntO29.Location = New System.Drawing.Point(262, 619)
        Me.txtamntO29.Name = "txtamntO29"
        Me.txtamntO29.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO29.TabIndex = 177
        Me.txtamntO29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO5
        '
        Me.txtamntO5.Location = New System.Drawing.Point(262, 92)
        Me.txtamntO5.Name = "txtamntO5"
        Me.txtamntO5.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO5.TabIndex = 154
        Me.txtamntO5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO28
        '
        Me.txtamntO28.Location = New System.Drawing.Point(262, 597)
        Me.txtamntO28.Name = "txtamntO28"
        Me.txtamntO28.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO28.TabIndex = 176
        Me.txtamntO28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO6
        '
        Me.txtamntO6.Location = New System.Drawing.Point(262, 113)
        Me.txtamntO6.Name = "txtamntO6"
        Me.txtamntO6.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO6.TabIndex = 155
        Me.txtamntO6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO27
        '
        Me.txtamntO27.Location = New System.Drawing.Point(262, 574)
        Me.txtamntO27.Name = "txtamntO27"
        Me.txtamntO27.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO27.TabIndex = 175
        Me.txtamntO27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO7
        '
        Me.txtamntO7.Location = New System.Drawing.Point(262, 135)
        Me.txtamntO7.Name = "txtamntO7"
        Me.txtamntO7.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO7.TabIndex = 156
        Me.txtamntO7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO26
        '
        Me.txtamntO26.Location = New System.Drawing.Point(262, 552)
        Me.txtamntO26.Name = "txtamntO26"
        Me.txtamntO26.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO26.TabIndex = 174
        Me.txtamntO26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO9
        '
        Me.txtamntO9.Location = New System.Drawing.Point(262, 179)
        Me.txtamntO9.Name = "txtamntO9"
        Me.txtamntO9.Size = New System.Drawing.Size(56, 20)
        Me.txtamntO9.TabIndex = 158
        Me.txtamntO9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO25
        '
        Me.txtamntO25.Location = New System.Drawing.Point(262, 531)
        Me.txtamntO25.Name = "txtamntO25"
        Me.txtamntO25.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO25.TabIndex = 173
        Me.txtamntO25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO10
        '
        Me.txtamntO10.Location = New System.Drawing.Point(262, 201)
        Me.txtamntO10.Name = "txtamntO10"
        Me.txtamntO10.Size = New System.Drawing.Size(56, 20)
        Me.txtamntO10.TabIndex = 159
        Me.txtamntO10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO24
        '
        Me.txtamntO24.Location = New System.Drawing.Point(262, 509)
        Me.txtamntO24.Name = "txtamntO24"
        Me.txtamntO24.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO24.TabIndex = 172
        Me.txtamntO24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO23
        '
        Me.txtamntO23.Location = New System.Drawing.Point(262, 487)
        Me.txtamntO23.Name = "txtamntO23"
        Me.txtamntO23.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO23.TabIndex = 171
        Me.txtamntO23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO11
        '
        Me.txtamntO11.Location = New System.Drawing.Point(262, 222)
        Me.txtamntO11.Name = "txtamntO11"
        Me.txtamntO11.Size = New System.Drawing.Size(56, 20)
        Me.txtamntO11.TabIndex = 160
        Me.txtamntO11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO22
        '
        Me.txtamntO22.Location = New System.Drawing.Point(262, 465)
        Me.txtamntO22.Name = "txtamntO22"
        Me.txtamntO22.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO22.TabIndex = 170
        Me.txtamntO22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO12
        '
        Me.txtamntO12.Location = New System.Drawing.Point(262, 244)
        Me.txtamntO12.Name = "txtamntO12"
        Me.txtamntO12.Size = New System.Drawing.Size(56, 20)
        Me.txtamntO12.TabIndex = 161
        Me.txtamntO12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO21
        '
        Me.txtamntO21.Location = New System.Drawing.Point(262, 443)
        Me.txtamntO21.Name = "txtamntO21"
        Me.txtamntO21.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO21.TabIndex = 169
        Me.txtamntO21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO13
        '
        Me.txtamntO13.Location = New System.Drawing.Point(262, 266)
        Me.txtamntO13.Name = "txtamntO13"
        Me.txtamntO13.Size = New System.Drawing.Size(56, 20)
        Me.txtamntO13.TabIndex = 162
        Me.txtamntO13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO20
        '
        Me.txtamntO20.AcceptsReturn = True
        Me.txtamntO20.Location = New System.Drawing.Point(262, 421)
        Me.txtamntO20.Name = "txtamntO20"
        Me.txtamntO20.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO20.TabIndex = 168
        Me.txtamntO20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO14
        '
        Me.txtamntO14.Location = New System.Drawing.Point(262, 289)
        Me.txtamntO14.Name = "txtamntO14"
        Me.txtamntO14.Size = New System.Drawing.Size(56, 20)
        Me.txtamntO14.TabIndex = 163
        Me.txtamntO14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO19
        '
        Me.txtamntO19.Location = New System.Drawing.Point(263, 399)
        Me.txtamntO19.Name = "txtamntO19"
        Me.txtamntO19.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO19.TabIndex = 167
        Me.txtamntO19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO15
        '
        Me.txtamntO15.Location = New System.Drawing.Point(263, 312)
        Me.txtamntO15.Name = "txtamntO15"
        Me.txtamntO15.Size = New System.Drawing.Size(56, 20)
        Me.txtamntO15.TabIndex = 164
        Me.txtamntO15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO18
        '
        Me.txtamntO18.Location = New System.Drawing.Point(263, 378)
        Me.txtamntO18.Name = "txtamntO18"
        Me.txtamntO18.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO18.TabIndex = 166
        Me.txtamntO18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtamntO17
        '
        Me.txtamntO17.Location = New System.Drawing.Point(263, 356)
        Me.txtamntO17.Name = "txtamntO17"
        Me.txtamntO17.Size = New System.Drawing.Size(55, 20)
        Me.txtamntO17.TabIndex = 165
        Me.txtamntO17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.Controls.Add(Me.txtFN30)
        Me.Panel2.Controls.Add(Me.txtFN29)
        Me.Panel2.Controls.Add(Me.txtFN28)
        Me.Panel2.Controls.Add(Me.txtFN27)
        Me.Panel2.Controls.Add(Me.txtFN26)
        Me.Panel2.Controls.Add(Me.txtFN25)
        Me.Panel2.Controls.Add(Me.txtFN24)
        Me.Panel2.Controls.Add(Me.txtFN23)
        Me.Panel2.Controls.Add(Me.txtFN22)
        Me.Panel2.Controls.Add(Me.txtFN21)
        Me.Panel2.Controls.Add(Me.txtFN20)
        Me.Panel2.Controls.Add(Me.txtFN19)
        Me.Panel2.Controls.Add(Me.txtFN18)
        Me.Panel2.Controls.Add(Me.txtFN16)
        Me.Panel2.Controls.Add(Me.txtFN17)
        Me.Panel2.Controls.Add(Me.txtFN15)
        Me.Panel2.Controls.Add(Me.txtFN14)
        Me.Panel2.Controls.Add(Me.txtFN13)
        Me.Panel2.Controls.Add(Me.txtFN12)
        Me.Panel2.Controls.Add(Me.txtFN11)
        Me.Panel2.Controls.Add(Me.txtFN10)
        Me.Panel2.Controls.Add(Me.txtFN9)
        Me.Panel2.Controls.Add(Me.txtFN8)
        Me.Panel2.Controls.Add(Me.txtFN7)
        Me.Panel2.Controls.Add(Me.txtFN6)
        Me.Panel2.Controls.Add(Me.txtFN5)
        Me.Panel2.Controls.Add(Me.txtFN4)
        Me.Panel2.Controls.Add(Me.txtFN3)
        Me.Panel2.Controls.Add(Me.txtFN2)
        Me.Panel2.Controls.Add(Me.txtFN1)
        Me.Panel2.Location = New System.Drawing.Point(47, 73)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(691, 722)
        Me.Panel2.TabIndex = 218
        '
        'txtFN30
        '
        Me.txtFN30.Enabled = False
        Me.txtFN30.Location = New System.Drawing.Point(243, 699)
        Me.txtFN30.Name = "txtFN30"
        Me.txtFN30.Size = New System.Drawing.Size(158, 20)
        Me.txtFN30.TabIndex = 271
        '
        'txtFN29
        '
        Me.txtFN29.Enabled = False
        Me.txtFN29.Location = New System.Drawing.Point(243, 675)
        Me.txtFN29.Name = "txtFN29"
        Me.txtFN29.Size = New System.Drawing.Size(158, 20)
        Me.txtFN29.TabIndex = 270
        '
        'txtFN28
        '
        Me.txtFN28.Enabled = False
        Me.txtFN28.Location = New System.Drawing.Point(243, 651)
        Me.txtFN28.Name = "txtFN28"
        Me.txtFN28.Size = New System.Drawing.Size(158, 20)
        Me.txtFN28.TabIndex = 269
        '
        'txtFN27
        '
        Me.txtFN27.Enabled = False
        Me.txtFN27.Location = New System.Drawing.Point(243, 627)
        Me.txtFN27.Name = "txtFN27"
        Me.txtFN27.Size = New System.Drawing.Size(159, 20)
        Me.txtFN27.TabIndex = 268
        '
        'txtFN26
        '
        Me.txtFN26.Enabled = False
        Me.txtFN26.Location = New System.Drawing.Point(243, 603)
        Me.txtFN26.Name = "txtFN26"
        Me.txtFN26.Size = New System.Drawing.Size(158, 20)
        Me.txtFN26.TabIndex = 267
        '
        'txtFN25
        '
        Me.txtFN25.Enabled = False
        Me.txtFN25.Location = New System.Drawing.Point(243, 579)
        Me.txtFN25.Name = "txtFN25"
        Me.txtFN25.Size = New System.Drawing.Size(158, 20)
        Me.txtFN25.TabIndex = 266
        '
        'txtFN24
        '
        Me.txtFN24.Enabled = False
        Me.txtFN24.Location = New System.Drawing.Point(243, 555)
        Me.txtFN24.Name = "txtFN24"
        Me.txtFN24.Size = New System.Drawing.Size(158, 20)
        Me.txtFN24.TabIndex = 265
        '
        'txtFN23
        '
        Me.txtFN23.Enabled = False
        Me.txtFN23.Location = New System.Drawing.Point(243, 531)
        Me.txtFN23.Name = "txtFN23"
        Me.txtFN23.Size = New System.Drawing.Size(158, 20)
        Me.txtFN23.TabIndex = 264
        '
        'txtFN22
        '
        Me.txtFN22.Enabled = False
        Me.txtFN22.Location = New System.Drawing.Point(243, 507)
        Me.txtFN22.Name = "txtFN22"
        Me.txtFN22.Size = New System.Drawing.Size(158, 20)
        Me.txtFN22.TabIndex = 263
        '
        'txtFN21
        '
        Me.txtFN21.AcceptsReturn = True
        Me.txtFN21.Enabled = False
        Me.txtFN21.Location = New System.Drawing.Point(243, 483)
        Me.txtFN21.Name = "txtFN21"
        Me.txtFN21.Size = New System.Drawing.Size(159, 20)
        Me.txtFN21.TabIndex = 262
        '
        'txtFN20
        '
        Me.txtFN20.Enabled = False
        Me.txtFN20.Location = New System.Drawing.Point(243, 459)
        Me.txtFN20.Name = "txtFN20"
        Me.txtFN20.Size = New System.Drawing.Size(158, 20)
        Me.txtFN20.TabIndex = 261
        '
        'txtFN19
        '
        Me.txtFN19.Enabled = False
        Me.txtFN19.Location = New System.Drawing.Point(243, 435)
        Me.txtFN19.Name = "txtFN19"
        Me.txtFN19.Size = New System.Drawing.Size(159, 20)
        Me.txtFN19.TabIndex = 260
        '
        'txtFN18
        '
        Me.txtFN18.Enabled = False
        Me.txtFN18.Location = New System.Drawing.Point(243, 411)
        Me.txtFN18.Name = "txtFN18"
        Me.txtFN18.Size = New System.Drawing.Size(158, 20)
        Me.txtFN18.TabIndex = 259
        '
        'txtFN16
        '
        Me.txtFN16.Enabled = False
        Me.txtFN16.Location = New System.Drawing.Point(243, 362)
        Me.txtFN16.Name = "txtFN16"
        Me.txtFN16.Size = New System.Drawing.Size(158, 20)
        Me.txtFN16.TabIndex = 258
        '
        'txtFN17
        '
        Me.txtFN17.Enabled = False
        Me.txtFN17.Location = New System.Drawing.Point(243, 386)
        Me.txtFN17.Name = "txtFN17"
        Me.txtFN17.Size = New System.Drawing.Size(159, 20)
        Me.txtFN17.TabIndex = 257
        '
        'txtFN15
        '
        Me.txtFN15.Enabled = False
        Me.txtFN15.Location = New System.Drawing.Point(243, 340)
        Me.txtFN15.Name = "txtFN15"
        Me.txtFN15.Size = New System.Drawing.Size(158, 20)
        Me.txtFN15.TabIndex = 256
        '
        'txtFN14
        '
        Me.txtFN14.Enabled = False
        Me.txtFN14.Location = New System.Drawing.Point(242, 316)
        Me.txtFN14.Name = "txtFN14"
        Me.txtFN14.Size = New System.Drawing.Size(159, 20)
        Me.txtFN14.TabIndex = 255
        '
        'txtFN13
        '
        Me.txtFN13.Enabled = False
        Me.txtFN13.Location = New System.Drawing.Point(242, 294)
        Me.txtFN13.Name = "txtFN13"
        Me.txtFN13.Size = New System.Drawing.Size(159, 20)
        Me.txtFN13.TabIndex = 254
        '
        'txtFN12
        '
        Me.txtFN12.Enabled = False
        Me.txtFN12.Location = New System.Drawing.Point(242, 269)
        Me.txtFN12.Name = "txtFN12"
        Me.txtFN12.Size = New System.Drawing.Size(159, 20)
        Me.txtFN12.TabIndex = 253
        '
        'txtFN11
        '
        Me.txtFN11.Enabled = False
        Me.txtFN11.Location = New System.Drawing.Point(242, 246)
        Me.txtFN11.Name = "txtFN11"
        Me.txtFN11.Size = New System.Drawing.Size(159, 20)
        Me.txtFN11.TabIndex = 252
        '
        'txtFN10
        '
        Me.txtFN10.AcceptsReturn = True
        Me.txtFN10.Enabled = False
        Me.txtFN10.Location = New System.Drawing.Point(242, 221)
        Me.txtFN10.Name = "txtFN10"
        Me.txtFN10.Size = New System.Drawing.Size(159, 20)
        Me.txtFN10.TabIndex = 251
        '
        'txtFN9
        '
        Me.txtFN9.Enabled = False
        Me.txtFN9.Location = New System.Drawing.Point(242, 198)
        Me.txtFN9.Name = "txtFN9"
        Me.txtFN9.Size = New System.Drawing.Size(159, 20)
        Me.txtFN9.TabIndex = 250
        '
        'txtFN8
        '
        Me.txtFN8.Enabled = False
        Me.txtFN8.Location = New System.Drawing.Point(242, 173)
        Me.txtFN8.Name = "txtFN8"
        Me.txtFN8.Size = New System.Drawing.Size(159, 20)
        Me.txtFN8.TabIndex = 249
        '
        'txtFN7
        '
        Me.txtFN7.Enabled = False
        Me.txtFN7.Location = New System.Drawing.Point(242, 150)
        Me.txtFN7.Name = "txtFN7"
        Me.txtFN7.Size = New System.Drawing.Size(159, 20)
        Me.txtFN7.TabIndex = 248
        '
        'txtFN6
        '
        Me.txtFN6.Enabled = False
        Me.txtFN6.Location = New System.Drawing.Point(242, 126)
        Me.txtFN6.Name = "txtFN6"
        Me.txtFN6.Size = New System.Drawing.Size(159, 20)
        Me.txtFN6.TabIndex = 247
        '
        'txtFN5
        '
        Me.txtFN5.Enabled = False
        Me.txtFN5.Location = New System.Drawing.Point(242, 103)
        Me.txtFN5.Name = "txtFN5"
        Me.txtFN5.Size = New System.Drawing.Size(159, 20)
        Me.txtFN5.TabIndex = 246
        '
        'txtFN4
        '
        Me.txtFN4.Enabled = False
        Me.txtFN4.Location = New System.Drawing.Point(242, 78)
        Me.txtFN4.Name = "txtFN4"
        Me.txtFN4.Size = New System.Drawing.Size(159, 20)
        Me.txtFN4.TabIndex = 245
        '
        'txtFN3
        '
        Me.txtFN3.Enabled = False
        Me.txtFN3.Location = New System.Drawing.Point(242, 55)
        Me.txtFN3.Name = "txtFN3"
        Me.txtFN3.Size = New System.Drawing.Size(159, 20)
        Me.txtFN3.TabIndex = 244
        '
        'txtFN2
        '
        Me.txtFN2.Enabled = False
        Me.txtFN2.Location = New System.Drawing.Point(242, 29)
        Me.txtFN2.Name = "txtFN2"
        Me.txtFN2.Size = New System.Drawing.Size(159, 20)
        Me.txtFN2.TabIndex = 243
        '
        'txtFN1
        '
        Me.txtFN1.AcceptsReturn = True
        Me.txtFN1.Enabled = False
        Me.txtFN1.Location = New System.Drawing.Point(242, 3)
        Me.txtFN1.Name = "txtFN1"
        Me.txtFN1.Size = New System.Drawing.Size(159, 20)
        Me.txtFN1.TabIndex = 242
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(4, 628)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(328, 8)
        Me.ProgressBar1.TabIndex = 20
        Me.ProgressBar1.UseWaitCursor = True
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.btnExit.Location = New System.Drawing.Point(560, 613)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "หยุดงาน"
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "txt"
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNutrient1, Me.mnuFormulaManage, Me.mnuListFoodItem, Me.mnuSuggestion, Me.mnuDescribe})
        '
        'mnuNutrient1
        '
        Me.mnuNutrient1.Index = 0
        Me.mnuNutrient1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExit})
        Me.mnuNutrient1.Text = "ไฟล์"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 0
        Me.mnuExit.Text = "หยุดงาน"
        '
        'mnuFormulaManage
        '
        Me.mnuFormulaManage.Index = 1
        Me.mnuFormulaManage.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCalFoodToExcel, Me.mnuCalMarkToExcel})
        Me.mnuFormulaManage.Text = "การจัดการสูตรอาหาร"
        '
        'mnuCalFoodToExcel
        '
        Me.mnuCalFoodToExcel.Index = 0
        Me.mnuCalFoodToExcel.Text = "คำนวณปริมาณของสารอาหารแต่ละสูตรที่เด็กได้รับส่งไป excel"
        '
        'mnuCalMarkToExcel
        '
        Me.mnuCalMarkToExcel.Index = 1
        Me.mnuCalMarkToExcel.Text = "คำนวณ %RDA ของสารอาหารแต่ละสูตรส่งไป excel"
        '
        'mnuListFoodItem
        '
        Me.mnuListFoodItem.Index = 2
        Me.mnuListFoodItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShowMainDish, Me.mnuShowDesert, Me.mnuShowFruit, Me.mnuShowDrink})
        Me.mnuListFoodItem.Text = "แสดงรายการอาหาร"
        '
        'mnuShowMainDish
        '
        Me.mnuShowMainDish.Index = 0
        Me.mnuShowMainDish.Text = "อาหารคาว"
        '
        'mnuShowDesert
        '
        Me.mnuShowDesert.Index = 1
        Me.mnuShowDesert.Text = "อาหารหวาน"
        '
        'mnuShowFruit
        '
        Me.mnuShowFruit.Index = 2
        Me.mnuShowFruit.Text = "ผลไม้"
        '
        'mnuShowDrink
        '
        Me.mnuShowDrink.Index = 3
        Me.mnuShowDrink.Text = "เครื่องดื่ม"
        '
        'mnuSuggestion
        '
        Me.mnuSuggestion.Index = 3
        Me.mnuSuggestion.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFoodPrebManual})
        Me.mnuSuggestion.Text = "ข้อเสนอแนะ"
        '
        'mnuFoodPrebManual
        '
        Me.mnuFoodPrebManual.Index = 0
        Me.mnuFoodPrebManual.Text = "หลักในการจัดอาหาร"
        '
        'mnuDescribe
        '
        Me.mnuDescribe.Index = 4
        Me.mnuDescribe.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHowtoUseShort})
        Me.mnuDescribe.Text = "อธิบาย"
        '
        'mnuHowtoUseShort
        '
        Me.mnuHowtoUseShort.Index = 0
        Me.mnuHowtoUseShort.Text = "วิธีการใช้โปรแกรมอย่างย่อ"
        '
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1018, 653)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.Text = "ระบบการจัดการสูตรอาหารกลางวันโรงเรียน (School Lunch Management System)"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWeek.ResumeLayout(False)
        Me.grpWeek.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
