Partial Class Design_Frm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Design_Frm))
        Me.SizeW = New System.Windows.Forms.TextBox()
        Me.SizeH = New System.Windows.Forms.TextBox()
        Me.OffsetX = New System.Windows.Forms.TextBox()
        Me.OffsetY = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Version = New System.Windows.Forms.Label()
        Me.Play_Btn = New System.Windows.Forms.Button()
        Me.Info_bar = New System.Windows.Forms.TextBox()
        Me.UserLayout = New System.Windows.Forms.Panel()
        Me.Brightnessbar = New System.Windows.Forms.VScrollBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Brightness_value = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Btn_Paint = New System.Windows.Forms.Button()
        Me.Btn_SelAll = New System.Windows.Forms.Button()
        Me.Btn_DeselAll = New System.Windows.Forms.Button()
        Me.Btn_LoadList = New System.Windows.Forms.Button()
        Me.ListName = New System.Windows.Forms.TextBox()
        Me.Paginanr = New System.Windows.Forms.TextBox()
        Me.TotaalPaginas = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BtnOutput = New System.Windows.Forms.Button()
        Me.G_Value = New System.Windows.Forms.TextBox()
        Me.B_Value = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Btn_Selinvrt = New System.Windows.Forms.Button()
        Me.ColorExample = New System.Windows.Forms.Button()
        Me.EffectType = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Btn_NewPage = New System.Windows.Forms.Button()
        Me.Btn_DelPage = New System.Windows.Forms.Button()
        Me.Btn_SetupScrn = New System.Windows.Forms.Button()
        Me.ScreenName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.OpenPlaylist = New System.Windows.Forms.OpenFileDialog()
        Me.Btn_SaveLst = New System.Windows.Forms.Button()
        Me.SavePlaylist = New System.Windows.Forms.SaveFileDialog()
        Me.Btn_RunSchedule = New System.Windows.Forms.Button()
        Me.Btn_Schedule = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PlayTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Schedular = New System.Windows.Forms.Panel()
        Me.Btn_SaveSchedule = New System.Windows.Forms.Button()
        Me.Btn_LoadSchedule = New System.Windows.Forms.Button()
        Me.ScheduleName = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GB_EditSchedule = New System.Windows.Forms.GroupBox()
        Me.TimeIn = New System.Windows.Forms.MaskedTextBox()
        Me.PlaylistName = New System.Windows.Forms.TextBox()
        Me.Btn_SearchPlst = New System.Windows.Forms.Button()
        Me.Btn_Add_Sch = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Btn_Del_Sch = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Btn_Save_Sch = New System.Windows.Forms.Button()
        Me.Sch_Brightness = New System.Windows.Forms.TextBox()
        Me.Ch_Sunday = New System.Windows.Forms.CheckBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Ch_Saturday = New System.Windows.Forms.CheckBox()
        Me.Ch_Monday = New System.Windows.Forms.CheckBox()
        Me.Ch_Friday = New System.Windows.Forms.CheckBox()
        Me.Ch_Teusday = New System.Windows.Forms.CheckBox()
        Me.Ch_Thursday = New System.Windows.Forms.CheckBox()
        Me.Ch_Wedness = New System.Windows.Forms.CheckBox()
        Me.DataMatrix = New System.Windows.Forms.DataGridView()
        Me.Mo = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Tu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.We = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Th = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Fr = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Sa = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Su = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.StartTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Playlist = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Brightness = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShowTimeNow = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.R_Value = New System.Windows.Forms.TextBox()
        Me.Effect_Timer = New System.Windows.Forms.MaskedTextBox()
        Me.Hold_Timer = New System.Windows.Forms.MaskedTextBox()
        Me.ConfigPanel = New System.Windows.Forms.Panel()
        Me.SetupPB = New System.Windows.Forms.PictureBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ScreenOnAtStart = New System.Windows.Forms.CheckBox()
        Me.PageMap = New System.Windows.Forms.TextBox()
        Me.RunAtStart = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.OpenAtStart = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.StartSchedule = New System.Windows.Forms.TextBox()
        Me.RunSchedulteAtStart = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Btn_MapSearch = New System.Windows.Forms.Button()
        Me.Btn_SearchSchedule = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Btn_RegInfo = New System.Windows.Forms.Button()
        Me.RegCode = New System.Windows.Forms.TextBox()
        Me.LB_RegCode = New System.Windows.Forms.Label()
        Me.Reg_Name = New System.Windows.Forms.TextBox()
        Me.Btn_StartRegister = New System.Windows.Forms.Button()
        Me.Reg_Till = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.RegEnterCode = New System.Windows.Forms.TextBox()
        Me.LB_RegEnterCode = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.OpenSch_AtStart = New System.Windows.Forms.OpenFileDialog()
        Me.OpenPlstForSch = New System.Windows.Forms.OpenFileDialog()
        Me.SaveSchedule = New System.Windows.Forms.SaveFileDialog()
        Me.OpenSchedule = New System.Windows.Forms.OpenFileDialog()
        Me.Schedule_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Btn_PgUp = New System.Windows.Forms.Button()
        Me.Btn_PgDn = New System.Windows.Forms.Button()
        Me.Logo = New System.Windows.Forms.PictureBox()
        Me.ProgramTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Schedular.SuspendLayout()
        Me.GB_EditSchedule.SuspendLayout()
        CType(Me.DataMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.ConfigPanel.SuspendLayout()
        CType(Me.SetupPB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SizeW
        '
        Me.SizeW.BackColor = System.Drawing.Color.White
        Me.SizeW.Location = New System.Drawing.Point(769, 460)
        Me.SizeW.MaxLength = 4
        Me.SizeW.Name = "SizeW"
        Me.SizeW.Size = New System.Drawing.Size(46, 20)
        Me.SizeW.TabIndex = 1
        Me.SizeW.Text = "4"
        Me.SizeW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SizeH
        '
        Me.SizeH.BackColor = System.Drawing.Color.White
        Me.SizeH.Location = New System.Drawing.Point(769, 486)
        Me.SizeH.MaxLength = 4
        Me.SizeH.Name = "SizeH"
        Me.SizeH.Size = New System.Drawing.Size(46, 20)
        Me.SizeH.TabIndex = 2
        Me.SizeH.Text = "4"
        Me.SizeH.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OffsetX
        '
        Me.OffsetX.BackColor = System.Drawing.Color.White
        Me.OffsetX.Location = New System.Drawing.Point(883, 460)
        Me.OffsetX.MaxLength = 5
        Me.OffsetX.Name = "OffsetX"
        Me.OffsetX.Size = New System.Drawing.Size(58, 20)
        Me.OffsetX.TabIndex = 3
        Me.OffsetX.Text = "0"
        Me.OffsetX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OffsetY
        '
        Me.OffsetY.BackColor = System.Drawing.Color.White
        Me.OffsetY.Location = New System.Drawing.Point(883, 486)
        Me.OffsetY.MaxLength = 5
        Me.OffsetY.Name = "OffsetY"
        Me.OffsetY.Size = New System.Drawing.Size(58, 20)
        Me.OffsetY.TabIndex = 4
        Me.OffsetY.Text = "0"
        Me.OffsetY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(705, 463)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Size Width"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(705, 489)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Size Hight"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(832, 489)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Offset Y"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(832, 463)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Offset X"
        '
        'Version
        '
        Me.Version.AutoSize = True
        Me.Version.Font = New System.Drawing.Font("Adobe Gothic Std B", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.White
        Me.Version.Location = New System.Drawing.Point(782, 443)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(85, 14)
        Me.Version.TabIndex = 23
        Me.Version.Text = "ShowPixel V1.0"
        '
        'Play_Btn
        '
        Me.Play_Btn.BackColor = System.Drawing.Color.Green
        Me.Play_Btn.Font = New System.Drawing.Font("Adobe Gothic Std B", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Play_Btn.Location = New System.Drawing.Point(779, 11)
        Me.Play_Btn.Name = "Play_Btn"
        Me.Play_Btn.Size = New System.Drawing.Size(77, 62)
        Me.Play_Btn.TabIndex = 25
        Me.Play_Btn.Text = "Run Playlist"
        Me.Play_Btn.UseVisualStyleBackColor = False
        '
        'Info_bar
        '
        Me.Info_bar.BackColor = System.Drawing.Color.Gray
        Me.Info_bar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Info_bar.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Info_bar.Location = New System.Drawing.Point(694, 566)
        Me.Info_bar.Name = "Info_bar"
        Me.Info_bar.ReadOnly = True
        Me.Info_bar.Size = New System.Drawing.Size(248, 20)
        Me.Info_bar.TabIndex = 29
        Me.Info_bar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UserLayout
        '
        Me.UserLayout.AutoScroll = True
        Me.UserLayout.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.UserLayout.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UserLayout.Location = New System.Drawing.Point(12, 12)
        Me.UserLayout.Name = "UserLayout"
        Me.UserLayout.Size = New System.Drawing.Size(676, 573)
        Me.UserLayout.TabIndex = 33
        '
        'Brightnessbar
        '
        Me.Brightnessbar.LargeChange = 1
        Me.Brightnessbar.Location = New System.Drawing.Point(965, 59)
        Me.Brightnessbar.Name = "Brightnessbar"
        Me.Brightnessbar.Size = New System.Drawing.Size(26, 527)
        Me.Brightnessbar.TabIndex = 34
        Me.Brightnessbar.Value = 100
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(942, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Brightness"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(851, 206)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Hold timer"
        '
        'Brightness_value
        '
        Me.Brightness_value.Location = New System.Drawing.Point(958, 35)
        Me.Brightness_value.Name = "Brightness_value"
        Me.Brightness_value.Size = New System.Drawing.Size(38, 20)
        Me.Brightness_value.TabIndex = 43
        Me.Brightness_value.Text = "100"
        Me.Brightness_value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(734, 247)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 45
        Me.Label10.Text = "Effect"
        '
        'Btn_Paint
        '
        Me.Btn_Paint.BackColor = System.Drawing.Color.Silver
        Me.Btn_Paint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Paint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Paint.Location = New System.Drawing.Point(693, 319)
        Me.Btn_Paint.Name = "Btn_Paint"
        Me.Btn_Paint.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Paint.TabIndex = 4
        Me.Btn_Paint.Text = "PAINT"
        Me.Btn_Paint.UseVisualStyleBackColor = False
        '
        'Btn_SelAll
        '
        Me.Btn_SelAll.BackColor = System.Drawing.Color.Silver
        Me.Btn_SelAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_SelAll.Location = New System.Drawing.Point(700, 350)
        Me.Btn_SelAll.Name = "Btn_SelAll"
        Me.Btn_SelAll.Size = New System.Drawing.Size(75, 23)
        Me.Btn_SelAll.TabIndex = 47
        Me.Btn_SelAll.Text = "Select All"
        Me.Btn_SelAll.UseVisualStyleBackColor = False
        '
        'Btn_DeselAll
        '
        Me.Btn_DeselAll.BackColor = System.Drawing.Color.Silver
        Me.Btn_DeselAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_DeselAll.Location = New System.Drawing.Point(871, 350)
        Me.Btn_DeselAll.Name = "Btn_DeselAll"
        Me.Btn_DeselAll.Size = New System.Drawing.Size(75, 23)
        Me.Btn_DeselAll.TabIndex = 48
        Me.Btn_DeselAll.Text = "Unselect All"
        Me.Btn_DeselAll.UseVisualStyleBackColor = False
        '
        'Btn_LoadList
        '
        Me.Btn_LoadList.BackColor = System.Drawing.Color.LightGray
        Me.Btn_LoadList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_LoadList.Location = New System.Drawing.Point(821, 127)
        Me.Btn_LoadList.Name = "Btn_LoadList"
        Me.Btn_LoadList.Size = New System.Drawing.Size(121, 23)
        Me.Btn_LoadList.TabIndex = 49
        Me.Btn_LoadList.Text = "Load List"
        Me.Btn_LoadList.UseVisualStyleBackColor = False
        '
        'ListName
        '
        Me.ListName.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.ListName.Location = New System.Drawing.Point(821, 101)
        Me.ListName.Name = "ListName"
        Me.ListName.ReadOnly = True
        Me.ListName.Size = New System.Drawing.Size(121, 20)
        Me.ListName.TabIndex = 52
        Me.ListName.Text = "NoName"
        Me.ListName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Paginanr
        '
        Me.Paginanr.Location = New System.Drawing.Point(718, 101)
        Me.Paginanr.Name = "Paginanr"
        Me.Paginanr.Size = New System.Drawing.Size(30, 20)
        Me.Paginanr.TabIndex = 51
        Me.Paginanr.TabStop = False
        Me.Paginanr.Text = "1"
        Me.Paginanr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TotaalPaginas
        '
        Me.TotaalPaginas.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TotaalPaginas.Location = New System.Drawing.Point(785, 101)
        Me.TotaalPaginas.Name = "TotaalPaginas"
        Me.TotaalPaginas.ReadOnly = True
        Me.TotaalPaginas.Size = New System.Drawing.Size(30, 20)
        Me.TotaalPaginas.TabIndex = 52
        Me.TotaalPaginas.Text = "1"
        Me.TotaalPaginas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(769, 104)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "of"
        '
        'BtnOutput
        '
        Me.BtnOutput.BackColor = System.Drawing.Color.Green
        Me.BtnOutput.Font = New System.Drawing.Font("Adobe Gothic Std B", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnOutput.Location = New System.Drawing.Point(694, 12)
        Me.BtnOutput.Name = "BtnOutput"
        Me.BtnOutput.Size = New System.Drawing.Size(77, 61)
        Me.BtnOutput.TabIndex = 54
        Me.BtnOutput.Text = "Screen on/off"
        Me.BtnOutput.UseVisualStyleBackColor = False
        '
        'G_Value
        '
        Me.G_Value.Location = New System.Drawing.Point(838, 319)
        Me.G_Value.Name = "G_Value"
        Me.G_Value.Size = New System.Drawing.Size(39, 20)
        Me.G_Value.TabIndex = 2
        Me.G_Value.Text = "0"
        Me.G_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'B_Value
        '
        Me.B_Value.Location = New System.Drawing.Point(891, 319)
        Me.B_Value.Name = "B_Value"
        Me.B_Value.Size = New System.Drawing.Size(39, 20)
        Me.B_Value.TabIndex = 3
        Me.B_Value.Text = "0"
        Me.B_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(769, 324)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "R"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(823, 322)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 59
        Me.Label13.Text = "G"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(877, 322)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(14, 13)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "B"
        '
        'Btn_Selinvrt
        '
        Me.Btn_Selinvrt.BackColor = System.Drawing.Color.Silver
        Me.Btn_Selinvrt.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Selinvrt.Location = New System.Drawing.Point(784, 350)
        Me.Btn_Selinvrt.Name = "Btn_Selinvrt"
        Me.Btn_Selinvrt.Size = New System.Drawing.Size(75, 23)
        Me.Btn_Selinvrt.TabIndex = 61
        Me.Btn_Selinvrt.Text = "Invert Selection"
        Me.Btn_Selinvrt.UseVisualStyleBackColor = False
        '
        'ColorExample
        '
        Me.ColorExample.BackColor = System.Drawing.Color.Black
        Me.ColorExample.Location = New System.Drawing.Point(937, 319)
        Me.ColorExample.Name = "ColorExample"
        Me.ColorExample.Size = New System.Drawing.Size(19, 20)
        Me.ColorExample.TabIndex = 62
        Me.ColorExample.UseVisualStyleBackColor = False
        '
        'EffectType
        '
        Me.EffectType.BackColor = System.Drawing.Color.White
        Me.EffectType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EffectType.FormattingEnabled = True
        Me.EffectType.Items.AddRange(New Object() {"None", "Fade", "Scroll from L", "Scroll from R", "Scroll from T", "Scroll from B", "Inside Out", "Outside In"})
        Me.EffectType.Location = New System.Drawing.Point(694, 265)
        Me.EffectType.Name = "EffectType"
        Me.EffectType.Size = New System.Drawing.Size(121, 21)
        Me.EffectType.TabIndex = 63
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(851, 247)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 64
        Me.Label15.Text = "Effect timer"
        '
        'Btn_NewPage
        '
        Me.Btn_NewPage.BackColor = System.Drawing.Color.LightGray
        Me.Btn_NewPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_NewPage.Location = New System.Drawing.Point(693, 127)
        Me.Btn_NewPage.Name = "Btn_NewPage"
        Me.Btn_NewPage.Size = New System.Drawing.Size(121, 23)
        Me.Btn_NewPage.TabIndex = 66
        Me.Btn_NewPage.Text = "Insert New Page"
        Me.Btn_NewPage.UseVisualStyleBackColor = False
        '
        'Btn_DelPage
        '
        Me.Btn_DelPage.BackColor = System.Drawing.Color.LightGray
        Me.Btn_DelPage.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_DelPage.Location = New System.Drawing.Point(694, 157)
        Me.Btn_DelPage.Name = "Btn_DelPage"
        Me.Btn_DelPage.Size = New System.Drawing.Size(121, 23)
        Me.Btn_DelPage.TabIndex = 67
        Me.Btn_DelPage.Text = "Delete This Page"
        Me.Btn_DelPage.UseVisualStyleBackColor = False
        '
        'Btn_SetupScrn
        '
        Me.Btn_SetupScrn.BackColor = System.Drawing.Color.Silver
        Me.Btn_SetupScrn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_SetupScrn.Location = New System.Drawing.Point(863, 537)
        Me.Btn_SetupScrn.Name = "Btn_SetupScrn"
        Me.Btn_SetupScrn.Size = New System.Drawing.Size(78, 23)
        Me.Btn_SetupScrn.TabIndex = 69
        Me.Btn_SetupScrn.Text = "Setup"
        Me.Btn_SetupScrn.UseVisualStyleBackColor = False
        '
        'ScreenName
        '
        Me.ScreenName.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.ScreenName.Location = New System.Drawing.Point(769, 511)
        Me.ScreenName.Name = "ScreenName"
        Me.ScreenName.Size = New System.Drawing.Size(172, 20)
        Me.ScreenName.TabIndex = 72
        Me.ScreenName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(693, 513)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 73
        Me.Label16.Text = "Screen name"
        '
        'Btn_SaveLst
        '
        Me.Btn_SaveLst.BackColor = System.Drawing.Color.LightGray
        Me.Btn_SaveLst.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_SaveLst.Location = New System.Drawing.Point(821, 157)
        Me.Btn_SaveLst.Name = "Btn_SaveLst"
        Me.Btn_SaveLst.Size = New System.Drawing.Size(121, 23)
        Me.Btn_SaveLst.TabIndex = 76
        Me.Btn_SaveLst.Text = "Save List"
        Me.Btn_SaveLst.UseVisualStyleBackColor = False
        '
        'Btn_RunSchedule
        '
        Me.Btn_RunSchedule.BackColor = System.Drawing.Color.Green
        Me.Btn_RunSchedule.Font = New System.Drawing.Font("Adobe Gothic Std B", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btn_RunSchedule.Location = New System.Drawing.Point(864, 11)
        Me.Btn_RunSchedule.Name = "Btn_RunSchedule"
        Me.Btn_RunSchedule.Size = New System.Drawing.Size(77, 62)
        Me.Btn_RunSchedule.TabIndex = 77
        Me.Btn_RunSchedule.Text = "Run Schedule"
        Me.Btn_RunSchedule.UseVisualStyleBackColor = False
        '
        'Btn_Schedule
        '
        Me.Btn_Schedule.BackColor = System.Drawing.Color.Silver
        Me.Btn_Schedule.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Btn_Schedule.Location = New System.Drawing.Point(769, 537)
        Me.Btn_Schedule.Name = "Btn_Schedule"
        Me.Btn_Schedule.Size = New System.Drawing.Size(78, 23)
        Me.Btn_Schedule.TabIndex = 78
        Me.Btn_Schedule.Text = "Schedular"
        Me.Btn_Schedule.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(769, 104)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 13)
        Me.Label17.TabIndex = 79
        Me.Label17.Text = "of"
        '
        'PlayTimer
        '
        Me.PlayTimer.Interval = 1
        '
        'Schedular
        '
        Me.Schedular.Controls.Add(Me.Btn_SaveSchedule)
        Me.Schedular.Controls.Add(Me.Btn_LoadSchedule)
        Me.Schedular.Controls.Add(Me.ScheduleName)
        Me.Schedular.Controls.Add(Me.Label27)
        Me.Schedular.Controls.Add(Me.GB_EditSchedule)
        Me.Schedular.Controls.Add(Me.DataMatrix)
        Me.Schedular.Location = New System.Drawing.Point(12, 11)
        Me.Schedular.Name = "Schedular"
        Me.Schedular.Size = New System.Drawing.Size(676, 575)
        Me.Schedular.TabIndex = 80
        '
        'Btn_SaveSchedule
        '
        Me.Btn_SaveSchedule.Location = New System.Drawing.Point(604, 9)
        Me.Btn_SaveSchedule.Name = "Btn_SaveSchedule"
        Me.Btn_SaveSchedule.Size = New System.Drawing.Size(47, 23)
        Me.Btn_SaveSchedule.TabIndex = 27
        Me.Btn_SaveSchedule.Text = "SAVE"
        Me.Btn_SaveSchedule.UseVisualStyleBackColor = True
        '
        'Btn_LoadSchedule
        '
        Me.Btn_LoadSchedule.Location = New System.Drawing.Point(551, 9)
        Me.Btn_LoadSchedule.Name = "Btn_LoadSchedule"
        Me.Btn_LoadSchedule.Size = New System.Drawing.Size(47, 23)
        Me.Btn_LoadSchedule.TabIndex = 26
        Me.Btn_LoadSchedule.Text = "LOAD"
        Me.Btn_LoadSchedule.UseVisualStyleBackColor = True
        '
        'ScheduleName
        '
        Me.ScheduleName.Location = New System.Drawing.Point(313, 11)
        Me.ScheduleName.Name = "ScheduleName"
        Me.ScheduleName.ReadOnly = True
        Me.ScheduleName.Size = New System.Drawing.Size(232, 20)
        Me.ScheduleName.TabIndex = 25
        Me.ScheduleName.Text = "NoName"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(225, 14)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(82, 13)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "SCHEDULAR"
        '
        'GB_EditSchedule
        '
        Me.GB_EditSchedule.Controls.Add(Me.TimeIn)
        Me.GB_EditSchedule.Controls.Add(Me.PlaylistName)
        Me.GB_EditSchedule.Controls.Add(Me.Btn_SearchPlst)
        Me.GB_EditSchedule.Controls.Add(Me.Btn_Add_Sch)
        Me.GB_EditSchedule.Controls.Add(Me.Label5)
        Me.GB_EditSchedule.Controls.Add(Me.Btn_Del_Sch)
        Me.GB_EditSchedule.Controls.Add(Me.Label19)
        Me.GB_EditSchedule.Controls.Add(Me.Btn_Save_Sch)
        Me.GB_EditSchedule.Controls.Add(Me.Sch_Brightness)
        Me.GB_EditSchedule.Controls.Add(Me.Ch_Sunday)
        Me.GB_EditSchedule.Controls.Add(Me.Label28)
        Me.GB_EditSchedule.Controls.Add(Me.Ch_Saturday)
        Me.GB_EditSchedule.Controls.Add(Me.Ch_Monday)
        Me.GB_EditSchedule.Controls.Add(Me.Ch_Friday)
        Me.GB_EditSchedule.Controls.Add(Me.Ch_Teusday)
        Me.GB_EditSchedule.Controls.Add(Me.Ch_Thursday)
        Me.GB_EditSchedule.Controls.Add(Me.Ch_Wedness)
        Me.GB_EditSchedule.Location = New System.Drawing.Point(10, 463)
        Me.GB_EditSchedule.Name = "GB_EditSchedule"
        Me.GB_EditSchedule.Size = New System.Drawing.Size(648, 94)
        Me.GB_EditSchedule.TabIndex = 32
        Me.GB_EditSchedule.TabStop = False
        '
        'TimeIn
        '
        Me.TimeIn.Location = New System.Drawing.Point(9, 33)
        Me.TimeIn.Mask = "00:00"
        Me.TimeIn.Name = "TimeIn"
        Me.TimeIn.Size = New System.Drawing.Size(49, 20)
        Me.TimeIn.TabIndex = 31
        Me.TimeIn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TimeIn.ValidatingType = GetType(Date)
        '
        'PlaylistName
        '
        Me.PlaylistName.Location = New System.Drawing.Point(64, 32)
        Me.PlaylistName.Name = "PlaylistName"
        Me.PlaylistName.ReadOnly = True
        Me.PlaylistName.Size = New System.Drawing.Size(279, 20)
        Me.PlaylistName.TabIndex = 2
        '
        'Btn_SearchPlst
        '
        Me.Btn_SearchPlst.Location = New System.Drawing.Point(348, 30)
        Me.Btn_SearchPlst.Name = "Btn_SearchPlst"
        Me.Btn_SearchPlst.Size = New System.Drawing.Size(25, 23)
        Me.Btn_SearchPlst.TabIndex = 3
        Me.Btn_SearchPlst.Text = "..."
        Me.Btn_SearchPlst.UseVisualStyleBackColor = True
        '
        'Btn_Add_Sch
        '
        Me.Btn_Add_Sch.Location = New System.Drawing.Point(583, 31)
        Me.Btn_Add_Sch.Name = "Btn_Add_Sch"
        Me.Btn_Add_Sch.Size = New System.Drawing.Size(60, 23)
        Me.Btn_Add_Sch.TabIndex = 29
        Me.Btn_Add_Sch.Text = "Add"
        Me.Btn_Add_Sch.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(6, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Start Time"
        '
        'Btn_Del_Sch
        '
        Me.Btn_Del_Sch.Location = New System.Drawing.Point(516, 31)
        Me.Btn_Del_Sch.Name = "Btn_Del_Sch"
        Me.Btn_Del_Sch.Size = New System.Drawing.Size(60, 23)
        Me.Btn_Del_Sch.TabIndex = 28
        Me.Btn_Del_Sch.Text = "Delete"
        Me.Btn_Del_Sch.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(61, 15)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(39, 13)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Playlist"
        '
        'Btn_Save_Sch
        '
        Me.Btn_Save_Sch.Location = New System.Drawing.Point(449, 31)
        Me.Btn_Save_Sch.Name = "Btn_Save_Sch"
        Me.Btn_Save_Sch.Size = New System.Drawing.Size(60, 23)
        Me.Btn_Save_Sch.TabIndex = 7
        Me.Btn_Save_Sch.Text = "Update"
        Me.Btn_Save_Sch.UseVisualStyleBackColor = True
        '
        'Sch_Brightness
        '
        Me.Sch_Brightness.Location = New System.Drawing.Point(381, 32)
        Me.Sch_Brightness.Name = "Sch_Brightness"
        Me.Sch_Brightness.Size = New System.Drawing.Size(47, 20)
        Me.Sch_Brightness.TabIndex = 13
        Me.Sch_Brightness.Text = "100"
        Me.Sch_Brightness.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Ch_Sunday
        '
        Me.Ch_Sunday.AutoSize = True
        Me.Ch_Sunday.ForeColor = System.Drawing.Color.White
        Me.Ch_Sunday.Location = New System.Drawing.Point(576, 58)
        Me.Ch_Sunday.Name = "Ch_Sunday"
        Me.Ch_Sunday.Size = New System.Drawing.Size(67, 17)
        Me.Ch_Sunday.TabIndex = 24
        Me.Ch_Sunday.Text = "Sundays"
        Me.Ch_Sunday.UseVisualStyleBackColor = True
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(378, 15)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 13)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "Brightness:"
        '
        'Ch_Saturday
        '
        Me.Ch_Saturday.AutoSize = True
        Me.Ch_Saturday.ForeColor = System.Drawing.Color.White
        Me.Ch_Saturday.Location = New System.Drawing.Point(482, 58)
        Me.Ch_Saturday.Name = "Ch_Saturday"
        Me.Ch_Saturday.Size = New System.Drawing.Size(73, 17)
        Me.Ch_Saturday.TabIndex = 23
        Me.Ch_Saturday.Text = "Saturdays"
        Me.Ch_Saturday.UseVisualStyleBackColor = True
        '
        'Ch_Monday
        '
        Me.Ch_Monday.AutoSize = True
        Me.Ch_Monday.ForeColor = System.Drawing.Color.White
        Me.Ch_Monday.Location = New System.Drawing.Point(9, 58)
        Me.Ch_Monday.Name = "Ch_Monday"
        Me.Ch_Monday.Size = New System.Drawing.Size(69, 17)
        Me.Ch_Monday.TabIndex = 17
        Me.Ch_Monday.Text = "Mondays"
        Me.Ch_Monday.UseVisualStyleBackColor = True
        '
        'Ch_Friday
        '
        Me.Ch_Friday.AutoSize = True
        Me.Ch_Friday.ForeColor = System.Drawing.Color.White
        Me.Ch_Friday.Location = New System.Drawing.Point(402, 58)
        Me.Ch_Friday.Name = "Ch_Friday"
        Me.Ch_Friday.Size = New System.Drawing.Size(59, 17)
        Me.Ch_Friday.TabIndex = 21
        Me.Ch_Friday.Text = "Fridays"
        Me.Ch_Friday.UseVisualStyleBackColor = True
        '
        'Ch_Teusday
        '
        Me.Ch_Teusday.AutoSize = True
        Me.Ch_Teusday.ForeColor = System.Drawing.Color.White
        Me.Ch_Teusday.Location = New System.Drawing.Point(99, 58)
        Me.Ch_Teusday.Name = "Ch_Teusday"
        Me.Ch_Teusday.Size = New System.Drawing.Size(72, 17)
        Me.Ch_Teusday.TabIndex = 18
        Me.Ch_Teusday.Text = "Tuesdays"
        Me.Ch_Teusday.UseVisualStyleBackColor = True
        '
        'Ch_Thursday
        '
        Me.Ch_Thursday.AutoSize = True
        Me.Ch_Thursday.ForeColor = System.Drawing.Color.White
        Me.Ch_Thursday.Location = New System.Drawing.Point(306, 58)
        Me.Ch_Thursday.Name = "Ch_Thursday"
        Me.Ch_Thursday.Size = New System.Drawing.Size(75, 17)
        Me.Ch_Thursday.TabIndex = 20
        Me.Ch_Thursday.Text = "Thursdays"
        Me.Ch_Thursday.UseVisualStyleBackColor = True
        '
        'Ch_Wedness
        '
        Me.Ch_Wedness.AutoSize = True
        Me.Ch_Wedness.ForeColor = System.Drawing.Color.White
        Me.Ch_Wedness.Location = New System.Drawing.Point(192, 58)
        Me.Ch_Wedness.Name = "Ch_Wedness"
        Me.Ch_Wedness.Size = New System.Drawing.Size(93, 17)
        Me.Ch_Wedness.TabIndex = 19
        Me.Ch_Wedness.Text = "Wednessdays"
        Me.Ch_Wedness.UseVisualStyleBackColor = True
        '
        'DataMatrix
        '
        Me.DataMatrix.AllowUserToAddRows = False
        Me.DataMatrix.AllowUserToDeleteRows = False
        Me.DataMatrix.AllowUserToResizeColumns = False
        Me.DataMatrix.AllowUserToResizeRows = False
        Me.DataMatrix.BackgroundColor = System.Drawing.Color.Black
        Me.DataMatrix.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataMatrix.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataMatrix.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataMatrix.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataMatrix.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Mo, Me.Tu, Me.We, Me.Th, Me.Fr, Me.Sa, Me.Su, Me.StartTime, Me.Playlist, Me.Brightness})
        Me.DataMatrix.EnableHeadersVisualStyles = False
        Me.DataMatrix.Location = New System.Drawing.Point(10, 35)
        Me.DataMatrix.MultiSelect = False
        Me.DataMatrix.Name = "DataMatrix"
        Me.DataMatrix.ReadOnly = True
        Me.DataMatrix.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.DataMatrix.RowHeadersVisible = False
        Me.DataMatrix.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataMatrix.RowTemplate.ReadOnly = True
        Me.DataMatrix.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataMatrix.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataMatrix.Size = New System.Drawing.Size(648, 430)
        Me.DataMatrix.TabIndex = 9
        '
        'Mo
        '
        Me.Mo.HeaderText = "Ma"
        Me.Mo.Name = "Mo"
        Me.Mo.ReadOnly = True
        Me.Mo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Automatic]
        Me.Mo.Width = 30
        '
        'Tu
        '
        Me.Tu.HeaderText = "Tu"
        Me.Tu.Name = "Tu"
        Me.Tu.ReadOnly = True
        Me.Tu.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Tu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Automatic]
        Me.Tu.Width = 30
        '
        'We
        '
        Me.We.HeaderText = "We"
        Me.We.Name = "We"
        Me.We.ReadOnly = True
        Me.We.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.We.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Automatic]
        Me.We.Width = 30
        '
        'Th
        '
        Me.Th.HeaderText = "Th"
        Me.Th.Name = "Th"
        Me.Th.ReadOnly = True
        Me.Th.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Th.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Automatic]
        Me.Th.Width = 30
        '
        'Fr
        '
        Me.Fr.HeaderText = "Fr"
        Me.Fr.Name = "Fr"
        Me.Fr.ReadOnly = True
        Me.Fr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Fr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Automatic]
        Me.Fr.Width = 30
        '
        'Sa
        '
        Me.Sa.HeaderText = "Sa"
        Me.Sa.Name = "Sa"
        Me.Sa.ReadOnly = True
        Me.Sa.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sa.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Automatic]
        Me.Sa.Width = 30
        '
        'Su
        '
        Me.Su.HeaderText = "Su"
        Me.Su.Name = "Su"
        Me.Su.ReadOnly = True
        Me.Su.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Su.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.[Automatic]
        Me.Su.Width = 30
        '
        'StartTime
        '
        Me.StartTime.HeaderText = "StartTime"
        Me.StartTime.Name = "StartTime"
        Me.StartTime.ReadOnly = True
        Me.StartTime.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StartTime.Width = 70
        '
        'Playlist
        '
        Me.Playlist.HeaderText = "Playlist"
        Me.Playlist.MinimumWidth = 200
        Me.Playlist.Name = "Playlist"
        Me.Playlist.ReadOnly = True
        Me.Playlist.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Playlist.Width = 285
        '
        'Brightness
        '
        Me.Brightness.HeaderText = "Brightness"
        Me.Brightness.Name = "Brightness"
        Me.Brightness.ReadOnly = True
        Me.Brightness.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Brightness.Width = 75
        '
        'ShowTimeNow
        '
        Me.ShowTimeNow.AutoSize = True
        Me.ShowTimeNow.ForeColor = System.Drawing.Color.White
        Me.ShowTimeNow.Location = New System.Drawing.Point(697, 542)
        Me.ShowTimeNow.Name = "ShowTimeNow"
        Me.ShowTimeNow.Size = New System.Drawing.Size(49, 13)
        Me.ShowTimeNow.TabIndex = 33
        Me.ShowTimeNow.Text = "00:00:00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(718, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Page number"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(851, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "List name"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(690, 74)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(272, 116)
        Me.GroupBox1.TabIndex = 81
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.R_Value)
        Me.GroupBox2.Controls.Add(Me.Effect_Timer)
        Me.GroupBox2.Controls.Add(Me.Hold_Timer)
        Me.GroupBox2.Location = New System.Drawing.Point(691, 196)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(271, 188)
        Me.GroupBox2.TabIndex = 82
        Me.GroupBox2.TabStop = False
        '
        'R_Value
        '
        Me.R_Value.Location = New System.Drawing.Point(94, 123)
        Me.R_Value.Name = "R_Value"
        Me.R_Value.Size = New System.Drawing.Size(39, 20)
        Me.R_Value.TabIndex = 83
        Me.R_Value.Text = "0"
        Me.R_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Effect_Timer
        '
        Me.Effect_Timer.Location = New System.Drawing.Point(130, 69)
        Me.Effect_Timer.Mask = "00:00"
        Me.Effect_Timer.Name = "Effect_Timer"
        Me.Effect_Timer.Size = New System.Drawing.Size(121, 20)
        Me.Effect_Timer.TabIndex = 1
        Me.Effect_Timer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Effect_Timer.ValidatingType = GetType(Date)
        '
        'Hold_Timer
        '
        Me.Hold_Timer.Location = New System.Drawing.Point(130, 26)
        Me.Hold_Timer.Mask = "00:00"
        Me.Hold_Timer.Name = "Hold_Timer"
        Me.Hold_Timer.Size = New System.Drawing.Size(121, 20)
        Me.Hold_Timer.TabIndex = 0
        Me.Hold_Timer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Hold_Timer.ValidatingType = GetType(Date)
        '
        'ConfigPanel
        '
        Me.ConfigPanel.Controls.Add(Me.SetupPB)
        Me.ConfigPanel.Controls.Add(Me.Label26)
        Me.ConfigPanel.Controls.Add(Me.Label20)
        Me.ConfigPanel.Controls.Add(Me.ScreenOnAtStart)
        Me.ConfigPanel.Controls.Add(Me.PageMap)
        Me.ConfigPanel.Controls.Add(Me.RunAtStart)
        Me.ConfigPanel.Controls.Add(Me.Label25)
        Me.ConfigPanel.Controls.Add(Me.OpenAtStart)
        Me.ConfigPanel.Controls.Add(Me.Label21)
        Me.ConfigPanel.Controls.Add(Me.StartSchedule)
        Me.ConfigPanel.Controls.Add(Me.RunSchedulteAtStart)
        Me.ConfigPanel.Controls.Add(Me.GroupBox3)
        Me.ConfigPanel.Controls.Add(Me.GroupBox4)
        Me.ConfigPanel.Location = New System.Drawing.Point(12, 12)
        Me.ConfigPanel.Name = "ConfigPanel"
        Me.ConfigPanel.Size = New System.Drawing.Size(677, 574)
        Me.ConfigPanel.TabIndex = 12
        '
        'SetupPB
        '
        Me.SetupPB.BackgroundImage = My.Resources.Resources.Welratec_logo_merkregistratie
        Me.SetupPB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.SetupPB.Location = New System.Drawing.Point(97, 5)
        Me.SetupPB.Name = "SetupPB"
        Me.SetupPB.Size = New System.Drawing.Size(536, 104)
        Me.SetupPB.TabIndex = 134
        Me.SetupPB.TabStop = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(348, 115)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 131
        Me.Label26.Text = "SETUP "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(191, 181)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 130
        Me.Label20.Text = "At startup:"
        '
        'ScreenOnAtStart
        '
        Me.ScreenOnAtStart.AutoSize = True
        Me.ScreenOnAtStart.ForeColor = System.Drawing.Color.White
        Me.ScreenOnAtStart.Location = New System.Drawing.Point(457, 180)
        Me.ScreenOnAtStart.Name = "ScreenOnAtStart"
        Me.ScreenOnAtStart.Size = New System.Drawing.Size(77, 17)
        Me.ScreenOnAtStart.TabIndex = 129
        Me.ScreenOnAtStart.Text = "Screen On"
        Me.ScreenOnAtStart.UseVisualStyleBackColor = True
        '
        'PageMap
        '
        Me.PageMap.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PageMap.Location = New System.Drawing.Point(194, 154)
        Me.PageMap.Name = "PageMap"
        Me.PageMap.ReadOnly = True
        Me.PageMap.Size = New System.Drawing.Size(340, 20)
        Me.PageMap.TabIndex = 112
        '
        'RunAtStart
        '
        Me.RunAtStart.AutoSize = True
        Me.RunAtStart.ForeColor = System.Drawing.Color.White
        Me.RunAtStart.Location = New System.Drawing.Point(405, 180)
        Me.RunAtStart.Name = "RunAtStart"
        Me.RunAtStart.Size = New System.Drawing.Size(46, 17)
        Me.RunAtStart.TabIndex = 128
        Me.RunAtStart.Text = "Run"
        Me.RunAtStart.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(130, 157)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(62, 13)
        Me.Label25.TabIndex = 113
        Me.Label25.Text = "Playlist map"
        '
        'OpenAtStart
        '
        Me.OpenAtStart.AutoSize = True
        Me.OpenAtStart.ForeColor = System.Drawing.Color.White
        Me.OpenAtStart.Location = New System.Drawing.Point(281, 180)
        Me.OpenAtStart.Name = "OpenAtStart"
        Me.OpenAtStart.Size = New System.Drawing.Size(106, 17)
        Me.OpenAtStart.TabIndex = 127
        Me.OpenAtStart.Text = "Open last Playlist"
        Me.OpenAtStart.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(130, 231)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 126
        Me.Label21.Text = "Schedule"
        '
        'StartSchedule
        '
        Me.StartSchedule.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.StartSchedule.Location = New System.Drawing.Point(194, 228)
        Me.StartSchedule.Name = "StartSchedule"
        Me.StartSchedule.ReadOnly = True
        Me.StartSchedule.Size = New System.Drawing.Size(340, 20)
        Me.StartSchedule.TabIndex = 124
        '
        'RunSchedulteAtStart
        '
        Me.RunSchedulteAtStart.AutoSize = True
        Me.RunSchedulteAtStart.ForeColor = System.Drawing.Color.White
        Me.RunSchedulteAtStart.Location = New System.Drawing.Point(281, 203)
        Me.RunSchedulteAtStart.Name = "RunSchedulteAtStart"
        Me.RunSchedulteAtStart.Size = New System.Drawing.Size(141, 17)
        Me.RunSchedulteAtStart.TabIndex = 123
        Me.RunSchedulteAtStart.Text = "Run Schedule at startup"
        Me.RunSchedulteAtStart.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Btn_MapSearch)
        Me.GroupBox3.Controls.Add(Me.Btn_SearchSchedule)
        Me.GroupBox3.Location = New System.Drawing.Point(97, 131)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(536, 174)
        Me.GroupBox3.TabIndex = 132
        Me.GroupBox3.TabStop = False
        '
        'Btn_MapSearch
        '
        Me.Btn_MapSearch.Location = New System.Drawing.Point(443, 21)
        Me.Btn_MapSearch.Name = "Btn_MapSearch"
        Me.Btn_MapSearch.Size = New System.Drawing.Size(36, 23)
        Me.Btn_MapSearch.TabIndex = 121
        Me.Btn_MapSearch.Text = "..."
        Me.Btn_MapSearch.UseVisualStyleBackColor = True
        '
        'Btn_SearchSchedule
        '
        Me.Btn_SearchSchedule.Location = New System.Drawing.Point(443, 95)
        Me.Btn_SearchSchedule.Name = "Btn_SearchSchedule"
        Me.Btn_SearchSchedule.Size = New System.Drawing.Size(36, 23)
        Me.Btn_SearchSchedule.TabIndex = 125
        Me.Btn_SearchSchedule.Text = "..."
        Me.Btn_SearchSchedule.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Btn_RegInfo)
        Me.GroupBox4.Controls.Add(Me.RegCode)
        Me.GroupBox4.Controls.Add(Me.LB_RegCode)
        Me.GroupBox4.Controls.Add(Me.Reg_Name)
        Me.GroupBox4.Controls.Add(Me.Btn_StartRegister)
        Me.GroupBox4.Controls.Add(Me.Reg_Till)
        Me.GroupBox4.Controls.Add(Me.Label22)
        Me.GroupBox4.Controls.Add(Me.RegEnterCode)
        Me.GroupBox4.Controls.Add(Me.LB_RegEnterCode)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Location = New System.Drawing.Point(99, 338)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(534, 172)
        Me.GroupBox4.TabIndex = 133
        Me.GroupBox4.TabStop = False
        '
        'Btn_RegInfo
        '
        Me.Btn_RegInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_RegInfo.Location = New System.Drawing.Point(424, 12)
        Me.Btn_RegInfo.Name = "Btn_RegInfo"
        Me.Btn_RegInfo.Size = New System.Drawing.Size(22, 23)
        Me.Btn_RegInfo.TabIndex = 124
        Me.Btn_RegInfo.Text = "?"
        Me.Btn_RegInfo.UseVisualStyleBackColor = True
        '
        'RegCode
        '
        Me.RegCode.BackColor = System.Drawing.Color.Black
        Me.RegCode.ForeColor = System.Drawing.Color.White
        Me.RegCode.Location = New System.Drawing.Point(120, 14)
        Me.RegCode.Name = "RegCode"
        Me.RegCode.ReadOnly = True
        Me.RegCode.Size = New System.Drawing.Size(249, 20)
        Me.RegCode.TabIndex = 123
        Me.RegCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LB_RegCode
        '
        Me.LB_RegCode.AutoSize = True
        Me.LB_RegCode.ForeColor = System.Drawing.Color.White
        Me.LB_RegCode.Location = New System.Drawing.Point(22, 17)
        Me.LB_RegCode.Name = "LB_RegCode"
        Me.LB_RegCode.Size = New System.Drawing.Size(90, 13)
        Me.LB_RegCode.TabIndex = 121
        Me.LB_RegCode.Text = "Registration-code"
        '
        'Reg_Name
        '
        Me.Reg_Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Reg_Name.Location = New System.Drawing.Point(120, 40)
        Me.Reg_Name.Name = "Reg_Name"
        Me.Reg_Name.Size = New System.Drawing.Size(249, 20)
        Me.Reg_Name.TabIndex = 117
        Me.Reg_Name.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Btn_StartRegister
        '
        Me.Btn_StartRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_StartRegister.Location = New System.Drawing.Point(383, 64)
        Me.Btn_StartRegister.Name = "Btn_StartRegister"
        Me.Btn_StartRegister.Size = New System.Drawing.Size(104, 23)
        Me.Btn_StartRegister.TabIndex = 120
        Me.Btn_StartRegister.Text = "REGISTER"
        Me.Btn_StartRegister.UseVisualStyleBackColor = True
        '
        'Reg_Till
        '
        Me.Reg_Till.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Reg_Till.Location = New System.Drawing.Point(121, 93)
        Me.Reg_Till.Name = "Reg_Till"
        Me.Reg_Till.ReadOnly = True
        Me.Reg_Till.Size = New System.Drawing.Size(249, 20)
        Me.Reg_Till.TabIndex = 119
        Me.Reg_Till.Text = "TRAIL VERSION"
        Me.Reg_Till.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(70, 96)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(42, 13)
        Me.Label22.TabIndex = 118
        Me.Label22.Text = "Valid till"
        '
        'RegEnterCode
        '
        Me.RegEnterCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RegEnterCode.Location = New System.Drawing.Point(120, 66)
        Me.RegEnterCode.Name = "RegEnterCode"
        Me.RegEnterCode.Size = New System.Drawing.Size(249, 20)
        Me.RegEnterCode.TabIndex = 116
        Me.RegEnterCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LB_RegEnterCode
        '
        Me.LB_RegEnterCode.AutoSize = True
        Me.LB_RegEnterCode.ForeColor = System.Drawing.Color.White
        Me.LB_RegEnterCode.Location = New System.Drawing.Point(46, 69)
        Me.LB_RegEnterCode.Name = "LB_RegEnterCode"
        Me.LB_RegEnterCode.Size = New System.Drawing.Size(66, 13)
        Me.LB_RegEnterCode.TabIndex = 115
        Me.LB_RegEnterCode.Text = "Return-code"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(20, 43)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 13)
        Me.Label24.TabIndex = 114
        Me.Label24.Text = "Registration-name"
        '
        'Schedule_Timer
        '
        Me.Schedule_Timer.Interval = 1000
        '
        'Btn_PgUp
        '
        Me.Btn_PgUp.BackgroundImage = My.Resources.Resources.up
        Me.Btn_PgUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Btn_PgUp.Location = New System.Drawing.Point(749, 99)
        Me.Btn_PgUp.Name = "Btn_PgUp"
        Me.Btn_PgUp.Size = New System.Drawing.Size(23, 23)
        Me.Btn_PgUp.TabIndex = 70
        Me.Btn_PgUp.UseVisualStyleBackColor = True
        '
        'Btn_PgDn
        '
        Me.Btn_PgDn.BackgroundImage = My.Resources.Resources.down
        Me.Btn_PgDn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Btn_PgDn.Location = New System.Drawing.Point(694, 99)
        Me.Btn_PgDn.Name = "Btn_PgDn"
        Me.Btn_PgDn.Size = New System.Drawing.Size(23, 23)
        Me.Btn_PgDn.TabIndex = 71
        Me.Btn_PgDn.UseVisualStyleBackColor = True
        '
        'Logo
        '
        Me.Logo.BackgroundImage = CType(resources.GetObject("Logo.BackgroundImage"), System.Drawing.Image)
        Me.Logo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Logo.Location = New System.Drawing.Point(693, 390)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(269, 56)
        Me.Logo.TabIndex = 15
        Me.Logo.TabStop = False
        '
        'ProgramTimer
        '
        Me.ProgramTimer.Interval = 10000
        '
        'Design_Frm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1008, 597)
        Me.Controls.Add(Me.ShowTimeNow)
        Me.Controls.Add(Me.Btn_PgUp)
        Me.Controls.Add(Me.Btn_PgDn)
        Me.Controls.Add(Me.TotaalPaginas)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Btn_Schedule)
        Me.Controls.Add(Me.Btn_RunSchedule)
        Me.Controls.Add(Me.Btn_SaveLst)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ScreenName)
        Me.Controls.Add(Me.Btn_SetupScrn)
        Me.Controls.Add(Me.Btn_DelPage)
        Me.Controls.Add(Me.Btn_NewPage)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.EffectType)
        Me.Controls.Add(Me.ColorExample)
        Me.Controls.Add(Me.Btn_Selinvrt)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.B_Value)
        Me.Controls.Add(Me.G_Value)
        Me.Controls.Add(Me.BtnOutput)
        Me.Controls.Add(Me.Paginanr)
        Me.Controls.Add(Me.ListName)
        Me.Controls.Add(Me.Btn_LoadList)
        Me.Controls.Add(Me.Btn_DeselAll)
        Me.Controls.Add(Me.Btn_SelAll)
        Me.Controls.Add(Me.Btn_Paint)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Brightness_value)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Brightnessbar)
        Me.Controls.Add(Me.Info_bar)
        Me.Controls.Add(Me.Play_Btn)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Logo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.OffsetY)
        Me.Controls.Add(Me.OffsetX)
        Me.Controls.Add(Me.SizeH)
        Me.Controls.Add(Me.SizeW)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ConfigPanel)
        Me.Controls.Add(Me.Schedular)
        Me.Controls.Add(Me.UserLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Design_Frm"
        Me.Text = "ShowPixels"
        Me.Schedular.ResumeLayout(False)
        Me.Schedular.PerformLayout()
        Me.GB_EditSchedule.ResumeLayout(False)
        Me.GB_EditSchedule.PerformLayout()
        CType(Me.DataMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ConfigPanel.ResumeLayout(False)
        Me.ConfigPanel.PerformLayout()
        CType(Me.SetupPB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
