Partial Class Settings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settings))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button17 = New System.Windows.Forms.Button
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Button22 = New System.Windows.Forms.Button
        Me.CheckBox54 = New System.Windows.Forms.CheckBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox56 = New System.Windows.Forms.CheckBox
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.Button26 = New System.Windows.Forms.Button
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.Button29 = New System.Windows.Forms.Button
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.CheckBox64 = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.CheckBox68 = New System.Windows.Forms.CheckBox
        Me.CheckBox61 = New System.Windows.Forms.CheckBox
        Me.CheckBox60 = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.CheckBox44 = New System.Windows.Forms.CheckBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.CheckBox12 = New System.Windows.Forms.CheckBox
        Me.CheckBox11 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.CheckBox67 = New System.Windows.Forms.CheckBox
        Me.CheckBox66 = New System.Windows.Forms.CheckBox
        Me.CheckBox65 = New System.Windows.Forms.CheckBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.CheckBox55 = New System.Windows.Forms.CheckBox
        Me.CheckBox45 = New System.Windows.Forms.CheckBox
        Me.CheckBox43 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox41 = New System.Windows.Forms.CheckBox
        Me.CheckBox40 = New System.Windows.Forms.CheckBox
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.CheckBox17 = New System.Windows.Forms.CheckBox
        Me.CheckBox16 = New System.Windows.Forms.CheckBox
        Me.CheckBox15 = New System.Windows.Forms.CheckBox
        Me.CheckBox14 = New System.Windows.Forms.CheckBox
        Me.CheckBox13 = New System.Windows.Forms.CheckBox
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.CheckBox47 = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.CheckBox39 = New System.Windows.Forms.CheckBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.CheckBox57 = New System.Windows.Forms.CheckBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.CheckBox48 = New System.Windows.Forms.CheckBox
        Me.RadioButton19 = New System.Windows.Forms.RadioButton
        Me.RadioButton18 = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox42 = New System.Windows.Forms.CheckBox
        Me.RadioButton17 = New System.Windows.Forms.RadioButton
        Me.RadioButton16 = New System.Windows.Forms.RadioButton
        Me.RadioButton15 = New System.Windows.Forms.RadioButton
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TabPage14 = New System.Windows.Forms.TabPage
        Me.CheckBox58 = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ListBox7 = New System.Windows.Forms.ListBox
        Me.CheckBox59 = New System.Windows.Forms.CheckBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.CheckBox49 = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ListBox3 = New System.Windows.Forms.ListBox
        Me.CheckBox46 = New System.Windows.Forms.CheckBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.CheckBox50 = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.CheckBox51 = New System.Windows.Forms.CheckBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.ListBox6 = New System.Windows.Forms.ListBox
        Me.CheckBox52 = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.CheckBox53 = New System.Windows.Forms.CheckBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TabPage15 = New System.Windows.Forms.TabPage
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.ListBox9 = New System.Windows.Forms.ListBox
        Me.ListBox8 = New System.Windows.Forms.ListBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.CheckBox62 = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.CheckBox63 = New System.Windows.Forms.CheckBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.CheckBox20 = New System.Windows.Forms.CheckBox
        Me.CheckBox21 = New System.Windows.Forms.CheckBox
        Me.CheckBox22 = New System.Windows.Forms.CheckBox
        Me.CheckBox23 = New System.Windows.Forms.CheckBox
        Me.CheckBox24 = New System.Windows.Forms.CheckBox
        Me.CheckBox25 = New System.Windows.Forms.CheckBox
        Me.CheckBox26 = New System.Windows.Forms.CheckBox
        Me.CheckBox27 = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.CheckBox28 = New System.Windows.Forms.CheckBox
        Me.CheckBox29 = New System.Windows.Forms.CheckBox
        Me.CheckBox30 = New System.Windows.Forms.CheckBox
        Me.CheckBox31 = New System.Windows.Forms.CheckBox
        Me.CheckBox32 = New System.Windows.Forms.CheckBox
        Me.CheckBox33 = New System.Windows.Forms.CheckBox
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.CheckBox34 = New System.Windows.Forms.CheckBox
        Me.CheckBox35 = New System.Windows.Forms.CheckBox
        Me.CheckBox36 = New System.Windows.Forms.CheckBox
        Me.CheckBox37 = New System.Windows.Forms.CheckBox
        Me.CheckBox38 = New System.Windows.Forms.CheckBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.RadioButton13 = New System.Windows.Forms.RadioButton
        Me.RadioButton14 = New System.Windows.Forms.RadioButton
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.TabPage14.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.TabPage15.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(527, 392)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.Cancel_Button, "Cancel all changes")
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.OK_Button, "Accept all changes ")
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(92, 395)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Save Now"
        Me.ToolTip1.SetToolTip(Me.Button1, "Save settings file to selected folder")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox10
        '
        Me.TextBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox10.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(302, 80)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(30, 13)
        Me.TextBox10.TabIndex = 45
        Me.TextBox10.Text = "0"
        Me.TextBox10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox10, "No of files selected")
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(314, 80)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(30, 13)
        Me.TextBox8.TabIndex = 52
        Me.TextBox8.Text = "0"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox8, "No of files selected")
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(288, 80)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(30, 13)
        Me.TextBox11.TabIndex = 53
        Me.TextBox11.Text = "0"
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox11, "No of files selected")
        '
        'TextBox13
        '
        Me.TextBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox13.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox13.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(285, 80)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(30, 13)
        Me.TextBox13.TabIndex = 62
        Me.TextBox13.Text = "0"
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox13, "No of files selected")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(401, 314)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(157, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Separator Character(s) for Insert"
        Me.ToolTip1.SetToolTip(Me.Label5, "Used on Insert tab to insert a separator before Capital letters")
        '
        'Button17
        '
        Me.Button17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button17.Location = New System.Drawing.Point(12, 395)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(67, 23)
        Me.Button17.TabIndex = 17
        Me.Button17.Text = "Reload"
        Me.ToolTip1.SetToolTip(Me.Button17, "Reload saved settings file, overwriting all current settings")
        Me.Button17.UseVisualStyleBackColor = True
        '
        'TextBox15
        '
        Me.TextBox15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox15.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox15.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(333, 80)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(30, 13)
        Me.TextBox15.TabIndex = 71
        Me.TextBox15.Text = "0"
        Me.TextBox15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox15, "No of files selected")
        '
        'Button22
        '
        Me.Button22.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button22.Location = New System.Drawing.Point(172, 395)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(67, 23)
        Me.Button22.TabIndex = 18
        Me.Button22.Text = "Defaults"
        Me.ToolTip1.SetToolTip(Me.Button22, "Revert all settings back to defaults" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Does not change current templates or lists)")
        Me.Button22.UseVisualStyleBackColor = True
        '
        'CheckBox54
        '
        Me.CheckBox54.AutoSize = True
        Me.CheckBox54.Checked = True
        Me.CheckBox54.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox54.Location = New System.Drawing.Point(50, 255)
        Me.CheckBox54.Name = "CheckBox54"
        Me.CheckBox54.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox54.TabIndex = 41
        Me.CheckBox54.Text = "Default Date"
        Me.ToolTip1.SetToolTip(Me.CheckBox54, "Tick to allow default dates for Date reformat")
        Me.CheckBox54.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(401, 288)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(175, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Whitespace characters for Replace"
        Me.ToolTip1.SetToolTip(Me.Label12, "Used on Replace tab to convert to spaces")
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.DecimalPlaces = 1
        Me.NumericUpDown7.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.NumericUpDown7.Location = New System.Drawing.Point(337, 266)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {2, 0, 0, 65536})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown7.TabIndex = 57
        Me.NumericUpDown7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumericUpDown7, "Delay in tenths of a second")
        Me.NumericUpDown7.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(201, 266)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(30, 20)
        Me.NumericUpDown6.TabIndex = 56
        Me.NumericUpDown6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumericUpDown6, "Repeats per second")
        Me.NumericUpDown6.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'CheckBox56
        '
        Me.CheckBox56.AutoSize = True
        Me.CheckBox56.Location = New System.Drawing.Point(66, 267)
        Me.CheckBox56.Name = "CheckBox56"
        Me.CheckBox56.Size = New System.Drawing.Size(131, 17)
        Me.CheckBox56.TabIndex = 55
        Me.CheckBox56.Text = "Enable Button Repeat"
        Me.ToolTip1.SetToolTip(Me.CheckBox56, "Enable repeat on some buttons when held down")
        Me.CheckBox56.UseVisualStyleBackColor = True
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Location = New System.Drawing.Point(49, 311)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown8.TabIndex = 50
        Me.NumericUpDown8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumericUpDown8, "Set default length of random number")
        Me.NumericUpDown8.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(94, 313)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(123, 13)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "Random Number Length"
        Me.ToolTip1.SetToolTip(Me.Label15, "Set default length of random number")
        '
        'TextBox17
        '
        Me.TextBox17.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(329, 285)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(66, 20)
        Me.TextBox17.TabIndex = 48
        Me.TextBox17.Text = "-._+"
        Me.TextBox17.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox17, "Used on Replace tab to convert to spaces")
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(350, 254)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {2080, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1981, 0, 0, 0})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(50, 20)
        Me.NumericUpDown5.TabIndex = 46
        Me.NumericUpDown5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumericUpDown5, "Year used if not in source date")
        Me.NumericUpDown5.Value = New Decimal(New Integer() {2024, 0, 0, 0})
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(266, 254)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDown4.TabIndex = 44
        Me.NumericUpDown4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumericUpDown4, "Month used if not in source date")
        Me.NumericUpDown4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(177, 254)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDown3.TabIndex = 42
        Me.NumericUpDown3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.NumericUpDown3, "Day used if not in source date")
        Me.NumericUpDown3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TextBox9
        '
        Me.TextBox9.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(329, 311)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(66, 20)
        Me.TextBox9.TabIndex = 39
        Me.TextBox9.Text = "-"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBox9, "Used on Insert tab to insert a separator before Capital letters or Random Numbers")
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(212, 285)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(49, 23)
        Me.Button4.TabIndex = 44
        Me.Button4.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.Button4, "Restore default list")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(160, 285)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 23)
        Me.Button3.TabIndex = 43
        Me.Button3.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.Button3, "Delete selected word from list")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(108, 285)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(48, 23)
        Me.Button2.TabIndex = 41
        Me.Button2.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.Button2, "Add a word to list")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(115, 285)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(48, 23)
        Me.Button8.TabIndex = 59
        Me.Button8.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.Button8, "Edit selected template")
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(219, 285)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(49, 23)
        Me.Button5.TabIndex = 47
        Me.Button5.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.Button5, "Restore default list")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(167, 285)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(48, 23)
        Me.Button6.TabIndex = 46
        Me.Button6.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.Button6, "Delete selected template from list")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(63, 285)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(48, 23)
        Me.Button7.TabIndex = 45
        Me.Button7.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.Button7, "Add a template to list")
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(208, 285)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(49, 23)
        Me.Button9.TabIndex = 52
        Me.Button9.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.Button9, "Restore default list")
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(156, 285)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(48, 23)
        Me.Button10.TabIndex = 51
        Me.Button10.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.Button10, "Delete selected word from list")
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(104, 285)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(48, 23)
        Me.Button11.TabIndex = 49
        Me.Button11.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.Button11, "Add a word to list")
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(205, 285)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(49, 23)
        Me.Button12.TabIndex = 61
        Me.Button12.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.Button12, "Restore default list")
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(153, 285)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(48, 23)
        Me.Button13.TabIndex = 60
        Me.Button13.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.Button13, "Delete selected character from list")
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(101, 285)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(48, 23)
        Me.Button14.TabIndex = 58
        Me.Button14.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.Button14, "Add a character to list")
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(131, 285)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(50, 23)
        Me.Button21.TabIndex = 75
        Me.Button21.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.Button21, "Edit substitute for selected pair")
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(249, 285)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(50, 23)
        Me.Button18.TabIndex = 70
        Me.Button18.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.Button18, "Restore default list")
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(190, 285)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(50, 23)
        Me.Button19.TabIndex = 69
        Me.Button19.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.Button19, "Delete selected pair from list")
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(71, 285)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(50, 23)
        Me.Button20.TabIndex = 67
        Me.Button20.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.Button20, "Add a new pair to list")
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(212, 288)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(49, 23)
        Me.Button23.TabIndex = 61
        Me.Button23.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.Button23, "Restore default list")
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(160, 288)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(48, 23)
        Me.Button24.TabIndex = 60
        Me.Button24.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.Button24, "Delete selected word from list")
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(108, 288)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(48, 23)
        Me.Button25.TabIndex = 58
        Me.Button25.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.Button25, "Add a word to list")
        Me.Button25.UseVisualStyleBackColor = True
        '
        'TextBox20
        '
        Me.TextBox20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox20.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox20.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(293, 84)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(30, 13)
        Me.TextBox20.TabIndex = 64
        Me.TextBox20.Text = "0"
        Me.TextBox20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox20, "No of files selected")
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(131, 285)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(50, 23)
        Me.Button26.TabIndex = 86
        Me.Button26.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.Button26, "Edit substitute for selected pair")
        Me.Button26.UseVisualStyleBackColor = True
        '
        'TextBox21
        '
        Me.TextBox21.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox21.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox21.Font = New System.Drawing.Font("Trebuchet MS", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(333, 80)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(30, 13)
        Me.TextBox21.TabIndex = 82
        Me.TextBox21.Text = "0"
        Me.TextBox21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.TextBox21, "No of files selected")
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(249, 285)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(50, 23)
        Me.Button27.TabIndex = 81
        Me.Button27.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.Button27, "Restore default list")
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(190, 285)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(50, 23)
        Me.Button28.TabIndex = 80
        Me.Button28.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.Button28, "Delete selected pair from list")
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(71, 285)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(50, 23)
        Me.Button29.TabIndex = 78
        Me.Button29.Text = "Add"
        Me.ToolTip1.SetToolTip(Me.Button29, "Add a new pair to list")
        Me.Button29.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(500, 199)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(28, 13)
        Me.LinkLabel1.TabIndex = 90
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "here"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Click to see Unicode Code Charts web page.")
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(144, 295)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(347, 20)
        Me.TextBox23.TabIndex = 60
        Me.TextBox23.Text = "https://www.unicode.org/charts/"
        Me.ToolTip1.SetToolTip(Me.TextBox23, "Enter URL for Unicode Code Point Index page")
        '
        'CheckBox64
        '
        Me.CheckBox64.AutoSize = True
        Me.CheckBox64.Location = New System.Drawing.Point(511, 297)
        Me.CheckBox64.Name = "CheckBox64"
        Me.CheckBox64.Size = New System.Drawing.Size(90, 17)
        Me.CheckBox64.TabIndex = 62
        Me.CheckBox64.Text = "Use Local file"
        Me.ToolTip1.SetToolTip(Me.CheckBox64, "Load Unicode file from local app folder")
        Me.CheckBox64.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox68)
        Me.TabPage1.Controls.Add(Me.CheckBox61)
        Me.TabPage1.Controls.Add(Me.CheckBox60)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.NumericUpDown8)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.TextBox17)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.NumericUpDown5)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.NumericUpDown4)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.NumericUpDown3)
        Me.TabPage1.Controls.Add(Me.CheckBox54)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox44)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.CheckBox19)
        Me.TabPage1.Controls.Add(Me.CheckBox18)
        Me.TabPage1.Controls.Add(Me.CheckBox12)
        Me.TabPage1.Controls.Add(Me.CheckBox11)
        Me.TabPage1.Controls.Add(Me.CheckBox10)
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox7)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.NumericUpDown1)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(654, 345)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Action"
        Me.ToolTip1.SetToolTip(Me.TabPage1, "Ensure case change only works on Wndows File Systems")
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'CheckBox68
        '
        Me.CheckBox68.AutoSize = True
        Me.CheckBox68.Location = New System.Drawing.Point(330, 225)
        Me.CheckBox68.Name = "CheckBox68"
        Me.CheckBox68.Size = New System.Drawing.Size(117, 17)
        Me.CheckBox68.TabIndex = 55
        Me.CheckBox68.Text = "Windows File Save"
        Me.CheckBox68.UseVisualStyleBackColor = True
        '
        'CheckBox61
        '
        Me.CheckBox61.AutoSize = True
        Me.CheckBox61.Location = New System.Drawing.Point(330, 150)
        Me.CheckBox61.Name = "CheckBox61"
        Me.CheckBox61.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox61.TabIndex = 54
        Me.CheckBox61.Text = "Drag and Drop files from Folders"
        Me.CheckBox61.UseVisualStyleBackColor = True
        '
        'CheckBox60
        '
        Me.CheckBox60.AutoSize = True
        Me.CheckBox60.Location = New System.Drawing.Point(50, 175)
        Me.CheckBox60.Name = "CheckBox60"
        Me.CheckBox60.Size = New System.Drawing.Size(137, 17)
        Me.CheckBox60.TabIndex = 53
        Me.CheckBox60.Text = "Enable Filename Select"
        Me.CheckBox60.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(315, 256)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 47
        Me.Label11.Text = "Year:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(223, 256)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(40, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Month:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(145, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Day:"
        '
        'CheckBox44
        '
        Me.CheckBox44.AutoSize = True
        Me.CheckBox44.Checked = True
        Me.CheckBox44.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox44.Location = New System.Drawing.Point(330, 200)
        Me.CheckBox44.Name = "CheckBox44"
        Me.CheckBox44.Size = New System.Drawing.Size(198, 17)
        Me.CheckBox44.TabIndex = 38
        Me.CheckBox44.Text = "Force date change on read only files"
        Me.CheckBox44.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Location = New System.Drawing.Point(31, 15)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(601, 35)
        Me.TextBox5.TabIndex = 37
        Me.TextBox5.Text = resources.GetString("TextBox5.Text")
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(50, 125)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(171, 17)
        Me.CheckBox19.TabIndex = 36
        Me.CheckBox19.Text = "Save and Restore Row Height"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(50, 100)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox18.TabIndex = 35
        Me.CheckBox18.Text = "Save and Restore Window Size"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(50, 150)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox12.TabIndex = 29
        Me.CheckBox12.Text = "Enable Filename Edit"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Location = New System.Drawing.Point(330, 125)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(194, 17)
        Me.CheckBox11.TabIndex = 28
        Me.CheckBox11.Text = "Warn on Rename or other problems"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Location = New System.Drawing.Point(50, 50)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(212, 17)
        Me.CheckBox10.TabIndex = 27
        Me.CheckBox10.Text = "Include all sub folders in Drag and Drop"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(330, 175)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(216, 17)
        Me.CheckBox8.TabIndex = 25
        Me.CheckBox8.Text = "Use current date when appending dates"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Location = New System.Drawing.Point(330, 100)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(156, 17)
        Me.CheckBox7.TabIndex = 24
        Me.CheckBox7.Text = "Warn before changing Files"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(94, 288)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(162, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Max number of Simulation Levels"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(49, 286)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(40, 20)
        Me.NumericUpDown1.TabIndex = 22
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Location = New System.Drawing.Point(330, 75)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(147, 17)
        Me.CheckBox6.TabIndex = 21
        Me.CheckBox6.Text = "Warn on RegEx problems"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Location = New System.Drawing.Point(50, 75)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(169, 17)
        Me.CheckBox5.TabIndex = 20
        Me.CheckBox5.Text = "Add a space to number inserts"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(330, 50)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(210, 17)
        Me.CheckBox3.TabIndex = 18
        Me.CheckBox3.Text = "Warn When Max Simulations Reached"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(50, 200)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(219, 17)
        Me.CheckBox2.TabIndex = 17
        Me.CheckBox2.Text = "Report Count of Files Removed From List"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(50, 225)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(176, 17)
        Me.CheckBox1.TabIndex = 16
        Me.CheckBox1.Text = "Report Count of Changes Made"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage14)
        Me.TabControl1.Controls.Add(Me.TabPage11)
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.TabPage15)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 15)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(662, 371)
        Me.TabControl1.TabIndex = 16
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CheckBox67)
        Me.TabPage3.Controls.Add(Me.CheckBox66)
        Me.TabPage3.Controls.Add(Me.CheckBox65)
        Me.TabPage3.Controls.Add(Me.CheckBox64)
        Me.TabPage3.Controls.Add(Me.Label23)
        Me.TabPage3.Controls.Add(Me.TextBox23)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.NumericUpDown7)
        Me.TabPage3.Controls.Add(Me.NumericUpDown6)
        Me.TabPage3.Controls.Add(Me.CheckBox56)
        Me.TabPage3.Controls.Add(Me.CheckBox55)
        Me.TabPage3.Controls.Add(Me.CheckBox45)
        Me.TabPage3.Controls.Add(Me.CheckBox43)
        Me.TabPage3.Controls.Add(Me.CheckBox9)
        Me.TabPage3.Controls.Add(Me.CheckBox41)
        Me.TabPage3.Controls.Add(Me.CheckBox40)
        Me.TabPage3.Controls.Add(Me.RadioButton7)
        Me.TabPage3.Controls.Add(Me.RadioButton6)
        Me.TabPage3.Controls.Add(Me.RadioButton5)
        Me.TabPage3.Controls.Add(Me.RadioButton4)
        Me.TabPage3.Controls.Add(Me.TextBox1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(654, 345)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Display"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'CheckBox67
        '
        Me.CheckBox67.AutoSize = True
        Me.CheckBox67.Location = New System.Drawing.Point(66, 229)
        Me.CheckBox67.Name = "CheckBox67"
        Me.CheckBox67.Size = New System.Drawing.Size(140, 17)
        Me.CheckBox67.TabIndex = 65
        Me.CheckBox67.Text = "Use 24hr time in File List"
        Me.CheckBox67.UseVisualStyleBackColor = True
        '
        'CheckBox66
        '
        Me.CheckBox66.AutoSize = True
        Me.CheckBox66.Checked = True
        Me.CheckBox66.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox66.Location = New System.Drawing.Point(335, 204)
        Me.CheckBox66.Name = "CheckBox66"
        Me.CheckBox66.Size = New System.Drawing.Size(139, 17)
        Me.CheckBox66.TabIndex = 64
        Me.CheckBox66.Text = "Show Font Size Buttons"
        Me.CheckBox66.UseVisualStyleBackColor = True
        '
        'CheckBox65
        '
        Me.CheckBox65.AutoSize = True
        Me.CheckBox65.Location = New System.Drawing.Point(66, 204)
        Me.CheckBox65.Name = "CheckBox65"
        Me.CheckBox65.Size = New System.Drawing.Size(162, 17)
        Me.CheckBox65.TabIndex = 63
        Me.CheckBox65.Text = "Hide Button and Menu Icons"
        Me.CheckBox65.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(64, 298)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(75, 13)
        Me.Label23.TabIndex = 61
        Me.Label23.Text = "Unicode URL:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(242, 268)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 13)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "times per sec with"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(383, 268)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(59, 13)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "secs Delay"
        '
        'CheckBox55
        '
        Me.CheckBox55.AutoSize = True
        Me.CheckBox55.Checked = True
        Me.CheckBox55.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox55.Location = New System.Drawing.Point(66, 179)
        Me.CheckBox55.Name = "CheckBox55"
        Me.CheckBox55.Size = New System.Drawing.Size(149, 17)
        Me.CheckBox55.TabIndex = 41
        Me.CheckBox55.Text = "Show Row Move Controls"
        Me.CheckBox55.UseVisualStyleBackColor = True
        '
        'CheckBox45
        '
        Me.CheckBox45.AutoSize = True
        Me.CheckBox45.Location = New System.Drawing.Point(335, 154)
        Me.CheckBox45.Name = "CheckBox45"
        Me.CheckBox45.Size = New System.Drawing.Size(230, 17)
        Me.CheckBox45.TabIndex = 40
        Me.CheckBox45.Text = "Don't show File Attributes in Context Menus"
        Me.CheckBox45.UseVisualStyleBackColor = True
        '
        'CheckBox43
        '
        Me.CheckBox43.AutoSize = True
        Me.CheckBox43.Location = New System.Drawing.Point(335, 129)
        Me.CheckBox43.Name = "CheckBox43"
        Me.CheckBox43.Size = New System.Drawing.Size(95, 17)
        Me.CheckBox43.TabIndex = 39
        Me.CheckBox43.Text = "Hide Tool Tips"
        Me.CheckBox43.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Checked = True
        Me.CheckBox9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox9.Location = New System.Drawing.Point(66, 129)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(167, 17)
        Me.CheckBox9.TabIndex = 27
        Me.CheckBox9.Text = "Show Line Shading in File List"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Checked = True
        Me.CheckBox41.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox41.Location = New System.Drawing.Point(335, 179)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(139, 17)
        Me.CheckBox41.TabIndex = 6
        Me.CheckBox41.Text = "Show Renumber Button"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Checked = True
        Me.CheckBox40.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox40.Location = New System.Drawing.Point(66, 154)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(153, 17)
        Me.CheckBox40.TabIndex = 5
        Me.CheckBox40.Text = "Show Row Height Controls"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Checked = True
        Me.RadioButton7.Location = New System.Drawing.Point(66, 96)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(77, 17)
        Me.RadioButton7.TabIndex = 4
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "Do nothing"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(335, 52)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(210, 17)
        Me.RadioButton6.TabIndex = 3
        Me.RadioButton6.Text = "Always keep last selected file displayed"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(66, 74)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(463, 17)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.Text = "Keep first selected file displayed when moving up, last selected displayed when m" & _
            "oving down"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(66, 52)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(210, 17)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "Always keep first selected file displayed"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(30, 15)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(582, 35)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TextBox3)
        Me.TabPage4.Controls.Add(Me.CheckBox17)
        Me.TabPage4.Controls.Add(Me.CheckBox16)
        Me.TabPage4.Controls.Add(Me.CheckBox15)
        Me.TabPage4.Controls.Add(Me.CheckBox14)
        Me.TabPage4.Controls.Add(Me.CheckBox13)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(654, 345)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "  Tag"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Location = New System.Drawing.Point(30, 15)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(589, 35)
        Me.TextBox3.TabIndex = 40
        Me.TextBox3.Text = "These settings control the behaviour of operations on MP3 files when managing ID3" & _
            " tags.  No operations can be performed until MP3 tag saving is enabled in the fir" & _
            "st checkbox below."
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(66, 168)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(167, 17)
        Me.CheckBox17.TabIndex = 39
        Me.CheckBox17.Text = "Get song length from MP3 tag"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(66, 144)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(164, 17)
        Me.CheckBox16.TabIndex = 38
        Me.CheckBox16.Text = "Save song length to MP3 tag"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(66, 95)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(269, 17)
        Me.CheckBox15.TabIndex = 37
        Me.CheckBox15.Text = "Remove previous MP3 tag before saving a new tag"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(66, 120)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox14.TabIndex = 36
        Me.CheckBox14.Text = "Backup MP3 files before saving tags"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(66, 70)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox13.TabIndex = 35
        Me.CheckBox13.Text = "Enable MP3 tag saving"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.CheckBox47)
        Me.TabPage9.Controls.Add(Me.Label3)
        Me.TabPage9.Controls.Add(Me.TextBox10)
        Me.TabPage9.Controls.Add(Me.Button4)
        Me.TabPage9.Controls.Add(Me.Button3)
        Me.TabPage9.Controls.Add(Me.ListBox1)
        Me.TabPage9.Controls.Add(Me.Button2)
        Me.TabPage9.Controls.Add(Me.CheckBox39)
        Me.TabPage9.Controls.Add(Me.TextBox6)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(654, 345)
        Me.TabPage9.TabIndex = 4
        Me.TabPage9.Text = "Apostrophe"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'CheckBox47
        '
        Me.CheckBox47.AutoSize = True
        Me.CheckBox47.Checked = True
        Me.CheckBox47.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox47.Location = New System.Drawing.Point(322, 289)
        Me.CheckBox47.Name = "CheckBox47"
        Me.CheckBox47.Size = New System.Drawing.Size(194, 17)
        Me.CheckBox47.TabIndex = 47
        Me.CheckBox47.Text = "Warn before deleting words from list"
        Me.CheckBox47.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(339, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "words in Apostrophe List"
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(108, 65)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(153, 208)
        Me.ListBox1.Sorted = True
        Me.ListBox1.TabIndex = 42
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Checked = True
        Me.CheckBox39.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox39.Location = New System.Drawing.Point(322, 264)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(223, 17)
        Me.CheckBox39.TabIndex = 40
        Me.CheckBox39.Text = "Include Apostrophe List in Saved Settings"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Location = New System.Drawing.Point(30, 15)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(595, 44)
        Me.TextBox6.TabIndex = 38
        Me.TextBox6.Text = resources.GetString("TextBox6.Text")
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.CheckBox57)
        Me.TabPage10.Controls.Add(Me.TextBox18)
        Me.TabPage10.Controls.Add(Me.CheckBox48)
        Me.TabPage10.Controls.Add(Me.RadioButton19)
        Me.TabPage10.Controls.Add(Me.Button8)
        Me.TabPage10.Controls.Add(Me.RadioButton18)
        Me.TabPage10.Controls.Add(Me.Label4)
        Me.TabPage10.Controls.Add(Me.TextBox8)
        Me.TabPage10.Controls.Add(Me.CheckBox42)
        Me.TabPage10.Controls.Add(Me.RadioButton17)
        Me.TabPage10.Controls.Add(Me.RadioButton16)
        Me.TabPage10.Controls.Add(Me.RadioButton15)
        Me.TabPage10.Controls.Add(Me.Button5)
        Me.TabPage10.Controls.Add(Me.Button6)
        Me.TabPage10.Controls.Add(Me.Button7)
        Me.TabPage10.Controls.Add(Me.ListBox2)
        Me.TabPage10.Controls.Add(Me.TextBox7)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(654, 345)
        Me.TabPage10.TabIndex = 5
        Me.TabPage10.Tag = "RegEx Replace Templates"
        Me.TabPage10.Text = "Templates"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'CheckBox57
        '
        Me.CheckBox57.AutoSize = True
        Me.CheckBox57.Location = New System.Drawing.Point(334, 210)
        Me.CheckBox57.Name = "CheckBox57"
        Me.CheckBox57.Size = New System.Drawing.Size(134, 17)
        Me.CheckBox57.TabIndex = 63
        Me.CheckBox57.Text = "Enable Date Separator"
        Me.CheckBox57.UseVisualStyleBackColor = True
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(354, 233)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(114, 20)
        Me.TextBox18.TabIndex = 62
        Me.TextBox18.Text = "{space}-{space}"
        '
        'CheckBox48
        '
        Me.CheckBox48.AutoSize = True
        Me.CheckBox48.Checked = True
        Me.CheckBox48.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox48.Location = New System.Drawing.Point(334, 289)
        Me.CheckBox48.Name = "CheckBox48"
        Me.CheckBox48.Size = New System.Drawing.Size(211, 17)
        Me.CheckBox48.TabIndex = 61
        Me.CheckBox48.Text = "Warn before deleting templates from list"
        Me.CheckBox48.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Location = New System.Drawing.Point(334, 136)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(146, 17)
        Me.RadioButton19.TabIndex = 60
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "Date Reformat Templates"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(334, 182)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(121, 17)
        Me.RadioButton18.TabIndex = 58
        Me.RadioButton18.TabStop = True
        Me.RadioButton18.Text = "MP3 Tag Templates"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(351, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 13)
        Me.Label4.TabIndex = 53
        Me.Label4.Text = "templates in List"
        '
        'CheckBox42
        '
        Me.CheckBox42.AutoSize = True
        Me.CheckBox42.Checked = True
        Me.CheckBox42.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox42.Location = New System.Drawing.Point(334, 264)
        Me.CheckBox42.Name = "CheckBox42"
        Me.CheckBox42.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox42.TabIndex = 51
        Me.CheckBox42.Text = "Include Templates in Saved Settings"
        Me.CheckBox42.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(334, 159)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(140, 17)
        Me.RadioButton17.TabIndex = 50
        Me.RadioButton17.TabStop = True
        Me.RadioButton17.Text = "Append Date Templates"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(334, 113)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(152, 17)
        Me.RadioButton16.TabIndex = 49
        Me.RadioButton16.TabStop = True
        Me.RadioButton16.Text = "RegEx Replace Templates"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Checked = True
        Me.RadioButton15.Location = New System.Drawing.Point(334, 90)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(146, 17)
        Me.RadioButton15.TabIndex = 48
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "RegEx Search Templates"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(64, 65)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(204, 208)
        Me.ListBox2.TabIndex = 43
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Location = New System.Drawing.Point(30, 15)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(599, 44)
        Me.TextBox7.TabIndex = 39
        Me.TextBox7.Text = resources.GetString("TextBox7.Text")
        '
        'TabPage14
        '
        Me.TabPage14.Controls.Add(Me.TextBox20)
        Me.TabPage14.Controls.Add(Me.CheckBox58)
        Me.TabPage14.Controls.Add(Me.Label16)
        Me.TabPage14.Controls.Add(Me.Button23)
        Me.TabPage14.Controls.Add(Me.Button24)
        Me.TabPage14.Controls.Add(Me.ListBox7)
        Me.TabPage14.Controls.Add(Me.Button25)
        Me.TabPage14.Controls.Add(Me.CheckBox59)
        Me.TabPage14.Controls.Add(Me.TextBox19)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(654, 345)
        Me.TabPage14.TabIndex = 9
        Me.TabPage14.Text = "Word Case"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'CheckBox58
        '
        Me.CheckBox58.AutoSize = True
        Me.CheckBox58.Checked = True
        Me.CheckBox58.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox58.Location = New System.Drawing.Point(312, 292)
        Me.CheckBox58.Name = "CheckBox58"
        Me.CheckBox58.Size = New System.Drawing.Size(202, 17)
        Me.CheckBox58.TabIndex = 63
        Me.CheckBox58.Text = "Warn before deleting prefixes from list"
        Me.CheckBox58.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(329, 68)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(129, 13)
        Me.Label16.TabIndex = 62
        Me.Label16.Text = "prefixes in Word Case List"
        '
        'ListBox7
        '
        Me.ListBox7.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox7.FormattingEnabled = True
        Me.ListBox7.ItemHeight = 12
        Me.ListBox7.Location = New System.Drawing.Point(108, 68)
        Me.ListBox7.Name = "ListBox7"
        Me.ListBox7.Size = New System.Drawing.Size(153, 208)
        Me.ListBox7.Sorted = True
        Me.ListBox7.TabIndex = 59
        '
        'CheckBox59
        '
        Me.CheckBox59.AutoSize = True
        Me.CheckBox59.Checked = True
        Me.CheckBox59.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox59.Location = New System.Drawing.Point(312, 267)
        Me.CheckBox59.Name = "CheckBox59"
        Me.CheckBox59.Size = New System.Drawing.Size(222, 17)
        Me.CheckBox59.TabIndex = 57
        Me.CheckBox59.Text = "Include Word Case List in Saved Settings"
        Me.CheckBox59.UseVisualStyleBackColor = True
        '
        'TextBox19
        '
        Me.TextBox19.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox19.Location = New System.Drawing.Point(30, 15)
        Me.TextBox19.Multiline = True
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(588, 43)
        Me.TextBox19.TabIndex = 56
        Me.TextBox19.Text = resources.GetString("TextBox19.Text")
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.CheckBox49)
        Me.TabPage11.Controls.Add(Me.Label6)
        Me.TabPage11.Controls.Add(Me.TextBox11)
        Me.TabPage11.Controls.Add(Me.Button9)
        Me.TabPage11.Controls.Add(Me.Button10)
        Me.TabPage11.Controls.Add(Me.ListBox3)
        Me.TabPage11.Controls.Add(Me.Button11)
        Me.TabPage11.Controls.Add(Me.CheckBox46)
        Me.TabPage11.Controls.Add(Me.TextBox12)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(654, 345)
        Me.TabPage11.TabIndex = 6
        Me.TabPage11.Text = "Selective Case"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'CheckBox49
        '
        Me.CheckBox49.AutoSize = True
        Me.CheckBox49.Checked = True
        Me.CheckBox49.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox49.Location = New System.Drawing.Point(308, 289)
        Me.CheckBox49.Name = "CheckBox49"
        Me.CheckBox49.Size = New System.Drawing.Size(194, 17)
        Me.CheckBox49.TabIndex = 55
        Me.CheckBox49.Text = "Warn before deleting words from list"
        Me.CheckBox49.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(325, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 13)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "words in Selective Case List"
        '
        'ListBox3
        '
        Me.ListBox3.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.ItemHeight = 12
        Me.ListBox3.Location = New System.Drawing.Point(104, 65)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(153, 208)
        Me.ListBox3.Sorted = True
        Me.ListBox3.TabIndex = 50
        '
        'CheckBox46
        '
        Me.CheckBox46.AutoSize = True
        Me.CheckBox46.Checked = True
        Me.CheckBox46.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox46.Location = New System.Drawing.Point(308, 264)
        Me.CheckBox46.Name = "CheckBox46"
        Me.CheckBox46.Size = New System.Drawing.Size(240, 17)
        Me.CheckBox46.TabIndex = 48
        Me.CheckBox46.Text = "Include Selective Case List in Saved Settings"
        Me.CheckBox46.UseVisualStyleBackColor = True
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox12.Location = New System.Drawing.Point(30, 15)
        Me.TextBox12.Multiline = True
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(597, 43)
        Me.TextBox12.TabIndex = 47
        Me.TextBox12.Text = resources.GetString("TextBox12.Text")
        '
        'TabPage12
        '
        Me.TabPage12.Controls.Add(Me.CheckBox50)
        Me.TabPage12.Controls.Add(Me.Label7)
        Me.TabPage12.Controls.Add(Me.TextBox13)
        Me.TabPage12.Controls.Add(Me.Button12)
        Me.TabPage12.Controls.Add(Me.Button13)
        Me.TabPage12.Controls.Add(Me.ListBox4)
        Me.TabPage12.Controls.Add(Me.Button14)
        Me.TabPage12.Controls.Add(Me.CheckBox51)
        Me.TabPage12.Controls.Add(Me.TextBox14)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(654, 345)
        Me.TabPage12.TabIndex = 7
        Me.TabPage12.Text = "Camel Case"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'CheckBox50
        '
        Me.CheckBox50.AutoSize = True
        Me.CheckBox50.Checked = True
        Me.CheckBox50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox50.Location = New System.Drawing.Point(305, 289)
        Me.CheckBox50.Name = "CheckBox50"
        Me.CheckBox50.Size = New System.Drawing.Size(216, 17)
        Me.CheckBox50.TabIndex = 64
        Me.CheckBox50.Text = "Warn before deleting characters from list"
        Me.CheckBox50.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(322, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 13)
        Me.Label7.TabIndex = 63
        Me.Label7.Text = "words in Camel Case List"
        '
        'ListBox4
        '
        Me.ListBox4.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 12
        Me.ListBox4.Location = New System.Drawing.Point(101, 65)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(153, 208)
        Me.ListBox4.Sorted = True
        Me.ListBox4.TabIndex = 59
        '
        'CheckBox51
        '
        Me.CheckBox51.AutoSize = True
        Me.CheckBox51.Checked = True
        Me.CheckBox51.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox51.Location = New System.Drawing.Point(305, 264)
        Me.CheckBox51.Name = "CheckBox51"
        Me.CheckBox51.Size = New System.Drawing.Size(225, 17)
        Me.CheckBox51.TabIndex = 57
        Me.CheckBox51.Text = "Include Camel Case List in Saved Settings"
        Me.CheckBox51.UseVisualStyleBackColor = True
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox14.Location = New System.Drawing.Point(30, 15)
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(590, 43)
        Me.TextBox14.TabIndex = 56
        Me.TextBox14.Text = resources.GetString("TextBox14.Text")
        '
        'TabPage13
        '
        Me.TabPage13.Controls.Add(Me.Label25)
        Me.TabPage13.Controls.Add(Me.Label24)
        Me.TabPage13.Controls.Add(Me.Button21)
        Me.TabPage13.Controls.Add(Me.ListBox6)
        Me.TabPage13.Controls.Add(Me.CheckBox52)
        Me.TabPage13.Controls.Add(Me.Label8)
        Me.TabPage13.Controls.Add(Me.TextBox15)
        Me.TabPage13.Controls.Add(Me.Button18)
        Me.TabPage13.Controls.Add(Me.Button19)
        Me.TabPage13.Controls.Add(Me.ListBox5)
        Me.TabPage13.Controls.Add(Me.Button20)
        Me.TabPage13.Controls.Add(Me.CheckBox53)
        Me.TabPage13.Controls.Add(Me.TextBox16)
        Me.TabPage13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(654, 345)
        Me.TabPage13.TabIndex = 8
        Me.TabPage13.Text = "Substitute"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(179, 276)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(15, 6)
        Me.Label25.TabIndex = 77
        Me.Label25.Text = "            "
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(163, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(43, 13)
        Me.Label24.TabIndex = 76
        Me.Label24.Text = "            "
        '
        'ListBox6
        '
        Me.ListBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.ItemHeight = 9
        Me.ListBox6.Location = New System.Drawing.Point(182, 62)
        Me.ListBox6.MaximumSize = New System.Drawing.Size(8, 220)
        Me.ListBox6.MinimumSize = New System.Drawing.Size(8, 220)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(8, 220)
        Me.ListBox6.TabIndex = 74
        '
        'CheckBox52
        '
        Me.CheckBox52.AutoSize = True
        Me.CheckBox52.Checked = True
        Me.CheckBox52.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox52.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox52.Location = New System.Drawing.Point(353, 289)
        Me.CheckBox52.Name = "CheckBox52"
        Me.CheckBox52.Size = New System.Drawing.Size(197, 17)
        Me.CheckBox52.TabIndex = 73
        Me.CheckBox52.Text = "Warn before deleting entries from list"
        Me.CheckBox52.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(370, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 13)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "words in Substitute List"
        '
        'ListBox5
        '
        Me.ListBox5.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.ItemHeight = 12
        Me.ListBox5.Location = New System.Drawing.Point(72, 68)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.ScrollAlwaysVisible = True
        Me.ListBox5.Size = New System.Drawing.Size(246, 208)
        Me.ListBox5.Sorted = True
        Me.ListBox5.TabIndex = 68
        '
        'CheckBox53
        '
        Me.CheckBox53.AutoSize = True
        Me.CheckBox53.Checked = True
        Me.CheckBox53.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox53.Location = New System.Drawing.Point(353, 264)
        Me.CheckBox53.Name = "CheckBox53"
        Me.CheckBox53.Size = New System.Drawing.Size(216, 17)
        Me.CheckBox53.TabIndex = 66
        Me.CheckBox53.Text = "Include Substitute List in Saved Settings"
        Me.CheckBox53.UseVisualStyleBackColor = True
        '
        'TextBox16
        '
        Me.TextBox16.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(30, 15)
        Me.TextBox16.Multiline = True
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(606, 43)
        Me.TextBox16.TabIndex = 65
        Me.TextBox16.Text = resources.GetString("TextBox16.Text")
        '
        'TabPage15
        '
        Me.TabPage15.Controls.Add(Me.Label27)
        Me.TabPage15.Controls.Add(Me.Label26)
        Me.TabPage15.Controls.Add(Me.ListBox9)
        Me.TabPage15.Controls.Add(Me.ListBox8)
        Me.TabPage15.Controls.Add(Me.LinkLabel1)
        Me.TabPage15.Controls.Add(Me.Label22)
        Me.TabPage15.Controls.Add(Me.Label21)
        Me.TabPage15.Controls.Add(Me.Label20)
        Me.TabPage15.Controls.Add(Me.Button26)
        Me.TabPage15.Controls.Add(Me.CheckBox62)
        Me.TabPage15.Controls.Add(Me.Label19)
        Me.TabPage15.Controls.Add(Me.TextBox21)
        Me.TabPage15.Controls.Add(Me.Button27)
        Me.TabPage15.Controls.Add(Me.Button28)
        Me.TabPage15.Controls.Add(Me.Button29)
        Me.TabPage15.Controls.Add(Me.CheckBox63)
        Me.TabPage15.Controls.Add(Me.TextBox22)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(654, 345)
        Me.TabPage15.TabIndex = 10
        Me.TabPage15.Text = "Unicode"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(176, 271)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(29, 9)
        Me.Label27.TabIndex = 92
        Me.Label27.Text = "            "
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(175, 56)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 9)
        Me.Label26.TabIndex = 91
        Me.Label26.Text = "            "
        '
        'ListBox9
        '
        Me.ListBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 3.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox9.FormattingEnabled = True
        Me.ListBox9.ItemHeight = 6
        Me.ListBox9.Location = New System.Drawing.Point(182, 61)
        Me.ListBox9.Name = "ListBox9"
        Me.ListBox9.Size = New System.Drawing.Size(8, 212)
        Me.ListBox9.TabIndex = 79
        '
        'ListBox8
        '
        Me.ListBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox8.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox8.FormattingEnabled = True
        Me.ListBox8.ItemHeight = 12
        Me.ListBox8.Location = New System.Drawing.Point(71, 65)
        Me.ListBox8.Name = "ListBox8"
        Me.ListBox8.ScrollAlwaysVisible = True
        Me.ListBox8.Size = New System.Drawing.Size(246, 206)
        Me.ListBox8.Sorted = True
        Me.ListBox8.TabIndex = 85
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(369, 199)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(158, 13)
        Me.Label22.TabIndex = 89
        Me.Label22.Text = "View Unicode Code Charts here"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Beige
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 32.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(462, 114)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 53)
        Me.Label21.TabIndex = 88
        Me.Label21.Text = "X"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Beige
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 32.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(382, 114)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(54, 53)
        Me.Label20.TabIndex = 87
        Me.Label20.Text = "X"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox62
        '
        Me.CheckBox62.AutoSize = True
        Me.CheckBox62.Checked = True
        Me.CheckBox62.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox62.Location = New System.Drawing.Point(353, 289)
        Me.CheckBox62.Name = "CheckBox62"
        Me.CheckBox62.Size = New System.Drawing.Size(197, 17)
        Me.CheckBox62.TabIndex = 84
        Me.CheckBox62.Text = "Warn before deleting entries from list"
        Me.CheckBox62.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(370, 65)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 13)
        Me.Label19.TabIndex = 83
        Me.Label19.Text = "words in Unicode List"
        '
        'CheckBox63
        '
        Me.CheckBox63.AutoSize = True
        Me.CheckBox63.Checked = True
        Me.CheckBox63.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox63.Location = New System.Drawing.Point(353, 264)
        Me.CheckBox63.Name = "CheckBox63"
        Me.CheckBox63.Size = New System.Drawing.Size(209, 17)
        Me.CheckBox63.TabIndex = 77
        Me.CheckBox63.Text = "Include Unicode List in Saved Settings"
        Me.CheckBox63.UseVisualStyleBackColor = True
        '
        'TextBox22
        '
        Me.TextBox22.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox22.Location = New System.Drawing.Point(30, 15)
        Me.TextBox22.Multiline = True
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(589, 43)
        Me.TextBox22.TabIndex = 76
        Me.TextBox22.Text = resources.GetString("TextBox22.Text")
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.CheckBox4)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.RadioButton3)
        Me.TabPage2.Controls.Add(Me.RadioButton2)
        Me.TabPage2.Controls.Add(Me.RadioButton1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(654, 345)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Portability"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(90, 134)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(45, 13)
        Me.Label18.TabIndex = 44
        Me.Label18.Text = "Label18"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(89, 89)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 43
        Me.Label17.Text = "Label17"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(72, 213)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(291, 17)
        Me.CheckBox4.TabIndex = 42
        Me.CheckBox4.Text = "Remove Old Version Of Saved Settings On Program Exit"
        Me.CheckBox4.UseVisualStyleBackColor = True
        Me.CheckBox4.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Location = New System.Drawing.Point(30, 15)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(582, 35)
        Me.TextBox4.TabIndex = 41
        Me.TextBox4.Text = resources.GetString("TextBox4.Text")
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(72, 161)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(119, 17)
        Me.RadioButton3.TabIndex = 9
        Me.RadioButton3.Text = "Don't Save Settings"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(72, 68)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(266, 17)
        Me.RadioButton2.TabIndex = 8
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Save Settings On Exit In Same Folder As FFR Plus:"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(72, 114)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(245, 17)
        Me.RadioButton1.TabIndex = 7
        Me.RadioButton1.Text = "Save Settings On Exit In User AppData Folder:"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.CheckBox20)
        Me.TabPage5.Controls.Add(Me.CheckBox21)
        Me.TabPage5.Controls.Add(Me.CheckBox22)
        Me.TabPage5.Controls.Add(Me.CheckBox23)
        Me.TabPage5.Controls.Add(Me.CheckBox24)
        Me.TabPage5.Controls.Add(Me.CheckBox25)
        Me.TabPage5.Controls.Add(Me.CheckBox26)
        Me.TabPage5.Controls.Add(Me.CheckBox27)
        Me.TabPage5.Controls.Add(Me.Label2)
        Me.TabPage5.Controls.Add(Me.NumericUpDown2)
        Me.TabPage5.Controls.Add(Me.CheckBox28)
        Me.TabPage5.Controls.Add(Me.CheckBox29)
        Me.TabPage5.Controls.Add(Me.CheckBox30)
        Me.TabPage5.Controls.Add(Me.CheckBox31)
        Me.TabPage5.Controls.Add(Me.CheckBox32)
        Me.TabPage5.Controls.Add(Me.CheckBox33)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(540, 329)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Action"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(290, 239)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(171, 17)
        Me.CheckBox20.TabIndex = 36
        Me.CheckBox20.Text = "Save and Restore Row Height"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(290, 215)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(177, 17)
        Me.CheckBox21.TabIndex = 35
        Me.CheckBox21.Text = "Save and Restore Window Size"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(290, 141)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox22.TabIndex = 29
        Me.CheckBox22.Text = "Enable Filename Edit"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Checked = True
        Me.CheckBox23.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox23.Location = New System.Drawing.Point(290, 90)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(112, 17)
        Me.CheckBox23.TabIndex = 28
        Me.CheckBox23.Text = "Warn on problems"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Checked = True
        Me.CheckBox24.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox24.Location = New System.Drawing.Point(30, 40)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(212, 17)
        Me.CheckBox24.TabIndex = 27
        Me.CheckBox24.Text = "Include all sub folders in Drag and Drop"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Checked = True
        Me.CheckBox25.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox25.Location = New System.Drawing.Point(30, 15)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(161, 17)
        Me.CheckBox25.TabIndex = 26
        Me.CheckBox25.Text = "Show line shading in File List"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(30, 65)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(216, 17)
        Me.CheckBox26.TabIndex = 25
        Me.CheckBox26.Text = "Use current date when appending dates"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Checked = True
        Me.CheckBox27.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox27.Location = New System.Drawing.Point(290, 65)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(156, 17)
        Me.CheckBox27.TabIndex = 24
        Me.CheckBox27.Text = "Warn before changing Files"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(73, 280)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(158, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Set number of Simulation Levels"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(30, 278)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(37, 20)
        Me.NumericUpDown2.TabIndex = 22
        Me.NumericUpDown2.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Checked = True
        Me.CheckBox28.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox28.Location = New System.Drawing.Point(290, 40)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(147, 17)
        Me.CheckBox28.TabIndex = 21
        Me.CheckBox28.Text = "Warn on RegEx problems"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Checked = True
        Me.CheckBox29.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox29.Location = New System.Drawing.Point(30, 90)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(187, 17)
        Me.CheckBox29.TabIndex = 20
        Me.CheckBox29.Text = "Append a space to number inserts"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(290, 278)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(179, 17)
        Me.CheckBox30.TabIndex = 19
        Me.CheckBox30.Text = "Remove Old Saved Settings File"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(290, 15)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(210, 17)
        Me.CheckBox31.TabIndex = 18
        Me.CheckBox31.Text = "Warn When Max Simulations Reached"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(290, 166)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(219, 17)
        Me.CheckBox32.TabIndex = 17
        Me.CheckBox32.Text = "Report Count of Files Removed From List"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(290, 191)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(176, 17)
        Me.CheckBox33.TabIndex = 16
        Me.CheckBox33.Text = "Report Count of Changes Made"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.RadioButton8)
        Me.TabPage6.Controls.Add(Me.RadioButton9)
        Me.TabPage6.Controls.Add(Me.RadioButton10)
        Me.TabPage6.Controls.Add(Me.RadioButton11)
        Me.TabPage6.Controls.Add(Me.TextBox2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(540, 329)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Display"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Location = New System.Drawing.Point(28, 141)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(77, 17)
        Me.RadioButton8.TabIndex = 4
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "Do nothing"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(28, 117)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(210, 17)
        Me.RadioButton9.TabIndex = 3
        Me.RadioButton9.Text = "Always keep last selected file displayed"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(28, 93)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(463, 17)
        Me.RadioButton10.TabIndex = 2
        Me.RadioButton10.Text = "Keep first selected file displayed when moving up, last selected displayed when m" & _
            "oving down"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(28, 69)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(210, 17)
        Me.RadioButton11.TabIndex = 1
        Me.RadioButton11.Text = "Always keep first selected file displayed"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Location = New System.Drawing.Point(28, 27)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(484, 35)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.Text = "These settings control the display of selected files when moving files up and do" & _
            "wn the File List, changing the row height or resizing the main window."
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.CheckBox34)
        Me.TabPage7.Controls.Add(Me.CheckBox35)
        Me.TabPage7.Controls.Add(Me.CheckBox36)
        Me.TabPage7.Controls.Add(Me.CheckBox37)
        Me.TabPage7.Controls.Add(Me.CheckBox38)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(540, 329)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "MP3"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(38, 166)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(145, 17)
        Me.CheckBox34.TabIndex = 39
        Me.CheckBox34.Text = "Get length from MP3 Tag"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(38, 142)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(164, 17)
        Me.CheckBox35.TabIndex = 38
        Me.CheckBox35.Text = "Save song length to MP3 tag"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Location = New System.Drawing.Point(38, 93)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(152, 17)
        Me.CheckBox36.TabIndex = 37
        Me.CheckBox36.Text = "Remove previous MP3 tag"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Location = New System.Drawing.Point(38, 118)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(199, 17)
        Me.CheckBox37.TabIndex = 36
        Me.CheckBox37.Text = "Backup MP3 files before saving tags"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Location = New System.Drawing.Point(38, 68)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(136, 17)
        Me.CheckBox38.TabIndex = 35
        Me.CheckBox38.Text = "Enable MP3 tag saving"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.RadioButton12)
        Me.TabPage8.Controls.Add(Me.RadioButton13)
        Me.TabPage8.Controls.Add(Me.RadioButton14)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(540, 329)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Portability"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(30, 106)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(119, 17)
        Me.RadioButton12.TabIndex = 9
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Don't Save Settings"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Location = New System.Drawing.Point(30, 60)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(263, 17)
        Me.RadioButton13.TabIndex = 8
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "Save Settings On Exit In Same Folder As FFR Plus"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(30, 83)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(223, 17)
        Me.RadioButton14.TabIndex = 7
        Me.RadioButton14.TabStop = True
        Me.RadioButton14.Text = "Save Settings On Exit In Local User folder"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'Settings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 428)
        Me.Controls.Add(Me.Button22)
        Me.Controls.Add(Me.Button17)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.TabPage10.PerformLayout()
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage14.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.TabPage11.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.TabPage12.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.TabPage13.PerformLayout()
        Me.TabPage15.ResumeLayout(False)
        Me.TabPage15.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
