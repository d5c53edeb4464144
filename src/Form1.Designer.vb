Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.CheckBox35 = New System.Windows.Forms.CheckBox()
        Me.CheckBox31 = New System.Windows.Forms.CheckBox()
        Me.RadioButton19 = New System.Windows.Forms.RadioButton()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.RadioButton18 = New System.Windows.Forms.RadioButton()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.RadioButton16 = New System.Windows.Forms.RadioButton()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Button12 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.CheckBox34 = New System.Windows.Forms.CheckBox()
        Me.CheckBox33 = New System.Windows.Forms.CheckBox()
        Me.CheckBox32 = New System.Windows.Forms.CheckBox()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToPrinterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopySelectedFilenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteFromToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedFilenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveSelectedFilesFromListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvertSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearSelectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PageOptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimulateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoSimulateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerformRenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoRenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByFilenameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByIndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByLastSavedDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescendingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByFilenameToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByFilenameToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByIndexToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByDateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByLastSavedDateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenumberListToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoRenumberToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog3 = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Location = New System.Drawing.Point(16, 316)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(485, 127)
        Me.TabControl1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TabControl1, "Select a Tab to start a rename operation")
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox25)
        Me.TabPage1.Controls.Add(Me.CheckBox35)
        Me.TabPage1.Controls.Add(Me.CheckBox31)
        Me.TabPage1.Controls.Add(Me.RadioButton19)
        Me.TabPage1.Controls.Add(Me.Button34)
        Me.TabPage1.Controls.Add(Me.RadioButton18)
        Me.TabPage1.Controls.Add(Me.Button33)
        Me.TabPage1.Controls.Add(Me.RadioButton17)
        Me.TabPage1.Controls.Add(Me.CheckBox27)
        Me.TabPage1.Controls.Add(Me.RadioButton16)
        Me.TabPage1.Controls.Add(Me.CheckBox24)
        Me.TabPage1.Controls.Add(Me.RadioButton15)
        Me.TabPage1.Controls.Add(Me.ComboBox8)
        Me.TabPage1.Controls.Add(Me.RadioButton14)
        Me.TabPage1.Controls.Add(Me.ComboBox7)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
        Me.TabPage1.Controls.Add(Me.ComboBox5)
        Me.TabPage1.Controls.Add(Me.Button13)
        Me.TabPage1.Controls.Add(Me.Button12)
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.RadioButton9)
        Me.TabPage1.Controls.Add(Me.RadioButton10)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.RadioButton11)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(477, 101)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Replace"
        Me.ToolTip1.SetToolTip(Me.TabPage1, "Use this tab to replace text in filenames")
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Location = New System.Drawing.Point(262, 76)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox25.TabIndex = 20
        Me.CheckBox25.Text = "Accent"
        Me.ToolTip1.SetToolTip(Me.CheckBox25, "Replace accented letters with base letter")
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(406, 76)
        Me.CheckBox35.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox35.TabIndex = 26
        Me.CheckBox35.Text = "Bracket"
        Me.ToolTip1.SetToolTip(Me.CheckBox35, "Replace brackets")
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(88, 76)
        Me.CheckBox31.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(66, 17)
        Me.CheckBox31.TabIndex = 25
        Me.CheckBox31.Text = "Unicode"
        Me.ToolTip1.SetToolTip(Me.CheckBox31, "Convert Unicode characters to plain ANSI characters")
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoCheck = False
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(230, 45)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(36, 17)
        Me.RadioButton19.TabIndex = 65
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "{ }"
        Me.ToolTip1.SetToolTip(Me.RadioButton19, "Replace with braces")
        Me.RadioButton19.UseVisualStyleBackColor = True
        Me.RadioButton19.Visible = False
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(401, 42)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(16, 24)
        Me.Button34.TabIndex = 24
        Me.Button34.Text = "X"
        Me.ToolTip1.SetToolTip(Me.Button34, "Click to clear Replace Text")
        Me.Button34.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoCheck = False
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Checked = True
        Me.RadioButton18.Location = New System.Drawing.Point(170, 45)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(34, 17)
        Me.RadioButton18.TabIndex = 64
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "[ ]"
        Me.ToolTip1.SetToolTip(Me.RadioButton18, "Replace with brackets")
        Me.RadioButton18.UseVisualStyleBackColor = True
        Me.RadioButton18.Visible = False
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(401, 11)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(16, 24)
        Me.Button33.TabIndex = 23
        Me.Button33.Text = "X"
        Me.ToolTip1.SetToolTip(Me.Button33, "Click to clear Find text")
        Me.Button33.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoCheck = False
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(110, 45)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(34, 17)
        Me.RadioButton17.TabIndex = 63
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "( )"
        Me.ToolTip1.SetToolTip(Me.RadioButton17, "Replace with parentheses")
        Me.RadioButton17.UseVisualStyleBackColor = True
        Me.RadioButton17.Visible = False
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Location = New System.Drawing.Point(322, 76)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(83, 17)
        Me.CheckBox27.TabIndex = 22
        Me.CheckBox27.Text = "Whitespace"
        Me.ToolTip1.SetToolTip(Me.CheckBox27, "Convert whitespace characters to spaces")
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoCheck = False
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(230, 14)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(36, 17)
        Me.RadioButton16.TabIndex = 62
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "{ }"
        Me.ToolTip1.SetToolTip(Me.RadioButton16, "Find braces")
        Me.RadioButton16.UseVisualStyleBackColor = True
        Me.RadioButton16.Visible = False
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox24.Location = New System.Drawing.Point(16, 76)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox24.TabIndex = 21
        Me.CheckBox24.Text = "Substitute"
        Me.ToolTip1.SetToolTip(Me.CheckBox24, "Process preset substitutions from list in Settings")
        Me.CheckBox24.UseVisualStyleBackColor = False
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoCheck = False
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Location = New System.Drawing.Point(170, 14)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(34, 17)
        Me.RadioButton15.TabIndex = 61
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "[ ]"
        Me.ToolTip1.SetToolTip(Me.RadioButton15, "Find brackets")
        Me.RadioButton15.UseVisualStyleBackColor = True
        Me.RadioButton15.Visible = False
        '
        'ComboBox8
        '
        Me.ComboBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {" - dd Mmmm yyyy", " - dd Mmm yy", " dd-mm-yyyy", " dd-mm-yy", " - Mmmm dd, yyyy", " - Mmm dd, yy", " mm-dd-yyyy", " mm-dd-yy", " Dddd, dd Mmmm yyyy"})
        Me.ComboBox8.Location = New System.Drawing.Point(109, 44)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(290, 21)
        Me.ComboBox8.TabIndex = 16
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoCheck = False
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Checked = True
        Me.RadioButton14.Location = New System.Drawing.Point(110, 14)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(34, 17)
        Me.RadioButton14.TabIndex = 60
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "( )"
        Me.ToolTip1.SetToolTip(Me.RadioButton14, "Find parentheses")
        Me.RadioButton14.UseVisualStyleBackColor = True
        Me.RadioButton14.Visible = False
        '
        'ComboBox7
        '
        Me.ComboBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {" - dd Mmmm yyyy", " - dd Mmm yy", " dd-mm-yyyy", " dd-mm-yy", " - Mmmm dd, yyyy", " - Mmm dd, yy", " mm-dd-yyyy", " mm-dd-yy", " Dddd, dd Mmmm yyyy"})
        Me.ComboBox7.Location = New System.Drawing.Point(109, 13)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(290, 21)
        Me.ComboBox7.TabIndex = 15
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(154, 76)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox1.TabIndex = 14
        Me.CheckBox1.Text = "Date"
        Me.ToolTip1.SetToolTip(Me.CheckBox1, "Change date format and position using templates")
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(109, 44)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(290, 21)
        Me.ComboBox6.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.ComboBox6, "Enter the replace expression")
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(109, 13)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(290, 21)
        Me.ComboBox5.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.ComboBox5, "Enter the search expression")
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.White
        Me.Button13.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button13.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button13.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button13.Location = New System.Drawing.Point(398, 43)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(16, 22)
        Me.Button13.TabIndex = 6
        Me.Button13.Text = ChrW(&HF082)
        Me.Button13.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(61, 4)
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.White
        Me.Button12.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button12.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button12.Font = New System.Drawing.Font("Wingdings 3", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button12.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button12.Location = New System.Drawing.Point(398, 12)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(16, 22)
        Me.Button12.TabIndex = 5
        Me.Button12.Text = "‚"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(453, 4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(19, 17)
        Me.Button9.TabIndex = 4
        Me.Button9.Text = "~"
        Me.ToolTip1.SetToolTip(Me.Button9, "Click to reset entries to default values")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Replace Text"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Find Text"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(109, 44)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(290, 20)
        Me.TextBox2.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextBox2, "Enter the replacement text ")
        Me.TextBox2.WordWrap = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(109, 13)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(290, 20)
        Me.TextBox1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextBox1, "Enter the text to find in the filename")
        Me.TextBox1.WordWrap = False
        '
        'CheckBox4
        '
        Me.CheckBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(203, 76)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(58, 17)
        Me.CheckBox4.TabIndex = 12
        Me.CheckBox4.Text = "RegEx"
        Me.ToolTip1.SetToolTip(Me.CheckBox4, "Change filenames using Regular Expressions in patterns")
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Checked = True
        Me.RadioButton9.Location = New System.Drawing.Point(204, 75)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton9.TabIndex = 17
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "In place"
        Me.RadioButton9.UseVisualStyleBackColor = True
        Me.RadioButton9.Visible = False
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(274, 75)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(58, 17)
        Me.RadioButton10.TabIndex = 18
        Me.RadioButton10.Text = "At start"
        Me.RadioButton10.UseVisualStyleBackColor = True
        Me.RadioButton10.Visible = False
        '
        'CheckBox5
        '
        Me.CheckBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(291, 76)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox5.TabIndex = 13
        Me.CheckBox5.Text = "Use DOS Wildcards (?*)"
        Me.ToolTip1.SetToolTip(Me.CheckBox5, "Use * and ? wildcards in Search Patterns")
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.CheckBox5.Visible = False
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(339, 75)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(110, 17)
        Me.RadioButton11.TabIndex = 19
        Me.RadioButton11.Text = "At end of filename"
        Me.RadioButton11.UseVisualStyleBackColor = True
        Me.RadioButton11.Visible = False
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button32)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.CheckBox14)
        Me.TabPage2.Controls.Add(Me.CheckBox13)
        Me.TabPage2.Controls.Add(Me.CheckBox12)
        Me.TabPage2.Controls.Add(Me.TextBox11)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.NumericUpDown4)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.NumericUpDown3)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(477, 101)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Remove"
        Me.ToolTip1.SetToolTip(Me.TabPage2, "Use this tab to remove text in filenames")
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(411, 15)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(16, 24)
        Me.Button32.TabIndex = 15
        Me.Button32.Text = "X"
        Me.ToolTip1.SetToolTip(Me.Button32, "Click to clear Remove Text")
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(298, 46)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "--"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(342, 47)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(104, 13)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "from start of filename"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(20, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Remove"
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(281, 72)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox14.TabIndex = 11
        Me.CheckBox14.Text = "Keep Target"
        Me.ToolTip1.SetToolTip(Me.CheckBox14, "Keep the target text")
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(190, 72)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox13.TabIndex = 10
        Me.CheckBox13.Text = "Keep Before"
        Me.ToolTip1.SetToolTip(Me.CheckBox13, "Keep text before the target")
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(374, 71)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox12.TabIndex = 9
        Me.CheckBox12.Text = "Keep After"
        Me.ToolTip1.SetToolTip(Me.CheckBox12, "Keep text after the target")
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'TextBox11
        '
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(100, 71)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(73, 20)
        Me.TextBox11.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.TextBox11, "Enter the target text")
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(453, 4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(19, 17)
        Me.Button8.TabIndex = 6
        Me.Button8.Text = "~"
        Me.ToolTip1.SetToolTip(Me.Button8, "Click to reset entries to default values")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(294, 44)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(42, 20)
        Me.NumericUpDown4.TabIndex = 5
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown4, "Enter starting position in text")
        Me.NumericUpDown4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(147, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(145, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "characters starting at position"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(100, 44)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDown3.TabIndex = 3
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown3, "Enter the number of characters to remove")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Target Text"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(100, 17)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(310, 20)
        Me.TextBox3.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextBox3, "Enter text to be removed")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Remove Text"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Button37)
        Me.TabPage3.Controls.Add(Me.Button35)
        Me.TabPage3.Controls.Add(Me.Label22)
        Me.TabPage3.Controls.Add(Me.NumericUpDown7)
        Me.TabPage3.Controls.Add(Me.Label21)
        Me.TabPage3.Controls.Add(Me.Label20)
        Me.TabPage3.Controls.Add(Me.NumericUpDown6)
        Me.TabPage3.Controls.Add(Me.CheckBox28)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.CheckBox15)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.NumericUpDown5)
        Me.TabPage3.Controls.Add(Me.CheckBox11)
        Me.TabPage3.Controls.Add(Me.ComboBox1)
        Me.TabPage3.Controls.Add(Me.CheckBox7)
        Me.TabPage3.Controls.Add(Me.Button10)
        Me.TabPage3.Controls.Add(Me.NumericUpDown2)
        Me.TabPage3.Controls.Add(Me.CheckBox3)
        Me.TabPage3.Controls.Add(Me.NumericUpDown1)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(477, 101)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = " Insert"
        Me.ToolTip1.SetToolTip(Me.TabPage3, "Use this tab to insert into filenames")
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button37.Font = New System.Drawing.Font("Wingdings 3", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button37.Location = New System.Drawing.Point(443, 40)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(16, 22)
        Me.Button37.TabIndex = 27
        Me.Button37.Text = ChrW(&HF081)
        Me.ToolTip1.SetToolTip(Me.Button37, "Increment numbers")
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(305, 15)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(17, 24)
        Me.Button35.TabIndex = 26
        Me.Button35.Text = "X"
        Me.ToolTip1.SetToolTip(Me.Button35, "Click to clear Insert Text")
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(393, 74)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(16, 13)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "at"
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Location = New System.Drawing.Point(409, 72)
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(42, 20)
        Me.NumericUpDown7.TabIndex = 24
        Me.NumericUpDown7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown7, "+ from start of filename" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- from end of filename")
        Me.NumericUpDown7.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(386, 46)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 23
        Me.Label21.Text = "leading 0s"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(197, 46)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(57, 13)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "count from"
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(153, 44)
        Me.NumericUpDown6.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(42, 20)
        Me.NumericUpDown6.TabIndex = 21
        Me.NumericUpDown6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown6, "+ from start of filename" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- from end of filename")
        Me.NumericUpDown6.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(171, 73)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(63, 17)
        Me.CheckBox28.TabIndex = 20
        Me.CheckBox28.Text = "Rnd No"
        Me.ToolTip1.SetToolTip(Me.CheckBox28, "Insert Random Number")
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(331, 47)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Auto"
        Me.ToolTip1.SetToolTip(Me.Label16, "Leading zeros match highest number")
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(95, 73)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(77, 17)
        Me.CheckBox15.TabIndex = 17
        Me.CheckBox15.Text = "Separators"
        Me.ToolTip1.SetToolTip(Me.CheckBox15, "Check to insert separators before Capitals (change in Settings)")
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(300, 46)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(26, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "with"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(255, 44)
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(42, 20)
        Me.NumericUpDown5.TabIndex = 15
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown5.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(12, 73)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox11.TabIndex = 14
        Me.CheckBox11.Text = "Apostrophes"
        Me.ToolTip1.SetToolTip(Me.CheckBox11, "Check to insert smart apostrophes (change in Settings)")
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(282, 71)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(108, 21)
        Me.ComboBox1.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.ComboBox1, "Template for Random Number or Date insert")
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(234, 73)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox7.TabIndex = 12
        Me.CheckBox7.Text = "Date"
        Me.ToolTip1.SetToolTip(Me.CheckBox7, "Insert Date")
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(453, 4)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(19, 17)
        Me.Button10.TabIndex = 11
        Me.Button10.Text = "~"
        Me.ToolTip1.SetToolTip(Me.Button10, "Click to reset entries to default values")
        Me.Button10.UseVisualStyleBackColor = True
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(327, 44)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(55, 20)
        Me.NumericUpDown2.TabIndex = 10
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, -2147483648})
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(12, 45)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(146, 17)
        Me.CheckBox3.TabIndex = 9
        Me.CheckBox3.Text = "Insert numbers at position"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(385, 18)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {999, 0, 0, -2147483648})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(43, 20)
        Me.NumericUpDown1.TabIndex = 8
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.NumericUpDown1, "+ from start of filename" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- from end of filename")
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(326, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "at position"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(80, 17)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(225, 20)
        Me.TextBox4.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextBox4, "Text to be inserted into filename")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Insert Text"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.CheckBox26)
        Me.TabPage4.Controls.Add(Me.RadioButton13)
        Me.TabPage4.Controls.Add(Me.RadioButton12)
        Me.TabPage4.Controls.Add(Me.RadioButton1)
        Me.TabPage4.Controls.Add(Me.RadioButton2)
        Me.TabPage4.Controls.Add(Me.RadioButton3)
        Me.TabPage4.Controls.Add(Me.RadioButton5)
        Me.TabPage4.Controls.Add(Me.RadioButton4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(477, 101)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = " Case"
        Me.ToolTip1.SetToolTip(Me.TabPage4, "Use this tab to change case in filenames")
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(324, 72)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox26.TabIndex = 8
        Me.CheckBox26.Text = "Extension Only"
        Me.ToolTip1.SetToolTip(Me.CheckBox26, "Apply case to file extension only")
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(173, 71)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(78, 17)
        Me.RadioButton13.TabIndex = 7
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "CamelCase"
        Me.ToolTip1.SetToolTip(Me.RadioButton13, "Like Word Case but separators (see Settings) BetweenWordsAreRemoved")
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(173, 45)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(122, 17)
        Me.RadioButton12.TabIndex = 6
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Selective word Case"
        Me.ToolTip1.SetToolTip(Me.RadioButton12, "Like Word Case Except Words in Selective Case List (see Settings) Will Be All Lowe" & _
        "r Case")
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(37, 19)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(93, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "UPPER CASE"
        Me.ToolTip1.SetToolTip(Me.RadioButton1, "EVERY LETTER IN FILENAME WILL BE UPPER CASE")
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(37, 44)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(76, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "lower case"
        Me.ToolTip1.SetToolTip(Me.RadioButton2, "every letter in filename will be lower case")
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(37, 69)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(97, 17)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "Sentence case"
        Me.ToolTip1.SetToolTip(Me.RadioButton3, "First letter of filename will be a capital - all other letters will be lower case")
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Location = New System.Drawing.Point(324, 19)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(78, 17)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "No change"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(173, 19)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(78, 17)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "Word Case"
        Me.ToolTip1.SetToolTip(Me.RadioButton4, "First Letter Of Each Word Will Be A Capital - All Other Letters Will Be Lower Case" & _
        "")
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label26)
        Me.TabPage5.Controls.Add(Me.TextBox8)
        Me.TabPage5.Controls.Add(Me.Label24)
        Me.TabPage5.Controls.Add(Me.TextBox9)
        Me.TabPage5.Controls.Add(Me.Button30)
        Me.TabPage5.Controls.Add(Me.Button18)
        Me.TabPage5.Controls.Add(Me.Button17)
        Me.TabPage5.Controls.Add(Me.TextBox7)
        Me.TabPage5.Controls.Add(Me.Label14)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.ComboBox4)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.TextBox6)
        Me.TabPage5.Controls.Add(Me.TextBox5)
        Me.TabPage5.Controls.Add(Me.ComboBox3)
        Me.TabPage5.Controls.Add(Me.CheckBox10)
        Me.TabPage5.Controls.Add(Me.ComboBox2)
        Me.TabPage5.Controls.Add(Me.CheckBox9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(477, 101)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "  Tag"
        Me.ToolTip1.SetToolTip(Me.TabPage5, "Use this tab to work with MP3 tags")
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(103, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(30, 13)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "Artist"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(135, 52)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(130, 20)
        Me.TextBox8.TabIndex = 47
        Me.ToolTip1.SetToolTip(Me.TextBox8, "Artist name to use in all/selected tags")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(12, 79)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(35, 13)
        Me.Label24.TabIndex = 46
        Me.Label24.Text = "Track"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(49, 75)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(27, 20)
        Me.TextBox9.TabIndex = 45
        Me.ToolTip1.SetToolTip(Me.TextBox9, "Track number to use in all/selected tags")
        '
        'Button30
        '
        Me.Button30.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button30.Location = New System.Drawing.Point(453, 49)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(19, 21)
        Me.Button30.TabIndex = 44
        Me.Button30.Text = ChrW(&HF078)
        Me.ToolTip1.SetToolTip(Me.Button30, "Click to remove Tag")
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Wingdings", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button18.Location = New System.Drawing.Point(453, 75)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(19, 21)
        Me.Button18.TabIndex = 43
        Me.Button18.Text = ChrW(&HF04A)
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.Button18, "Click to load a new tag image file")
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(453, 4)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(19, 17)
        Me.Button17.TabIndex = 42
        Me.Button17.Text = "~"
        Me.ToolTip1.SetToolTip(Me.Button17, "Click to reset entries to default values")
        Me.Button17.UseVisualStyleBackColor = True
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(135, 75)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(130, 20)
        Me.TextBox7.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.TextBox7, "Comment to use in all/selected tags")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(82, 80)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(51, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Comment"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(271, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 39
        Me.Label13.Text = "Genre"
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"Acapella", "Acid", "Acid Jazz", "Acid Punk", "Acoustic", "Alternative", "Alternative Rock", "Ambient", "Avant-garde", "Ballad", "Bass", "Bebop", "Big Band", "Bluegrass", "Blues", "Booty Bass", "Bubblegum", "Cabaret", "Celtic", "Chamber Music", "Chanson", "Chorus", "Christian Rap", "Classic Rock", "Classical", "Club", "Comedy", "Country", "Cult", "Dance", "Dance Hall", "Darkwave", "Death Metal", "Disco", "Dream", "Drum Solo", "Doo Wop", "Duet", "Easy Listening", "Electronic", "Ethnic", "Euro-Techno", "Euro-Dance", "Euro-House", "Fast Fusion", "Folk", "Folk/Rock", "Folklore", "Freestyle", "Funk", "Fusion", "Game", "Gangsta Rap", "Goa", "Gospel", "Gothic", "Gothic Rock", "Grunge", "Hard Rock", "Hip-Hop", "House", "Humour", "Indie", "Industrial", "Instrumental", "Instrumental Pop", "Instrumental Rock", "Jazz", "Jazz Funk", "Jungle", "Latin", "Lo-Fi", "Meditative", "Metal", "Musical", "National Folk", "Native American", "New Age", "New Romantic", "New Wave", "Noise", "Oldies", "Opera", "Other", "Polka", "Pop", "Pop-Folk", "Pop/Funk", "Porn Groove", "Power Ballad", "Pranks", "Primus", "Progressive Rock", "Psychedelic", "Psychedelic Rock", "Punk", "Punk Rock", "R&B", "Rap", "Rave", "Reggae", "Retro", "Revival", "Rhythmic Soul", "Rock", "Rock & Roll", "Samba", "Satire", "Showtunes", "Ska", "Slow Jam", "Slow Rock", "Sonata", "Soul", "Sound Clip", "Soundtrack", "Southern Rock", "Space", "Speech", "Swing", "Symphonic Rock", "Symphony", "Tango", "Techno", "Techno-Industrial", "Top 40", "Trailer", "Trance", "Tribal", "Trip-Hop", "Vocal"})
        Me.ComboBox4.Location = New System.Drawing.Point(309, 75)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(130, 21)
        Me.ComboBox4.TabIndex = 38
        Me.ToolTip1.SetToolTip(Me.ComboBox4, "Genre to use in all/selected tags")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(271, 56)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Album"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(18, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Year"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(49, 52)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(38, 20)
        Me.TextBox6.TabIndex = 35
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox6, "Year to use in all/selected tags")
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(309, 52)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(130, 20)
        Me.TextBox5.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.TextBox5, "Album name to use in all/selected tags")
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"%track% %title%", "%track% - %title%", "%track% %artist% - %title%", "%artist% - %title%", "%track% %title% - %artist%", "%title% - %artist%", "%track% %artist% - %title% (%year% - %album%) - %genre%", "%year% - %album% %track% %artist% - %title% (%genre%)"})
        Me.ComboBox3.Location = New System.Drawing.Point(185, 28)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(254, 21)
        Me.ComboBox3.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.ComboBox3, "Template used to extract tag elements from filename")
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(13, 29)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(175, 17)
        Me.CheckBox10.TabIndex = 32
        Me.CheckBox10.Text = "Update tag from Filename using"
        Me.ToolTip1.SetToolTip(Me.CheckBox10, "Tick to update tag from parts of the filename")
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"%track% %title%", "%track% - %title%", "%track% %artist% - %title%", "%artist% - %title%", "%track% %title% - %artist%", "%title% - %artist%", "%track% %artist% - %title% (%year% - %album%) - %genre%", "%year% - %album% %track% %artist% - %title% (%genre%)"})
        Me.ComboBox2.Location = New System.Drawing.Point(185, 4)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(254, 21)
        Me.ComboBox2.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ComboBox2, "Template used  to create new filename")
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(13, 8)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(175, 17)
        Me.CheckBox9.TabIndex = 0
        Me.CheckBox9.Text = "Update Filename from tag using"
        Me.ToolTip1.SetToolTip(Me.CheckBox9, "Tick to create a new filename from elements in the tag")
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.CheckBox30)
        Me.TabPage6.Controls.Add(Me.CheckBox23)
        Me.TabPage6.Controls.Add(Me.CheckBox22)
        Me.TabPage6.Controls.Add(Me.CheckBox21)
        Me.TabPage6.Controls.Add(Me.CheckBox20)
        Me.TabPage6.Controls.Add(Me.Button29)
        Me.TabPage6.Controls.Add(Me.Button28)
        Me.TabPage6.Controls.Add(Me.CheckBox18)
        Me.TabPage6.Controls.Add(Me.CheckBox17)
        Me.TabPage6.Controls.Add(Me.Button27)
        Me.TabPage6.Controls.Add(Me.CheckBox16)
        Me.TabPage6.Controls.Add(Me.DateTimePicker2)
        Me.TabPage6.Controls.Add(Me.DateTimePicker1)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(477, 101)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Attribute"
        Me.ToolTip1.SetToolTip(Me.TabPage6, "Use this tab to change date and other attributes of files")
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(363, 77)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox30.TabIndex = 52
        Me.CheckBox30.Text = "System"
        Me.ToolTip1.SetToolTip(Me.CheckBox30, "Tick to hide the file.")
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(295, 77)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(60, 17)
        Me.CheckBox23.TabIndex = 51
        Me.CheckBox23.Text = "Hidden"
        Me.ToolTip1.SetToolTip(Me.CheckBox23, "Tick to hide the file.")
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(227, 77)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(62, 17)
        Me.CheckBox22.TabIndex = 50
        Me.CheckBox22.Text = "Archive"
        Me.ToolTip1.SetToolTip(Me.CheckBox22, "Tick to set the file for archiving")
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(146, 77)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(76, 17)
        Me.CheckBox21.TabIndex = 49
        Me.CheckBox21.Text = "Read Only"
        Me.ToolTip1.SetToolTip(Me.CheckBox21, "Tick to make the file read only")
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(34, 77)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(106, 17)
        Me.CheckBox20.TabIndex = 48
        Me.CheckBox20.Text = "Enable Attributes"
        Me.ToolTip1.SetToolTip(Me.CheckBox20, "Tick to change Read Only, Archive and Hidden attributes")
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button29.Location = New System.Drawing.Point(345, 42)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(19, 22)
        Me.Button29.TabIndex = 47
        Me.Button29.Text = "т"
        Me.ToolTip1.SetToolTip(Me.Button29, "Click to set Date Created to Today")
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button28.Location = New System.Drawing.Point(345, 13)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(19, 22)
        Me.Button28.TabIndex = 46
        Me.Button28.Text = "т"
        Me.ToolTip1.SetToolTip(Me.Button28, "Click to set Date Modified to Today")
        Me.Button28.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Checked = True
        Me.CheckBox18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox18.Location = New System.Drawing.Point(34, 47)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(89, 17)
        Me.CheckBox18.TabIndex = 45
        Me.CheckBox18.Text = "Date Created"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Checked = True
        Me.CheckBox17.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox17.Location = New System.Drawing.Point(34, 17)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox17.TabIndex = 44
        Me.CheckBox17.Text = "Date Modified"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(453, 4)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(19, 17)
        Me.Button27.TabIndex = 43
        Me.Button27.Text = "~"
        Me.ToolTip1.SetToolTip(Me.Button27, "Click to reset entries to default values")
        Me.Button27.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(382, 17)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox16.TabIndex = 4
        Me.CheckBox16.Text = "Both"
        Me.ToolTip1.SetToolTip(Me.CheckBox16, "Click to lock Date Created to Date Modified")
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.CustomFormat = "HH:mm:ss  ddd dd/MM/yyyy"
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker2.Location = New System.Drawing.Point(146, 44)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(186, 20)
        Me.DateTimePicker2.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.DateTimePicker2, "Set Time & Date file was created")
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "HH:mm:ss  ddd dd/MM/yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(146, 15)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(186, 20)
        Me.DateTimePicker1.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.DateTimePicker1, "Set Time & Date file was last modified")
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.CheckBox34)
        Me.TabPage7.Controls.Add(Me.CheckBox33)
        Me.TabPage7.Controls.Add(Me.CheckBox32)
        Me.TabPage7.Controls.Add(Me.Button42)
        Me.TabPage7.Controls.Add(Me.Button41)
        Me.TabPage7.Controls.Add(Me.Button40)
        Me.TabPage7.Controls.Add(Me.Button39)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(477, 101)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "List"
        Me.ToolTip1.SetToolTip(Me.TabPage7, "Use this tab to rename files using a list in a text file")
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(371, 28)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox34.TabIndex = 6
        Me.CheckBox34.Text = "Leading Zeros"
        Me.CheckBox34.UseVisualStyleBackColor = True
        Me.CheckBox34.Visible = False
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(236, 28)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(129, 17)
        Me.CheckBox33.TabIndex = 5
        Me.CheckBox33.Text = "Include Line Numbers"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(100, 28)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(130, 17)
        Me.CheckBox32.TabIndex = 4
        Me.CheckBox32.Text = "Include file extensions"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Enabled = False
        Me.Button42.Image = My.Resources.Resources.fileupload
        Me.Button42.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button42.Location = New System.Drawing.Point(310, 63)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(62, 20)
        Me.Button42.TabIndex = 3
        Me.Button42.Tag = "fileupload"
        Me.Button42.Text = "Save  "
        Me.Button42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button42, "Save list to disk")
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Image = My.Resources.Resources.rarrow
        Me.Button41.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button41.Location = New System.Drawing.Point(24, 25)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(62, 20)
        Me.Button41.TabIndex = 2
        Me.Button41.Tag = "rarrow"
        Me.Button41.Text = "Get  "
        Me.Button41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button41, "Get names from current file list")
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Image = My.Resources.Resources.filedownload
        Me.Button40.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button40.Location = New System.Drawing.Point(217, 63)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(62, 20)
        Me.Button40.TabIndex = 1
        Me.Button40.Tag = "filedownload"
        Me.Button40.Text = "Load  "
        Me.Button40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button40, "Load a list from disk")
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Image = My.Resources.Resources.clearsel
        Me.Button39.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button39.Location = New System.Drawing.Point(122, 63)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(62, 20)
        Me.Button39.TabIndex = 0
        Me.Button39.Tag = "clearsel"
        Me.Button39.Text = "New  "
        Me.Button39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button39, "Create a new empty list")
        Me.Button39.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ActionToolStripMenuItem, Me.SortToolStripMenuItem, Me.RenumberToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(749, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddFilesToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'AddFilesToolStripMenuItem
        '
        Me.AddFilesToolStripMenuItem.Image = My.Resources.Resources.add
        Me.AddFilesToolStripMenuItem.Name = "AddFilesToolStripMenuItem"
        Me.AddFilesToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AddFilesToolStripMenuItem.Tag = "add"
        Me.AddFilesToolStripMenuItem.Text = "Add Files"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewToolStripMenuItem, Me.PrintToPrinterToolStripMenuItem, Me.PrintToFileToolStripMenuItem})
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.PrintToolStripMenuItem.Tag = "rarrow"
        Me.PrintToolStripMenuItem.Text = "Export"
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.Image = My.Resources.Resources.preview
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.PreviewToolStripMenuItem.Tag = "preview"
        Me.PreviewToolStripMenuItem.Text = "Preview"
        '
        'PrintToPrinterToolStripMenuItem
        '
        Me.PrintToPrinterToolStripMenuItem.Image = My.Resources.Resources.print
        Me.PrintToPrinterToolStripMenuItem.Name = "PrintToPrinterToolStripMenuItem"
        Me.PrintToPrinterToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.PrintToPrinterToolStripMenuItem.Tag = "print"
        Me.PrintToPrinterToolStripMenuItem.Text = "Print"
        '
        'PrintToFileToolStripMenuItem
        '
        Me.PrintToFileToolStripMenuItem.Image = My.Resources.Resources.save
        Me.PrintToFileToolStripMenuItem.Name = "PrintToFileToolStripMenuItem"
        Me.PrintToFileToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.PrintToFileToolStripMenuItem.Tag = "save"
        Me.PrintToFileToolStripMenuItem.Text = "Save To File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.close
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ExitToolStripMenuItem.Tag = "close"
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopySelectedFilenameToolStripMenuItem, Me.PasteFromToolStripMenuItem, Me.RemoveSelectedFilesFromListToolStripMenuItem, Me.SelectAllToolStripMenuItem, Me.InvertSelectionToolStripMenuItem, Me.ClearSelectionsToolStripMenuItem, Me.ClearListToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'CopySelectedFilenameToolStripMenuItem
        '
        Me.CopySelectedFilenameToolStripMenuItem.Image = My.Resources.Resources.copyclip
        Me.CopySelectedFilenameToolStripMenuItem.Name = "CopySelectedFilenameToolStripMenuItem"
        Me.CopySelectedFilenameToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.CopySelectedFilenameToolStripMenuItem.Tag = "copyclip"
        Me.CopySelectedFilenameToolStripMenuItem.Text = "Copy Selected Filename"
        '
        'PasteFromToolStripMenuItem
        '
        Me.PasteFromToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectedFilenameToolStripMenuItem, Me.ClipboardToolStripMenuItem})
        Me.PasteFromToolStripMenuItem.Name = "PasteFromToolStripMenuItem"
        Me.PasteFromToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.PasteFromToolStripMenuItem.Tag = "rarrow"
        Me.PasteFromToolStripMenuItem.Text = "Paste From"
        '
        'SelectedFilenameToolStripMenuItem
        '
        Me.SelectedFilenameToolStripMenuItem.Image = My.Resources.Resources.pastefile
        Me.SelectedFilenameToolStripMenuItem.Name = "SelectedFilenameToolStripMenuItem"
        Me.SelectedFilenameToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.SelectedFilenameToolStripMenuItem.Tag = "pastefile"
        Me.SelectedFilenameToolStripMenuItem.Text = "Selected Filename"
        '
        'ClipboardToolStripMenuItem
        '
        Me.ClipboardToolStripMenuItem.Image = My.Resources.Resources.paste
        Me.ClipboardToolStripMenuItem.Name = "ClipboardToolStripMenuItem"
        Me.ClipboardToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.ClipboardToolStripMenuItem.Tag = "paste"
        Me.ClipboardToolStripMenuItem.Text = "Clipboard"
        '
        'RemoveSelectedFilesFromListToolStripMenuItem
        '
        Me.RemoveSelectedFilesFromListToolStripMenuItem.Image = My.Resources.Resources.removesel
        Me.RemoveSelectedFilesFromListToolStripMenuItem.Name = "RemoveSelectedFilesFromListToolStripMenuItem"
        Me.RemoveSelectedFilesFromListToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.RemoveSelectedFilesFromListToolStripMenuItem.Tag = "removesel"
        Me.RemoveSelectedFilesFromListToolStripMenuItem.Text = "Remove Selected Files From List"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Image = My.Resources.Resources.selectall
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.SelectAllToolStripMenuItem.Tag = "selectall"
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'InvertSelectionToolStripMenuItem
        '
        Me.InvertSelectionToolStripMenuItem.Image = My.Resources.Resources.invertsel
        Me.InvertSelectionToolStripMenuItem.Name = "InvertSelectionToolStripMenuItem"
        Me.InvertSelectionToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.InvertSelectionToolStripMenuItem.Tag = "invertsel"
        Me.InvertSelectionToolStripMenuItem.Text = "Invert Selection"
        '
        'ClearSelectionsToolStripMenuItem
        '
        Me.ClearSelectionsToolStripMenuItem.Image = My.Resources.Resources.clearsel
        Me.ClearSelectionsToolStripMenuItem.Name = "ClearSelectionsToolStripMenuItem"
        Me.ClearSelectionsToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ClearSelectionsToolStripMenuItem.Tag = "clearsel"
        Me.ClearSelectionsToolStripMenuItem.Text = "Clear Selections"
        '
        'ClearListToolStripMenuItem
        '
        Me.ClearListToolStripMenuItem.Image = My.Resources.Resources.clear
        Me.ClearListToolStripMenuItem.Name = "ClearListToolStripMenuItem"
        Me.ClearListToolStripMenuItem.Size = New System.Drawing.Size(242, 22)
        Me.ClearListToolStripMenuItem.Tag = "clear"
        Me.ClearListToolStripMenuItem.Text = "Clear List"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.SaveOptionsToolStripMenuItem, Me.PageOptionsToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.ViewToolStripMenuItem.Text = "Options"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Image = My.Resources.Resources.cog
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.SettingsToolStripMenuItem.Tag = "cog"
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'SaveOptionsToolStripMenuItem
        '
        Me.SaveOptionsToolStripMenuItem.Image = My.Resources.Resources.soptions
        Me.SaveOptionsToolStripMenuItem.Name = "SaveOptionsToolStripMenuItem"
        Me.SaveOptionsToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.SaveOptionsToolStripMenuItem.Tag = "soptions"
        Me.SaveOptionsToolStripMenuItem.Text = "Save Options"
        '
        'PageOptionsToolStripMenuItem
        '
        Me.PageOptionsToolStripMenuItem.Image = My.Resources.Resources.poptions
        Me.PageOptionsToolStripMenuItem.Name = "PageOptionsToolStripMenuItem"
        Me.PageOptionsToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.PageOptionsToolStripMenuItem.Tag = "poptions"
        Me.PageOptionsToolStripMenuItem.Text = "Page Options"
        '
        'ActionToolStripMenuItem
        '
        Me.ActionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimulateToolStripMenuItem, Me.UndoSimulateToolStripMenuItem, Me.PerformRenameToolStripMenuItem, Me.UndoRenameToolStripMenuItem})
        Me.ActionToolStripMenuItem.Name = "ActionToolStripMenuItem"
        Me.ActionToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.ActionToolStripMenuItem.Text = "Action"
        '
        'SimulateToolStripMenuItem
        '
        Me.SimulateToolStripMenuItem.Image = My.Resources.Resources.simulate
        Me.SimulateToolStripMenuItem.Name = "SimulateToolStripMenuItem"
        Me.SimulateToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.SimulateToolStripMenuItem.Tag = "simulate"
        Me.SimulateToolStripMenuItem.Text = "Simulate"
        '
        'UndoSimulateToolStripMenuItem
        '
        Me.UndoSimulateToolStripMenuItem.Image = My.Resources.Resources.undo
        Me.UndoSimulateToolStripMenuItem.Name = "UndoSimulateToolStripMenuItem"
        Me.UndoSimulateToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.UndoSimulateToolStripMenuItem.Tag = "undo"
        Me.UndoSimulateToolStripMenuItem.Text = "Undo Simulate"
        '
        'PerformRenameToolStripMenuItem
        '
        Me.PerformRenameToolStripMenuItem.Image = My.Resources.Resources.rename
        Me.PerformRenameToolStripMenuItem.Name = "PerformRenameToolStripMenuItem"
        Me.PerformRenameToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.PerformRenameToolStripMenuItem.Tag = "rename"
        Me.PerformRenameToolStripMenuItem.Text = "Perform Rename"
        '
        'UndoRenameToolStripMenuItem
        '
        Me.UndoRenameToolStripMenuItem.Image = My.Resources.Resources.urename
        Me.UndoRenameToolStripMenuItem.Name = "UndoRenameToolStripMenuItem"
        Me.UndoRenameToolStripMenuItem.Size = New System.Drawing.Size(163, 22)
        Me.UndoRenameToolStripMenuItem.Tag = "urename"
        Me.UndoRenameToolStripMenuItem.Text = "Undo Rename"
        Me.UndoRenameToolStripMenuItem.ToolTipText = "urename"
        '
        'SortToolStripMenuItem
        '
        Me.SortToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ByFilenameToolStripMenuItem, Me.ByPathToolStripMenuItem, Me.ByIndexToolStripMenuItem, Me.ByDateToolStripMenuItem, Me.ByLastSavedDateToolStripMenuItem, Me.DescendingToolStripMenuItem})
        Me.SortToolStripMenuItem.Name = "SortToolStripMenuItem"
        Me.SortToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.SortToolStripMenuItem.Text = "Sort"
        '
        'ByFilenameToolStripMenuItem
        '
        Me.ByFilenameToolStripMenuItem.Image = My.Resources.Resources.sort
        Me.ByFilenameToolStripMenuItem.Name = "ByFilenameToolStripMenuItem"
        Me.ByFilenameToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ByFilenameToolStripMenuItem.Tag = "sort"
        Me.ByFilenameToolStripMenuItem.Text = "By Filename"
        '
        'ByPathToolStripMenuItem
        '
        Me.ByPathToolStripMenuItem.Image = My.Resources.Resources.sort
        Me.ByPathToolStripMenuItem.Name = "ByPathToolStripMenuItem"
        Me.ByPathToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ByPathToolStripMenuItem.Tag = "sort"
        Me.ByPathToolStripMenuItem.Text = "By Path"
        '
        'ByIndexToolStripMenuItem
        '
        Me.ByIndexToolStripMenuItem.Image = My.Resources.Resources.sort
        Me.ByIndexToolStripMenuItem.Name = "ByIndexToolStripMenuItem"
        Me.ByIndexToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ByIndexToolStripMenuItem.Tag = "sort"
        Me.ByIndexToolStripMenuItem.Text = "By Index"
        '
        'ByDateToolStripMenuItem
        '
        Me.ByDateToolStripMenuItem.Image = My.Resources.Resources.sort
        Me.ByDateToolStripMenuItem.Name = "ByDateToolStripMenuItem"
        Me.ByDateToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ByDateToolStripMenuItem.Tag = "sort"
        Me.ByDateToolStripMenuItem.Text = "By Create Date"
        '
        'ByLastSavedDateToolStripMenuItem
        '
        Me.ByLastSavedDateToolStripMenuItem.Image = My.Resources.Resources.sort
        Me.ByLastSavedDateToolStripMenuItem.Name = "ByLastSavedDateToolStripMenuItem"
        Me.ByLastSavedDateToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.ByLastSavedDateToolStripMenuItem.Tag = "sort"
        Me.ByLastSavedDateToolStripMenuItem.Text = "By Modify Date"
        '
        'DescendingToolStripMenuItem
        '
        Me.DescendingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ByFilenameToolStripMenuItem1, Me.ByFilenameToolStripMenuItem3, Me.ByIndexToolStripMenuItem1, Me.ByDateToolStripMenuItem1, Me.ByLastSavedDateToolStripMenuItem1})
        Me.DescendingToolStripMenuItem.Name = "DescendingToolStripMenuItem"
        Me.DescendingToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DescendingToolStripMenuItem.Tag = "rarrow"
        Me.DescendingToolStripMenuItem.Text = "Descending"
        '
        'ByFilenameToolStripMenuItem1
        '
        Me.ByFilenameToolStripMenuItem1.Image = My.Resources.Resources.dsort
        Me.ByFilenameToolStripMenuItem1.Name = "ByFilenameToolStripMenuItem1"
        Me.ByFilenameToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.ByFilenameToolStripMenuItem1.Tag = "dsort"
        Me.ByFilenameToolStripMenuItem1.Text = "By Filename"
        '
        'ByFilenameToolStripMenuItem3
        '
        Me.ByFilenameToolStripMenuItem3.Image = My.Resources.Resources.dsort
        Me.ByFilenameToolStripMenuItem3.Name = "ByFilenameToolStripMenuItem3"
        Me.ByFilenameToolStripMenuItem3.Size = New System.Drawing.Size(155, 22)
        Me.ByFilenameToolStripMenuItem3.Tag = "dsort"
        Me.ByFilenameToolStripMenuItem3.Text = "By Path"
        '
        'ByIndexToolStripMenuItem1
        '
        Me.ByIndexToolStripMenuItem1.Image = My.Resources.Resources.dsort
        Me.ByIndexToolStripMenuItem1.Name = "ByIndexToolStripMenuItem1"
        Me.ByIndexToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.ByIndexToolStripMenuItem1.Tag = "dsort"
        Me.ByIndexToolStripMenuItem1.Text = "By Index"
        '
        'ByDateToolStripMenuItem1
        '
        Me.ByDateToolStripMenuItem1.Image = My.Resources.Resources.dsort
        Me.ByDateToolStripMenuItem1.Name = "ByDateToolStripMenuItem1"
        Me.ByDateToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.ByDateToolStripMenuItem1.Tag = "dsort"
        Me.ByDateToolStripMenuItem1.Text = "By Create Date"
        '
        'ByLastSavedDateToolStripMenuItem1
        '
        Me.ByLastSavedDateToolStripMenuItem1.Image = My.Resources.Resources.dsort
        Me.ByLastSavedDateToolStripMenuItem1.Name = "ByLastSavedDateToolStripMenuItem1"
        Me.ByLastSavedDateToolStripMenuItem1.Size = New System.Drawing.Size(155, 22)
        Me.ByLastSavedDateToolStripMenuItem1.Tag = "dsort"
        Me.ByLastSavedDateToolStripMenuItem1.Text = "By Modify Date"
        '
        'RenumberToolStripMenuItem
        '
        Me.RenumberToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RenumberListToolStripMenuItem1, Me.UndoRenumberToolStripMenuItem1})
        Me.RenumberToolStripMenuItem.Name = "RenumberToolStripMenuItem"
        Me.RenumberToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.RenumberToolStripMenuItem.Text = "Renumber"
        '
        'RenumberListToolStripMenuItem1
        '
        Me.RenumberListToolStripMenuItem1.Image = My.Resources.Resources.rarrow
        Me.RenumberListToolStripMenuItem1.Name = "RenumberListToolStripMenuItem1"
        Me.RenumberListToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.RenumberListToolStripMenuItem1.Tag = "rarrow"
        Me.RenumberListToolStripMenuItem1.Text = "Renumber List"
        '
        'UndoRenumberToolStripMenuItem1
        '
        Me.UndoRenumberToolStripMenuItem1.Image = My.Resources.Resources.arrow
        Me.UndoRenumberToolStripMenuItem1.Name = "UndoRenumberToolStripMenuItem1"
        Me.UndoRenumberToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.UndoRenumberToolStripMenuItem1.Tag = "arrow"
        Me.UndoRenumberToolStripMenuItem1.Text = "Undo Renumber"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ManualToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ManualToolStripMenuItem
        '
        Me.ManualToolStripMenuItem.Image = My.Resources.Resources.help
        Me.ManualToolStripMenuItem.Name = "ManualToolStripMenuItem"
        Me.ManualToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.ManualToolStripMenuItem.Tag = "help"
        Me.ManualToolStripMenuItem.Text = "Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.about
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Tag = "about"
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Image = My.Resources.Resources.add
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(16, 453)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Tag = "add"
        Me.Button1.Text = "Add Files"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Add Files to the File List")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Image = My.Resources.Resources.clear
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(100, 453)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Tag = "clear"
        Me.Button2.Text = "Clear List"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Clear the File List")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.Image = My.Resources.Resources.simulate
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(184, 453)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Tag = "simulate"
        Me.Button3.Text = "Simulate"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button3, "Test changes without altering filenames on disk")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(268, 453)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(84, 23)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "Undo Simulate"
        Me.ToolTip1.SetToolTip(Me.Button4, "Undo the last Simulate")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.Image = My.Resources.Resources.rename
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.Location = New System.Drawing.Point(393, 453)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(104, 23)
        Me.Button5.TabIndex = 6
        Me.Button5.Tag = "rename"
        Me.Button5.Text = "Do Rename  "
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "Commit changes to filenames on disk (Undo from Action Menu)")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowDrop = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.ControlLightLight
        Me.DataGridView1.Location = New System.Drawing.Point(16, 24)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(711, 274)
        Me.DataGridView1.TabIndex = 7
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column1.HeaderText = "No"
        Me.Column1.MinimumWidth = 40
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column1.ToolTipText = "List number"
        Me.Column1.Width = 40
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column2.HeaderText = "C"
        Me.Column2.MinimumWidth = 25
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column2.ToolTipText = "Change pending"
        Me.Column2.Width = 25
        '
        'Column3
        '
        Me.Column3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column3.HeaderText = "Filename"
        Me.Column3.MinimumWidth = 100
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column3.ToolTipText = "Name of file excluding path"
        Me.Column3.Width = 198
        '
        'Column4
        '
        Me.Column4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column4.HeaderText = "Path"
        Me.Column4.MinimumWidth = 100
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column4.ToolTipText = "Path to file folder"
        Me.Column4.Width = 200
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column5.HeaderText = "Created"
        Me.Column5.MinimumWidth = 115
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column5.ToolTipText = "Date file was created"
        Me.Column5.Width = 115
        '
        'Column6
        '
        Me.Column6.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column6.HeaderText = "Modified"
        Me.Column6.MinimumWidth = 115
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column6.ToolTipText = "Date file was last modified"
        Me.Column6.Width = 115
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Location = New System.Drawing.Point(515, 433)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(83, 17)
        Me.CheckBox2.TabIndex = 8
        Me.CheckBox2.Text = "Ignore Case"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button6.Image = My.Resources.Resources.close
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(657, 453)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 23)
        Me.Button6.TabIndex = 9
        Me.Button6.Tag = "close"
        Me.Button6.Text = "Exit    "
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button6, "Exit Fast File renamer Plus")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button7.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button7.Location = New System.Drawing.Point(683, 304)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(45, 23)
        Me.Button7.TabIndex = 10
        Me.Button7.Text = "None"
        Me.ToolTip1.SetToolTip(Me.Button7, "Clear selections")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(367, 464)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "20"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button11.Image = My.Resources.Resources.help
        Me.Button11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button11.Location = New System.Drawing.Point(657, 427)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(70, 23)
        Me.Button11.TabIndex = 14
        Me.Button11.Tag = "help"
        Me.Button11.Text = "Help   "
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button11, "Show Help Window")
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button14.Image = My.Resources.Resources.edit
        Me.Button14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button14.Location = New System.Drawing.Point(657, 375)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 23)
        Me.Button14.TabIndex = 19
        Me.Button14.Tag = "edit"
        Me.Button14.Text = "Edit    "
        Me.Button14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button14, "Edit Filenames in File List")
        Me.Button14.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(596, 45)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 130)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "Use this image in Tag or Left Click to clear or Right Click to save.")
        '
        'Button21
        '
        Me.Button21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button21.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button21.Location = New System.Drawing.Point(587, 304)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(45, 23)
        Me.Button21.TabIndex = 27
        Me.Button21.Text = "All"
        Me.ToolTip1.SetToolTip(Me.Button21, "Select all files")
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button22.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Button22.Location = New System.Drawing.Point(635, 304)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(45, 23)
        Me.Button22.TabIndex = 28
        Me.Button22.Text = "Invert"
        Me.ToolTip1.SetToolTip(Me.Button22, "Invert selection on each file")
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button15.Font = New System.Drawing.Font("Wingdings 3", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button15.Location = New System.Drawing.Point(729, 273)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(16, 22)
        Me.Button15.TabIndex = 20
        Me.Button15.Text = ChrW(&HF082)
        Me.ToolTip1.SetToolTip(Me.Button15, "Move selected file(s) down the list")
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button16.Font = New System.Drawing.Font("Wingdings 3", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button16.Location = New System.Drawing.Point(729, 247)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(16, 22)
        Me.Button16.TabIndex = 21
        Me.Button16.Text = ChrW(&HF081)
        Me.ToolTip1.SetToolTip(Me.Button16, "Move selected file(s) up the list")
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button19.Font = New System.Drawing.Font("Wingdings 3", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button19.Location = New System.Drawing.Point(679, 178)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(25, 20)
        Me.Button19.TabIndex = 23
        Me.Button19.Text = ChrW(&HF075)
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button19, "View Next Image")
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button20.Font = New System.Drawing.Font("Wingdings 3", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button20.Location = New System.Drawing.Point(624, 178)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(25, 20)
        Me.Button20.TabIndex = 24
        Me.Button20.Text = ChrW(&HF074)
        Me.Button20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Button20, "View Previous Image")
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button23.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(729, 183)
        Me.Button23.Margin = New System.Windows.Forms.Padding(0)
        Me.Button23.Name = "Button23"
        Me.Button23.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Button23.Size = New System.Drawing.Size(16, 20)
        Me.Button23.TabIndex = 30
        Me.Button23.Text = "+"
        Me.ToolTip1.SetToolTip(Me.Button23, "Increase Row Height  in File List")
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button24.Font = New System.Drawing.Font("Lucida Console", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button24.Location = New System.Drawing.Point(729, 221)
        Me.Button24.Margin = New System.Windows.Forms.Padding(0)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(16, 20)
        Me.Button24.TabIndex = 31
        Me.Button24.Text = "-"
        Me.ToolTip1.SetToolTip(Me.Button24, "Decrease Row Height in File List")
        Me.Button24.UseVisualStyleBackColor = False
        '
        'CheckBox8
        '
        Me.CheckBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(515, 345)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox8.TabIndex = 18
        Me.CheckBox8.Text = "Drag and Drop files from Folders"
        Me.ToolTip1.SetToolTip(Me.CheckBox8, "Tick to drop file names" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Untick to drop folder names")
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(729, 148)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(16, 23)
        Me.Button25.TabIndex = 35
        Me.Button25.Text = "R"
        Me.ToolTip1.SetToolTip(Me.Button25, "Renumber File List")
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button26.BackColor = System.Drawing.Color.White
        Me.Button26.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Button26.Enabled = False
        Me.Button26.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button26.Font = New System.Drawing.Font("Webdings", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Button26.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button26.Location = New System.Drawing.Point(350, 453)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(18, 23)
        Me.Button26.TabIndex = 36
        Me.Button26.Text = ChrW(&HF037)
        Me.ToolTip1.SetToolTip(Me.Button26, "Clear All Simulations")
        Me.Button26.UseVisualStyleBackColor = False
        '
        'CheckBox29
        '
        Me.CheckBox29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Location = New System.Drawing.Point(530, 308)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(56, 17)
        Me.CheckBox29.TabIndex = 43
        Me.CheckBox29.Text = "Select"
        Me.ToolTip1.SetToolTip(Me.CheckBox29, "Check to allow files to be selected in the File List")
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button31.Image = My.Resources.Resources.cog
        Me.Button31.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button31.Location = New System.Drawing.Point(657, 401)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(70, 23)
        Me.Button31.TabIndex = 45
        Me.Button31.Tag = "cog"
        Me.Button31.Text = "Settings"
        Me.Button31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button31, "Edit Filenames in File List")
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(729, 26)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(16, 18)
        Me.Button36.TabIndex = 46
        Me.Button36.TabStop = False
        Me.Button36.Text = "~"
        Me.ToolTip1.SetToolTip(Me.Button36, "Click to reset columns")
        Me.Button36.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(449, 308)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(80, 17)
        Me.CheckBox19.TabIndex = 48
        Me.CheckBox19.Text = "Enable Edit"
        Me.ToolTip1.SetToolTip(Me.CheckBox19, "Check to allow files to be selected in the File List")
        Me.CheckBox19.UseVisualStyleBackColor = True
        Me.CheckBox19.Visible = False
        '
        'Label25
        '
        Me.Label25.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(649, 178)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(30, 20)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "00"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label25, "Image number")
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(728, 204)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(20, 16)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "00"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label19, "Current row height")
        '
        'Button38
        '
        Me.Button38.BackColor = System.Drawing.SystemColors.Control
        Me.Button38.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button38.Location = New System.Drawing.Point(700, 49)
        Me.Button38.Margin = New System.Windows.Forms.Padding(0)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(21, 22)
        Me.Button38.TabIndex = 50
        Me.Button38.Text = "!"
        Me.ToolTip1.SetToolTip(Me.Button38, "Click to remove this image from tag")
        Me.Button38.UseVisualStyleBackColor = False
        '
        'Button43
        '
        Me.Button43.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Button43.Location = New System.Drawing.Point(729, 57)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(16, 20)
        Me.Button43.TabIndex = 51
        Me.Button43.Text = "L"
        Me.ToolTip1.SetToolTip(Me.Button43, "Large Font Size")
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Button44.Location = New System.Drawing.Point(729, 83)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(16, 20)
        Me.Button44.TabIndex = 52
        Me.Button44.Text = "M"
        Me.ToolTip1.SetToolTip(Me.Button44, "Medium Font Size")
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button45.BackColor = System.Drawing.SystemColors.Control
        Me.Button45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button45.Location = New System.Drawing.Point(729, 108)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(16, 20)
        Me.Button45.TabIndex = 53
        Me.Button45.Text = "S"
        Me.ToolTip1.SetToolTip(Me.Button45, "Small Font Size")
        Me.Button45.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(647, 307)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(98, 175)
        Me.TableLayoutPanel1.TabIndex = 29
        '
        'CheckBox6
        '
        Me.CheckBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Location = New System.Drawing.Point(515, 455)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(128, 17)
        Me.CheckBox6.TabIndex = 15
        Me.CheckBox6.Text = "Protect File Extension"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.MinMargins = New System.Drawing.Printing.Margins(10, 10, 10, 10)
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(356, 309)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Active Files:"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'RadioButton6
        '
        Me.RadioButton6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(515, 367)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(103, 17)
        Me.RadioButton6.TabIndex = 38
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "First Occurrence"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(515, 389)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(104, 17)
        Me.RadioButton7.TabIndex = 39
        Me.RadioButton7.Text = "Last Occurrence"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(515, 411)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(100, 17)
        Me.RadioButton8.TabIndex = 40
        Me.RadioButton8.Text = "All Occurrences"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(16, 302)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(280, 8)
        Me.ProgressBar1.TabIndex = 41
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(573, 303)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(138, 21)
        Me.Panel1.TabIndex = 44
        '
        'Label23
        '
        Me.Label23.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(419, 309)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 13)
        Me.Label23.TabIndex = 47
        Me.Label23.Text = "0"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "OpenFileDialog3"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(749, 486)
        Me.Controls.Add(Me.Button45)
        Me.Controls.Add(Me.Button44)
        Me.Controls.Add(Me.Button43)
        Me.Controls.Add(Me.Button38)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.CheckBox19)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Button36)
        Me.Controls.Add(Me.Button31)
        Me.Controls.Add(Me.CheckBox29)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.RadioButton8)
        Me.Controls.Add(Me.RadioButton7)
        Me.Controls.Add(Me.RadioButton6)
        Me.Controls.Add(Me.Button26)
        Me.Controls.Add(Me.Button25)
        Me.Controls.Add(Me.Button24)
        Me.Controls.Add(Me.Button23)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button21)
        Me.Controls.Add(Me.Button20)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button16)
        Me.Controls.Add(Me.CheckBox8)
        Me.Controls.Add(Me.Button15)
        Me.Controls.Add(Me.CheckBox6)
        Me.Controls.Add(Me.Button11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button14)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(765, 525)
        Me.Name = "Form1"
        Me.Text = "Fast File Renamer Plus"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
