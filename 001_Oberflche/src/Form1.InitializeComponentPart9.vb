Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        '
        'AW_Prozessanschluss
        '
        Me.AW_Prozessanschluss.AccessibleDescription = resources.GetString("AW_Prozessanschluss.AccessibleDescription")
        Me.AW_Prozessanschluss.AccessibleName = resources.GetString("AW_Prozessanschluss.AccessibleName")
        Me.AW_Prozessanschluss.Anchor = CType(resources.GetObject("AW_Prozessanschluss.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AW_Prozessanschluss.BackgroundImage = CType(resources.GetObject("AW_Prozessanschluss.BackgroundImage"), System.Drawing.Image)
        Me.AW_Prozessanschluss.Dock = CType(resources.GetObject("AW_Prozessanschluss.Dock"), System.Windows.Forms.DockStyle)
        Me.AW_Prozessanschluss.Enabled = CType(resources.GetObject("AW_Prozessanschluss.Enabled"), Boolean)
        Me.AW_Prozessanschluss.Font = CType(resources.GetObject("AW_Prozessanschluss.Font"), System.Drawing.Font)
        Me.AW_Prozessanschluss.ImeMode = CType(resources.GetObject("AW_Prozessanschluss.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AW_Prozessanschluss.IntegralHeight = CType(resources.GetObject("AW_Prozessanschluss.IntegralHeight"), Boolean)
        Me.AW_Prozessanschluss.ItemHeight = CType(resources.GetObject("AW_Prozessanschluss.ItemHeight"), Integer)
        Me.AW_Prozessanschluss.Location = CType(resources.GetObject("AW_Prozessanschluss.Location"), System.Drawing.Point)
        Me.AW_Prozessanschluss.MaxDropDownItems = CType(resources.GetObject("AW_Prozessanschluss.MaxDropDownItems"), Integer)
        Me.AW_Prozessanschluss.MaxLength = CType(resources.GetObject("AW_Prozessanschluss.MaxLength"), Integer)
        Me.AW_Prozessanschluss.Name = "AW_Prozessanschluss"
        Me.AW_Prozessanschluss.RightToLeft = CType(resources.GetObject("AW_Prozessanschluss.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AW_Prozessanschluss.Size = CType(resources.GetObject("AW_Prozessanschluss.Size"), System.Drawing.Size)
        Me.AW_Prozessanschluss.TabIndex = CType(resources.GetObject("AW_Prozessanschluss.TabIndex"), Integer)
        Me.AW_Prozessanschluss.Text = resources.GetString("AW_Prozessanschluss.Text")
        Me.ToolTip1.SetToolTip(Me.AW_Prozessanschluss, resources.GetString("AW_Prozessanschluss.ToolTip"))
        Me.AW_Prozessanschluss.Visible = CType(resources.GetObject("AW_Prozessanschluss.Visible"), Boolean)
        '
        'AW_Nennweite
        '
        Me.AW_Nennweite.AccessibleDescription = resources.GetString("AW_Nennweite.AccessibleDescription")
        Me.AW_Nennweite.AccessibleName = resources.GetString("AW_Nennweite.AccessibleName")
        Me.AW_Nennweite.Anchor = CType(resources.GetObject("AW_Nennweite.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AW_Nennweite.BackgroundImage = CType(resources.GetObject("AW_Nennweite.BackgroundImage"), System.Drawing.Image)
        Me.AW_Nennweite.Dock = CType(resources.GetObject("AW_Nennweite.Dock"), System.Windows.Forms.DockStyle)
        Me.AW_Nennweite.Enabled = CType(resources.GetObject("AW_Nennweite.Enabled"), Boolean)
        Me.AW_Nennweite.Font = CType(resources.GetObject("AW_Nennweite.Font"), System.Drawing.Font)
        Me.AW_Nennweite.ImeMode = CType(resources.GetObject("AW_Nennweite.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AW_Nennweite.IntegralHeight = CType(resources.GetObject("AW_Nennweite.IntegralHeight"), Boolean)
        Me.AW_Nennweite.ItemHeight = CType(resources.GetObject("AW_Nennweite.ItemHeight"), Integer)
        Me.AW_Nennweite.Location = CType(resources.GetObject("AW_Nennweite.Location"), System.Drawing.Point)
        Me.AW_Nennweite.MaxDropDownItems = CType(resources.GetObject("AW_Nennweite.MaxDropDownItems"), Integer)
        Me.AW_Nennweite.MaxLength = CType(resources.GetObject("AW_Nennweite.MaxLength"), Integer)
        Me.AW_Nennweite.Name = "AW_Nennweite"
        Me.AW_Nennweite.RightToLeft = CType(resources.GetObject("AW_Nennweite.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AW_Nennweite.Size = CType(resources.GetObject("AW_Nennweite.Size"), System.Drawing.Size)
        Me.AW_Nennweite.TabIndex = CType(resources.GetObject("AW_Nennweite.TabIndex"), Integer)
        Me.AW_Nennweite.Text = resources.GetString("AW_Nennweite.Text")
        Me.ToolTip1.SetToolTip(Me.AW_Nennweite, resources.GetString("AW_Nennweite.ToolTip"))
        Me.AW_Nennweite.Visible = CType(resources.GetObject("AW_Nennweite.Visible"), Boolean)
        '
        'AWL_Style
        '
        Me.AWL_Style.AccessibleDescription = resources.GetString("AWL_Style.AccessibleDescription")
        Me.AWL_Style.AccessibleName = resources.GetString("AWL_Style.AccessibleName")
        Me.AWL_Style.Anchor = CType(resources.GetObject("AWL_Style.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AWL_Style.AutoSize = CType(resources.GetObject("AWL_Style.AutoSize"), Boolean)
        Me.AWL_Style.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AWL_Style.Dock = CType(resources.GetObject("AWL_Style.Dock"), System.Windows.Forms.DockStyle)
        Me.AWL_Style.Enabled = CType(resources.GetObject("AWL_Style.Enabled"), Boolean)
        Me.AWL_Style.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AWL_Style.Font = CType(resources.GetObject("AWL_Style.Font"), System.Drawing.Font)
        Me.AWL_Style.Image = CType(resources.GetObject("AWL_Style.Image"), System.Drawing.Image)
        Me.AWL_Style.ImageAlign = CType(resources.GetObject("AWL_Style.ImageAlign"), System.Drawing.ContentAlignment)
        Me.AWL_Style.ImageIndex = CType(resources.GetObject("AWL_Style.ImageIndex"), Integer)
        Me.AWL_Style.ImeMode = CType(resources.GetObject("AWL_Style.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AWL_Style.Location = CType(resources.GetObject("AWL_Style.Location"), System.Drawing.Point)
        Me.AWL_Style.Name = "AWL_Style"
        Me.AWL_Style.RightToLeft = CType(resources.GetObject("AWL_Style.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AWL_Style.Size = CType(resources.GetObject("AWL_Style.Size"), System.Drawing.Size)
        Me.AWL_Style.TabIndex = CType(resources.GetObject("AWL_Style.TabIndex"), Integer)
        Me.AWL_Style.Text = resources.GetString("AWL_Style.Text")
        Me.AWL_Style.TextAlign = CType(resources.GetObject("AWL_Style.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.AWL_Style, resources.GetString("AWL_Style.ToolTip"))
        Me.AWL_Style.Visible = CType(resources.GetObject("AWL_Style.Visible"), Boolean)
        '
        'AW_STyle
        '
        Me.AW_STyle.AccessibleDescription = resources.GetString("AW_STyle.AccessibleDescription")
        Me.AW_STyle.AccessibleName = resources.GetString("AW_STyle.AccessibleName")
        Me.AW_STyle.Anchor = CType(resources.GetObject("AW_STyle.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.AW_STyle.BackgroundImage = CType(resources.GetObject("AW_STyle.BackgroundImage"), System.Drawing.Image)
        Me.AW_STyle.Dock = CType(resources.GetObject("AW_STyle.Dock"), System.Windows.Forms.DockStyle)
        Me.AW_STyle.Enabled = CType(resources.GetObject("AW_STyle.Enabled"), Boolean)
        Me.AW_STyle.Font = CType(resources.GetObject("AW_STyle.Font"), System.Drawing.Font)
        Me.AW_STyle.ImeMode = CType(resources.GetObject("AW_STyle.ImeMode"), System.Windows.Forms.ImeMode)
        Me.AW_STyle.IntegralHeight = CType(resources.GetObject("AW_STyle.IntegralHeight"), Boolean)
        Me.AW_STyle.ItemHeight = CType(resources.GetObject("AW_STyle.ItemHeight"), Integer)
        Me.AW_STyle.Location = CType(resources.GetObject("AW_STyle.Location"), System.Drawing.Point)
        Me.AW_STyle.MaxDropDownItems = CType(resources.GetObject("AW_STyle.MaxDropDownItems"), Integer)
        Me.AW_STyle.MaxLength = CType(resources.GetObject("AW_STyle.MaxLength"), Integer)
        Me.AW_STyle.Name = "AW_STyle"
        Me.AW_STyle.RightToLeft = CType(resources.GetObject("AW_STyle.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.AW_STyle.Size = CType(resources.GetObject("AW_STyle.Size"), System.Drawing.Size)
        Me.AW_STyle.TabIndex = CType(resources.GetObject("AW_STyle.TabIndex"), Integer)
        Me.AW_STyle.Text = resources.GetString("AW_STyle.Text")
        Me.ToolTip1.SetToolTip(Me.AW_STyle, resources.GetString("AW_STyle.ToolTip"))
        Me.AW_STyle.Visible = CType(resources.GetObject("AW_STyle.Visible"), Boolean)
        '
        'Tab4
        '
        Me.Tab4.AccessibleDescription = resources.GetString("Tab4.AccessibleDescription")
        Me.Tab4.AccessibleName = resources.GetString("Tab4.AccessibleName")
        Me.Tab4.Anchor = CType(resources.GetObject("Tab4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tab4.AutoScroll = CType(resources.GetObject("Tab4.AutoScroll"), Boolean)
        Me.Tab4.AutoScrollMargin = CType(resources.GetObject("Tab4.AutoScrollMargin"), System.Drawing.Size)
        Me.Tab4.AutoScrollMinSize = CType(resources.GetObject("Tab4.AutoScrollMinSize"), System.Drawing.Size)
        Me.Tab4.BackgroundImage = CType(resources.GetObject("Tab4.BackgroundImage"), System.Drawing.Image)
        Me.Tab4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tab4.ContextMenu = Me.Ausgabe_menu
        Me.Tab4.Controls.Add(Me.Button13)
        Me.Tab4.Controls.Add(Me.k_haus)
        Me.Tab4.Controls.Add(Me.Button12)
        Me.Tab4.Controls.Add(Me.BT_save2)
        Me.Tab4.Controls.Add(Me.BT_SAP)
        Me.Tab4.Controls.Add(Me.BT_save)
        Me.Tab4.Controls.Add(Me.BT_Load)
        Me.Tab4.Controls.Add(Me.BT_Delete)
        Me.Tab4.Controls.Add(Me.L_suchname)
        Me.Tab4.Controls.Add(Me.T_Suchname)
        Me.Tab4.Controls.Add(Me.L_DBL_20mA_Einh)
        Me.Tab4.Controls.Add(Me.TB_DBL_20mA)
        Me.Tab4.Controls.Add(Me.L_DBL_20mA)
        Me.Tab4.Controls.Add(Me.BT_Preview)
        Me.Tab4.Controls.Add(Me.BT_Druck)
        Me.Tab4.Controls.Add(Me.TB_DBL_Bemerkung)
        Me.Tab4.Controls.Add(Me.TB_DBL_Z_Nummer)
        Me.Tab4.Controls.Add(Me.TB_DBL_opt_B0B1)
        Me.Tab4.Controls.Add(Me.TB_DBL_OPT_BG)
        Me.Tab4.Controls.Add(Me.TB_DBL_Optionen)
        Me.Tab4.Controls.Add(Me.TB_DBL_stück)
        Me.Tab4.Controls.Add(Me.tb_DBL_Pos)
        Me.Tab4.Controls.Add(Me.TB_DBL_Datenblatt)
        Me.Tab4.Controls.Add(Me.TB_DBL_Bearbeiter)
        Me.Tab4.Controls.Add(Me.L_DBL_Bemerkung)
        Me.Tab4.Controls.Add(Me.L_DBL_Z_Nummer)
        Me.Tab4.Controls.Add(Me.L_DBL_opt_B0B1)
        Me.Tab4.Controls.Add(Me.L_DBL_OPT_BG)
        Me.Tab4.Controls.Add(Me.L_DBL_Optionen)
        Me.Tab4.Controls.Add(Me.L_DBL_stück)
        Me.Tab4.Controls.Add(Me.L_DBL_Pos)
        Me.Tab4.Controls.Add(Me.L_DBL_Datenblatt)
        Me.Tab4.Controls.Add(Me.L_DBL_Bearbeiter)
        Me.Tab4.Controls.Add(Me.BT_XML)
        Me.Tab4.Controls.Add(Me.BT_Seite)
        Me.Tab4.Controls.Add(Me.B_Merker)
        Me.Tab4.Dock = CType(resources.GetObject("Tab4.Dock"), System.Windows.Forms.DockStyle)
        Me.Tab4.Enabled = CType(resources.GetObject("Tab4.Enabled"), Boolean)
        Me.Tab4.Font = CType(resources.GetObject("Tab4.Font"), System.Drawing.Font)
        Me.Tab4.ImageIndex = CType(resources.GetObject("Tab4.ImageIndex"), Integer)
        Me.Tab4.ImeMode = CType(resources.GetObject("Tab4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tab4.Location = CType(resources.GetObject("Tab4.Location"), System.Drawing.Point)
        Me.Tab4.Name = "Tab4"
        Me.Tab4.RightToLeft = CType(resources.GetObject("Tab4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tab4.Size = CType(resources.GetObject("Tab4.Size"), System.Drawing.Size)
        Me.Tab4.TabIndex = CType(resources.GetObject("Tab4.TabIndex"), Integer)
        Me.Tab4.Text = resources.GetString("Tab4.Text")
        Me.ToolTip1.SetToolTip(Me.Tab4, resources.GetString("Tab4.ToolTip"))
        Me.Tab4.ToolTipText = resources.GetString("Tab4.ToolTipText")
        Me.Tab4.Visible = CType(resources.GetObject("Tab4.Visible"), Boolean)
        '
        'Ausgabe_menu
        '
        Me.Ausgabe_menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem21, Me.MenuItem22})
        Me.Ausgabe_menu.RightToLeft = CType(resources.GetObject("Ausgabe_menu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'MenuItem21
        '
        Me.MenuItem21.Enabled = CType(resources.GetObject("MenuItem21.Enabled"), Boolean)
        Me.MenuItem21.Index = 0
        Me.MenuItem21.Shortcut = CType(resources.GetObject("MenuItem21.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem21.ShowShortcut = CType(resources.GetObject("MenuItem21.ShowShortcut"), Boolean)
        Me.MenuItem21.Text = resources.GetString("MenuItem21.Text")
        Me.MenuItem21.Visible = CType(resources.GetObject("MenuItem21.Visible"), Boolean)
        '
        'MenuItem22
        '
        Me.MenuItem22.Enabled = CType(resources.GetObject("MenuItem22.Enabled"), Boolean)
        Me.MenuItem22.Index = 1
        Me.MenuItem22.Shortcut = CType(resources.GetObject("MenuItem22.Shortcut"), System.Windows.Forms.Shortcut)
        Me.MenuItem22.ShowShortcut = CType(resources.GetObject("MenuItem22.ShowShortcut"), Boolean)
        Me.MenuItem22.Text = resources.GetString("MenuItem22.Text")
        Me.MenuItem22.Visible = CType(resources.GetObject("MenuItem22.Visible"), Boolean)
        '
        'Button13
        '
        Me.Button13.AccessibleDescription = resources.GetString("Button13.AccessibleDescription")
        Me.Button13.AccessibleName = resources.GetString("Button13.AccessibleName")
        Me.Button13.Anchor = CType(resources.GetObject("Button13.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button13.BackgroundImage = CType(resources.GetObject("Button13.BackgroundImage"), System.Drawing.Image)
        Me.Button13.Dock = CType(resources.GetObject("Button13.Dock"), System.Windows.Forms.DockStyle)
        Me.Button13.Enabled = CType(resources.GetObject("Button13.Enabled"), Boolean)
        Me.Button13.FlatStyle = CType(resources.GetObject("Button13.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button13.Font = CType(resources.GetObject("Button13.Font"), System.Drawing.Font)
        Me.Button13.Image = CType(resources.GetObject("Button13.Image"), System.Drawing.Image)
        Me.Button13.ImageAlign = CType(resources.GetObject("Button13.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button13.ImageIndex = CType(resources.GetObject("Button13.ImageIndex"), Integer)
        Me.Button13.ImeMode = CType(resources.GetObject("Button13.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button13.Location = CType(resources.GetObject("Button13.Location"), System.Drawing.Point)
        Me.Button13.Name = "Button13"
        Me.Button13.RightToLeft = CType(resources.GetObject("Button13.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button13.Size = CType(resources.GetObject("Button13.Size"), System.Drawing.Size)
        Me.Button13.TabIndex = CType(resources.GetObject("Button13.TabIndex"), Integer)
        Me.Button13.Text = resources.GetString("Button13.Text")
        Me.Button13.TextAlign = CType(resources.GetObject("Button13.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Button13, resources.GetString("Button13.ToolTip"))
        Me.Button13.Visible = CType(resources.GetObject("Button13.Visible"), Boolean)
        '
        'k_haus
        '
        Me.k_haus.AccessibleDescription = resources.GetString("k_haus.AccessibleDescription")
        Me.k_haus.AccessibleName = resources.GetString("k_haus.AccessibleName")
        Me.k_haus.Anchor = CType(resources.GetObject("k_haus.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.k_haus.BackgroundImage = CType(resources.GetObject("k_haus.BackgroundImage"), System.Drawing.Image)
        Me.k_haus.ContextMenu = Me.Ausgabe_menu
        Me.k_haus.Controls.Add(Me.Button16)
        Me.k_haus.Controls.Add(Me.KH_MSCODE2)
        Me.k_haus.Controls.Add(Me.Label19)
        Me.k_haus.Controls.Add(Me.Button11)
        Me.k_haus.Controls.Add(Me.Button10)
        Me.k_haus.Controls.Add(Me.KH_Bemerkung)
        Me.k_haus.Controls.Add(Me.Label17)
        Me.k_haus.Controls.Add(Me.KH_Suchfeld)
        Me.k_haus.Controls.Add(Me.Label16)
        Me.k_haus.Controls.Add(Me.KH_MSCODE1)
        Me.k_haus.Controls.Add(Me.Label15)
        Me.k_haus.Controls.Add(Me.KH_Serial)
        Me.k_haus.Controls.Add(Me.Label14)
        Me.k_haus.Controls.Add(Me.KH_ItemNr)
        Me.k_haus.Controls.Add(Me.Label13)
        Me.k_haus.Controls.Add(Me.KH_HartTagNr)
        Me.k_haus.Controls.Add(Me.Label12)
        Me.k_haus.Controls.Add(Me.KH_TAGNr)
        Me.k_haus.Controls.Add(Me.Label11)
        Me.k_haus.Controls.Add(Me.KH_uPos)
        Me.k_haus.Controls.Add(Me.Label10)
        Me.k_haus.Controls.Add(Me.KH_pos)
        Me.k_haus.Controls.Add(Me.Label9)
        Me.k_haus.Controls.Add(Me.KH_kom)
        Me.k_haus.Controls.Add(Me.Label6)
        Me.k_haus.Dock = CType(resources.GetObject("k_haus.Dock"), System.Windows.Forms.DockStyle)
        Me.k_haus.Enabled = CType(resources.GetObject("k_haus.Enabled"), Boolean)
        Me.k_haus.Font = CType(resources.GetObject("k_haus.Font"), System.Drawing.Font)
        Me.k_haus.ImeMode = CType(resources.GetObject("k_haus.ImeMode"), System.Windows.Forms.ImeMode)
        Me.k_haus.Location = CType(resources.GetObject("k_haus.Location"), System.Drawing.Point)
        Me.k_haus.Name = "k_haus"
        Me.k_haus.RightToLeft = CType(resources.GetObject("k_haus.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.k_haus.Size = CType(resources.GetObject("k_haus.Size"), System.Drawing.Size)
        Me.k_haus.TabIndex = CType(resources.GetObject("k_haus.TabIndex"), Integer)
        Me.k_haus.TabStop = False
        Me.k_haus.Text = resources.GetString("k_haus.Text")
        Me.ToolTip1.SetToolTip(Me.k_haus, resources.GetString("k_haus.ToolTip"))
        Me.k_haus.Visible = CType(resources.GetObject("k_haus.Visible"), Boolean)
        '
        'Button16
        '
        Me.Button16.AccessibleDescription = resources.GetString("Button16.AccessibleDescription")
        Me.Button16.AccessibleName = resources.GetString("Button16.AccessibleName")
        Me.Button16.Anchor = CType(resources.GetObject("Button16.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button16.BackgroundImage = CType(resources.GetObject("Button16.BackgroundImage"), System.Drawing.Image)
        Me.Button16.Dock = CType(resources.GetObject("Button16.Dock"), System.Windows.Forms.DockStyle)
        Me.Button16.Enabled = CType(resources.GetObject("Button16.Enabled"), Boolean)
        Me.Button16.FlatStyle = CType(resources.GetObject("Button16.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button16.Font = CType(resources.GetObject("Button16.Font"), System.Drawing.Font)
        Me.Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Me.Button16.ImageAlign = CType(resources.GetObject("Button16.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button16.ImageIndex = CType(resources.GetObject("Button16.ImageIndex"), Integer)
        Me.Button16.ImeMode = CType(resources.GetObject("Button16.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button16.Location = CType(resources.GetObject("Button16.Location"), System.Drawing.Point)
        Me.Button16.Name = "Button16"
        Me.Button16.RightToLeft = CType(resources.GetObject("Button16.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button16.Size = CType(resources.GetObject("Button16.Size"), System.Drawing.Size)
        Me.Button16.TabIndex = CType(resources.GetObject("Button16.TabIndex"), Integer)
        Me.Button16.Text = resources.GetString("Button16.Text")
        Me.Button16.TextAlign = CType(resources.GetObject("Button16.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Button16, resources.GetString("Button16.ToolTip"))
        Me.Button16.Visible = CType(resources.GetObject("Button16.Visible"), Boolean)
        '
        'KH_MSCODE2
        '
        Me.KH_MSCODE2.AccessibleDescription = resources.GetString("KH_MSCODE2.AccessibleDescription")
        Me.KH_MSCODE2.AccessibleName = resources.GetString("KH_MSCODE2.AccessibleName")
        Me.KH_MSCODE2.Anchor = CType(resources.GetObject("KH_MSCODE2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.KH_MSCODE2.AutoSize = CType(resources.GetObject("KH_MSCODE2.AutoSize"), Boolean)
        Me.KH_MSCODE2.BackgroundImage = CType(resources.GetObject("KH_MSCODE2.BackgroundImage"), System.Drawing.Image)
        Me.KH_MSCODE2.Dock = CType(resources.GetObject("KH_MSCODE2.Dock"), System.Windows.Forms.DockStyle)
        Me.KH_MSCODE2.Enabled = CType(resources.GetObject("KH_MSCODE2.Enabled"), Boolean)
        Me.KH_MSCODE2.Font = CType(resources.GetObject("KH_MSCODE2.Font"), System.Drawing.Font)
        Me.KH_MSCODE2.ImeMode = CType(resources.GetObject("KH_MSCODE2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KH_MSCODE2.Location = CType(resources.GetObject("KH_MSCODE2.Location"), System.Drawing.Point)
        Me.KH_MSCODE2.MaxLength = CType(resources.GetObject("KH_MSCODE2.MaxLength"), Integer)
        Me.KH_MSCODE2.Multiline = CType(resources.GetObject("KH_MSCODE2.Multiline"), Boolean)
        Me.KH_MSCODE2.Name = "KH_MSCODE2"
        Me.KH_MSCODE2.PasswordChar = CType(resources.GetObject("KH_MSCODE2.PasswordChar"), Char)
        Me.KH_MSCODE2.RightToLeft = CType(resources.GetObject("KH_MSCODE2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.KH_MSCODE2.ScrollBars = CType(resources.GetObject("KH_MSCODE2.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.KH_MSCODE2.Size = CType(resources.GetObject("KH_MSCODE2.Size"), System.Drawing.Size)
        Me.KH_MSCODE2.TabIndex = CType(resources.GetObject("KH_MSCODE2.TabIndex"), Integer)
        Me.KH_MSCODE2.Text = resources.GetString("KH_MSCODE2.Text")
        Me.KH_MSCODE2.TextAlign = CType(resources.GetObject("KH_MSCODE2.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.KH_MSCODE2, resources.GetString("KH_MSCODE2.ToolTip"))
        Me.KH_MSCODE2.Visible = CType(resources.GetObject("KH_MSCODE2.Visible"), Boolean)
        Me.KH_MSCODE2.WordWrap = CType(resources.GetObject("KH_MSCODE2.WordWrap"), Boolean)
        '
        'Label19
        '
        Me.Label19.AccessibleDescription = resources.GetString("Label19.AccessibleDescription")
        Me.Label19.AccessibleName = resources.GetString("Label19.AccessibleName")
        Me.Label19.Anchor = CType(resources.GetObject("Label19.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = CType(resources.GetObject("Label19.AutoSize"), Boolean)
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Dock = CType(resources.GetObject("Label19.Dock"), System.Windows.Forms.DockStyle)
        Me.Label19.Enabled = CType(resources.GetObject("Label19.Enabled"), Boolean)
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label19.Font = CType(resources.GetObject("Label19.Font"), System.Drawing.Font)
        Me.Label19.Image = CType(resources.GetObject("Label19.Image"), System.Drawing.Image)
        Me.Label19.ImageAlign = CType(resources.GetObject("Label19.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label19.ImageIndex = CType(resources.GetObject("Label19.ImageIndex"), Integer)
        Me.Label19.ImageList = Me.ImageDBL
        Me.Label19.ImeMode = CType(resources.GetObject("Label19.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label19.Location = CType(resources.GetObject("Label19.Location"), System.Drawing.Point)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = CType(resources.GetObject("Label19.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label19.Size = CType(resources.GetObject("Label19.Size"), System.Drawing.Size)
        Me.Label19.TabIndex = CType(resources.GetObject("Label19.TabIndex"), Integer)
        Me.Label19.Text = resources.GetString("Label19.Text")
        Me.Label19.TextAlign = CType(resources.GetObject("Label19.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Label19, resources.GetString("Label19.ToolTip"))
        Me.Label19.Visible = CType(resources.GetObject("Label19.Visible"), Boolean)
        '
        'ImageDBL
        '
        Me.ImageDBL.ImageSize = CType(resources.GetObject("ImageDBL.ImageSize"), System.Drawing.Size)
        Me.ImageDBL.ImageStream = CType(resources.GetObject("ImageDBL.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageDBL.TransparentColor = System.Drawing.Color.Transparent
        '
        'Button11
        '
        Me.Button11.AccessibleDescription = resources.GetString("Button11.AccessibleDescription")
        Me.Button11.AccessibleName = resources.GetString("Button11.AccessibleName")
        Me.Button11.Anchor = CType(resources.GetObject("Button11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button11.BackgroundImage = CType(resources.GetObject("Button11.BackgroundImage"), System.Drawing.Image)
        Me.Button11.Dock = CType(resources.GetObject("Button11.Dock"), System.Windows.Forms.DockStyle)
        Me.Button11.Enabled = CType(resources.GetObject("Button11.Enabled"), Boolean)
        Me.Button11.FlatStyle = CType(resources.GetObject("Button11.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button11.Font = CType(resources.GetObject("Button11.Font"), System.Drawing.Font)
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.ImageAlign = CType(resources.GetObject("Button11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button11.ImageIndex = CType(resources.GetObject("Button11.ImageIndex"), Integer)
        Me.Button11.ImeMode = CType(resources.GetObject("Button11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button11.Location = CType(resources.GetObject("Button11.Location"), System.Drawing.Point)
        Me.Button11.Name = "Button11"
        Me.Button11.RightToLeft = CType(resources.GetObject("Button11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button11.Size = CType(resources.GetObject("Button11.Size"), System.Drawing.Size)
        Me.Button11.TabIndex = CType(resources.GetObject("Button11.TabIndex"), Integer)
        Me.Button11.Text = resources.GetString("Button11.Text")
        Me.Button11.TextAlign = CType(resources.GetObject("Button11.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Button11, resources.GetString("Button11.ToolTip"))
        Me.Button11.Visible = CType(resources.GetObject("Button11.Visible"), Boolean)
        '
        'Button10
        '
        Me.Button10.AccessibleDescription = resources.GetString("Button10.AccessibleDescription")
        Me.Button10.AccessibleName = resources.GetString("Button10.AccessibleName")
        Me.Button10.Anchor = CType(resources.GetObject("Button10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button10.BackgroundImage = CType(resources.GetObject("Button10.BackgroundImage"), System.Drawing.Image)
        Me.Button10.Dock = CType(resources.GetObject("Button10.Dock"), System.Windows.Forms.DockStyle)
        Me.Button10.Enabled = CType(resources.GetObject("Button10.Enabled"), Boolean)
        Me.Button10.FlatStyle = CType(resources.GetObject("Button10.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button10.Font = CType(resources.GetObject("Button10.Font"), System.Drawing.Font)
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageAlign = CType(resources.GetObject("Button10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button10.ImageIndex = CType(resources.GetObject("Button10.ImageIndex"), Integer)
        Me.Button10.ImeMode = CType(resources.GetObject("Button10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button10.Location = CType(resources.GetObject("Button10.Location"), System.Drawing.Point)
        Me.Button10.Name = "Button10"
        Me.Button10.RightToLeft = CType(resources.GetObject("Button10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button10.Size = CType(resources.GetObject("Button10.Size"), System.Drawing.Size)
        Me.Button10.TabIndex = CType(resources.GetObject("Button10.TabIndex"), Integer)
        Me.Button10.Text = resources.GetString("Button10.Text")
        Me.Button10.TextAlign = CType(resources.GetObject("Button10.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Button10, resources.GetString("Button10.ToolTip"))
        Me.Button10.Visible = CType(resources.GetObject("Button10.Visible"), Boolean)
        '
        'KH_Bemerkung
        '
        Me.KH_Bemerkung.AccessibleDescription = resources.GetString("KH_Bemerkung.AccessibleDescription")
        Me.KH_Bemerkung.AccessibleName = resources.GetString("KH_Bemerkung.AccessibleName")
        Me.KH_Bemerkung.Anchor = CType(resources.GetObject("KH_Bemerkung.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.KH_Bemerkung.AutoSize = CType(resources.GetObject("KH_Bemerkung.AutoSize"), Boolean)
        Me.KH_Bemerkung.BackgroundImage = CType(resources.GetObject("KH_Bemerkung.BackgroundImage"), System.Drawing.Image)
        Me.KH_Bemerkung.Dock = CType(resources.GetObject("KH_Bemerkung.Dock"), System.Windows.Forms.DockStyle)
        Me.KH_Bemerkung.Enabled = CType(resources.GetObject("KH_Bemerkung.Enabled"), Boolean)
        Me.KH_Bemerkung.Font = CType(resources.GetObject("KH_Bemerkung.Font"), System.Drawing.Font)
        Me.KH_Bemerkung.ImeMode = CType(resources.GetObject("KH_Bemerkung.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KH_Bemerkung.Location = CType(resources.GetObject("KH_Bemerkung.Location"), System.Drawing.Point)
        Me.KH_Bemerkung.MaxLength = CType(resources.GetObject("KH_Bemerkung.MaxLength"), Integer)
        Me.KH_Bemerkung.Multiline = CType(resources.GetObject("KH_Bemerkung.Multiline"), Boolean)
        Me.KH_Bemerkung.Name = "KH_Bemerkung"
        Me.KH_Bemerkung.PasswordChar = CType(resources.GetObject("KH_Bemerkung.PasswordChar"), Char)
        Me.KH_Bemerkung.RightToLeft = CType(resources.GetObject("KH_Bemerkung.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.KH_Bemerkung.ScrollBars = CType(resources.GetObject("KH_Bemerkung.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.KH_Bemerkung.Size = CType(resources.GetObject("KH_Bemerkung.Size"), System.Drawing.Size)
        Me.KH_Bemerkung.TabIndex = CType(resources.GetObject("KH_Bemerkung.TabIndex"), Integer)
        Me.KH_Bemerkung.Text = resources.GetString("KH_Bemerkung.Text")
        Me.KH_Bemerkung.TextAlign = CType(resources.GetObject("KH_Bemerkung.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.KH_Bemerkung, resources.GetString("KH_Bemerkung.ToolTip"))
        Me.KH_Bemerkung.Visible = CType(resources.GetObject("KH_Bemerkung.Visible"), Boolean)
        Me.KH_Bemerkung.WordWrap = CType(resources.GetObject("KH_Bemerkung.WordWrap"), Boolean)
        '
        'Label17
        '
        Me.Label17.AccessibleDescription = resources.GetString("Label17.AccessibleDescription")
        Me.Label17.AccessibleName = resources.GetString("Label17.AccessibleName")
        Me.Label17.Anchor = CType(resources.GetObject("Label17.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = CType(resources.GetObject("Label17.AutoSize"), Boolean)
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Dock = CType(resources.GetObject("Label17.Dock"), System.Windows.Forms.DockStyle)
        Me.Label17.Enabled = CType(resources.GetObject("Label17.Enabled"), Boolean)
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label17.Font = CType(resources.GetObject("Label17.Font"), System.Drawing.Font)
        Me.Label17.Image = CType(resources.GetObject("Label17.Image"), System.Drawing.Image)
        Me.Label17.ImageAlign = CType(resources.GetObject("Label17.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label17.ImageIndex = CType(resources.GetObject("Label17.ImageIndex"), Integer)
        Me.Label17.ImageList = Me.ImageDBL
        Me.Label17.ImeMode = CType(resources.GetObject("Label17.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label17.Location = CType(resources.GetObject("Label17.Location"), System.Drawing.Point)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = CType(resources.GetObject("Label17.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label17.Size = CType(resources.GetObject("Label17.Size"), System.Drawing.Size)
        Me.Label17.TabIndex = CType(resources.GetObject("Label17.TabIndex"), Integer)
        Me.Label17.Text = resources.GetString("Label17.Text")
        Me.Label17.TextAlign = CType(resources.GetObject("Label17.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Label17, resources.GetString("Label17.ToolTip"))
        Me.Label17.Visible = CType(resources.GetObject("Label17.Visible"), Boolean)
        '
        'KH_Suchfeld
        '
        Me.KH_Suchfeld.AccessibleDescription = resources.GetString("KH_Suchfeld.AccessibleDescription")
        Me.KH_Suchfeld.AccessibleName = resources.GetString("KH_Suchfeld.AccessibleName")
        Me.KH_Suchfeld.Anchor = CType(resources.GetObject("KH_Suchfeld.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.KH_Suchfeld.AutoSize = CType(resources.GetObject("KH_Suchfeld.AutoSize"), Boolean)
        Me.KH_Suchfeld.BackgroundImage = CType(resources.GetObject("KH_Suchfeld.BackgroundImage"), System.Drawing.Image)
        Me.KH_Suchfeld.Dock = CType(resources.GetObject("KH_Suchfeld.Dock"), System.Windows.Forms.DockStyle)
        Me.KH_Suchfeld.Enabled = CType(resources.GetObject("KH_Suchfeld.Enabled"), Boolean)
        Me.KH_Suchfeld.Font = CType(resources.GetObject("KH_Suchfeld.Font"), System.Drawing.Font)
        Me.KH_Suchfeld.ImeMode = CType(resources.GetObject("KH_Suchfeld.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KH_Suchfeld.Location = CType(resources.GetObject("KH_Suchfeld.Location"), System.Drawing.Point)
        Me.KH_Suchfeld.MaxLength = CType(resources.GetObject("KH_Suchfeld.MaxLength"), Integer)
        Me.KH_Suchfeld.Multiline = CType(resources.GetObject("KH_Suchfeld.Multiline"), Boolean)
        Me.KH_Suchfeld.Name = "KH_Suchfeld"
        Me.KH_Suchfeld.PasswordChar = CType(resources.GetObject("KH_Suchfeld.PasswordChar"), Char)
        Me.KH_Suchfeld.RightToLeft = CType(resources.GetObject("KH_Suchfeld.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.KH_Suchfeld.ScrollBars = CType(resources.GetObject("KH_Suchfeld.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.KH_Suchfeld.Size = CType(resources.GetObject("KH_Suchfeld.Size"), System.Drawing.Size)
        Me.KH_Suchfeld.TabIndex = CType(resources.GetObject("KH_Suchfeld.TabIndex"), Integer)
        Me.KH_Suchfeld.Text = resources.GetString("KH_Suchfeld.Text")
        Me.KH_Suchfeld.TextAlign = CType(resources.GetObject("KH_Suchfeld.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.KH_Suchfeld, resources.GetString("KH_Suchfeld.ToolTip"))
        Me.KH_Suchfeld.Visible = CType(resources.GetObject("KH_Suchfeld.Visible"), Boolean)
        Me.KH_Suchfeld.WordWrap = CType(resources.GetObject("KH_Suchfeld.WordWrap"), Boolean)
        '
        'Label16
        '
        Me.Label16.AccessibleDescription = resources.GetString("Label16.AccessibleDescription")
        Me.Label16.AccessibleName = resources.GetString("Label16.AccessibleName")
        Me.Label16.Anchor = CType(resources.GetObject("Label16.Anchor"), System.Windows.Forms.AnchorStyles)
    End Sub

#End Region

End Class
