Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.FindFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottonBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrevPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrevInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NextInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Tab4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CutXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReplaceRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrConvHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RunRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReplaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrConvToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvalfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΣToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΣToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΠToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΠToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΕToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ΜToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SizeSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StartingSizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.DegDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GradGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Comma0ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Comma3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Comma4ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.VariablesVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScaleSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaxTToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FontFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpHToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReadMeRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScreenKeyBoadSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GViewerGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaintPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WolframAlphaWToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeisαnRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UBasicUToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutAToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnCriptEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeCriptDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.EnterToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.RecallToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.LogToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CLSToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CSRToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrevToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NextToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.RefToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SKeyboardToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.GViewerToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LoadToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.HintsToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.RunToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.FindToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.TopToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.BottomToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.AboutToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NPlaceToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button79 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button80 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button81 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button82 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button83 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button84 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button85 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button86 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button87 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button88 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button89 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button90 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button71 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button72 = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.Button75 = New System.Windows.Forms.Button()
        Me.Button76 = New System.Windows.Forms.Button()
        Me.Button77 = New System.Windows.Forms.Button()
        Me.Button78 = New System.Windows.Forms.Button()
        Me.Button91 = New System.Windows.Forms.Button()
        Me.Button92 = New System.Windows.Forms.Button()
        Me.Button93 = New System.Windows.Forms.Button()
        Me.Button94 = New System.Windows.Forms.Button()
        Me.Button95 = New System.Windows.Forms.Button()
        Me.Button96 = New System.Windows.Forms.Button()
        Me.Button97 = New System.Windows.Forms.Button()
        Me.Button98 = New System.Windows.Forms.Button()
        Me.Button99 = New System.Windows.Forms.Button()
        Me.Button100 = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Image = My.Resources.Resources.equal_sign_16g
        Me.Button1.Location = New System.Drawing.Point(672, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 25)
        Me.Button1.TabIndex = 1
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.HideSelection = False
        Me.TextBox1.Location = New System.Drawing.Point(8, 56)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(656, 23)
        Me.TextBox1.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.AllowDrop = True
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TextBox2.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox2.HideSelection = False
        Me.TextBox2.Location = New System.Drawing.Point(8, 96)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox2.Size = New System.Drawing.Size(688, 216)
        Me.TextBox2.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button2.Location = New System.Drawing.Point(176, 512)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(51, 25)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "CLS"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button3.Location = New System.Drawing.Point(120, 512)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(51, 25)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Log"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button4.Location = New System.Drawing.Point(232, 512)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(51, 25)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "CSR"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button5.Location = New System.Drawing.Point(64, 512)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(51, 25)
        Me.Button5.TabIndex = 3
        Me.Button5.Text = "Recall"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileFToolStripMenuItem, Me.EditEToolStripMenuItem, Me.ToolsTToolStripMenuItem, Me.OptionOToolStripMenuItem, Me.HelpHToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(704, 26)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileFToolStripMenuItem
        '
        Me.FileFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewNToolStripMenuItem, Me.OpenOToolStripMenuItem, Me.SaveSToolStripMenuItem, Me.ToolStripSeparator4, Me.FindFToolStripMenuItem1, Me.TopTToolStripMenuItem, Me.BottonBToolStripMenuItem, Me.ToolStripSeparator7, Me.PrevPToolStripMenuItem, Me.NextNToolStripMenuItem, Me.PrevInToolStripMenuItem, Me.NextInToolStripMenuItem, Me.ToolStripSeparator8, Me.ExitXToolStripMenuItem, Me.TabTToolStripMenuItem, Me.Tab4ToolStripMenuItem, Me.LogToolStripMenuItem})
        Me.FileFToolStripMenuItem.Name = "FileFToolStripMenuItem"
        Me.FileFToolStripMenuItem.Size = New System.Drawing.Size(57, 22)
        Me.FileFToolStripMenuItem.Text = "File(&F)"
        '
        'NewNToolStripMenuItem
        '
        Me.NewNToolStripMenuItem.Image = CType(resources.GetObject("NewNToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewNToolStripMenuItem.Name = "NewNToolStripMenuItem"
        Me.NewNToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NewNToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.NewNToolStripMenuItem.Text = "New(&N)"
        '
        'OpenOToolStripMenuItem
        '
        Me.OpenOToolStripMenuItem.Image = CType(resources.GetObject("OpenOToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenOToolStripMenuItem.Name = "OpenOToolStripMenuItem"
        Me.OpenOToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.OpenOToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.OpenOToolStripMenuItem.Text = "Open(&O)"
        '
        'SaveSToolStripMenuItem
        '
        Me.SaveSToolStripMenuItem.Image = CType(resources.GetObject("SaveSToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveSToolStripMenuItem.Name = "SaveSToolStripMenuItem"
        Me.SaveSToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaveSToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.SaveSToolStripMenuItem.Text = "Save(&S)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(198, 6)
        '
        'FindFToolStripMenuItem1
        '
        Me.FindFToolStripMenuItem1.Image = CType(resources.GetObject("FindFToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.FindFToolStripMenuItem1.Name = "FindFToolStripMenuItem1"
        Me.FindFToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FindFToolStripMenuItem1.Size = New System.Drawing.Size(201, 22)
        Me.FindFToolStripMenuItem1.Text = "Find(&F)"
        '
        'TopTToolStripMenuItem
        '
        Me.TopTToolStripMenuItem.Image = CType(resources.GetObject("TopTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TopTToolStripMenuItem.Name = "TopTToolStripMenuItem"
        Me.TopTToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TopTToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.TopTToolStripMenuItem.Text = "Top(&T)"
        '
        'BottonBToolStripMenuItem
        '
        Me.BottonBToolStripMenuItem.Image = CType(resources.GetObject("BottonBToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BottonBToolStripMenuItem.Name = "BottonBToolStripMenuItem"
        Me.BottonBToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BottonBToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.BottonBToolStripMenuItem.Text = "Bottom(&B)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(198, 6)
        '
        'PrevPToolStripMenuItem
        '
        Me.PrevPToolStripMenuItem.Image = CType(resources.GetObject("PrevPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrevPToolStripMenuItem.Name = "PrevPToolStripMenuItem"
        Me.PrevPToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Left), System.Windows.Forms.Keys)
        Me.PrevPToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PrevPToolStripMenuItem.Text = "Prev(&P)"
        '
        'NextNToolStripMenuItem
        '
        Me.NextNToolStripMenuItem.Image = CType(resources.GetObject("NextNToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NextNToolStripMenuItem.Name = "NextNToolStripMenuItem"
        Me.NextNToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Right), System.Windows.Forms.Keys)
        Me.NextNToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.NextNToolStripMenuItem.Text = "Next(&N)"
        '
        'PrevInToolStripMenuItem
        '
        Me.PrevInToolStripMenuItem.Name = "PrevInToolStripMenuItem"
        Me.PrevInToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Up), System.Windows.Forms.Keys)
        Me.PrevInToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PrevInToolStripMenuItem.Text = "PrevIn"
        Me.PrevInToolStripMenuItem.Visible = False
        '
        'NextInToolStripMenuItem
        '
        Me.NextInToolStripMenuItem.Name = "NextInToolStripMenuItem"
        Me.NextInToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Down), System.Windows.Forms.Keys)
        Me.NextInToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.NextInToolStripMenuItem.Text = "NextIn"
        Me.NextInToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(198, 6)
        '
        'ExitXToolStripMenuItem
        '
        Me.ExitXToolStripMenuItem.Image = CType(resources.GetObject("ExitXToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitXToolStripMenuItem.Name = "ExitXToolStripMenuItem"
        Me.ExitXToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.ExitXToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ExitXToolStripMenuItem.Text = "Exit(&X)"
        '
        'TabTToolStripMenuItem
        '
        Me.TabTToolStripMenuItem.Name = "TabTToolStripMenuItem"
        Me.TabTToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Tab), System.Windows.Forms.Keys)
        Me.TabTToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.TabTToolStripMenuItem.Text = "TabT"
        Me.TabTToolStripMenuItem.Visible = False
        '
        'Tab4ToolStripMenuItem
        '
        Me.Tab4ToolStripMenuItem.Name = "Tab4ToolStripMenuItem"
        Me.Tab4ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Tab), System.Windows.Forms.Keys)
        Me.Tab4ToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.Tab4ToolStripMenuItem.Text = "Tab4"
        Me.Tab4ToolStripMenuItem.Visible = False
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.LogToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.LogToolStripMenuItem.Text = "Log"
        Me.LogToolStripMenuItem.Visible = False
        '
        'EditEToolStripMenuItem
        '
        Me.EditEToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CutXToolStripMenuItem, Me.CopyCToolStripMenuItem, Me.PasteVToolStripMenuItem, Me.ToolStripSeparator11, Me.ReplaceRToolStripMenuItem, Me.StrConvHToolStripMenuItem})
        Me.EditEToolStripMenuItem.Name = "EditEToolStripMenuItem"
        Me.EditEToolStripMenuItem.Size = New System.Drawing.Size(59, 22)
        Me.EditEToolStripMenuItem.Text = "Edit(&E)"
        '
        'CutXToolStripMenuItem
        '
        Me.CutXToolStripMenuItem.Image = CType(resources.GetObject("CutXToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutXToolStripMenuItem.Name = "CutXToolStripMenuItem"
        Me.CutXToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CutXToolStripMenuItem.Text = "Cut(&X)"
        '
        'CopyCToolStripMenuItem
        '
        Me.CopyCToolStripMenuItem.Image = CType(resources.GetObject("CopyCToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyCToolStripMenuItem.Name = "CopyCToolStripMenuItem"
        Me.CopyCToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CopyCToolStripMenuItem.Text = "Copy(&C)"
        '
        'PasteVToolStripMenuItem
        '
        Me.PasteVToolStripMenuItem.Image = CType(resources.GetObject("PasteVToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteVToolStripMenuItem.Name = "PasteVToolStripMenuItem"
        Me.PasteVToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.PasteVToolStripMenuItem.Text = "Paste(&V)"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(139, 6)
        '
        'ReplaceRToolStripMenuItem
        '
        Me.ReplaceRToolStripMenuItem.Image = CType(resources.GetObject("ReplaceRToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReplaceRToolStripMenuItem.Name = "ReplaceRToolStripMenuItem"
        Me.ReplaceRToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ReplaceRToolStripMenuItem.Text = "Replace(&R)"
        '
        'StrConvHToolStripMenuItem
        '
        Me.StrConvHToolStripMenuItem.Image = CType(resources.GetObject("StrConvHToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StrConvHToolStripMenuItem.Name = "StrConvHToolStripMenuItem"
        Me.StrConvHToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.StrConvHToolStripMenuItem.Text = "StrConv(&H)"
        '
        'ToolsTToolStripMenuItem
        '
        Me.ToolsTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RunRToolStripMenuItem, Me.ToolStripSeparator16, Me.ReplaceToolStripMenuItem, Me.StrConvToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem9, Me.ToolStripMenuItem11, Me.ToolStripMenuItem13, Me.ToolStripMenuItem8, Me.ToolStripMenuItem6, Me.EvalfToolStripMenuItem, Me.ToolStripMenuItem12, Me.ΣToolStripMenuItem, Me.ΣToolStripMenuItem1, Me.ΠToolStripMenuItem, Me.ΠToolStripMenuItem1, Me.ΕToolStripMenuItem, Me.ΜToolStripMenuItem, Me.ToolStripMenuItem7})
        Me.ToolsTToolStripMenuItem.Name = "ToolsTToolStripMenuItem"
        Me.ToolsTToolStripMenuItem.Size = New System.Drawing.Size(68, 22)
        Me.ToolsTToolStripMenuItem.Text = "Tools(&T)"
        '
        'RunRToolStripMenuItem
        '
        Me.RunRToolStripMenuItem.Image = CType(resources.GetObject("RunRToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RunRToolStripMenuItem.Name = "RunRToolStripMenuItem"
        Me.RunRToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.RunRToolStripMenuItem.Text = "Run(&R)　F5"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(139, 6)
        '
        'ReplaceToolStripMenuItem
        '
        Me.ReplaceToolStripMenuItem.Name = "ReplaceToolStripMenuItem"
        Me.ReplaceToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ReplaceToolStripMenuItem.Text = "Replace"
        Me.ReplaceToolStripMenuItem.Visible = False
        '
        'StrConvToolStripMenuItem
        '
        Me.StrConvToolStripMenuItem.Name = "StrConvToolStripMenuItem"
        Me.StrConvToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.StrConvToolStripMenuItem.Text = "StrConv"
        Me.StrConvToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem4.Text = "="
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem5.Text = "()"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem9.Text = "{}"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem11.Text = "√()"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem13.Text = "({})"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem8.Text = "({},{})"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem6.Text = "$f={}"
        '
        'EvalfToolStripMenuItem
        '
        Me.EvalfToolStripMenuItem.Name = "EvalfToolStripMenuItem"
        Me.EvalfToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.EvalfToolStripMenuItem.Text = "Eval($f)"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Font = New System.Drawing.Font("AR丸ゴシック体M", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem12.Text = "∫"
        '
        'ΣToolStripMenuItem
        '
        Me.ΣToolStripMenuItem.Font = New System.Drawing.Font("AR丸ゴシック体M", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ΣToolStripMenuItem.Name = "ΣToolStripMenuItem"
        Me.ΣToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ΣToolStripMenuItem.Text = "Σ"
        '
        'ΣToolStripMenuItem1
        '
        Me.ΣToolStripMenuItem1.Font = New System.Drawing.Font("AR丸ゴシック体M", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ΣToolStripMenuItem1.Name = "ΣToolStripMenuItem1"
        Me.ΣToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.ΣToolStripMenuItem1.Text = "σ"
        '
        'ΠToolStripMenuItem
        '
        Me.ΠToolStripMenuItem.Font = New System.Drawing.Font("AR丸ゴシック体M", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ΠToolStripMenuItem.Name = "ΠToolStripMenuItem"
        Me.ΠToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ΠToolStripMenuItem.Text = "Π"
        '
        'ΠToolStripMenuItem1
        '
        Me.ΠToolStripMenuItem1.Font = New System.Drawing.Font("AR丸ゴシック体M", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ΠToolStripMenuItem1.Name = "ΠToolStripMenuItem1"
        Me.ΠToolStripMenuItem1.Size = New System.Drawing.Size(142, 22)
        Me.ΠToolStripMenuItem1.Text = "π"
        '
        'ΕToolStripMenuItem
        '
        Me.ΕToolStripMenuItem.Font = New System.Drawing.Font("AR丸ゴシック体M", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ΕToolStripMenuItem.Name = "ΕToolStripMenuItem"
        Me.ΕToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ΕToolStripMenuItem.Text = "ε"
        '
        'ΜToolStripMenuItem
        '
        Me.ΜToolStripMenuItem.Font = New System.Drawing.Font("AR丸ゴシック体M", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ΜToolStripMenuItem.Name = "ΜToolStripMenuItem"
        Me.ΜToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ΜToolStripMenuItem.Text = "μ"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(142, 22)
        Me.ToolStripMenuItem7.Text = "°"
        '
        'OptionOToolStripMenuItem
        '
        Me.OptionOToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SizeSToolStripMenuItem, Me.ToolStripSeparator10, Me.DegDToolStripMenuItem, Me.RadRToolStripMenuItem, Me.GradGToolStripMenuItem, Me.ToolStripSeparator5, Me.Comma0ToolStripMenuItem1, Me.Comma3ToolStripMenuItem1, Me.Comma4ToolStripMenuItem1, Me.ToolStripSeparator6, Me.VariablesVToolStripMenuItem, Me.FontFToolStripMenuItem, Me.SettingsPToolStripMenuItem})
        Me.OptionOToolStripMenuItem.Name = "OptionOToolStripMenuItem"
        Me.OptionOToolStripMenuItem.Size = New System.Drawing.Size(77, 22)
        Me.OptionOToolStripMenuItem.Text = "Option(&O)"
        '
        'SizeSToolStripMenuItem
        '
        Me.SizeSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StartingSizeToolStripMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem10, Me.ToolStripMenuItem3})
        Me.SizeSToolStripMenuItem.Image = CType(resources.GetObject("SizeSToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SizeSToolStripMenuItem.Name = "SizeSToolStripMenuItem"
        Me.SizeSToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SizeSToolStripMenuItem.Text = "Size(&Z)"
        '
        'StartingSizeToolStripMenuItem
        '
        Me.StartingSizeToolStripMenuItem.Name = "StartingSizeToolStripMenuItem"
        Me.StartingSizeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.StartingSizeToolStripMenuItem.Text = "Starting Size"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem2.Text = "640×480"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem10.Text = "640×200"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem3.Text = "360×200"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(143, 6)
        '
        'DegDToolStripMenuItem
        '
        Me.DegDToolStripMenuItem.Image = My.Resources.Resources.tick
        Me.DegDToolStripMenuItem.Name = "DegDToolStripMenuItem"
        Me.DegDToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.DegDToolStripMenuItem.Text = "Deg(&D)"
        '
        'RadRToolStripMenuItem
        '
        Me.RadRToolStripMenuItem.Checked = True
        Me.RadRToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadRToolStripMenuItem.Image = My.Resources.Resources.tick
        Me.RadRToolStripMenuItem.Name = "RadRToolStripMenuItem"
        Me.RadRToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.RadRToolStripMenuItem.Text = "Rad(&R)"
        '
        'GradGToolStripMenuItem
        '
        Me.GradGToolStripMenuItem.Image = My.Resources.Resources.tick
        Me.GradGToolStripMenuItem.Name = "GradGToolStripMenuItem"
        Me.GradGToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.GradGToolStripMenuItem.Text = "Grad(&G)"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(143, 6)
        '
        'Comma0ToolStripMenuItem1
        '
        Me.Comma0ToolStripMenuItem1.Checked = True
        Me.Comma0ToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Comma0ToolStripMenuItem1.Image = My.Resources.Resources.tick
        Me.Comma0ToolStripMenuItem1.Name = "Comma0ToolStripMenuItem1"
        Me.Comma0ToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.Comma0ToolStripMenuItem1.Text = "Comma(&0)"
        '
        'Comma3ToolStripMenuItem1
        '
        Me.Comma3ToolStripMenuItem1.Image = My.Resources.Resources.tick
        Me.Comma3ToolStripMenuItem1.Name = "Comma3ToolStripMenuItem1"
        Me.Comma3ToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.Comma3ToolStripMenuItem1.Text = "Comma(&3)"
        '
        'Comma4ToolStripMenuItem1
        '
        Me.Comma4ToolStripMenuItem1.Image = My.Resources.Resources.tick
        Me.Comma4ToolStripMenuItem1.Name = "Comma4ToolStripMenuItem1"
        Me.Comma4ToolStripMenuItem1.Size = New System.Drawing.Size(146, 22)
        Me.Comma4ToolStripMenuItem1.Text = "Comma(&4)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(143, 6)
        '
        'VariablesVToolStripMenuItem
        '
        Me.VariablesVToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScaleSToolStripMenuItem, Me.TaxTToolStripMenuItem1})
        Me.VariablesVToolStripMenuItem.Name = "VariablesVToolStripMenuItem"
        Me.VariablesVToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.VariablesVToolStripMenuItem.Text = "Variables(&V)"
        Me.VariablesVToolStripMenuItem.Visible = False
        '
        'ScaleSToolStripMenuItem
        '
        Me.ScaleSToolStripMenuItem.Name = "ScaleSToolStripMenuItem"
        Me.ScaleSToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ScaleSToolStripMenuItem.Text = "Scale(&S)"
        '
        'TaxTToolStripMenuItem1
        '
        Me.TaxTToolStripMenuItem1.Name = "TaxTToolStripMenuItem1"
        Me.TaxTToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.TaxTToolStripMenuItem1.Text = "Tax(&T)"
        '
        'FontFToolStripMenuItem
        '
        Me.FontFToolStripMenuItem.Image = CType(resources.GetObject("FontFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FontFToolStripMenuItem.Name = "FontFToolStripMenuItem"
        Me.FontFToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.FontFToolStripMenuItem.Text = "Font(&F)"
        '
        'SettingsPToolStripMenuItem
        '
        Me.SettingsPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetTToolStripMenuItem, Me.SaveSToolStripMenuItem1, Me.PasswordToolStripMenuItem})
        Me.SettingsPToolStripMenuItem.Image = CType(resources.GetObject("SettingsPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SettingsPToolStripMenuItem.Name = "SettingsPToolStripMenuItem"
        Me.SettingsPToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.SettingsPToolStripMenuItem.Text = "Settings(&S)"
        '
        'SetTToolStripMenuItem
        '
        Me.SetTToolStripMenuItem.Image = CType(resources.GetObject("SetTToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetTToolStripMenuItem.Name = "SetTToolStripMenuItem"
        Me.SetTToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.SetTToolStripMenuItem.Text = "Set(&T)"
        '
        'SaveSToolStripMenuItem1
        '
        Me.SaveSToolStripMenuItem1.Image = CType(resources.GetObject("SaveSToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.SaveSToolStripMenuItem1.Name = "SaveSToolStripMenuItem1"
        Me.SaveSToolStripMenuItem1.Size = New System.Drawing.Size(148, 22)
        Me.SaveSToolStripMenuItem1.Text = "Save(&S)"
        '
        'PasswordToolStripMenuItem
        '
        Me.PasswordToolStripMenuItem.Image = CType(resources.GetObject("PasswordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasswordToolStripMenuItem.Name = "PasswordToolStripMenuItem"
        Me.PasswordToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.PasswordToolStripMenuItem.Text = "Password(&P)"
        Me.PasswordToolStripMenuItem.Visible = False
        '
        'HelpHToolStripMenuItem
        '
        Me.HelpHToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadMeRToolStripMenuItem, Me.RefFToolStripMenuItem, Me.ScreenKeyBoadSToolStripMenuItem, Me.GViewerGToolStripMenuItem, Me.PaintPToolStripMenuItem, Me.CalcCToolStripMenuItem, Me.WolframAlphaWToolStripMenuItem, Me.KeisαnRToolStripMenuItem, Me.UBasicUToolStripMenuItem, Me.AboutAToolStripMenuItem1, Me.EnCriptEToolStripMenuItem, Me.DeCriptDToolStripMenuItem})
        Me.HelpHToolStripMenuItem.Name = "HelpHToolStripMenuItem"
        Me.HelpHToolStripMenuItem.Size = New System.Drawing.Size(65, 22)
        Me.HelpHToolStripMenuItem.Text = "Help(&H)"
        '
        'ReadMeRToolStripMenuItem
        '
        Me.ReadMeRToolStripMenuItem.Image = CType(resources.GetObject("ReadMeRToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ReadMeRToolStripMenuItem.Name = "ReadMeRToolStripMenuItem"
        Me.ReadMeRToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ReadMeRToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ReadMeRToolStripMenuItem.Text = "ReadMe(&R)..."
        '
        'RefFToolStripMenuItem
        '
        Me.RefFToolStripMenuItem.Image = CType(resources.GetObject("RefFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RefFToolStripMenuItem.Name = "RefFToolStripMenuItem"
        Me.RefFToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.RefFToolStripMenuItem.Text = "Ref(&F)"
        '
        'ScreenKeyBoadSToolStripMenuItem
        '
        Me.ScreenKeyBoadSToolStripMenuItem.Image = CType(resources.GetObject("ScreenKeyBoadSToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ScreenKeyBoadSToolStripMenuItem.Name = "ScreenKeyBoadSToolStripMenuItem"
        Me.ScreenKeyBoadSToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.ScreenKeyBoadSToolStripMenuItem.Text = "ScrKeyboard(&K)"
        '
        'GViewerGToolStripMenuItem
        '
        Me.GViewerGToolStripMenuItem.Image = CType(resources.GetObject("GViewerGToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GViewerGToolStripMenuItem.Name = "GViewerGToolStripMenuItem"
        Me.GViewerGToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.GViewerGToolStripMenuItem.Text = "GViewer(&G)"
        '
        'PaintPToolStripMenuItem
        '
        Me.PaintPToolStripMenuItem.Image = CType(resources.GetObject("PaintPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PaintPToolStripMenuItem.Name = "PaintPToolStripMenuItem"
        Me.PaintPToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.PaintPToolStripMenuItem.Text = "Paint(&P)"
        '
        'CalcCToolStripMenuItem
        '
        Me.CalcCToolStripMenuItem.Image = CType(resources.GetObject("CalcCToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CalcCToolStripMenuItem.Name = "CalcCToolStripMenuItem"
        Me.CalcCToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.CalcCToolStripMenuItem.Text = "Calc(&C)"
        '
        'WolframAlphaWToolStripMenuItem
        '
        Me.WolframAlphaWToolStripMenuItem.Image = CType(resources.GetObject("WolframAlphaWToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WolframAlphaWToolStripMenuItem.Name = "WolframAlphaWToolStripMenuItem"
        Me.WolframAlphaWToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.WolframAlphaWToolStripMenuItem.Text = "WolframAlpha(&W)"
        '
        'KeisαnRToolStripMenuItem
        '
        Me.KeisαnRToolStripMenuItem.Image = CType(resources.GetObject("KeisαnRToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KeisαnRToolStripMenuItem.Name = "KeisαnRToolStripMenuItem"
        Me.KeisαnRToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.KeisαnRToolStripMenuItem.Text = "√keisαn(&S)"
        '
        'UBasicUToolStripMenuItem
        '
        Me.UBasicUToolStripMenuItem.Image = CType(resources.GetObject("UBasicUToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UBasicUToolStripMenuItem.Name = "UBasicUToolStripMenuItem"
        Me.UBasicUToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.UBasicUToolStripMenuItem.Text = "UB@(&U)"
        '
        'AboutAToolStripMenuItem1
        '
        Me.AboutAToolStripMenuItem1.Image = CType(resources.GetObject("AboutAToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AboutAToolStripMenuItem1.Name = "AboutAToolStripMenuItem1"
        Me.AboutAToolStripMenuItem1.Size = New System.Drawing.Size(179, 22)
        Me.AboutAToolStripMenuItem1.Text = "About(&A)..."
        '
        'EnCriptEToolStripMenuItem
        '
        Me.EnCriptEToolStripMenuItem.Name = "EnCriptEToolStripMenuItem"
        Me.EnCriptEToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.EnCriptEToolStripMenuItem.Text = "EnCript(&E)"
        Me.EnCriptEToolStripMenuItem.Visible = False
        '
        'DeCriptDToolStripMenuItem
        '
        Me.DeCriptDToolStripMenuItem.Name = "DeCriptDToolStripMenuItem"
        Me.DeCriptDToolStripMenuItem.Size = New System.Drawing.Size(179, 22)
        Me.DeCriptDToolStripMenuItem.Text = "DeCript(&D)"
        Me.DeCriptDToolStripMenuItem.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "EvalCalcLog.txt"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "EvalCalcLog.txt"
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button6.Location = New System.Drawing.Point(344, 512)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(51, 25)
        Me.Button6.TabIndex = 8
        Me.Button6.Text = "Load"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button7.Location = New System.Drawing.Point(400, 512)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(51, 25)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "Hints"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'FontDialog1
        '
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        Me.FontDialog1.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button8.Location = New System.Drawing.Point(512, 512)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(51, 25)
        Me.Button8.TabIndex = 11
        Me.Button8.Text = "Run"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'Button9
        '
        Me.Button9.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button9.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button9.Location = New System.Drawing.Point(288, 512)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(51, 25)
        Me.Button9.TabIndex = 7
        Me.Button9.Text = "Copy"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button10.Font = New System.Drawing.Font("AR P丸ゴシック体M", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button10.Location = New System.Drawing.Point(456, 512)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(51, 25)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "New"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnterToolStripButton, Me.RecallToolStripButton, Me.LogToolStripButton, Me.CLSToolStripButton, Me.CSRToolStripButton, Me.ToolStripSeparator13, Me.PrevToolStripButton, Me.NextToolStripButton, Me.ToolStripSeparator14, Me.CutToolStripButton, Me.CopyToolStripButton, Me.PasteToolStripButton, Me.ToolStripSeparator2, Me.RefToolStripButton, Me.SKeyboardToolStripButton, Me.GViewerToolStripButton, Me.toolStripSeparator1, Me.LoadToolStripButton, Me.HintsToolStripButton, Me.NewToolStripButton, Me.RunToolStripButton, Me.ToolStripSeparator15, Me.FindToolStripButton, Me.TopToolStripButton, Me.BottomToolStripButton, Me.ToolStripSeparator3, Me.HelpToolStripButton, Me.AboutToolStripButton, Me.ToolStripSeparator9, Me.ExitToolStripButton, Me.NPlaceToolStripButton, Me.ToolStripSeparator12, Me.OpenToolStripButton, Me.SaveToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(704, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'EnterToolStripButton
        '
        Me.EnterToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EnterToolStripButton.Image = My.Resources.Resources.equal_sign_16g
        Me.EnterToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EnterToolStripButton.Name = "EnterToolStripButton"
        Me.EnterToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EnterToolStripButton.Text = "EnterToolStripButton"
        Me.EnterToolStripButton.ToolTipText = "Compute"
        '
        'RecallToolStripButton
        '
        Me.RecallToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RecallToolStripButton.Image = CType(resources.GetObject("RecallToolStripButton.Image"), System.Drawing.Image)
        Me.RecallToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RecallToolStripButton.Name = "RecallToolStripButton"
        Me.RecallToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.RecallToolStripButton.Text = "RecallToolStripButton"
        Me.RecallToolStripButton.ToolTipText = "Recall"
        '
        'LogToolStripButton
        '
        Me.LogToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LogToolStripButton.Image = CType(resources.GetObject("LogToolStripButton.Image"), System.Drawing.Image)
        Me.LogToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LogToolStripButton.Name = "LogToolStripButton"
        Me.LogToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.LogToolStripButton.Text = "LogToolStripButton"
        Me.LogToolStripButton.ToolTipText = "Log"
        '
        'CLSToolStripButton
        '
        Me.CLSToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CLSToolStripButton.Image = CType(resources.GetObject("CLSToolStripButton.Image"), System.Drawing.Image)
        Me.CLSToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CLSToolStripButton.Name = "CLSToolStripButton"
        Me.CLSToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CLSToolStripButton.Text = "CLSToolStripButton"
        Me.CLSToolStripButton.ToolTipText = "CLS"
        '
        'CSRToolStripButton
        '
        Me.CSRToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.CSRToolStripButton.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CSRToolStripButton.Image = CType(resources.GetObject("CSRToolStripButton.Image"), System.Drawing.Image)
        Me.CSRToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CSRToolStripButton.Name = "CSRToolStripButton"
        Me.CSRToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CSRToolStripButton.Text = "R"
        Me.CSRToolStripButton.ToolTipText = "CSR"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 25)
        '
        'PrevToolStripButton
        '
        Me.PrevToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrevToolStripButton.Image = CType(resources.GetObject("PrevToolStripButton.Image"), System.Drawing.Image)
        Me.PrevToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrevToolStripButton.Name = "PrevToolStripButton"
        Me.PrevToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrevToolStripButton.Text = "PrevToolStripButton"
        Me.PrevToolStripButton.ToolTipText = "Prev(Alt+Left)"
        '
        'NextToolStripButton
        '
        Me.NextToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NextToolStripButton.Image = CType(resources.GetObject("NextToolStripButton.Image"), System.Drawing.Image)
        Me.NextToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NextToolStripButton.Name = "NextToolStripButton"
        Me.NextToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NextToolStripButton.Text = "NextToolStripButton"
        Me.NextToolStripButton.ToolTipText = "Next(Alt+Right)"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'CutToolStripButton
        '
        Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
        Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripButton.Name = "CutToolStripButton"
        Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CutToolStripButton.Text = "Cut(&X)"
        Me.CutToolStripButton.ToolTipText = "Cut(Ctrl+X)"
        '
        'CopyToolStripButton
        '
        Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
        Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripButton.Name = "CopyToolStripButton"
        Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CopyToolStripButton.Text = "Copy(&C)"
        Me.CopyToolStripButton.ToolTipText = "Copy(Ctrl+C)"
        '
        'PasteToolStripButton
        '
        Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PasteToolStripButton.Image = CType(resources.GetObject("PasteToolStripButton.Image"), System.Drawing.Image)
        Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripButton.Name = "PasteToolStripButton"
        Me.PasteToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PasteToolStripButton.Text = "Paste(&V)"
        Me.PasteToolStripButton.ToolTipText = "Paste(Ctrl+V)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'RefToolStripButton
        '
        Me.RefToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefToolStripButton.Image = CType(resources.GetObject("RefToolStripButton.Image"), System.Drawing.Image)
        Me.RefToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RefToolStripButton.Name = "RefToolStripButton"
        Me.RefToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.RefToolStripButton.Text = "RefToolStripButton"
        Me.RefToolStripButton.ToolTipText = "Ref"
        '
        'SKeyboardToolStripButton
        '
        Me.SKeyboardToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SKeyboardToolStripButton.Image = CType(resources.GetObject("SKeyboardToolStripButton.Image"), System.Drawing.Image)
        Me.SKeyboardToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SKeyboardToolStripButton.Name = "SKeyboardToolStripButton"
        Me.SKeyboardToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SKeyboardToolStripButton.Text = "SKeyboardToolStripButton"
        Me.SKeyboardToolStripButton.ToolTipText = "ScrKeyboard"
        '
        'GViewerToolStripButton
        '
        Me.GViewerToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GViewerToolStripButton.Image = CType(resources.GetObject("GViewerToolStripButton.Image"), System.Drawing.Image)
        Me.GViewerToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GViewerToolStripButton.Name = "GViewerToolStripButton"
        Me.GViewerToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.GViewerToolStripButton.Text = "GViewerToolStripButton"
        Me.GViewerToolStripButton.ToolTipText = "GViewer"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'LoadToolStripButton
        '
        Me.LoadToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LoadToolStripButton.Image = CType(resources.GetObject("LoadToolStripButton.Image"), System.Drawing.Image)
        Me.LoadToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LoadToolStripButton.Name = "LoadToolStripButton"
        Me.LoadToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.LoadToolStripButton.Text = "LoadToolStripButton"
        Me.LoadToolStripButton.ToolTipText = "Load"
        '
        'HintsToolStripButton
        '
        Me.HintsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HintsToolStripButton.Image = CType(resources.GetObject("HintsToolStripButton.Image"), System.Drawing.Image)
        Me.HintsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HintsToolStripButton.Name = "HintsToolStripButton"
        Me.HintsToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HintsToolStripButton.Text = "HintsToolStripButton"
        Me.HintsToolStripButton.ToolTipText = "Hints"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "New(&N)"
        Me.NewToolStripButton.ToolTipText = "New(Ctrl+N)"
        '
        'RunToolStripButton
        '
        Me.RunToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RunToolStripButton.Image = CType(resources.GetObject("RunToolStripButton.Image"), System.Drawing.Image)
        Me.RunToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RunToolStripButton.Name = "RunToolStripButton"
        Me.RunToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.RunToolStripButton.Text = "RunToolStripButton"
        Me.RunToolStripButton.ToolTipText = "Run(F5)"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'FindToolStripButton
        '
        Me.FindToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FindToolStripButton.Image = CType(resources.GetObject("FindToolStripButton.Image"), System.Drawing.Image)
        Me.FindToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FindToolStripButton.Name = "FindToolStripButton"
        Me.FindToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FindToolStripButton.Text = "FindToolStripButton"
        Me.FindToolStripButton.ToolTipText = "Find(Ctrl+F)"
        '
        'TopToolStripButton
        '
        Me.TopToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TopToolStripButton.Image = CType(resources.GetObject("TopToolStripButton.Image"), System.Drawing.Image)
        Me.TopToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TopToolStripButton.Name = "TopToolStripButton"
        Me.TopToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.TopToolStripButton.Text = "TopToolStripButton"
        Me.TopToolStripButton.ToolTipText = "Top(Ctrl+T)"
        '
        'BottomToolStripButton
        '
        Me.BottomToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BottomToolStripButton.Image = CType(resources.GetObject("BottomToolStripButton.Image"), System.Drawing.Image)
        Me.BottomToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BottomToolStripButton.Name = "BottomToolStripButton"
        Me.BottomToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.BottomToolStripButton.Text = "BottomToolStripButton"
        Me.BottomToolStripButton.ToolTipText = "Bottom(Ctrl+B)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Help"
        Me.HelpToolStripButton.ToolTipText = "Help(F1)"
        '
        'AboutToolStripButton
        '
        Me.AboutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AboutToolStripButton.Image = CType(resources.GetObject("AboutToolStripButton.Image"), System.Drawing.Image)
        Me.AboutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AboutToolStripButton.Name = "AboutToolStripButton"
        Me.AboutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.AboutToolStripButton.Text = "AboutToolStripButton"
        Me.AboutToolStripButton.ToolTipText = "About"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'ExitToolStripButton
        '
        Me.ExitToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExitToolStripButton.Image = CType(resources.GetObject("ExitToolStripButton.Image"), System.Drawing.Image)
        Me.ExitToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExitToolStripButton.Name = "ExitToolStripButton"
        Me.ExitToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ExitToolStripButton.Text = "ExitToolStripButton"
        Me.ExitToolStripButton.ToolTipText = "Exit(Ctrl+Q)"
        '
        'NPlaceToolStripButton
        '
        Me.NPlaceToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NPlaceToolStripButton.Image = CType(resources.GetObject("NPlaceToolStripButton.Image"), System.Drawing.Image)
        Me.NPlaceToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NPlaceToolStripButton.Name = "NPlaceToolStripButton"
        Me.NPlaceToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NPlaceToolStripButton.Text = "NPlaceToolStripButton"
        Me.NPlaceToolStripButton.ToolTipText = "Number Place"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Open(&O)"
        Me.OpenToolStripButton.ToolTipText = "Open(Ctrl+O)"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Save(&S)"
        Me.SaveToolStripButton.ToolTipText = "Save(Ctrl+S)"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 23)
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Button79)
        Me.GroupBox1.Controls.Add(Me.Button42)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button80)
        Me.GroupBox1.Controls.Add(Me.Button41)
        Me.GroupBox1.Controls.Add(Me.Button20)
        Me.GroupBox1.Controls.Add(Me.Button81)
        Me.GroupBox1.Controls.Add(Me.Button19)
        Me.GroupBox1.Controls.Add(Me.Button40)
        Me.GroupBox1.Controls.Add(Me.Button55)
        Me.GroupBox1.Controls.Add(Me.Button21)
        Me.GroupBox1.Controls.Add(Me.Button82)
        Me.GroupBox1.Controls.Add(Me.Button18)
        Me.GroupBox1.Controls.Add(Me.Button43)
        Me.GroupBox1.Controls.Add(Me.Button83)
        Me.GroupBox1.Controls.Add(Me.Button39)
        Me.GroupBox1.Controls.Add(Me.Button44)
        Me.GroupBox1.Controls.Add(Me.Button22)
        Me.GroupBox1.Controls.Add(Me.Button84)
        Me.GroupBox1.Controls.Add(Me.Button17)
        Me.GroupBox1.Controls.Add(Me.Button45)
        Me.GroupBox1.Controls.Add(Me.Button38)
        Me.GroupBox1.Controls.Add(Me.Button85)
        Me.GroupBox1.Controls.Add(Me.Button23)
        Me.GroupBox1.Controls.Add(Me.Button46)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button86)
        Me.GroupBox1.Controls.Add(Me.Button16)
        Me.GroupBox1.Controls.Add(Me.Button47)
        Me.GroupBox1.Controls.Add(Me.Button37)
        Me.GroupBox1.Controls.Add(Me.Button87)
        Me.GroupBox1.Controls.Add(Me.Button24)
        Me.GroupBox1.Controls.Add(Me.Button48)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.Button88)
        Me.GroupBox1.Controls.Add(Me.Button15)
        Me.GroupBox1.Controls.Add(Me.Button49)
        Me.GroupBox1.Controls.Add(Me.Button36)
        Me.GroupBox1.Controls.Add(Me.Button89)
        Me.GroupBox1.Controls.Add(Me.Button25)
        Me.GroupBox1.Controls.Add(Me.Button50)
        Me.GroupBox1.Controls.Add(Me.Button14)
        Me.GroupBox1.Controls.Add(Me.Button90)
        Me.GroupBox1.Controls.Add(Me.Button26)
        Me.GroupBox1.Controls.Add(Me.Button51)
        Me.GroupBox1.Controls.Add(Me.Button35)
        Me.GroupBox1.Controls.Add(Me.Button67)
        Me.GroupBox1.Controls.Add(Me.Button27)
        Me.GroupBox1.Controls.Add(Me.Button52)
        Me.GroupBox1.Controls.Add(Me.Button28)
        Me.GroupBox1.Controls.Add(Me.Button68)
        Me.GroupBox1.Controls.Add(Me.Button29)
        Me.GroupBox1.Controls.Add(Me.Button53)
        Me.GroupBox1.Controls.Add(Me.Button34)
        Me.GroupBox1.Controls.Add(Me.Button69)
        Me.GroupBox1.Controls.Add(Me.Button30)
        Me.GroupBox1.Controls.Add(Me.Button54)
        Me.GroupBox1.Controls.Add(Me.Button31)
        Me.GroupBox1.Controls.Add(Me.Button70)
        Me.GroupBox1.Controls.Add(Me.Button32)
        Me.GroupBox1.Controls.Add(Me.Button56)
        Me.GroupBox1.Controls.Add(Me.Button33)
        Me.GroupBox1.Controls.Add(Me.Button71)
        Me.GroupBox1.Controls.Add(Me.Button57)
        Me.GroupBox1.Controls.Add(Me.Button58)
        Me.GroupBox1.Controls.Add(Me.Button59)
        Me.GroupBox1.Controls.Add(Me.Button72)
        Me.GroupBox1.Controls.Add(Me.Button60)
        Me.GroupBox1.Controls.Add(Me.Button61)
        Me.GroupBox1.Controls.Add(Me.Button62)
        Me.GroupBox1.Controls.Add(Me.Button73)
        Me.GroupBox1.Controls.Add(Me.Button63)
        Me.GroupBox1.Controls.Add(Me.Button64)
        Me.GroupBox1.Controls.Add(Me.Button65)
        Me.GroupBox1.Controls.Add(Me.Button74)
        Me.GroupBox1.Controls.Add(Me.Button66)
        Me.GroupBox1.Controls.Add(Me.Button75)
        Me.GroupBox1.Controls.Add(Me.Button76)
        Me.GroupBox1.Controls.Add(Me.Button77)
        Me.GroupBox1.Controls.Add(Me.Button78)
        Me.GroupBox1.Controls.Add(Me.Button91)
        Me.GroupBox1.Controls.Add(Me.Button92)
        Me.GroupBox1.Controls.Add(Me.Button93)
        Me.GroupBox1.Controls.Add(Me.Button94)
        Me.GroupBox1.Controls.Add(Me.Button95)
        Me.GroupBox1.Controls.Add(Me.Button96)
        Me.GroupBox1.Controls.Add(Me.Button97)
        Me.GroupBox1.Controls.Add(Me.Button98)
        Me.GroupBox1.Controls.Add(Me.Button99)
        Me.GroupBox1.Controls.Add(Me.Button100)
        Me.GroupBox1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 312)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(608, 118)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'Button79
        '
        Me.Button79.Location = New System.Drawing.Point(312, 88)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(24, 23)
        Me.Button79.TabIndex = 72
        Me.Button79.Text = "Button79"
        Me.Button79.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(272, 88)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(24, 23)
        Me.Button42.TabIndex = 35
        Me.Button42.Text = "Button42"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(56, 16)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(48, 24)
        Me.Button11.TabIndex = 85
        Me.Button11.Text = "Button11"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button80
        '
        Me.Button80.Location = New System.Drawing.Point(336, 88)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(24, 23)
        Me.Button80.TabIndex = 73
        Me.Button80.Text = "Button80"
        Me.Button80.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(248, 88)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(24, 23)
        Me.Button41.TabIndex = 34
        Me.Button41.Text = "Button41"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(32, 64)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(24, 23)
        Me.Button20.TabIndex = 13
        Me.Button20.Text = "Button20"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button81
        '
        Me.Button81.Location = New System.Drawing.Point(360, 88)
        Me.Button81.Name = "Button81"
        Me.Button81.Size = New System.Drawing.Size(24, 23)
        Me.Button81.TabIndex = 74
        Me.Button81.Text = "Button81"
        Me.Button81.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(8, 64)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(24, 23)
        Me.Button19.TabIndex = 12
        Me.Button19.Text = "Button19"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(224, 88)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(24, 23)
        Me.Button40.TabIndex = 33
        Me.Button40.Text = "Button40"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.Location = New System.Drawing.Point(312, 40)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(24, 23)
        Me.Button55.TabIndex = 48
        Me.Button55.Text = "Button55"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(56, 64)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(24, 23)
        Me.Button21.TabIndex = 14
        Me.Button21.Text = "Button21"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button82
        '
        Me.Button82.Location = New System.Drawing.Point(384, 88)
        Me.Button82.Name = "Button82"
        Me.Button82.Size = New System.Drawing.Size(24, 23)
        Me.Button82.TabIndex = 75
        Me.Button82.Text = "Button82"
        Me.Button82.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(272, 40)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(24, 23)
        Me.Button18.TabIndex = 11
        Me.Button18.Text = "Button18"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(312, 16)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(24, 23)
        Me.Button43.TabIndex = 36
        Me.Button43.Text = "Button43"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button83
        '
        Me.Button83.Location = New System.Drawing.Point(408, 88)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(24, 23)
        Me.Button83.TabIndex = 76
        Me.Button83.Text = "Button83"
        Me.Button83.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(200, 88)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(24, 23)
        Me.Button39.TabIndex = 32
        Me.Button39.Text = "Button39"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(336, 16)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(24, 23)
        Me.Button44.TabIndex = 37
        Me.Button44.Text = "Button44"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(80, 64)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(24, 23)
        Me.Button22.TabIndex = 15
        Me.Button22.Text = "Button22"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button84
        '
        Me.Button84.Location = New System.Drawing.Point(432, 88)
        Me.Button84.Name = "Button84"
        Me.Button84.Size = New System.Drawing.Size(24, 23)
        Me.Button84.TabIndex = 77
        Me.Button84.Text = "Button84"
        Me.Button84.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(248, 40)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(24, 23)
        Me.Button17.TabIndex = 10
        Me.Button17.Text = "Button17"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(360, 16)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(24, 23)
        Me.Button45.TabIndex = 38
        Me.Button45.Text = "Button45"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(176, 88)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(24, 23)
        Me.Button38.TabIndex = 31
        Me.Button38.Text = "Button38"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button85
        '
        Me.Button85.Location = New System.Drawing.Point(456, 88)
        Me.Button85.Name = "Button85"
        Me.Button85.Size = New System.Drawing.Size(24, 23)
        Me.Button85.TabIndex = 78
        Me.Button85.Text = "Button85"
        Me.Button85.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(104, 64)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(24, 23)
        Me.Button23.TabIndex = 16
        Me.Button23.Text = "Button23"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(384, 16)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(24, 23)
        Me.Button46.TabIndex = 39
        Me.Button46.Text = "Button46"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(8, 16)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(48, 24)
        Me.Button12.TabIndex = 84
        Me.Button12.Text = "Button12"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button86
        '
        Me.Button86.Location = New System.Drawing.Point(480, 88)
        Me.Button86.Name = "Button86"
        Me.Button86.Size = New System.Drawing.Size(24, 23)
        Me.Button86.TabIndex = 79
        Me.Button86.Text = "Button86"
        Me.Button86.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(224, 40)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(24, 23)
        Me.Button16.TabIndex = 9
        Me.Button16.Text = "Button16"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(408, 16)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(24, 23)
        Me.Button47.TabIndex = 40
        Me.Button47.Text = "Button47"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(152, 88)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(24, 23)
        Me.Button37.TabIndex = 30
        Me.Button37.Text = "Button37"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button87
        '
        Me.Button87.Location = New System.Drawing.Point(504, 88)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(24, 23)
        Me.Button87.TabIndex = 80
        Me.Button87.Text = "Button87"
        Me.Button87.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(128, 64)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(24, 23)
        Me.Button24.TabIndex = 17
        Me.Button24.Text = "Button24"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Location = New System.Drawing.Point(432, 16)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(24, 23)
        Me.Button48.TabIndex = 41
        Me.Button48.Text = "Button48"
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(104, 16)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(48, 24)
        Me.Button13.TabIndex = 86
        Me.Button13.Text = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button88
        '
        Me.Button88.Location = New System.Drawing.Point(528, 88)
        Me.Button88.Name = "Button88"
        Me.Button88.Size = New System.Drawing.Size(24, 23)
        Me.Button88.TabIndex = 81
        Me.Button88.Text = "Button88"
        Me.Button88.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(200, 40)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(24, 23)
        Me.Button15.TabIndex = 8
        Me.Button15.Text = "Button15"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Location = New System.Drawing.Point(456, 16)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(24, 23)
        Me.Button49.TabIndex = 42
        Me.Button49.Text = "Button49"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(128, 88)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(24, 23)
        Me.Button36.TabIndex = 29
        Me.Button36.Text = "Button36"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button89
        '
        Me.Button89.Location = New System.Drawing.Point(552, 88)
        Me.Button89.Name = "Button89"
        Me.Button89.Size = New System.Drawing.Size(24, 23)
        Me.Button89.TabIndex = 82
        Me.Button89.Text = "Button89"
        Me.Button89.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(152, 64)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(24, 23)
        Me.Button25.TabIndex = 18
        Me.Button25.Text = "Button25"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(480, 16)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(24, 23)
        Me.Button50.TabIndex = 43
        Me.Button50.Text = "Button50"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(152, 16)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(48, 24)
        Me.Button14.TabIndex = 87
        Me.Button14.Text = "Button14"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button90
        '
        Me.Button90.Location = New System.Drawing.Point(576, 88)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(24, 23)
        Me.Button90.TabIndex = 83
        Me.Button90.Text = "Button90"
        Me.Button90.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(176, 40)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(24, 23)
        Me.Button26.TabIndex = 7
        Me.Button26.Text = "Button26"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(504, 16)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(24, 23)
        Me.Button51.TabIndex = 44
        Me.Button51.Text = "Button51"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(104, 88)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(24, 23)
        Me.Button35.TabIndex = 28
        Me.Button35.Text = "Button35"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Location = New System.Drawing.Point(312, 64)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(24, 23)
        Me.Button67.TabIndex = 60
        Me.Button67.Text = "Button67"
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(176, 64)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(24, 23)
        Me.Button27.TabIndex = 19
        Me.Button27.Text = "Button27"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Location = New System.Drawing.Point(528, 16)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(24, 23)
        Me.Button52.TabIndex = 45
        Me.Button52.Text = "Button52"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button28.Location = New System.Drawing.Point(200, 16)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(48, 24)
        Me.Button28.TabIndex = 88
        Me.Button28.Text = "Button28"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button68
        '
        Me.Button68.Location = New System.Drawing.Point(336, 64)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(24, 23)
        Me.Button68.TabIndex = 61
        Me.Button68.Text = "Button68"
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(152, 40)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(24, 23)
        Me.Button29.TabIndex = 6
        Me.Button29.Text = "Button29"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Location = New System.Drawing.Point(552, 16)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(24, 23)
        Me.Button53.TabIndex = 46
        Me.Button53.Text = "Button53"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(80, 88)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(24, 23)
        Me.Button34.TabIndex = 27
        Me.Button34.Text = "Button34"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button69
        '
        Me.Button69.Location = New System.Drawing.Point(360, 64)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(24, 23)
        Me.Button69.TabIndex = 62
        Me.Button69.Text = "Button69"
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(200, 64)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(24, 23)
        Me.Button30.TabIndex = 20
        Me.Button30.Text = "Button30"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(576, 16)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(24, 23)
        Me.Button54.TabIndex = 47
        Me.Button54.Text = "Button54"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button31.Location = New System.Drawing.Point(248, 16)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(48, 24)
        Me.Button31.TabIndex = 89
        Me.Button31.Text = "Button31"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button70
        '
        Me.Button70.Location = New System.Drawing.Point(384, 64)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(24, 23)
        Me.Button70.TabIndex = 63
        Me.Button70.Text = "Button70"
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(128, 40)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(24, 23)
        Me.Button32.TabIndex = 5
        Me.Button32.Text = "Button32"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Location = New System.Drawing.Point(336, 40)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(24, 23)
        Me.Button56.TabIndex = 49
        Me.Button56.Text = "Button56"
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(56, 88)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(24, 23)
        Me.Button33.TabIndex = 26
        Me.Button33.Text = "Button33"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button71
        '
        Me.Button71.Location = New System.Drawing.Point(408, 64)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(24, 23)
        Me.Button71.TabIndex = 64
        Me.Button71.Text = "Button71"
        Me.Button71.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Location = New System.Drawing.Point(224, 64)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(24, 23)
        Me.Button57.TabIndex = 21
        Me.Button57.Text = "Button57"
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button58
        '
        Me.Button58.Location = New System.Drawing.Point(360, 40)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(24, 23)
        Me.Button58.TabIndex = 50
        Me.Button58.Text = "Button58"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button59
        '
        Me.Button59.Location = New System.Drawing.Point(8, 40)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(24, 24)
        Me.Button59.TabIndex = 0
        Me.Button59.Text = "Button59"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button72
        '
        Me.Button72.Location = New System.Drawing.Point(432, 64)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(24, 23)
        Me.Button72.TabIndex = 65
        Me.Button72.Text = "Button72"
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.Location = New System.Drawing.Point(104, 40)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(24, 23)
        Me.Button60.TabIndex = 4
        Me.Button60.Text = "Button60"
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Location = New System.Drawing.Point(384, 40)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(24, 23)
        Me.Button61.TabIndex = 51
        Me.Button61.Text = "Button61"
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Location = New System.Drawing.Point(32, 88)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(24, 23)
        Me.Button62.TabIndex = 25
        Me.Button62.Text = "Button62"
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Button73
        '
        Me.Button73.Location = New System.Drawing.Point(456, 64)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(24, 23)
        Me.Button73.TabIndex = 66
        Me.Button73.Text = "Button73"
        Me.Button73.UseVisualStyleBackColor = True
        '
        'Button63
        '
        Me.Button63.Location = New System.Drawing.Point(248, 64)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(24, 23)
        Me.Button63.TabIndex = 22
        Me.Button63.Text = "Button63"
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Location = New System.Drawing.Point(408, 40)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(24, 23)
        Me.Button64.TabIndex = 52
        Me.Button64.Text = "Button64"
        Me.Button64.UseVisualStyleBackColor = True
        '
        'Button65
        '
        Me.Button65.Location = New System.Drawing.Point(32, 40)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(24, 23)
        Me.Button65.TabIndex = 1
        Me.Button65.Text = "Button65"
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button74
        '
        Me.Button74.Location = New System.Drawing.Point(480, 64)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(24, 23)
        Me.Button74.TabIndex = 67
        Me.Button74.Text = "Button74"
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Button66
        '
        Me.Button66.Location = New System.Drawing.Point(80, 40)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(24, 23)
        Me.Button66.TabIndex = 3
        Me.Button66.Text = "Button66"
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Button75
        '
        Me.Button75.Location = New System.Drawing.Point(432, 40)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(24, 23)
        Me.Button75.TabIndex = 53
        Me.Button75.Text = "Button75"
        Me.Button75.UseVisualStyleBackColor = True
        '
        'Button76
        '
        Me.Button76.Location = New System.Drawing.Point(8, 88)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(24, 23)
        Me.Button76.TabIndex = 24
        Me.Button76.Text = "Button76"
        Me.Button76.UseVisualStyleBackColor = True
        '
        'Button77
        '
        Me.Button77.Location = New System.Drawing.Point(504, 64)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(24, 23)
        Me.Button77.TabIndex = 68
        Me.Button77.Text = "Button77"
        Me.Button77.UseVisualStyleBackColor = True
        '
        'Button78
        '
        Me.Button78.Location = New System.Drawing.Point(272, 64)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(24, 23)
        Me.Button78.TabIndex = 23
        Me.Button78.Text = "Button78"
        Me.Button78.UseVisualStyleBackColor = True
        '
        'Button91
        '
        Me.Button91.Location = New System.Drawing.Point(456, 40)
        Me.Button91.Name = "Button91"
        Me.Button91.Size = New System.Drawing.Size(24, 23)
        Me.Button91.TabIndex = 54
        Me.Button91.Text = "Button91"
        Me.Button91.UseVisualStyleBackColor = True
        '
        'Button92
        '
        Me.Button92.Location = New System.Drawing.Point(56, 40)
        Me.Button92.Name = "Button92"
        Me.Button92.Size = New System.Drawing.Size(24, 23)
        Me.Button92.TabIndex = 2
        Me.Button92.Text = "Button92"
        Me.Button92.UseVisualStyleBackColor = True
        '
        'Button93
        '
        Me.Button93.Location = New System.Drawing.Point(528, 64)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(24, 23)
        Me.Button93.TabIndex = 69
        Me.Button93.Text = "Button93"
        Me.Button93.UseVisualStyleBackColor = True
        '
        'Button94
        '
        Me.Button94.Location = New System.Drawing.Point(552, 40)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(24, 23)
        Me.Button94.TabIndex = 58
        Me.Button94.Text = "Button94"
        Me.Button94.UseVisualStyleBackColor = True
        '
        'Button95
        '
        Me.Button95.Location = New System.Drawing.Point(480, 40)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(24, 23)
        Me.Button95.TabIndex = 55
        Me.Button95.Text = "Button95"
        Me.Button95.UseVisualStyleBackColor = True
        '
        'Button96
        '
        Me.Button96.Location = New System.Drawing.Point(576, 40)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(24, 23)
        Me.Button96.TabIndex = 59
        Me.Button96.Text = "Button96"
        Me.Button96.UseVisualStyleBackColor = True
        '
        'Button97
        '
        Me.Button97.Location = New System.Drawing.Point(552, 64)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(24, 23)
        Me.Button97.TabIndex = 70
        Me.Button97.Text = "Button97"
        Me.Button97.UseVisualStyleBackColor = True
        '
        'Button98
        '
        Me.Button98.Location = New System.Drawing.Point(528, 40)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(24, 23)
        Me.Button98.TabIndex = 57
        Me.Button98.Text = "Button98"
        Me.Button98.UseVisualStyleBackColor = True
        '
        'Button99
        '
        Me.Button99.Location = New System.Drawing.Point(504, 40)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(24, 23)
        Me.Button99.TabIndex = 56
        Me.Button99.Text = "Button99"
        Me.Button99.UseVisualStyleBackColor = True
        '
        'Button100
        '
        Me.Button100.Location = New System.Drawing.Point(576, 64)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(24, 23)
        Me.Button100.TabIndex = 71
        Me.Button100.Text = "Button100"
        Me.Button100.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 442)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(300, 200)
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "EvalCalc"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
