Partial Class Main
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。   
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.PicDest = New System.Windows.Forms.PictureBox()
        Me.BtnHenkan = New System.Windows.Forms.Button()
        Me.GP3 = New System.Windows.Forms.GroupBox()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.RBSS32 = New System.Windows.Forms.RadioButton()
        Me.RBQVGA32 = New System.Windows.Forms.RadioButton()
        Me.RBHVGA32 = New System.Windows.Forms.RadioButton()
        Me.RBVGA32 = New System.Windows.Forms.RadioButton()
        Me.RBSVGA32 = New System.Windows.Forms.RadioButton()
        Me.RBXGA32 = New System.Windows.Forms.RadioButton()
        Me.RBSXGA32 = New System.Windows.Forms.RadioButton()
        Me.RBUXGA32 = New System.Windows.Forms.RadioButton()
        Me.RBUXGA = New System.Windows.Forms.RadioButton()
        Me.RBSXGA = New System.Windows.Forms.RadioButton()
        Me.RBXGA = New System.Windows.Forms.RadioButton()
        Me.RBSVGA = New System.Windows.Forms.RadioButton()
        Me.RBSS = New System.Windows.Forms.RadioButton()
        Me.RBQVGA = New System.Windows.Forms.RadioButton()
        Me.RBVGA = New System.Windows.Forms.RadioButton()
        Me.RBHVGA = New System.Windows.Forms.RadioButton()
        Me.RBMoto = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Txt_WB = New System.Windows.Forms.TextBox()
        Me.TxtPer = New System.Windows.Forms.TextBox()
        Me.RBFB = New System.Windows.Forms.RadioButton()
        Me.TxtFree4 = New System.Windows.Forms.TextBox()
        Me.Txt_HB = New System.Windows.Forms.TextBox()
        Me.TxtPerC = New System.Windows.Forms.TextBox()
        Me.Txt_H = New System.Windows.Forms.TextBox()
        Me.TxtFree3 = New System.Windows.Forms.TextBox()
        Me.Txt_W = New System.Windows.Forms.TextBox()
        Me.TxtPerB = New System.Windows.Forms.TextBox()
        Me.RBF = New System.Windows.Forms.RadioButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtFree4C = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.RBPerC = New System.Windows.Forms.RadioButton()
        Me.TxtFree3C = New System.Windows.Forms.TextBox()
        Me.RBPerB = New System.Windows.Forms.RadioButton()
        Me.TxtFree4B = New System.Windows.Forms.TextBox()
        Me.RBPer = New System.Windows.Forms.RadioButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.RBFree4C = New System.Windows.Forms.RadioButton()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.RBFree4B = New System.Windows.Forms.RadioButton()
        Me.TxtFree3B = New System.Windows.Forms.TextBox()
        Me.RBFree4 = New System.Windows.Forms.RadioButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.RBFree3C = New System.Windows.Forms.RadioButton()
        Me.TxtFree2 = New System.Windows.Forms.TextBox()
        Me.RBFree3B = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.RBFree3 = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtFree2C = New System.Windows.Forms.TextBox()
        Me.RBFree2C = New System.Windows.Forms.RadioButton()
        Me.TxtFree = New System.Windows.Forms.TextBox()
        Me.TxtFree2B = New System.Windows.Forms.TextBox()
        Me.TxtFreeC = New System.Windows.Forms.TextBox()
        Me.RBFree2B = New System.Windows.Forms.RadioButton()
        Me.RBFree2 = New System.Windows.Forms.RadioButton()
        Me.TxtFreeB = New System.Windows.Forms.TextBox()
        Me.RBFreeC = New System.Windows.Forms.RadioButton()
        Me.RBFree = New System.Windows.Forms.RadioButton()
        Me.RBFreeB = New System.Windows.Forms.RadioButton()
        Me.RB_R = New System.Windows.Forms.RadioButton()
        Me.OFD1 = New System.Windows.Forms.OpenFileDialog()
        Me.BtnSouce = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.リサイズ確認ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.リストから削除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GP1 = New System.Windows.Forms.GroupBox()
        Me.Cpass = New System.Windows.Forms.CheckBox()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.CBkakunintopmost = New System.Windows.Forms.CheckBox()
        Me.CBSubfolder = New System.Windows.Forms.CheckBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.RB4 = New System.Windows.Forms.RadioButton()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.Kakunin = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnClear = New System.Windows.Forms.Button()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RBext3 = New System.Windows.Forms.RadioButton()
        Me.CBBEST = New System.Windows.Forms.CheckBox()
        Me.GP2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtFuka2 = New System.Windows.Forms.TextBox()
        Me.CBFuka2 = New System.Windows.Forms.CheckBox()
        Me.TxtFuka = New System.Windows.Forms.TextBox()
        Me.CBFuka = New System.Windows.Forms.CheckBox()
        Me.TxtRename = New System.Windows.Forms.TextBox()
        Me.CBRename = New System.Windows.Forms.CheckBox()
        Me.RBCustom = New System.Windows.Forms.RadioButton()
        Me.RBDR = New System.Windows.Forms.RadioButton()
        Me.RBMotoR = New System.Windows.Forms.RadioButton()
        Me.CB_log = New System.Windows.Forms.CheckBox()
        Me.Txt_html = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RBext1 = New System.Windows.Forms.RadioButton()
        Me.RBext2 = New System.Windows.Forms.RadioButton()
        Me.CB_openhtml = New System.Windows.Forms.CheckBox()
        Me.CB_html = New System.Windows.Forms.CheckBox()
        Me.CB_OpenFolder = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GP4 = New System.Windows.Forms.GroupBox()
        Me.CBCS = New System.Windows.Forms.CheckBox()
        Me.CBhdq = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.JQ = New System.Windows.Forms.ComboBox()
        Me.GP6 = New System.Windows.Forms.GroupBox()
        Me.CBcl = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Txt_Size = New System.Windows.Forms.TextBox()
        Me.CB_SIZE = New System.Windows.Forms.CheckBox()
        Me.CBExif = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.RBTif = New System.Windows.Forms.RadioButton()
        Me.PB = New System.Windows.Forms.ProgressBar()
        Me.RBBmp = New System.Windows.Forms.RadioButton()
        Me.RBPng = New System.Windows.Forms.RadioButton()
        Me.RBJpg = New System.Windows.Forms.RadioButton()
        Me.RBGif = New System.Windows.Forms.RadioButton()
        Me.Btnstop = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CB_GPS = New System.Windows.Forms.CheckBox()
        Me.Listdel = New System.Windows.Forms.CheckBox()
        Me.CBTimeS = New System.Windows.Forms.CheckBox()
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.CB_fin = New System.Windows.Forms.CheckBox()
        Me.CB_end_beep = New System.Windows.Forms.CheckBox()
        Me.cb_dialog_end = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CBMF2 = New System.Windows.Forms.RadioButton()
        Me.CBMF1 = New System.Windows.Forms.RadioButton()
        Me.CBFNEX = New System.Windows.Forms.CheckBox()
        Me.CBtopmost = New System.Windows.Forms.CheckBox()
        CType(Me.PicDest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GP3.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GP1.SuspendLayout()
        Me.GP2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GP4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GP6.SuspendLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicDest
        '
        Me.PicDest.Location = New System.Drawing.Point(499, 3)
        Me.PicDest.Name = "PicDest"
        Me.PicDest.Size = New System.Drawing.Size(160, 120)
        Me.PicDest.TabIndex = 4
        Me.PicDest.TabStop = False
        Me.PicDest.Visible = False
        '
        'BtnHenkan
        '
        Me.BtnHenkan.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BtnHenkan.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnHenkan.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnHenkan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnHenkan.Location = New System.Drawing.Point(15, 107)
        Me.BtnHenkan.Name = "BtnHenkan"
        Me.BtnHenkan.Size = New System.Drawing.Size(167, 92)
        Me.BtnHenkan.TabIndex = 0
        Me.BtnHenkan.TabStop = False
        Me.BtnHenkan.Text = "変換開始"
        Me.BtnHenkan.UseVisualStyleBackColor = False
        '
        'GP3
        '
        Me.GP3.Controls.Add(Me.TabC)
        Me.GP3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GP3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GP3.ForeColor = System.Drawing.Color.Black
        Me.GP3.Location = New System.Drawing.Point(472, 5)
        Me.GP3.Name = "GP3"
        Me.GP3.Size = New System.Drawing.Size(196, 330)
        Me.GP3.TabIndex = 0
        Me.GP3.TabStop = False
        Me.GP3.Text = "【ステップ 3】 －サイズ"
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.DataBindings.Add(New System.Windows.Forms.Binding("SelectedIndex", My.MySettings.Default, "tab", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TabC.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabC.Location = New System.Drawing.Point(6, 16)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = My.MySettings.Default.tab
        Me.TabC.Size = New System.Drawing.Size(186, 308)
        Me.TabC.TabIndex = 0
        Me.TabC.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TabC, "アスペクト比は画像の縦横比のこと。一般的にコンパクトデジカメは4:3、デジタル一眼は3:2.")
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.RBSS32)
        Me.TabPage1.Controls.Add(Me.RBQVGA32)
        Me.TabPage1.Controls.Add(Me.RBHVGA32)
        Me.TabPage1.Controls.Add(Me.RBVGA32)
        Me.TabPage1.Controls.Add(Me.RBSVGA32)
        Me.TabPage1.Controls.Add(Me.RBXGA32)
        Me.TabPage1.Controls.Add(Me.RBSXGA32)
        Me.TabPage1.Controls.Add(Me.RBUXGA32)
        Me.TabPage1.Controls.Add(Me.RBUXGA)
        Me.TabPage1.Controls.Add(Me.RBSXGA)
        Me.TabPage1.Controls.Add(Me.RBXGA)
        Me.TabPage1.Controls.Add(Me.RBSVGA)
        Me.TabPage1.Controls.Add(Me.RBSS)
        Me.TabPage1.Controls.Add(Me.RBQVGA)
        Me.TabPage1.Controls.Add(Me.RBVGA)
        Me.TabPage1.Controls.Add(Me.RBHVGA)
        Me.TabPage1.Controls.Add(Me.RBMoto)
        Me.TabPage1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(178, 280)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "　プリセット  1　"
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Location = New System.Drawing.Point(100, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(65, 2)
        Me.Label25.TabIndex = 110
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Location = New System.Drawing.Point(100, 136)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 2)
        Me.Label24.TabIndex = 109
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Location = New System.Drawing.Point(15, 249)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(150, 2)
        Me.Label23.TabIndex = 108
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 129)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(86, 15)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "アスペクト比 3:2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 9)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 15)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "アスペクト比 4:3"
        '
        'RBSS32
        '
        Me.RBSS32.AutoSize = True
        Me.RBSS32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBSS32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBSS32.Location = New System.Drawing.Point(96, 224)
        Me.RBSS32.Name = "RBSS32"
        Me.RBSS32.Size = New System.Drawing.Size(69, 20)
        Me.RBSS32.TabIndex = 0
        Me.RBSS32.Text = "90×60"
        Me.RBSS32.UseVisualStyleBackColor = True
        '
        'RBQVGA32
        '
        Me.RBQVGA32.AutoSize = True
        Me.RBQVGA32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBQVGA32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBQVGA32.Location = New System.Drawing.Point(7, 224)
        Me.RBQVGA32.Name = "RBQVGA32"
        Me.RBQVGA32.Size = New System.Drawing.Size(83, 20)
        Me.RBQVGA32.TabIndex = 0
        Me.RBQVGA32.Text = "180×120"
        Me.RBQVGA32.UseVisualStyleBackColor = True
        '
        'RBHVGA32
        '
        Me.RBHVGA32.AutoSize = True
        Me.RBHVGA32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBHVGA32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBHVGA32.Location = New System.Drawing.Point(96, 200)
        Me.RBHVGA32.Name = "RBHVGA32"
        Me.RBHVGA32.Size = New System.Drawing.Size(83, 20)
        Me.RBHVGA32.TabIndex = 0
        Me.RBHVGA32.Text = "360×240"
        Me.RBHVGA32.UseVisualStyleBackColor = True
        '
        'RBVGA32
        '
        Me.RBVGA32.AutoSize = True
        Me.RBVGA32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBVGA32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBVGA32.Location = New System.Drawing.Point(7, 200)
        Me.RBVGA32.Name = "RBVGA32"
        Me.RBVGA32.Size = New System.Drawing.Size(83, 20)
        Me.RBVGA32.TabIndex = 0
        Me.RBVGA32.Text = "720×480"
        Me.RBVGA32.UseVisualStyleBackColor = True
        '
        'RBSVGA32
        '
        Me.RBSVGA32.AutoSize = True
        Me.RBSVGA32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBSVGA32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBSVGA32.Location = New System.Drawing.Point(96, 176)
        Me.RBSVGA32.Name = "RBSVGA32"
        Me.RBSVGA32.Size = New System.Drawing.Size(83, 20)
        Me.RBSVGA32.TabIndex = 0
        Me.RBSVGA32.Text = "900×600"
        Me.RBSVGA32.UseVisualStyleBackColor = True
        '
        'RBXGA32
        '
        Me.RBXGA32.AutoSize = True
        Me.RBXGA32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBXGA32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBXGA32.Location = New System.Drawing.Point(7, 176)
        Me.RBXGA32.Name = "RBXGA32"
        Me.RBXGA32.Size = New System.Drawing.Size(90, 20)
        Me.RBXGA32.TabIndex = 0
        Me.RBXGA32.Text = "1152×768"
        Me.RBXGA32.UseVisualStyleBackColor = True
        '
        'RBSXGA32
        '
        Me.RBSXGA32.AutoSize = True
        Me.RBSXGA32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBSXGA32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBSXGA32.Location = New System.Drawing.Point(96, 152)
        Me.RBSXGA32.Name = "RBSXGA32"
        Me.RBSXGA32.Size = New System.Drawing.Size(90, 20)
        Me.RBSXGA32.TabIndex = 0
        Me.RBSXGA32.Text = "1440×960"
        Me.RBSXGA32.UseVisualStyleBackColor = True
        '
        'RBUXGA32
        '
        Me.RBUXGA32.AutoSize = True
        Me.RBUXGA32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBUXGA32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBUXGA32.Location = New System.Drawing.Point(7, 152)
        Me.RBUXGA32.Name = "RBUXGA32"
        Me.RBUXGA32.Size = New System.Drawing.Size(97, 20)
        Me.RBUXGA32.TabIndex = 0
        Me.RBUXGA32.Text = "1800×1200"
        Me.RBUXGA32.UseVisualStyleBackColor = True
        '
        'RBUXGA
        '
        Me.RBUXGA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBUXGA.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBUXGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBUXGA.Location = New System.Drawing.Point(7, 32)
        Me.RBUXGA.Name = "RBUXGA"
        Me.RBUXGA.Size = New System.Drawing.Size(82, 17)
        Me.RBUXGA.TabIndex = 0
        Me.RBUXGA.Text = "1600×1200"
        Me.RBUXGA.UseVisualStyleBackColor = True
        '
        'RBSXGA
        '
        Me.RBSXGA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBSXGA.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBSXGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBSXGA.Location = New System.Drawing.Point(96, 32)
        Me.RBSXGA.Name = "RBSXGA"
        Me.RBSXGA.Size = New System.Drawing.Size(77, 18)
        Me.RBSXGA.TabIndex = 0
        Me.RBSXGA.Text = "1280×960"
        Me.RBSXGA.UseVisualStyleBackColor = True
        '
        'RBXGA
        '
        Me.RBXGA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBXGA.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBXGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBXGA.Location = New System.Drawing.Point(7, 56)
        Me.RBXGA.Name = "RBXGA"
        Me.RBXGA.Size = New System.Drawing.Size(80, 17)
        Me.RBXGA.TabIndex = 0
        Me.RBXGA.Text = "1024×768"
        '
        'RBSVGA
        '
        Me.RBSVGA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBSVGA.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBSVGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBSVGA.Location = New System.Drawing.Point(96, 56)
        Me.RBSVGA.Name = "RBSVGA"
        Me.RBSVGA.Size = New System.Drawing.Size(72, 16)
        Me.RBSVGA.TabIndex = 0
        Me.RBSVGA.Text = "800×600"
        '
        'RBSS
        '
        Me.RBSS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBSS.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBSS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBSS.Location = New System.Drawing.Point(96, 104)
        Me.RBSS.Name = "RBSS"
        Me.RBSS.Size = New System.Drawing.Size(72, 16)
        Me.RBSS.TabIndex = 0
        Me.RBSS.Text = "80×60"
        '
        'RBQVGA
        '
        Me.RBQVGA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBQVGA.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBQVGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBQVGA.Location = New System.Drawing.Point(7, 104)
        Me.RBQVGA.Name = "RBQVGA"
        Me.RBQVGA.Size = New System.Drawing.Size(72, 17)
        Me.RBQVGA.TabIndex = 0
        Me.RBQVGA.Text = "160×120"
        '
        'RBVGA
        '
        Me.RBVGA.Checked = True
        Me.RBVGA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBVGA.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBVGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBVGA.Location = New System.Drawing.Point(7, 80)
        Me.RBVGA.Name = "RBVGA"
        Me.RBVGA.Size = New System.Drawing.Size(72, 17)
        Me.RBVGA.TabIndex = 0
        Me.RBVGA.TabStop = True
        Me.RBVGA.Text = "640×480"
        '
        'RBHVGA
        '
        Me.RBHVGA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBHVGA.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBHVGA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBHVGA.Location = New System.Drawing.Point(96, 80)
        Me.RBHVGA.Name = "RBHVGA"
        Me.RBHVGA.Size = New System.Drawing.Size(72, 16)
        Me.RBHVGA.TabIndex = 0
        Me.RBHVGA.Text = "320×240"
        '
        'RBMoto
        '
        Me.RBMoto.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBMoto.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBMoto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBMoto.Location = New System.Drawing.Point(7, 255)
        Me.RBMoto.Name = "RBMoto"
        Me.RBMoto.Size = New System.Drawing.Size(168, 20)
        Me.RBMoto.TabIndex = 0
        Me.RBMoto.Text = "元サイズ ［フォーマット変換］"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Txt_WB)
        Me.TabPage2.Controls.Add(Me.TxtPer)
        Me.TabPage2.Controls.Add(Me.RBFB)
        Me.TabPage2.Controls.Add(Me.TxtFree4)
        Me.TabPage2.Controls.Add(Me.Txt_HB)
        Me.TabPage2.Controls.Add(Me.TxtPerC)
        Me.TabPage2.Controls.Add(Me.Txt_H)
        Me.TabPage2.Controls.Add(Me.TxtFree3)
        Me.TabPage2.Controls.Add(Me.Txt_W)
        Me.TabPage2.Controls.Add(Me.TxtPerB)
        Me.TabPage2.Controls.Add(Me.RBF)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.TxtFree4C)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.RBPerC)
        Me.TabPage2.Controls.Add(Me.TxtFree3C)
        Me.TabPage2.Controls.Add(Me.RBPerB)
        Me.TabPage2.Controls.Add(Me.TxtFree4B)
        Me.TabPage2.Controls.Add(Me.RBPer)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label10)
        Me.TabPage2.Controls.Add(Me.RBFree4C)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.RBFree4B)
        Me.TabPage2.Controls.Add(Me.TxtFree3B)
        Me.TabPage2.Controls.Add(Me.RBFree4)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.RBFree3C)
        Me.TabPage2.Controls.Add(Me.TxtFree2)
        Me.TabPage2.Controls.Add(Me.RBFree3B)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.RBFree3)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.TxtFree2C)
        Me.TabPage2.Controls.Add(Me.RBFree2C)
        Me.TabPage2.Controls.Add(Me.TxtFree)
        Me.TabPage2.Controls.Add(Me.TxtFree2B)
        Me.TabPage2.Controls.Add(Me.TxtFreeC)
        Me.TabPage2.Controls.Add(Me.RBFree2B)
        Me.TabPage2.Controls.Add(Me.RBFree2)
        Me.TabPage2.Controls.Add(Me.TxtFreeB)
        Me.TabPage2.Controls.Add(Me.RBFreeC)
        Me.TabPage2.Controls.Add(Me.RBFree)
        Me.TabPage2.Controls.Add(Me.RBFreeB)
        Me.TabPage2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(178, 280)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "　プリセット  2　"
        Me.TabPage2.ToolTipText = "縦横優先系"
        '
        'Txt_WB
        '
        Me.Txt_WB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_WB.Location = New System.Drawing.Point(80, 254)
        Me.Txt_WB.MaxLength = 4
        Me.Txt_WB.Name = "Txt_WB"
        Me.Txt_WB.Size = New System.Drawing.Size(32, 19)
        Me.Txt_WB.TabIndex = 86
        Me.Txt_WB.TabStop = False
        Me.Txt_WB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtPer
        '
        Me.TxtPer.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtPer.Location = New System.Drawing.Point(22, 199)
        Me.TxtPer.MaxLength = 4
        Me.TxtPer.Name = "TxtPer"
        Me.TxtPer.Size = New System.Drawing.Size(32, 19)
        Me.TxtPer.TabIndex = 79
        Me.TxtPer.TabStop = False
        Me.TxtPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBFB
        '
        Me.RBFB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFB.Location = New System.Drawing.Point(64, 255)
        Me.RBFB.Name = "RBFB"
        Me.RBFB.Size = New System.Drawing.Size(23, 20)
        Me.RBFB.TabIndex = 80
        Me.RBFB.UseVisualStyleBackColor = True
        '
        'TxtFree4
        '
        Me.TxtFree4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree4.Location = New System.Drawing.Point(22, 154)
        Me.TxtFree4.MaxLength = 4
        Me.TxtFree4.Name = "TxtFree4"
        Me.TxtFree4.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree4.TabIndex = 75
        Me.TxtFree4.TabStop = False
        Me.TxtFree4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_HB
        '
        Me.Txt_HB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_HB.Location = New System.Drawing.Point(136, 254)
        Me.Txt_HB.MaxLength = 4
        Me.Txt_HB.Name = "Txt_HB"
        Me.Txt_HB.Size = New System.Drawing.Size(32, 19)
        Me.Txt_HB.TabIndex = 90
        Me.Txt_HB.TabStop = False
        Me.Txt_HB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtPerC
        '
        Me.TxtPerC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtPerC.Location = New System.Drawing.Point(136, 199)
        Me.TxtPerC.MaxLength = 4
        Me.TxtPerC.Name = "TxtPerC"
        Me.TxtPerC.Size = New System.Drawing.Size(32, 19)
        Me.TxtPerC.TabIndex = 74
        Me.TxtPerC.TabStop = False
        Me.TxtPerC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_H
        '
        Me.Txt_H.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_H.Location = New System.Drawing.Point(136, 233)
        Me.Txt_H.MaxLength = 4
        Me.Txt_H.Name = "Txt_H"
        Me.Txt_H.Size = New System.Drawing.Size(32, 19)
        Me.Txt_H.TabIndex = 95
        Me.Txt_H.TabStop = False
        Me.Txt_H.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFree3
        '
        Me.TxtFree3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree3.Location = New System.Drawing.Point(23, 109)
        Me.TxtFree3.MaxLength = 4
        Me.TxtFree3.Name = "TxtFree3"
        Me.TxtFree3.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree3.TabIndex = 98
        Me.TxtFree3.TabStop = False
        Me.TxtFree3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Txt_W
        '
        Me.Txt_W.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_W.Location = New System.Drawing.Point(80, 233)
        Me.Txt_W.MaxLength = 4
        Me.Txt_W.Name = "Txt_W"
        Me.Txt_W.Size = New System.Drawing.Size(32, 19)
        Me.Txt_W.TabIndex = 87
        Me.Txt_W.TabStop = False
        Me.Txt_W.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtPerB
        '
        Me.TxtPerB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtPerB.Location = New System.Drawing.Point(80, 199)
        Me.TxtPerB.MaxLength = 4
        Me.TxtPerB.Name = "TxtPerB"
        Me.TxtPerB.Size = New System.Drawing.Size(32, 19)
        Me.TxtPerB.TabIndex = 78
        Me.TxtPerB.TabStop = False
        Me.TxtPerB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBF
        '
        Me.RBF.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBF.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBF.Location = New System.Drawing.Point(64, 234)
        Me.RBF.Name = "RBF"
        Me.RBF.Size = New System.Drawing.Size(23, 20)
        Me.RBF.TabIndex = 82
        Me.RBF.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(119, 258)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 15)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "×"
        '
        'TxtFree4C
        '
        Me.TxtFree4C.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree4C.Location = New System.Drawing.Point(136, 154)
        Me.TxtFree4C.MaxLength = 4
        Me.TxtFree4C.Name = "TxtFree4C"
        Me.TxtFree4C.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree4C.TabIndex = 70
        Me.TxtFree4C.TabStop = False
        Me.TxtFree4C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(119, 237)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 15)
        Me.Label7.TabIndex = 77
        Me.Label7.Text = "×"
        '
        'RBPerC
        '
        Me.RBPerC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBPerC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBPerC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBPerC.Location = New System.Drawing.Point(120, 199)
        Me.RBPerC.Name = "RBPerC"
        Me.RBPerC.Size = New System.Drawing.Size(23, 20)
        Me.RBPerC.TabIndex = 69
        '
        'TxtFree3C
        '
        Me.TxtFree3C.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree3C.Location = New System.Drawing.Point(137, 109)
        Me.TxtFree3C.MaxLength = 4
        Me.TxtFree3C.Name = "TxtFree3C"
        Me.TxtFree3C.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree3C.TabIndex = 93
        Me.TxtFree3C.TabStop = False
        Me.TxtFree3C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBPerB
        '
        Me.RBPerB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBPerB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBPerB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBPerB.Location = New System.Drawing.Point(64, 199)
        Me.RBPerB.Name = "RBPerB"
        Me.RBPerB.Size = New System.Drawing.Size(23, 20)
        Me.RBPerB.TabIndex = 71
        '
        'TxtFree4B
        '
        Me.TxtFree4B.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree4B.Location = New System.Drawing.Point(80, 154)
        Me.TxtFree4B.MaxLength = 4
        Me.TxtFree4B.Name = "TxtFree4B"
        Me.TxtFree4B.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree4B.TabIndex = 72
        Me.TxtFree4B.TabStop = False
        Me.TxtFree4B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBPer
        '
        Me.RBPer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBPer.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBPer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBPer.Location = New System.Drawing.Point(6, 199)
        Me.RBPer.Name = "RBPer"
        Me.RBPer.Size = New System.Drawing.Size(23, 20)
        Me.RBPer.TabIndex = 73
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Location = New System.Drawing.Point(15, 222)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(150, 2)
        Me.Label19.TabIndex = 107
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(15, 177)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(150, 2)
        Me.Label17.TabIndex = 106
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(15, 132)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(150, 2)
        Me.Label10.TabIndex = 105
        '
        'RBFree4C
        '
        Me.RBFree4C.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree4C.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree4C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree4C.Location = New System.Drawing.Point(120, 154)
        Me.RBFree4C.Name = "RBFree4C"
        Me.RBFree4C.Size = New System.Drawing.Size(23, 20)
        Me.RBFree4C.TabIndex = 66
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(15, 87)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 2)
        Me.Label15.TabIndex = 108
        '
        'RBFree4B
        '
        Me.RBFree4B.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree4B.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree4B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree4B.Location = New System.Drawing.Point(64, 154)
        Me.RBFree4B.Name = "RBFree4B"
        Me.RBFree4B.Size = New System.Drawing.Size(23, 20)
        Me.RBFree4B.TabIndex = 67
        '
        'TxtFree3B
        '
        Me.TxtFree3B.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree3B.Location = New System.Drawing.Point(81, 109)
        Me.TxtFree3B.MaxLength = 4
        Me.TxtFree3B.Name = "TxtFree3B"
        Me.TxtFree3B.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree3B.TabIndex = 97
        Me.TxtFree3B.TabStop = False
        Me.TxtFree3B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBFree4
        '
        Me.RBFree4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree4.Location = New System.Drawing.Point(6, 154)
        Me.RBFree4.Name = "RBFree4"
        Me.RBFree4.Size = New System.Drawing.Size(23, 20)
        Me.RBFree4.TabIndex = 68
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(15, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(150, 2)
        Me.Label11.TabIndex = 81
        '
        'RBFree3C
        '
        Me.RBFree3C.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree3C.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree3C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree3C.Location = New System.Drawing.Point(121, 109)
        Me.RBFree3C.Name = "RBFree3C"
        Me.RBFree3C.Size = New System.Drawing.Size(23, 20)
        Me.RBFree3C.TabIndex = 85
        '
        'TxtFree2
        '
        Me.TxtFree2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree2.Location = New System.Drawing.Point(23, 64)
        Me.TxtFree2.MaxLength = 4
        Me.TxtFree2.Name = "TxtFree2"
        Me.TxtFree2.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree2.TabIndex = 96
        Me.TxtFree2.TabStop = False
        Me.TxtFree2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBFree3B
        '
        Me.RBFree3B.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree3B.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree3B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree3B.Location = New System.Drawing.Point(65, 109)
        Me.RBFree3B.Name = "RBFree3B"
        Me.RBFree3B.Size = New System.Drawing.Size(23, 20)
        Me.RBFree3B.TabIndex = 88
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(5, 227)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 15)
        Me.Label20.TabIndex = 103
        Me.Label20.Text = "縦横指定"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(4, 181)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "パーセント指定"
        Me.ToolTip1.SetToolTip(Me.Label18, "アスペクト比継承")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(5, 136)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "短辺サイズ優先"
        Me.ToolTip1.SetToolTip(Me.Label12, "アスペクト比継承、長辺サイズ自動計算")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(5, 91)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "長辺サイズ優先"
        Me.ToolTip1.SetToolTip(Me.Label16, "アスペクト比継承、短辺サイズ自動計算")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(5, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(72, 15)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "縦サイズ優先"
        Me.ToolTip1.SetToolTip(Me.Label14, "アスペクト比継承、横サイズ自動計算")
        '
        'RBFree3
        '
        Me.RBFree3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree3.Location = New System.Drawing.Point(7, 109)
        Me.RBFree3.Name = "RBFree3"
        Me.RBFree3.Size = New System.Drawing.Size(23, 20)
        Me.RBFree3.TabIndex = 91
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(5, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "横サイズ優先"
        Me.ToolTip1.SetToolTip(Me.Label13, "アスペクト比継承、縦サイズ自動計算")
        '
        'TxtFree2C
        '
        Me.TxtFree2C.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree2C.Location = New System.Drawing.Point(137, 64)
        Me.TxtFree2C.MaxLength = 4
        Me.TxtFree2C.Name = "TxtFree2C"
        Me.TxtFree2C.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree2C.TabIndex = 92
        Me.TxtFree2C.TabStop = False
        Me.TxtFree2C.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBFree2C
        '
        Me.RBFree2C.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree2C.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree2C.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree2C.Location = New System.Drawing.Point(121, 63)
        Me.RBFree2C.Name = "RBFree2C"
        Me.RBFree2C.Size = New System.Drawing.Size(23, 20)
        Me.RBFree2C.TabIndex = 83
        '
        'TxtFree
        '
        Me.TxtFree.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree.Location = New System.Drawing.Point(23, 19)
        Me.TxtFree.MaxLength = 4
        Me.TxtFree.Name = "TxtFree"
        Me.TxtFree.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree.TabIndex = 65
        Me.TxtFree.TabStop = False
        Me.TxtFree.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFree2B
        '
        Me.TxtFree2B.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFree2B.Location = New System.Drawing.Point(81, 64)
        Me.TxtFree2B.MaxLength = 4
        Me.TxtFree2B.Name = "TxtFree2B"
        Me.TxtFree2B.Size = New System.Drawing.Size(32, 19)
        Me.TxtFree2B.TabIndex = 94
        Me.TxtFree2B.TabStop = False
        Me.TxtFree2B.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtFreeC
        '
        Me.TxtFreeC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFreeC.Location = New System.Drawing.Point(137, 19)
        Me.TxtFreeC.MaxLength = 4
        Me.TxtFreeC.Name = "TxtFreeC"
        Me.TxtFreeC.Size = New System.Drawing.Size(32, 19)
        Me.TxtFreeC.TabIndex = 64
        Me.TxtFreeC.TabStop = False
        Me.TxtFreeC.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBFree2B
        '
        Me.RBFree2B.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree2B.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree2B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree2B.Location = New System.Drawing.Point(65, 63)
        Me.RBFree2B.Name = "RBFree2B"
        Me.RBFree2B.Size = New System.Drawing.Size(23, 20)
        Me.RBFree2B.TabIndex = 84
        '
        'RBFree2
        '
        Me.RBFree2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree2.Location = New System.Drawing.Point(7, 64)
        Me.RBFree2.Name = "RBFree2"
        Me.RBFree2.Size = New System.Drawing.Size(23, 20)
        Me.RBFree2.TabIndex = 89
        '
        'TxtFreeB
        '
        Me.TxtFreeB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFreeB.Location = New System.Drawing.Point(81, 19)
        Me.TxtFreeB.MaxLength = 4
        Me.TxtFreeB.Name = "TxtFreeB"
        Me.TxtFreeB.Size = New System.Drawing.Size(32, 19)
        Me.TxtFreeB.TabIndex = 63
        Me.TxtFreeB.TabStop = False
        Me.TxtFreeB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RBFreeC
        '
        Me.RBFreeC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFreeC.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFreeC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFreeC.Location = New System.Drawing.Point(121, 19)
        Me.RBFreeC.Name = "RBFreeC"
        Me.RBFreeC.Size = New System.Drawing.Size(23, 20)
        Me.RBFreeC.TabIndex = 61
        '
        'RBFree
        '
        Me.RBFree.Checked = True
        Me.RBFree.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFree.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFree.Location = New System.Drawing.Point(7, 19)
        Me.RBFree.Name = "RBFree"
        Me.RBFree.Size = New System.Drawing.Size(23, 20)
        Me.RBFree.TabIndex = 62
        Me.RBFree.TabStop = True
        '
        'RBFreeB
        '
        Me.RBFreeB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBFreeB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBFreeB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBFreeB.Location = New System.Drawing.Point(65, 19)
        Me.RBFreeB.Name = "RBFreeB"
        Me.RBFreeB.Size = New System.Drawing.Size(23, 20)
        Me.RBFreeB.TabIndex = 60
        '
        'RB_R
        '
        Me.RB_R.AutoSize = True
        Me.RB_R.Enabled = False
        Me.RB_R.Location = New System.Drawing.Point(252, 160)
        Me.RB_R.Name = "RB_R"
        Me.RB_R.Size = New System.Drawing.Size(34, 19)
        Me.RB_R.TabIndex = 0
        Me.RB_R.Text = "R"
        Me.RB_R.UseVisualStyleBackColor = True
        Me.RB_R.Visible = False
        '
        'OFD1
        '
        Me.OFD1.Multiselect = True
        Me.OFD1.RestoreDirectory = True
        '
        'BtnSouce
        '
        Me.BtnSouce.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnSouce.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnSouce.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSouce.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnSouce.Location = New System.Drawing.Point(16, 17)
        Me.BtnSouce.Name = "BtnSouce"
        Me.BtnSouce.Size = New System.Drawing.Size(72, 27)
        Me.BtnSouce.TabIndex = 0
        Me.BtnSouce.TabStop = False
        Me.BtnSouce.Text = "ファイル選択"
        Me.ToolTip1.SetToolTip(Me.BtnSouce, "再度選択することで，リストに追加されていきます。")
        Me.BtnSouce.UseVisualStyleBackColor = False
        '
        'ListBox1
        '
        Me.ListBox1.AllowDrop = True
        Me.ListBox1.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox1.ForeColor = System.Drawing.Color.Black
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 15
        Me.ListBox1.Location = New System.Drawing.Point(16, 93)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.ScrollAlwaysVisible = True
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(424, 227)
        Me.ListBox1.TabIndex = 8
        Me.ListBox1.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.リサイズ確認ToolStripMenuItem, Me.リストから削除ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(216, 48)
        '
        'リサイズ確認ToolStripMenuItem
        '
        Me.リサイズ確認ToolStripMenuItem.Name = "リサイズ確認ToolStripMenuItem"
        Me.リサイズ確認ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.リサイズ確認ToolStripMenuItem.Text = "画像確認 ［ リサイズ処理 ］"
        '
        'リストから削除ToolStripMenuItem
        '
        Me.リストから削除ToolStripMenuItem.Name = "リストから削除ToolStripMenuItem"
        Me.リストから削除ToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.リストから削除ToolStripMenuItem.Text = "リストから削除"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(12, 97)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(48, 24)
        Me.Button1.TabIndex = 0
        Me.Button1.TabStop = False
        Me.Button1.Text = "参照"
        Me.ToolTip1.SetToolTip(Me.Button1, "リサイズした画像を保存するフォルダを指定します。新規に作成することもできます。")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'GP1
        '
        Me.GP1.Controls.Add(Me.Cpass)
        Me.GP1.Controls.Add(Me.RB1)
        Me.GP1.Controls.Add(Me.RB2)
        Me.GP1.Controls.Add(Me.RB_R)
        Me.GP1.Controls.Add(Me.CBkakunintopmost)
        Me.GP1.Controls.Add(Me.CBSubfolder)
        Me.GP1.Controls.Add(Me.TextBox1)
        Me.GP1.Controls.Add(Me.RB4)
        Me.GP1.Controls.Add(Me.RB3)
        Me.GP1.Controls.Add(Me.Kakunin)
        Me.GP1.Controls.Add(Me.Button6)
        Me.GP1.Controls.Add(Me.Button5)
        Me.GP1.Controls.Add(Me.Label4)
        Me.GP1.Controls.Add(Me.Button3)
        Me.GP1.Controls.Add(Me.Label2)
        Me.GP1.Controls.Add(Me.BtnClear)
        Me.GP1.Controls.Add(Me.ListBox1)
        Me.GP1.Controls.Add(Me.BtnSouce)
        Me.GP1.Controls.Add(Me.ListBox2)
        Me.GP1.Controls.Add(Me.Label5)
        Me.GP1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GP1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GP1.ForeColor = System.Drawing.Color.Black
        Me.GP1.Location = New System.Drawing.Point(9, 5)
        Me.GP1.Name = "GP1"
        Me.GP1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GP1.Size = New System.Drawing.Size(456, 330)
        Me.GP1.TabIndex = 0
        Me.GP1.TabStop = False
        Me.GP1.Text = "【ステップ 1】 －変換元ファイル"
        '
        'Cpass
        '
        Me.Cpass.BackColor = System.Drawing.SystemColors.Control
        Me.Cpass.Checked = True
        Me.Cpass.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Cpass.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Cpass.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Cpass.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cpass.Location = New System.Drawing.Point(250, 138)
        Me.Cpass.Name = "Cpass"
        Me.Cpass.Size = New System.Drawing.Size(90, 16)
        Me.Cpass.TabIndex = 0
        Me.Cpass.TabStop = False
        Me.Cpass.Text = "フルパス表示"
        Me.Cpass.UseVisualStyleBackColor = False
        Me.Cpass.Visible = False
        '
        'RB1
        '
        Me.RB1.Checked = True
        Me.RB1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RB1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RB1.Location = New System.Drawing.Point(250, 111)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(63, 21)
        Me.RB1.TabIndex = 0
        Me.RB1.TabStop = True
        Me.RB1.Text = "高精度"
        Me.ToolTip1.SetToolTip(Me.RB1, "HighQualityBicubic：元の画像の周辺16ピクセルの画像を数学的に算出します。シャープな感じに" &
        "なります。")
        Me.RB1.Visible = False
        '
        'RB2
        '
        Me.RB2.Enabled = False
        Me.RB2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RB2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RB2.Location = New System.Drawing.Point(252, 257)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(63, 21)
        Me.RB2.TabIndex = 0
        Me.RB2.Text = "中精度"
        Me.ToolTip1.SetToolTip(Me.RB2, "HighQualityBilinear：元の画像の周辺4ピクセルの画像を数学的に算出します。ぼけた感じになり" &
        "ます。")
        Me.RB2.Visible = False
        '
        'CBkakunintopmost
        '
        Me.CBkakunintopmost.AutoSize = True
        Me.CBkakunintopmost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBkakunintopmost.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBkakunintopmost.ForeColor = System.Drawing.Color.Black
        Me.CBkakunintopmost.Location = New System.Drawing.Point(29, 233)
        Me.CBkakunintopmost.Name = "CBkakunintopmost"
        Me.CBkakunintopmost.Size = New System.Drawing.Size(201, 17)
        Me.CBkakunintopmost.TabIndex = 0
        Me.CBkakunintopmost.TabStop = False
        Me.CBkakunintopmost.Text = "［画像確認画面］を常に手前に表示"
        Me.CBkakunintopmost.UseVisualStyleBackColor = True
        Me.CBkakunintopmost.Visible = False
        '
        'CBSubfolder
        '
        Me.CBSubfolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBSubfolder.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBSubfolder.ForeColor = System.Drawing.Color.Black
        Me.CBSubfolder.Location = New System.Drawing.Point(338, 20)
        Me.CBSubfolder.Name = "CBSubfolder"
        Me.CBSubfolder.Size = New System.Drawing.Size(110, 20)
        Me.CBSubfolder.TabIndex = 0
        Me.CBSubfolder.TabStop = False
        Me.CBSubfolder.Text = "サブフォルダも対象"
        Me.ToolTip1.SetToolTip(Me.CBSubfolder, "フォルダ選択の前にチェックしてください。")
        Me.CBSubfolder.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(252, 233)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(88, 23)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.TabStop = False
        Me.TextBox1.Visible = False
        '
        'RB4
        '
        Me.RB4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RB4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RB4.Location = New System.Drawing.Point(252, 204)
        Me.RB4.Name = "RB4"
        Me.RB4.Size = New System.Drawing.Size(162, 23)
        Me.RB4.TabIndex = 0
        Me.RB4.Text = "低精度 : ニアレストネイバー法"
        Me.ToolTip1.SetToolTip(Me.RB4, "存在しない画素を最も近くにある画素で補間します。階調のある画像には向いていません。低品質" &
        "ですが，処理は高速です。")
        Me.RB4.Visible = False
        '
        'RB3
        '
        Me.RB3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RB3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RB3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RB3.Location = New System.Drawing.Point(252, 182)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(66, 16)
        Me.RB3.TabIndex = 0
        Me.RB3.Text = "中品位"
        Me.ToolTip1.SetToolTip(Me.RB3, "双一次補間")
        Me.RB3.Visible = False
        '
        'Kakunin
        '
        Me.Kakunin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Kakunin.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Kakunin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Kakunin.Location = New System.Drawing.Point(90, 17)
        Me.Kakunin.Name = "Kakunin"
        Me.Kakunin.Size = New System.Drawing.Size(168, 55)
        Me.Kakunin.TabIndex = 0
        Me.Kakunin.TabStop = False
        Me.Kakunin.Text = "[ リサイズ処理 ] 画像確認"
        Me.Kakunin.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Enabled = False
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button6.Location = New System.Drawing.Point(171, 20)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 48)
        Me.Button6.TabIndex = 4
        Me.Button6.TabStop = False
        Me.Button6.Text = "[ピクセル固定]画像確認"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Location = New System.Drawing.Point(16, 45)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(72, 27)
        Me.Button5.TabIndex = 0
        Me.Button5.TabStop = False
        Me.Button5.Text = "削除"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(398, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 12)
        Me.Label4.TabIndex = 15
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(260, 17)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(72, 27)
        Me.Button3.TabIndex = 0
        Me.Button3.TabStop = False
        Me.Button3.Text = "フォルダ選択"
        Me.ToolTip1.SetToolTip(Me.Button3, "フォルダ内を一括指定します。")
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(424, 18)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "変換ファイルリスト"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnClear
        '
        Me.BtnClear.BackColor = System.Drawing.SystemColors.Control
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnClear.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnClear.Location = New System.Drawing.Point(260, 45)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(72, 27)
        Me.BtnClear.TabIndex = 0
        Me.BtnClear.TabStop = False
        Me.BtnClear.Text = "リスト全削除"
        Me.BtnClear.UseVisualStyleBackColor = False
        '
        'ListBox2
        '
        Me.ListBox2.AllowDrop = True
        Me.ListBox2.BackColor = System.Drawing.SystemColors.Window
        Me.ListBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListBox2.HorizontalScrollbar = True
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(16, 98)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.ScrollAlwaysVisible = True
        Me.ListBox2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox2.Size = New System.Drawing.Size(424, 218)
        Me.ListBox2.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(338, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 15)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "処理画像："
        '
        'RBext3
        '
        Me.RBext3.AutoSize = True
        Me.RBext3.Checked = True
        Me.RBext3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBext3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBext3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBext3.Location = New System.Drawing.Point(5, 7)
        Me.RBext3.Name = "RBext3"
        Me.RBext3.Size = New System.Drawing.Size(100, 20)
        Me.RBext3.TabIndex = 0
        Me.RBext3.TabStop = True
        Me.RBext3.Text = "文字種を継承"
        Me.ToolTip1.SetToolTip(Me.RBext3, "出力するファイルの拡張子の大文字・小文字を判断し，継承します。")
        Me.RBext3.UseVisualStyleBackColor = True
        '
        'CBBEST
        '
        Me.CBBEST.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBBEST.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBBEST.ForeColor = System.Drawing.Color.Black
        Me.CBBEST.Location = New System.Drawing.Point(10, 19)
        Me.CBBEST.Name = "CBBEST"
        Me.CBBEST.Size = New System.Drawing.Size(68, 21)
        Me.CBBEST.TabIndex = 0
        Me.CBBEST.TabStop = False
        Me.CBBEST.Text = "周辺改善"
        Me.ToolTip1.SetToolTip(Me.CBBEST, "画像周辺処理の最適化を行い，補完時に発生する画像端の微細な線を防止します。")
        Me.CBBEST.UseVisualStyleBackColor = True
        '
        'GP2
        '
        Me.GP2.Controls.Add(Me.Label1)
        Me.GP2.Controls.Add(Me.GroupBox1)
        Me.GP2.Controls.Add(Me.RBCustom)
        Me.GP2.Controls.Add(Me.RBDR)
        Me.GP2.Controls.Add(Me.RBMotoR)
        Me.GP2.Controls.Add(Me.Button1)
        Me.GP2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GP2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GP2.ForeColor = System.Drawing.Color.Black
        Me.GP2.Location = New System.Drawing.Point(9, 342)
        Me.GP2.Name = "GP2"
        Me.GP2.Size = New System.Drawing.Size(456, 131)
        Me.GP2.TabIndex = 0
        Me.GP2.TabStop = False
        Me.GP2.Text = "【ステップ 2】 －保存先"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(66, 98)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(382, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TxtFuka2)
        Me.GroupBox1.Controls.Add(Me.CBFuka2)
        Me.GroupBox1.Controls.Add(Me.TxtFuka)
        Me.GroupBox1.Controls.Add(Me.CBFuka)
        Me.GroupBox1.Controls.Add(Me.TxtRename)
        Me.GroupBox1.Controls.Add(Me.CBRename)
        Me.GroupBox1.Location = New System.Drawing.Point(241, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(207, 79)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        '
        'TxtFuka2
        '
        Me.TxtFuka2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFuka2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFuka2.Location = New System.Drawing.Point(109, 12)
        Me.TxtFuka2.Name = "TxtFuka2"
        Me.TxtFuka2.Size = New System.Drawing.Size(92, 19)
        Me.TxtFuka2.TabIndex = 0
        Me.TxtFuka2.TabStop = False
        '
        'CBFuka2
        '
        Me.CBFuka2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBFuka2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBFuka2.ForeColor = System.Drawing.Color.Black
        Me.CBFuka2.Location = New System.Drawing.Point(5, 12)
        Me.CBFuka2.Name = "CBFuka2"
        Me.CBFuka2.Size = New System.Drawing.Size(108, 20)
        Me.CBFuka2.TabIndex = 0
        Me.CBFuka2.TabStop = False
        Me.CBFuka2.Text = "先頭文字を付加"
        Me.CBFuka2.UseVisualStyleBackColor = True
        '
        'TxtFuka
        '
        Me.TxtFuka.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFuka.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtFuka.Location = New System.Drawing.Point(109, 34)
        Me.TxtFuka.Name = "TxtFuka"
        Me.TxtFuka.Size = New System.Drawing.Size(92, 19)
        Me.TxtFuka.TabIndex = 0
        Me.TxtFuka.TabStop = False
        '
        'CBFuka
        '
        Me.CBFuka.Checked = True
        Me.CBFuka.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBFuka.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBFuka.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBFuka.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBFuka.Location = New System.Drawing.Point(5, 34)
        Me.CBFuka.Name = "CBFuka"
        Me.CBFuka.Size = New System.Drawing.Size(108, 21)
        Me.CBFuka.TabIndex = 0
        Me.CBFuka.TabStop = False
        Me.CBFuka.Text = "末尾文字を付加"
        Me.ToolTip1.SetToolTip(Me.CBFuka, "既存のファイル名の後ろに文字を付加して，識別を容易にします。")
        '
        'TxtRename
        '
        Me.TxtRename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRename.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TxtRename.Location = New System.Drawing.Point(109, 56)
        Me.TxtRename.Name = "TxtRename"
        Me.TxtRename.Size = New System.Drawing.Size(92, 19)
        Me.TxtRename.TabIndex = 0
        Me.TxtRename.TabStop = False
        '
        'CBRename
        '
        Me.CBRename.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBRename.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBRename.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBRename.Location = New System.Drawing.Point(5, 56)
        Me.CBRename.Name = "CBRename"
        Me.CBRename.Size = New System.Drawing.Size(108, 24)
        Me.CBRename.TabIndex = 0
        Me.CBRename.TabStop = False
        Me.CBRename.Text = "名前一括変換"
        Me.ToolTip1.SetToolTip(Me.CBRename, "下のボックスに入力した名前に，001,002…と連番が付加されます。")
        '
        'RBCustom
        '
        Me.RBCustom.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBCustom.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBCustom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBCustom.Location = New System.Drawing.Point(14, 70)
        Me.RBCustom.Name = "RBCustom"
        Me.RBCustom.Size = New System.Drawing.Size(104, 16)
        Me.RBCustom.TabIndex = 0
        Me.RBCustom.Text = "保存場所を選ぶ"
        '
        'RBDR
        '
        Me.RBDR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBDR.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBDR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBDR.Location = New System.Drawing.Point(14, 46)
        Me.RBDR.Name = "RBDR"
        Me.RBDR.Size = New System.Drawing.Size(224, 16)
        Me.RBDR.TabIndex = 0
        Me.RBDR.Text = "デスクトップに [Resize] フォルダ を作成"
        '
        'RBMotoR
        '
        Me.RBMotoR.Checked = True
        Me.RBMotoR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBMotoR.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBMotoR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBMotoR.Location = New System.Drawing.Point(14, 23)
        Me.RBMotoR.Name = "RBMotoR"
        Me.RBMotoR.Size = New System.Drawing.Size(264, 16)
        Me.RBMotoR.TabIndex = 0
        Me.RBMotoR.TabStop = True
        Me.RBMotoR.Text = "変換元フォルダに [Resize] フォルダ を作成"
        '
        'CB_log
        '
        Me.CB_log.AutoSize = True
        Me.CB_log.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_log.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_log.ForeColor = System.Drawing.Color.Black
        Me.CB_log.Location = New System.Drawing.Point(61, 61)
        Me.CB_log.Name = "CB_log"
        Me.CB_log.Size = New System.Drawing.Size(74, 20)
        Me.CB_log.TabIndex = 0
        Me.CB_log.TabStop = False
        Me.CB_log.Text = "ログ出力"
        Me.ToolTip1.SetToolTip(Me.CB_log, "変換処理のログを表示します。(JPGへの変換のみ)")
        Me.CB_log.UseVisualStyleBackColor = True
        '
        'Txt_html
        '
        Me.Txt_html.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_html.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_html.Location = New System.Drawing.Point(160, 101)
        Me.Txt_html.MaxLength = 100
        Me.Txt_html.Name = "Txt_html"
        Me.Txt_html.Size = New System.Drawing.Size(74, 19)
        Me.Txt_html.TabIndex = 0
        Me.Txt_html.TabStop = False
        Me.Txt_html.Text = "Resize"
        Me.ToolTip1.SetToolTip(Me.Txt_html, "ファイル名を指定します。「***.html」と出力されるので***の部分を指定します。")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RBext1)
        Me.Panel1.Controls.Add(Me.RBext2)
        Me.Panel1.Controls.Add(Me.RBext3)
        Me.Panel1.Location = New System.Drawing.Point(55, 117)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(295, 25)
        Me.Panel1.TabIndex = 0
        '
        'RBext1
        '
        Me.RBext1.AutoSize = True
        Me.RBext1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBext1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBext1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBext1.Location = New System.Drawing.Point(198, 6)
        Me.RBext1.Name = "RBext1"
        Me.RBext1.Size = New System.Drawing.Size(100, 20)
        Me.RBext1.TabIndex = 0
        Me.RBext1.Text = "大文字に統一"
        Me.ToolTip1.SetToolTip(Me.RBext1, "出力するファイルの拡張子を大文字に統一します。")
        Me.RBext1.UseVisualStyleBackColor = True
        '
        'RBext2
        '
        Me.RBext2.AutoSize = True
        Me.RBext2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBext2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBext2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBext2.Location = New System.Drawing.Point(102, 7)
        Me.RBext2.Name = "RBext2"
        Me.RBext2.Size = New System.Drawing.Size(100, 20)
        Me.RBext2.TabIndex = 0
        Me.RBext2.Text = "小文字に統一"
        Me.ToolTip1.SetToolTip(Me.RBext2, "出力するファイルの拡張子を小文字に統一します。")
        Me.RBext2.UseVisualStyleBackColor = True
        '
        'CB_openhtml
        '
        Me.CB_openhtml.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_openhtml.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_openhtml.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_openhtml.Location = New System.Drawing.Point(240, 101)
        Me.CB_openhtml.Name = "CB_openhtml"
        Me.CB_openhtml.Size = New System.Drawing.Size(90, 19)
        Me.CB_openhtml.TabIndex = 0
        Me.CB_openhtml.TabStop = False
        Me.CB_openhtml.Text = "ブラウザで表示"
        Me.ToolTip1.SetToolTip(Me.CB_openhtml, "リサイズ処理後にhtml出力の結果をブラウザで表示します。")
        Me.CB_openhtml.UseVisualStyleBackColor = True
        '
        'CB_html
        '
        Me.CB_html.AutoSize = True
        Me.CB_html.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_html.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_html.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_html.Location = New System.Drawing.Point(61, 101)
        Me.CB_html.Name = "CB_html"
        Me.CB_html.Size = New System.Drawing.Size(112, 20)
        Me.CB_html.TabIndex = 0
        Me.CB_html.TabStop = False
        Me.CB_html.Text = "html 出力-----"
        Me.ToolTip1.SetToolTip(Me.CB_html, "リサイズ処理後のファイルが出力されるフォルダにhtmlファイルを出力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "保存フォルダ内に［source］フォルダを作成（変換元フォルダの場合を除く）し，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ソースファイルをコピーします。相対リンクも作成されます。")
        Me.CB_html.UseVisualStyleBackColor = True
        '
        'CB_OpenFolder
        '
        Me.CB_OpenFolder.AutoSize = True
        Me.CB_OpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_OpenFolder.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_OpenFolder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CB_OpenFolder.Location = New System.Drawing.Point(61, 81)
        Me.CB_OpenFolder.Name = "CB_OpenFolder"
        Me.CB_OpenFolder.Size = New System.Drawing.Size(94, 20)
        Me.CB_OpenFolder.TabIndex = 0
        Me.CB_OpenFolder.TabStop = False
        Me.CB_OpenFolder.Text = "フォルダを開く"
        Me.CB_OpenFolder.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(127, 202)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(55, 22)
        Me.Button2.TabIndex = 0
        Me.Button2.TabStop = False
        Me.Button2.Text = "v5.48"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GP4
        '
        Me.GP4.Controls.Add(Me.CBCS)
        Me.GP4.Controls.Add(Me.CBhdq)
        Me.GP4.Controls.Add(Me.CBBEST)
        Me.GP4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GP4.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GP4.ForeColor = System.Drawing.Color.Black
        Me.GP4.Location = New System.Drawing.Point(472, 342)
        Me.GP4.Name = "GP4"
        Me.GP4.Size = New System.Drawing.Size(196, 49)
        Me.GP4.TabIndex = 0
        Me.GP4.TabStop = False
        Me.GP4.Text = "【ステップ 4】 －変換精度"
        '
        'CBCS
        '
        Me.CBCS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBCS.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBCS.Location = New System.Drawing.Point(85, 22)
        Me.CBCS.Name = "CBCS"
        Me.CBCS.Size = New System.Drawing.Size(57, 16)
        Me.CBCS.TabIndex = 0
        Me.CBCS.TabStop = False
        Me.CBCS.Text = "CS調整"
        Me.ToolTip1.SetToolTip(Me.CBCS, "画像のクロマサブサンプリングを調整します。この調整を有効にすると「Exif情報の継承」と「" &
        "サイズ指定」はできません。本調整を行わない場合のクロマサブサンプリングは4:2:0です。")
        Me.CBCS.UseVisualStyleBackColor = True
        '
        'CBhdq
        '
        Me.CBhdq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBhdq.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBhdq.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBhdq.FormattingEnabled = True
        Me.CBhdq.Items.AddRange(New Object() {"4:4:4", "4:2:2", "4:1:1"})
        Me.CBhdq.Location = New System.Drawing.Point(145, 20)
        Me.CBhdq.Name = "CBhdq"
        Me.CBhdq.Size = New System.Drawing.Size(45, 20)
        Me.CBhdq.TabIndex = 0
        Me.CBhdq.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CBhdq, "「4:4:4」はピクセルごとに色情報を保有する最高画質になります。「4:2:2」では色差の情報量" &
        "が1/2、「4:1:1」では1/4になります。")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.JQ)
        Me.GroupBox2.Location = New System.Drawing.Point(528, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(80, 56)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "保存画質"
        Me.ToolTip1.SetToolTip(Me.GroupBox2, "Jpg画像の保存画質を指定します。数値が大きくなるほど画質はよくなりますが，ファイルサイズ" &
        "は大きくなります。")
        Me.GroupBox2.Visible = False
        '
        'JQ
        '
        Me.JQ.Items.AddRange(New Object() {"100", "90", "80", "70", "60", "50", "40", "30", "20", "10"})
        Me.JQ.Location = New System.Drawing.Point(16, 24)
        Me.JQ.Name = "JQ"
        Me.JQ.Size = New System.Drawing.Size(48, 23)
        Me.JQ.TabIndex = 4
        Me.JQ.Text = "80"
        Me.JQ.Visible = False
        '
        'GP6
        '
        Me.GP6.Controls.Add(Me.CBcl)
        Me.GP6.Controls.Add(Me.BtnHenkan)
        Me.GP6.Controls.Add(Me.Label8)
        Me.GP6.Controls.Add(Me.Txt_Size)
        Me.GP6.Controls.Add(Me.CB_SIZE)
        Me.GP6.Controls.Add(Me.CBExif)
        Me.GP6.Controls.Add(Me.Label6)
        Me.GP6.Controls.Add(Me.RBTif)
        Me.GP6.Controls.Add(Me.PB)
        Me.GP6.Controls.Add(Me.RBBmp)
        Me.GP6.Controls.Add(Me.Button2)
        Me.GP6.Controls.Add(Me.RBPng)
        Me.GP6.Controls.Add(Me.RBJpg)
        Me.GP6.Controls.Add(Me.RBGif)
        Me.GP6.Controls.Add(Me.Btnstop)
        Me.GP6.Controls.Add(Me.Label3)
        Me.GP6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GP6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GP6.ForeColor = System.Drawing.Color.Black
        Me.GP6.Location = New System.Drawing.Point(472, 397)
        Me.GP6.Name = "GP6"
        Me.GP6.Size = New System.Drawing.Size(196, 231)
        Me.GP6.TabIndex = 0
        Me.GP6.TabStop = False
        Me.GP6.Text = "【ステップ 5】 －フォーマット"
        '
        'CBcl
        '
        Me.CBcl.Cursor = System.Windows.Forms.Cursors.Default
        Me.CBcl.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBcl.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBcl.Items.AddRange(New Object() {"100", "95", "90", "85", "80", "75", "70", "65", "60", "55", "50", "45", "40", "35", "30", "25", "20", "15", "10", "5"})
        Me.CBcl.Location = New System.Drawing.Point(145, 21)
        Me.CBcl.Name = "CBcl"
        Me.CBcl.Size = New System.Drawing.Size(45, 20)
        Me.CBcl.TabIndex = 0
        Me.CBcl.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CBcl, "100が最も高画質です。")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(164, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "KB"
        '
        'Txt_Size
        '
        Me.Txt_Size.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txt_Size.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Txt_Size.Location = New System.Drawing.Point(115, 63)
        Me.Txt_Size.Name = "Txt_Size"
        Me.Txt_Size.Size = New System.Drawing.Size(46, 19)
        Me.Txt_Size.TabIndex = 0
        Me.Txt_Size.TabStop = False
        Me.Txt_Size.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_SIZE
        '
        Me.CB_SIZE.AutoSize = True
        Me.CB_SIZE.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_SIZE.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_SIZE.ForeColor = System.Drawing.Color.Black
        Me.CB_SIZE.Location = New System.Drawing.Point(33, 63)
        Me.CB_SIZE.Name = "CB_SIZE"
        Me.CB_SIZE.Size = New System.Drawing.Size(85, 20)
        Me.CB_SIZE.TabIndex = 0
        Me.CB_SIZE.TabStop = False
        Me.CB_SIZE.Text = "サイズ指定"
        Me.ToolTip1.SetToolTip(Me.CB_SIZE, "指定したサイズ以下になるよう，保存品質を自動調整します。")
        Me.CB_SIZE.UseVisualStyleBackColor = True
        '
        'CBExif
        '
        Me.CBExif.AutoSize = True
        Me.CBExif.Checked = True
        Me.CBExif.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBExif.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBExif.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBExif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CBExif.Location = New System.Drawing.Point(33, 42)
        Me.CBExif.Name = "CBExif"
        Me.CBExif.Size = New System.Drawing.Size(111, 20)
        Me.CBExif.TabIndex = 0
        Me.CBExif.TabStop = False
        Me.CBExif.Text = "Exif情報の継承"
        Me.ToolTip1.SetToolTip(Me.CBExif, "元画像のExif情報を取得し，リサイズ処理後の画像に埋め込みます。")
        Me.CBExif.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(79, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 15)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "保存品質 >"
        '
        'RBTif
        '
        Me.RBTif.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBTif.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBTif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBTif.Location = New System.Drawing.Point(140, 87)
        Me.RBTif.Name = "RBTif"
        Me.RBTif.Size = New System.Drawing.Size(47, 16)
        Me.RBTif.TabIndex = 0
        Me.RBTif.Text = "TIFF"
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(18, 206)
        Me.PB.MarqueeAnimationSpeed = 1000
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(101, 15)
        Me.PB.Step = 1
        Me.PB.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB.TabIndex = 0
        '
        'RBBmp
        '
        Me.RBBmp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBBmp.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBBmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBBmp.Location = New System.Drawing.Point(18, 87)
        Me.RBBmp.Name = "RBBmp"
        Me.RBBmp.Size = New System.Drawing.Size(47, 16)
        Me.RBBmp.TabIndex = 0
        Me.RBBmp.Text = "BMP"
        Me.ToolTip1.SetToolTip(Me.RBBmp, "アプリケーションに依存しないイメージを格納するために Windows で使用される標準形式です。")
        '
        'RBPng
        '
        Me.RBPng.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBPng.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBPng.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBPng.Location = New System.Drawing.Point(79, 87)
        Me.RBPng.Name = "RBPng"
        Me.RBPng.Size = New System.Drawing.Size(47, 16)
        Me.RBPng.TabIndex = 0
        Me.RBPng.Text = "PNG"
        Me.ToolTip1.SetToolTip(Me.RBPng, "ファイルサイズは多少大きめですが，きれいです。比較的新しい形式ですが，現在のブラウザなら" &
        "問題なく表示されます。")
        '
        'RBJpg
        '
        Me.RBJpg.Checked = True
        Me.RBJpg.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBJpg.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBJpg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBJpg.Location = New System.Drawing.Point(18, 19)
        Me.RBJpg.Name = "RBJpg"
        Me.RBJpg.Size = New System.Drawing.Size(48, 16)
        Me.RBJpg.TabIndex = 0
        Me.RBJpg.TabStop = True
        Me.RBJpg.Text = "JPG"
        Me.ToolTip1.SetToolTip(Me.RBJpg, "画像サイズが最も小さくなります。写真を保存する際にはこの形式が一般的です。")
        '
        'RBGif
        '
        Me.RBGif.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RBGif.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBGif.ForeColor = System.Drawing.Color.Black
        Me.RBGif.Location = New System.Drawing.Point(19, 119)
        Me.RBGif.Name = "RBGif"
        Me.RBGif.Size = New System.Drawing.Size(42, 16)
        Me.RBGif.TabIndex = 7
        Me.RBGif.Text = "GIF"
        Me.ToolTip1.SetToolTip(Me.RBGif, "特許の問題があり，現在使用できません。")
        Me.RBGif.Visible = False
        '
        'Btnstop
        '
        Me.Btnstop.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Btnstop.ForeColor = System.Drawing.Color.Red
        Me.Btnstop.Location = New System.Drawing.Point(15, 107)
        Me.Btnstop.Name = "Btnstop"
        Me.Btnstop.Size = New System.Drawing.Size(167, 92)
        Me.Btnstop.TabIndex = 60
        Me.Btnstop.TabStop = False
        Me.Btnstop.Text = "変換中止"
        Me.Btnstop.UseVisualStyleBackColor = True
        Me.Btnstop.Visible = False
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(128, 205)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 19)
        Me.Label3.TabIndex = 14
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CB_GPS
        '
        Me.CB_GPS.AutoSize = True
        Me.CB_GPS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_GPS.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_GPS.Location = New System.Drawing.Point(327, 18)
        Me.CB_GPS.Name = "CB_GPS"
        Me.CB_GPS.Size = New System.Drawing.Size(113, 20)
        Me.CB_GPS.TabIndex = 0
        Me.CB_GPS.TabStop = False
        Me.CB_GPS.Text = "GPS情報を削除"
        Me.ToolTip1.SetToolTip(Me.CB_GPS, "GPS情報を削除し、撮影位置の特定を防ぎます。")
        Me.CB_GPS.UseVisualStyleBackColor = True
        '
        'Listdel
        '
        Me.Listdel.AutoSize = True
        Me.Listdel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Listdel.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Listdel.ForeColor = System.Drawing.Color.Black
        Me.Listdel.Location = New System.Drawing.Point(160, 61)
        Me.Listdel.Name = "Listdel"
        Me.Listdel.Size = New System.Drawing.Size(80, 20)
        Me.Listdel.TabIndex = 0
        Me.Listdel.TabStop = False
        Me.Listdel.Text = "リスト削除"
        Me.ToolTip1.SetToolTip(Me.Listdel, "変換ファイルリストの内容をクリアします。")
        Me.Listdel.UseVisualStyleBackColor = True
        '
        'CBTimeS
        '
        Me.CBTimeS.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.CBTimeS.AutoSize = True
        Me.CBTimeS.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBTimeS.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBTimeS.ForeColor = System.Drawing.Color.Black
        Me.CBTimeS.Location = New System.Drawing.Point(12, 18)
        Me.CBTimeS.Name = "CBTimeS"
        Me.CBTimeS.Size = New System.Drawing.Size(309, 20)
        Me.CBTimeS.TabIndex = 0
        Me.CBTimeS.TabStop = False
        Me.CBTimeS.Text = "Exif情報の撮影日時をリサイズ画像のタイムスタンプに反映"
        Me.CBTimeS.UseVisualStyleBackColor = True
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(0, 0)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(72, 16)
        Me.PB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PB1.TabIndex = 24
        Me.PB1.TabStop = False
        Me.PB1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Txt_html)
        Me.GroupBox3.Controls.Add(Me.CB_openhtml)
        Me.GroupBox3.Controls.Add(Me.CB_html)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.CB_fin)
        Me.GroupBox3.Controls.Add(Me.CB_end_beep)
        Me.GroupBox3.Controls.Add(Me.cb_dialog_end)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.CB_GPS)
        Me.GroupBox3.Controls.Add(Me.Listdel)
        Me.GroupBox3.Controls.Add(Me.CBMF2)
        Me.GroupBox3.Controls.Add(Me.CBMF1)
        Me.GroupBox3.Controls.Add(Me.CBFNEX)
        Me.GroupBox3.Controls.Add(Me.CBtopmost)
        Me.GroupBox3.Controls.Add(Me.CBTimeS)
        Me.GroupBox3.Controls.Add(Me.CB_OpenFolder)
        Me.GroupBox3.Controls.Add(Me.CB_log)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(9, 478)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(456, 150)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "【オプション】"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(6, 63)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(55, 15)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "処理後："
        '
        'CB_fin
        '
        Me.CB_fin.AutoSize = True
        Me.CB_fin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_fin.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_fin.Location = New System.Drawing.Point(240, 81)
        Me.CB_fin.Name = "CB_fin"
        Me.CB_fin.Size = New System.Drawing.Size(110, 20)
        Me.CB_fin.TabIndex = 3
        Me.CB_fin.TabStop = False
        Me.CB_fin.Text = "プログラムを終了"
        Me.CB_fin.UseVisualStyleBackColor = True
        '
        'CB_end_beep
        '
        Me.CB_end_beep.AutoSize = True
        Me.CB_end_beep.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CB_end_beep.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CB_end_beep.Location = New System.Drawing.Point(160, 81)
        Me.CB_end_beep.Name = "CB_end_beep"
        Me.CB_end_beep.Size = New System.Drawing.Size(68, 20)
        Me.CB_end_beep.TabIndex = 2
        Me.CB_end_beep.TabStop = False
        Me.CB_end_beep.Text = "終了音"
        Me.CB_end_beep.UseVisualStyleBackColor = True
        '
        'cb_dialog_end
        '
        Me.cb_dialog_end.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cb_dialog_end.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb_dialog_end.Location = New System.Drawing.Point(240, 62)
        Me.cb_dialog_end.Name = "cb_dialog_end"
        Me.cb_dialog_end.Size = New System.Drawing.Size(149, 20)
        Me.cb_dialog_end.TabIndex = 1
        Me.cb_dialog_end.TabStop = False
        Me.cb_dialog_end.Text = "変換終了ダイアログを表示"
        Me.cb_dialog_end.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 126)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 15)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "拡張子："
        '
        'CBMF2
        '
        Me.CBMF2.AutoSize = True
        Me.CBMF2.Checked = True
        Me.CBMF2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBMF2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBMF2.ForeColor = System.Drawing.Color.Black
        Me.CBMF2.Location = New System.Drawing.Point(369, 38)
        Me.CBMF2.Name = "CBMF2"
        Me.CBMF2.Size = New System.Drawing.Size(73, 20)
        Me.CBMF2.TabIndex = 0
        Me.CBMF2.TabStop = True
        Me.CBMF2.Text = "含めない"
        Me.CBMF2.UseVisualStyleBackColor = True
        '
        'CBMF1
        '
        Me.CBMF1.AutoSize = True
        Me.CBMF1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBMF1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBMF1.ForeColor = System.Drawing.Color.Black
        Me.CBMF1.Location = New System.Drawing.Point(309, 38)
        Me.CBMF1.Name = "CBMF1"
        Me.CBMF1.Size = New System.Drawing.Size(62, 20)
        Me.CBMF1.TabIndex = 0
        Me.CBMF1.Text = "含める"
        Me.CBMF1.UseVisualStyleBackColor = True
        '
        'CBFNEX
        '
        Me.CBFNEX.AutoSize = True
        Me.CBFNEX.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBFNEX.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBFNEX.ForeColor = System.Drawing.Color.Black
        Me.CBFNEX.Location = New System.Drawing.Point(12, 38)
        Me.CBFNEX.Name = "CBFNEX"
        Me.CBFNEX.Size = New System.Drawing.Size(313, 20)
        Me.CBFNEX.TabIndex = 0
        Me.CBFNEX.TabStop = False
        Me.CBFNEX.Text = "Exif情報の撮影日時をファイル名に反映…元ファイル名　："
        Me.CBFNEX.UseVisualStyleBackColor = True
        '
        'CBtopmost
        '
        Me.CBtopmost.Checked = True
        Me.CBtopmost.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBtopmost.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.CBtopmost.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CBtopmost.ForeColor = System.Drawing.Color.Black
        Me.CBtopmost.Location = New System.Drawing.Point(353, 123)
        Me.CBtopmost.Name = "CBtopmost"
        Me.CBtopmost.Size = New System.Drawing.Size(98, 20)
        Me.CBtopmost.TabIndex = 0
        Me.CBtopmost.TabStop = False
        Me.CBtopmost.Text = "常に手前に表示"
        Me.CBtopmost.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(677, 636)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.GP1)
        Me.Controls.Add(Me.GP3)
        Me.Controls.Add(Me.GP4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PicDest)
        Me.Controls.Add(Me.GP6)
        Me.Controls.Add(Me.GP2)
        Me.Controls.Add(Me.GroupBox3)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MYLOC", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Location = My.MySettings.Default.MYLOC
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "リサイズ超簡単！Pro"
        CType(Me.PicDest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GP3.ResumeLayout(False)
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GP1.ResumeLayout(False)
        Me.GP1.PerformLayout()
        Me.GP2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GP4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GP6.ResumeLayout(False)
        Me.GP6.PerformLayout()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
