Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.CB_Formel_gas.MaxLength = CType(resources.GetObject("CB_Formel_gas.MaxLength"), Integer)
        Me.CB_Formel_gas.Name = "CB_Formel_gas"
        Me.CB_Formel_gas.RightToLeft = CType(resources.GetObject("CB_Formel_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Formel_gas.Size = CType(resources.GetObject("CB_Formel_gas.Size"), System.Drawing.Size)
        Me.CB_Formel_gas.TabIndex = CType(resources.GetObject("CB_Formel_gas.TabIndex"), Integer)
        Me.CB_Formel_gas.Text = resources.GetString("CB_Formel_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Formel_gas, resources.GetString("CB_Formel_gas.ToolTip"))
        Me.CB_Formel_gas.Visible = CType(resources.GetObject("CB_Formel_gas.Visible"), Boolean)
        '
        'IB_Druck_gas
        '
        Me.IB_Druck_gas.AccessibleDescription = resources.GetString("IB_Druck_gas.AccessibleDescription")
        Me.IB_Druck_gas.AccessibleName = resources.GetString("IB_Druck_gas.AccessibleName")
        Me.IB_Druck_gas.Anchor = CType(resources.GetObject("IB_Druck_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.IB_Druck_gas.AutoSize = CType(resources.GetObject("IB_Druck_gas.AutoSize"), Boolean)
        Me.IB_Druck_gas.BackgroundImage = CType(resources.GetObject("IB_Druck_gas.BackgroundImage"), System.Drawing.Image)
        Me.IB_Druck_gas.ContextMenu = Me.Zubehör_Menu
        Me.IB_Druck_gas.Dock = CType(resources.GetObject("IB_Druck_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.IB_Druck_gas.Enabled = CType(resources.GetObject("IB_Druck_gas.Enabled"), Boolean)
        Me.IB_Druck_gas.Font = CType(resources.GetObject("IB_Druck_gas.Font"), System.Drawing.Font)
        Me.IB_Druck_gas.ImeMode = CType(resources.GetObject("IB_Druck_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.IB_Druck_gas.Location = CType(resources.GetObject("IB_Druck_gas.Location"), System.Drawing.Point)
        Me.IB_Druck_gas.MaxLength = CType(resources.GetObject("IB_Druck_gas.MaxLength"), Integer)
        Me.IB_Druck_gas.Multiline = CType(resources.GetObject("IB_Druck_gas.Multiline"), Boolean)
        Me.IB_Druck_gas.Name = "IB_Druck_gas"
        Me.IB_Druck_gas.PasswordChar = CType(resources.GetObject("IB_Druck_gas.PasswordChar"), Char)
        Me.IB_Druck_gas.RightToLeft = CType(resources.GetObject("IB_Druck_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.IB_Druck_gas.ScrollBars = CType(resources.GetObject("IB_Druck_gas.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.IB_Druck_gas.Size = CType(resources.GetObject("IB_Druck_gas.Size"), System.Drawing.Size)
        Me.IB_Druck_gas.TabIndex = CType(resources.GetObject("IB_Druck_gas.TabIndex"), Integer)
        Me.IB_Druck_gas.Text = resources.GetString("IB_Druck_gas.Text")
        Me.IB_Druck_gas.TextAlign = CType(resources.GetObject("IB_Druck_gas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.IB_Druck_gas, resources.GetString("IB_Druck_gas.ToolTip"))
        Me.IB_Druck_gas.Visible = CType(resources.GetObject("IB_Druck_gas.Visible"), Boolean)
        Me.IB_Druck_gas.WordWrap = CType(resources.GetObject("IB_Druck_gas.WordWrap"), Boolean)
        '
        'CB_Medium_gas
        '
        Me.CB_Medium_gas.AccessibleDescription = resources.GetString("CB_Medium_gas.AccessibleDescription")
        Me.CB_Medium_gas.AccessibleName = resources.GetString("CB_Medium_gas.AccessibleName")
        Me.CB_Medium_gas.Anchor = CType(resources.GetObject("CB_Medium_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Medium_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Medium_gas.BackgroundImage = CType(resources.GetObject("CB_Medium_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Medium_gas.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.CB_Medium_gas.Dock = CType(resources.GetObject("CB_Medium_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Medium_gas.Enabled = CType(resources.GetObject("CB_Medium_gas.Enabled"), Boolean)
        Me.CB_Medium_gas.Font = CType(resources.GetObject("CB_Medium_gas.Font"), System.Drawing.Font)
        Me.CB_Medium_gas.ImeMode = CType(resources.GetObject("CB_Medium_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Medium_gas.IntegralHeight = CType(resources.GetObject("CB_Medium_gas.IntegralHeight"), Boolean)
        Me.CB_Medium_gas.ItemHeight = CType(resources.GetObject("CB_Medium_gas.ItemHeight"), Integer)
        Me.CB_Medium_gas.Location = CType(resources.GetObject("CB_Medium_gas.Location"), System.Drawing.Point)
        Me.CB_Medium_gas.MaxDropDownItems = CType(resources.GetObject("CB_Medium_gas.MaxDropDownItems"), Integer)
        Me.CB_Medium_gas.MaxLength = CType(resources.GetObject("CB_Medium_gas.MaxLength"), Integer)
        Me.CB_Medium_gas.Name = "CB_Medium_gas"
        Me.CB_Medium_gas.RightToLeft = CType(resources.GetObject("CB_Medium_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Medium_gas.Size = CType(resources.GetObject("CB_Medium_gas.Size"), System.Drawing.Size)
        Me.CB_Medium_gas.TabIndex = CType(resources.GetObject("CB_Medium_gas.TabIndex"), Integer)
        Me.CB_Medium_gas.Text = resources.GetString("CB_Medium_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Medium_gas, resources.GetString("CB_Medium_gas.ToolTip"))
        Me.CB_Medium_gas.Visible = CType(resources.GetObject("CB_Medium_gas.Visible"), Boolean)
        '
        'IB_Temp_gas
        '
        Me.IB_Temp_gas.AccessibleDescription = resources.GetString("IB_Temp_gas.AccessibleDescription")
        Me.IB_Temp_gas.AccessibleName = resources.GetString("IB_Temp_gas.AccessibleName")
        Me.IB_Temp_gas.Anchor = CType(resources.GetObject("IB_Temp_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.IB_Temp_gas.AutoSize = CType(resources.GetObject("IB_Temp_gas.AutoSize"), Boolean)
        Me.IB_Temp_gas.BackgroundImage = CType(resources.GetObject("IB_Temp_gas.BackgroundImage"), System.Drawing.Image)
        Me.IB_Temp_gas.Dock = CType(resources.GetObject("IB_Temp_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.IB_Temp_gas.Enabled = CType(resources.GetObject("IB_Temp_gas.Enabled"), Boolean)
        Me.IB_Temp_gas.Font = CType(resources.GetObject("IB_Temp_gas.Font"), System.Drawing.Font)
        Me.IB_Temp_gas.ImeMode = CType(resources.GetObject("IB_Temp_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.IB_Temp_gas.Location = CType(resources.GetObject("IB_Temp_gas.Location"), System.Drawing.Point)
        Me.IB_Temp_gas.MaxLength = CType(resources.GetObject("IB_Temp_gas.MaxLength"), Integer)
        Me.IB_Temp_gas.Multiline = CType(resources.GetObject("IB_Temp_gas.Multiline"), Boolean)
        Me.IB_Temp_gas.Name = "IB_Temp_gas"
        Me.IB_Temp_gas.PasswordChar = CType(resources.GetObject("IB_Temp_gas.PasswordChar"), Char)
        Me.IB_Temp_gas.RightToLeft = CType(resources.GetObject("IB_Temp_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.IB_Temp_gas.ScrollBars = CType(resources.GetObject("IB_Temp_gas.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.IB_Temp_gas.Size = CType(resources.GetObject("IB_Temp_gas.Size"), System.Drawing.Size)
        Me.IB_Temp_gas.TabIndex = CType(resources.GetObject("IB_Temp_gas.TabIndex"), Integer)
        Me.IB_Temp_gas.Text = resources.GetString("IB_Temp_gas.Text")
        Me.IB_Temp_gas.TextAlign = CType(resources.GetObject("IB_Temp_gas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.IB_Temp_gas, resources.GetString("IB_Temp_gas.ToolTip"))
        Me.IB_Temp_gas.Visible = CType(resources.GetObject("IB_Temp_gas.Visible"), Boolean)
        Me.IB_Temp_gas.WordWrap = CType(resources.GetObject("IB_Temp_gas.WordWrap"), Boolean)
        '
        'Bezug_Nr_ID_gas
        '
        Me.Bezug_Nr_ID_gas.AccessibleDescription = resources.GetString("Bezug_Nr_ID_gas.AccessibleDescription")
        Me.Bezug_Nr_ID_gas.AccessibleName = resources.GetString("Bezug_Nr_ID_gas.AccessibleName")
        Me.Bezug_Nr_ID_gas.Anchor = CType(resources.GetObject("Bezug_Nr_ID_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Bezug_Nr_ID_gas.AutoSize = CType(resources.GetObject("Bezug_Nr_ID_gas.AutoSize"), Boolean)
        Me.Bezug_Nr_ID_gas.BackgroundImage = CType(resources.GetObject("Bezug_Nr_ID_gas.BackgroundImage"), System.Drawing.Image)
        Me.Bezug_Nr_ID_gas.Dock = CType(resources.GetObject("Bezug_Nr_ID_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.Bezug_Nr_ID_gas.Enabled = CType(resources.GetObject("Bezug_Nr_ID_gas.Enabled"), Boolean)
        Me.Bezug_Nr_ID_gas.Font = CType(resources.GetObject("Bezug_Nr_ID_gas.Font"), System.Drawing.Font)
        Me.Bezug_Nr_ID_gas.ImeMode = CType(resources.GetObject("Bezug_Nr_ID_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Bezug_Nr_ID_gas.Location = CType(resources.GetObject("Bezug_Nr_ID_gas.Location"), System.Drawing.Point)
        Me.Bezug_Nr_ID_gas.MaxLength = CType(resources.GetObject("Bezug_Nr_ID_gas.MaxLength"), Integer)
        Me.Bezug_Nr_ID_gas.Multiline = CType(resources.GetObject("Bezug_Nr_ID_gas.Multiline"), Boolean)
        Me.Bezug_Nr_ID_gas.Name = "Bezug_Nr_ID_gas"
        Me.Bezug_Nr_ID_gas.PasswordChar = CType(resources.GetObject("Bezug_Nr_ID_gas.PasswordChar"), Char)
        Me.Bezug_Nr_ID_gas.RightToLeft = CType(resources.GetObject("Bezug_Nr_ID_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Bezug_Nr_ID_gas.ScrollBars = CType(resources.GetObject("Bezug_Nr_ID_gas.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.Bezug_Nr_ID_gas.Size = CType(resources.GetObject("Bezug_Nr_ID_gas.Size"), System.Drawing.Size)
        Me.Bezug_Nr_ID_gas.TabIndex = CType(resources.GetObject("Bezug_Nr_ID_gas.TabIndex"), Integer)
        Me.Bezug_Nr_ID_gas.Text = resources.GetString("Bezug_Nr_ID_gas.Text")
        Me.Bezug_Nr_ID_gas.TextAlign = CType(resources.GetObject("Bezug_Nr_ID_gas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.Bezug_Nr_ID_gas, resources.GetString("Bezug_Nr_ID_gas.ToolTip"))
        Me.Bezug_Nr_ID_gas.Visible = CType(resources.GetObject("Bezug_Nr_ID_gas.Visible"), Boolean)
        Me.Bezug_Nr_ID_gas.WordWrap = CType(resources.GetObject("Bezug_Nr_ID_gas.WordWrap"), Boolean)
        '
        'TabPage2
        '
        Me.TabPage2.AccessibleDescription = resources.GetString("TabPage2.AccessibleDescription")
        Me.TabPage2.AccessibleName = resources.GetString("TabPage2.AccessibleName")
        Me.TabPage2.Anchor = CType(resources.GetObject("TabPage2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage2.AutoScroll = CType(resources.GetObject("TabPage2.AutoScroll"), Boolean)
        Me.TabPage2.AutoScrollMargin = CType(resources.GetObject("TabPage2.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage2.AutoScrollMinSize = CType(resources.GetObject("TabPage2.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage2.BackColor = System.Drawing.Color.Silver
        Me.TabPage2.BackgroundImage = CType(resources.GetObject("TabPage2.BackgroundImage"), System.Drawing.Image)
        Me.TabPage2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage2.Controls.Add(Me.TXT_MEDIUM_FL)
        Me.TabPage2.Controls.Add(Me.LB_Bezug_fl)
        Me.TabPage2.Controls.Add(Me.Bezug_nr_ID_fl)
        Me.TabPage2.Controls.Add(Me.Bild_fl)
        Me.TabPage2.Controls.Add(Me.prüfbutton_fl)
        Me.TabPage2.Controls.Add(Me.LB_Qmax_fl)
        Me.TabPage2.Controls.Add(Me.CB_Bezug_fl)
        Me.TabPage2.Controls.Add(Me.LB_Dichte_fl)
        Me.TabPage2.Controls.Add(Me.LB_Viskosität_fl)
        Me.TabPage2.Controls.Add(Me.LB_Druck_fl)
        Me.TabPage2.Controls.Add(Me.LB_Temperatur_FL)
        Me.TabPage2.Controls.Add(Me.LB_Formel_FL)
        Me.TabPage2.Controls.Add(Me.LB_Messtoff_fl)
        Me.TabPage2.Controls.Add(Me.CB_DF_Einheit_fl)
        Me.TabPage2.Controls.Add(Me.IB_Qmax_fl)
        Me.TabPage2.Controls.Add(Me.CB_Ueberdruck_fl)
        Me.TabPage2.Controls.Add(Me.CB_Dichte_fl)
        Me.TabPage2.Controls.Add(Me.IB_Dichte_fl)
        Me.TabPage2.Controls.Add(Me.CB_Viskosität_fl)
        Me.TabPage2.Controls.Add(Me.IB_Viskosität_fl)
        Me.TabPage2.Controls.Add(Me.CB_druck_fl)
        Me.TabPage2.Controls.Add(Me.CB_Temp_fl)
        Me.TabPage2.Controls.Add(Me.CB_Formel_fl)
        Me.TabPage2.Controls.Add(Me.IB_Druck_fl)
        Me.TabPage2.Controls.Add(Me.CB_Medium_fl)
        Me.TabPage2.Controls.Add(Me.IB_Temp_fl)
        Me.TabPage2.Controls.Add(Me.IDM_Nr_fl)
        Me.TabPage2.Controls.Add(Me.Bezug_nr_fl)
        Me.TabPage2.Dock = CType(resources.GetObject("TabPage2.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage2.Enabled = CType(resources.GetObject("TabPage2.Enabled"), Boolean)
        Me.TabPage2.Font = CType(resources.GetObject("TabPage2.Font"), System.Drawing.Font)
        Me.TabPage2.ImageIndex = CType(resources.GetObject("TabPage2.ImageIndex"), Integer)
        Me.TabPage2.ImeMode = CType(resources.GetObject("TabPage2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage2.Location = CType(resources.GetObject("TabPage2.Location"), System.Drawing.Point)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.RightToLeft = CType(resources.GetObject("TabPage2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage2.Size = CType(resources.GetObject("TabPage2.Size"), System.Drawing.Size)
        Me.TabPage2.TabIndex = CType(resources.GetObject("TabPage2.TabIndex"), Integer)
        Me.TabPage2.Text = resources.GetString("TabPage2.Text")
        Me.ToolTip1.SetToolTip(Me.TabPage2, resources.GetString("TabPage2.ToolTip"))
        Me.TabPage2.ToolTipText = resources.GetString("TabPage2.ToolTipText")
        Me.TabPage2.Visible = CType(resources.GetObject("TabPage2.Visible"), Boolean)
        '
        'TXT_MEDIUM_FL
        '
        Me.TXT_MEDIUM_FL.AccessibleDescription = resources.GetString("TXT_MEDIUM_FL.AccessibleDescription")
        Me.TXT_MEDIUM_FL.AccessibleName = resources.GetString("TXT_MEDIUM_FL.AccessibleName")
        Me.TXT_MEDIUM_FL.Anchor = CType(resources.GetObject("TXT_MEDIUM_FL.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TXT_MEDIUM_FL.AutoSize = CType(resources.GetObject("TXT_MEDIUM_FL.AutoSize"), Boolean)
        Me.TXT_MEDIUM_FL.BackgroundImage = CType(resources.GetObject("TXT_MEDIUM_FL.BackgroundImage"), System.Drawing.Image)
        Me.TXT_MEDIUM_FL.Dock = CType(resources.GetObject("TXT_MEDIUM_FL.Dock"), System.Windows.Forms.DockStyle)
        Me.TXT_MEDIUM_FL.Enabled = CType(resources.GetObject("TXT_MEDIUM_FL.Enabled"), Boolean)
        Me.TXT_MEDIUM_FL.Font = CType(resources.GetObject("TXT_MEDIUM_FL.Font"), System.Drawing.Font)
        Me.TXT_MEDIUM_FL.ImeMode = CType(resources.GetObject("TXT_MEDIUM_FL.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TXT_MEDIUM_FL.Location = CType(resources.GetObject("TXT_MEDIUM_FL.Location"), System.Drawing.Point)
        Me.TXT_MEDIUM_FL.MaxLength = CType(resources.GetObject("TXT_MEDIUM_FL.MaxLength"), Integer)
        Me.TXT_MEDIUM_FL.Multiline = CType(resources.GetObject("TXT_MEDIUM_FL.Multiline"), Boolean)
        Me.TXT_MEDIUM_FL.Name = "TXT_MEDIUM_FL"
        Me.TXT_MEDIUM_FL.PasswordChar = CType(resources.GetObject("TXT_MEDIUM_FL.PasswordChar"), Char)
        Me.TXT_MEDIUM_FL.RightToLeft = CType(resources.GetObject("TXT_MEDIUM_FL.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TXT_MEDIUM_FL.ScrollBars = CType(resources.GetObject("TXT_MEDIUM_FL.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TXT_MEDIUM_FL.Size = CType(resources.GetObject("TXT_MEDIUM_FL.Size"), System.Drawing.Size)
        Me.TXT_MEDIUM_FL.TabIndex = CType(resources.GetObject("TXT_MEDIUM_FL.TabIndex"), Integer)
        Me.TXT_MEDIUM_FL.Text = resources.GetString("TXT_MEDIUM_FL.Text")
        Me.TXT_MEDIUM_FL.TextAlign = CType(resources.GetObject("TXT_MEDIUM_FL.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.TXT_MEDIUM_FL, resources.GetString("TXT_MEDIUM_FL.ToolTip"))
        Me.TXT_MEDIUM_FL.Visible = CType(resources.GetObject("TXT_MEDIUM_FL.Visible"), Boolean)
        Me.TXT_MEDIUM_FL.WordWrap = CType(resources.GetObject("TXT_MEDIUM_FL.WordWrap"), Boolean)
        '
        'LB_Bezug_fl
        '
        Me.LB_Bezug_fl.AccessibleDescription = resources.GetString("LB_Bezug_fl.AccessibleDescription")
        Me.LB_Bezug_fl.AccessibleName = resources.GetString("LB_Bezug_fl.AccessibleName")
        Me.LB_Bezug_fl.Anchor = CType(resources.GetObject("LB_Bezug_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Bezug_fl.AutoSize = CType(resources.GetObject("LB_Bezug_fl.AutoSize"), Boolean)
        Me.LB_Bezug_fl.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.LB_Bezug_fl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Bezug_fl.Dock = CType(resources.GetObject("LB_Bezug_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Bezug_fl.Enabled = CType(resources.GetObject("LB_Bezug_fl.Enabled"), Boolean)
        Me.LB_Bezug_fl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Bezug_fl.Font = CType(resources.GetObject("LB_Bezug_fl.Font"), System.Drawing.Font)
        Me.LB_Bezug_fl.Image = CType(resources.GetObject("LB_Bezug_fl.Image"), System.Drawing.Image)
        Me.LB_Bezug_fl.ImageAlign = CType(resources.GetObject("LB_Bezug_fl.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Bezug_fl.ImageIndex = CType(resources.GetObject("LB_Bezug_fl.ImageIndex"), Integer)
        Me.LB_Bezug_fl.ImageList = Me.ImageList2
        Me.LB_Bezug_fl.ImeMode = CType(resources.GetObject("LB_Bezug_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Bezug_fl.Location = CType(resources.GetObject("LB_Bezug_fl.Location"), System.Drawing.Point)
        Me.LB_Bezug_fl.Name = "LB_Bezug_fl"
        Me.LB_Bezug_fl.RightToLeft = CType(resources.GetObject("LB_Bezug_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Bezug_fl.Size = CType(resources.GetObject("LB_Bezug_fl.Size"), System.Drawing.Size)
        Me.LB_Bezug_fl.TabIndex = CType(resources.GetObject("LB_Bezug_fl.TabIndex"), Integer)
        Me.LB_Bezug_fl.Text = resources.GetString("LB_Bezug_fl.Text")
        Me.LB_Bezug_fl.TextAlign = CType(resources.GetObject("LB_Bezug_fl.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Bezug_fl, resources.GetString("LB_Bezug_fl.ToolTip"))
        Me.LB_Bezug_fl.Visible = CType(resources.GetObject("LB_Bezug_fl.Visible"), Boolean)
        '
        'Bezug_nr_ID_fl
        '
        Me.Bezug_nr_ID_fl.AccessibleDescription = resources.GetString("Bezug_nr_ID_fl.AccessibleDescription")
        Me.Bezug_nr_ID_fl.AccessibleName = resources.GetString("Bezug_nr_ID_fl.AccessibleName")
        Me.Bezug_nr_ID_fl.Anchor = CType(resources.GetObject("Bezug_nr_ID_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Bezug_nr_ID_fl.AutoSize = CType(resources.GetObject("Bezug_nr_ID_fl.AutoSize"), Boolean)
        Me.Bezug_nr_ID_fl.BackgroundImage = CType(resources.GetObject("Bezug_nr_ID_fl.BackgroundImage"), System.Drawing.Image)
        Me.Bezug_nr_ID_fl.Dock = CType(resources.GetObject("Bezug_nr_ID_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.Bezug_nr_ID_fl.Enabled = CType(resources.GetObject("Bezug_nr_ID_fl.Enabled"), Boolean)
        Me.Bezug_nr_ID_fl.Font = CType(resources.GetObject("Bezug_nr_ID_fl.Font"), System.Drawing.Font)
        Me.Bezug_nr_ID_fl.ImeMode = CType(resources.GetObject("Bezug_nr_ID_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Bezug_nr_ID_fl.Location = CType(resources.GetObject("Bezug_nr_ID_fl.Location"), System.Drawing.Point)
        Me.Bezug_nr_ID_fl.MaxLength = CType(resources.GetObject("Bezug_nr_ID_fl.MaxLength"), Integer)
        Me.Bezug_nr_ID_fl.Multiline = CType(resources.GetObject("Bezug_nr_ID_fl.Multiline"), Boolean)
        Me.Bezug_nr_ID_fl.Name = "Bezug_nr_ID_fl"
        Me.Bezug_nr_ID_fl.PasswordChar = CType(resources.GetObject("Bezug_nr_ID_fl.PasswordChar"), Char)
        Me.Bezug_nr_ID_fl.RightToLeft = CType(resources.GetObject("Bezug_nr_ID_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Bezug_nr_ID_fl.ScrollBars = CType(resources.GetObject("Bezug_nr_ID_fl.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.Bezug_nr_ID_fl.Size = CType(resources.GetObject("Bezug_nr_ID_fl.Size"), System.Drawing.Size)
        Me.Bezug_nr_ID_fl.TabIndex = CType(resources.GetObject("Bezug_nr_ID_fl.TabIndex"), Integer)
        Me.Bezug_nr_ID_fl.Text = resources.GetString("Bezug_nr_ID_fl.Text")
        Me.Bezug_nr_ID_fl.TextAlign = CType(resources.GetObject("Bezug_nr_ID_fl.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.Bezug_nr_ID_fl, resources.GetString("Bezug_nr_ID_fl.ToolTip"))
        Me.Bezug_nr_ID_fl.Visible = CType(resources.GetObject("Bezug_nr_ID_fl.Visible"), Boolean)
        Me.Bezug_nr_ID_fl.WordWrap = CType(resources.GetObject("Bezug_nr_ID_fl.WordWrap"), Boolean)
        '
        'Bild_fl
        '
        Me.Bild_fl.AccessibleDescription = resources.GetString("Bild_fl.AccessibleDescription")
        Me.Bild_fl.AccessibleName = resources.GetString("Bild_fl.AccessibleName")
        Me.Bild_fl.Anchor = CType(resources.GetObject("Bild_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Bild_fl.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.Bild_fl.BackgroundImage = CType(resources.GetObject("Bild_fl.BackgroundImage"), System.Drawing.Image)
        Me.Bild_fl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Bild_fl.Dock = CType(resources.GetObject("Bild_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.Bild_fl.Enabled = CType(resources.GetObject("Bild_fl.Enabled"), Boolean)
        Me.Bild_fl.Font = CType(resources.GetObject("Bild_fl.Font"), System.Drawing.Font)
        Me.Bild_fl.Image = CType(resources.GetObject("Bild_fl.Image"), System.Drawing.Image)
        Me.Bild_fl.ImeMode = CType(resources.GetObject("Bild_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Bild_fl.Location = CType(resources.GetObject("Bild_fl.Location"), System.Drawing.Point)
        Me.Bild_fl.Name = "Bild_fl"
        Me.Bild_fl.RightToLeft = CType(resources.GetObject("Bild_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Bild_fl.Size = CType(resources.GetObject("Bild_fl.Size"), System.Drawing.Size)
        Me.Bild_fl.SizeMode = CType(resources.GetObject("Bild_fl.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Bild_fl.TabIndex = CType(resources.GetObject("Bild_fl.TabIndex"), Integer)
        Me.Bild_fl.TabStop = False
        Me.Bild_fl.Text = resources.GetString("Bild_fl.Text")
        Me.ToolTip1.SetToolTip(Me.Bild_fl, resources.GetString("Bild_fl.ToolTip"))
        Me.Bild_fl.Visible = CType(resources.GetObject("Bild_fl.Visible"), Boolean)
        '
        'prüfbutton_fl
        '
        Me.prüfbutton_fl.AccessibleDescription = resources.GetString("prüfbutton_fl.AccessibleDescription")
        Me.prüfbutton_fl.AccessibleName = resources.GetString("prüfbutton_fl.AccessibleName")
        Me.prüfbutton_fl.Anchor = CType(resources.GetObject("prüfbutton_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.prüfbutton_fl.BackColor = System.Drawing.SystemColors.ControlLight
        Me.prüfbutton_fl.BackgroundImage = CType(resources.GetObject("prüfbutton_fl.BackgroundImage"), System.Drawing.Image)
        Me.prüfbutton_fl.Dock = CType(resources.GetObject("prüfbutton_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.prüfbutton_fl.Enabled = CType(resources.GetObject("prüfbutton_fl.Enabled"), Boolean)
        Me.prüfbutton_fl.FlatStyle = CType(resources.GetObject("prüfbutton_fl.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.prüfbutton_fl.Font = CType(resources.GetObject("prüfbutton_fl.Font"), System.Drawing.Font)
        Me.prüfbutton_fl.Image = CType(resources.GetObject("prüfbutton_fl.Image"), System.Drawing.Image)
        Me.prüfbutton_fl.ImageAlign = CType(resources.GetObject("prüfbutton_fl.ImageAlign"), System.Drawing.ContentAlignment)
        Me.prüfbutton_fl.ImageIndex = CType(resources.GetObject("prüfbutton_fl.ImageIndex"), Integer)
        Me.prüfbutton_fl.ImeMode = CType(resources.GetObject("prüfbutton_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.prüfbutton_fl.Location = CType(resources.GetObject("prüfbutton_fl.Location"), System.Drawing.Point)
        Me.prüfbutton_fl.Name = "prüfbutton_fl"
        Me.prüfbutton_fl.RightToLeft = CType(resources.GetObject("prüfbutton_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.prüfbutton_fl.Size = CType(resources.GetObject("prüfbutton_fl.Size"), System.Drawing.Size)
        Me.prüfbutton_fl.TabIndex = CType(resources.GetObject("prüfbutton_fl.TabIndex"), Integer)
        Me.prüfbutton_fl.Text = resources.GetString("prüfbutton_fl.Text")
        Me.prüfbutton_fl.TextAlign = CType(resources.GetObject("prüfbutton_fl.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.prüfbutton_fl, resources.GetString("prüfbutton_fl.ToolTip"))
        Me.prüfbutton_fl.Visible = CType(resources.GetObject("prüfbutton_fl.Visible"), Boolean)
        '
        'LB_Qmax_fl
        '
        Me.LB_Qmax_fl.AccessibleDescription = resources.GetString("LB_Qmax_fl.AccessibleDescription")
        Me.LB_Qmax_fl.AccessibleName = resources.GetString("LB_Qmax_fl.AccessibleName")
        Me.LB_Qmax_fl.Anchor = CType(resources.GetObject("LB_Qmax_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Qmax_fl.AutoSize = CType(resources.GetObject("LB_Qmax_fl.AutoSize"), Boolean)
        Me.LB_Qmax_fl.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.LB_Qmax_fl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Qmax_fl.Dock = CType(resources.GetObject("LB_Qmax_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Qmax_fl.Enabled = CType(resources.GetObject("LB_Qmax_fl.Enabled"), Boolean)
        Me.LB_Qmax_fl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Qmax_fl.Font = CType(resources.GetObject("LB_Qmax_fl.Font"), System.Drawing.Font)
        Me.LB_Qmax_fl.Image = CType(resources.GetObject("LB_Qmax_fl.Image"), System.Drawing.Image)
        Me.LB_Qmax_fl.ImageAlign = CType(resources.GetObject("LB_Qmax_fl.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Qmax_fl.ImageIndex = CType(resources.GetObject("LB_Qmax_fl.ImageIndex"), Integer)
        Me.LB_Qmax_fl.ImageList = Me.ImageList2
        Me.LB_Qmax_fl.ImeMode = CType(resources.GetObject("LB_Qmax_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Qmax_fl.Location = CType(resources.GetObject("LB_Qmax_fl.Location"), System.Drawing.Point)
        Me.LB_Qmax_fl.Name = "LB_Qmax_fl"
        Me.LB_Qmax_fl.RightToLeft = CType(resources.GetObject("LB_Qmax_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Qmax_fl.Size = CType(resources.GetObject("LB_Qmax_fl.Size"), System.Drawing.Size)
        Me.LB_Qmax_fl.TabIndex = CType(resources.GetObject("LB_Qmax_fl.TabIndex"), Integer)
        Me.LB_Qmax_fl.Text = resources.GetString("LB_Qmax_fl.Text")
        Me.LB_Qmax_fl.TextAlign = CType(resources.GetObject("LB_Qmax_fl.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Qmax_fl, resources.GetString("LB_Qmax_fl.ToolTip"))
        Me.LB_Qmax_fl.Visible = CType(resources.GetObject("LB_Qmax_fl.Visible"), Boolean)
        '
        'CB_Bezug_fl
        '
        Me.CB_Bezug_fl.AccessibleDescription = resources.GetString("CB_Bezug_fl.AccessibleDescription")
        Me.CB_Bezug_fl.AccessibleName = resources.GetString("CB_Bezug_fl.AccessibleName")
        Me.CB_Bezug_fl.Anchor = CType(resources.GetObject("CB_Bezug_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Bezug_fl.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Bezug_fl.BackgroundImage = CType(resources.GetObject("CB_Bezug_fl.BackgroundImage"), System.Drawing.Image)
        Me.CB_Bezug_fl.Dock = CType(resources.GetObject("CB_Bezug_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Bezug_fl.Enabled = CType(resources.GetObject("CB_Bezug_fl.Enabled"), Boolean)
        Me.CB_Bezug_fl.Font = CType(resources.GetObject("CB_Bezug_fl.Font"), System.Drawing.Font)
        Me.CB_Bezug_fl.ImeMode = CType(resources.GetObject("CB_Bezug_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Bezug_fl.IntegralHeight = CType(resources.GetObject("CB_Bezug_fl.IntegralHeight"), Boolean)
        Me.CB_Bezug_fl.ItemHeight = CType(resources.GetObject("CB_Bezug_fl.ItemHeight"), Integer)
        Me.CB_Bezug_fl.Items.AddRange(New Object() {resources.GetString("CB_Bezug_fl.Items"), resources.GetString("CB_Bezug_fl.Items1"), resources.GetString("CB_Bezug_fl.Items2"), resources.GetString("CB_Bezug_fl.Items3")})
        Me.CB_Bezug_fl.Location = CType(resources.GetObject("CB_Bezug_fl.Location"), System.Drawing.Point)
        Me.CB_Bezug_fl.MaxDropDownItems = CType(resources.GetObject("CB_Bezug_fl.MaxDropDownItems"), Integer)
        Me.CB_Bezug_fl.MaxLength = CType(resources.GetObject("CB_Bezug_fl.MaxLength"), Integer)
        Me.CB_Bezug_fl.Name = "CB_Bezug_fl"
        Me.CB_Bezug_fl.RightToLeft = CType(resources.GetObject("CB_Bezug_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Bezug_fl.Size = CType(resources.GetObject("CB_Bezug_fl.Size"), System.Drawing.Size)
        Me.CB_Bezug_fl.TabIndex = CType(resources.GetObject("CB_Bezug_fl.TabIndex"), Integer)
        Me.CB_Bezug_fl.Text = resources.GetString("CB_Bezug_fl.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Bezug_fl, resources.GetString("CB_Bezug_fl.ToolTip"))
        Me.CB_Bezug_fl.Visible = CType(resources.GetObject("CB_Bezug_fl.Visible"), Boolean)
        '
        'LB_Dichte_fl
        '
        Me.LB_Dichte_fl.AccessibleDescription = resources.GetString("LB_Dichte_fl.AccessibleDescription")
        Me.LB_Dichte_fl.AccessibleName = resources.GetString("LB_Dichte_fl.AccessibleName")
        Me.LB_Dichte_fl.Anchor = CType(resources.GetObject("LB_Dichte_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Dichte_fl.AutoSize = CType(resources.GetObject("LB_Dichte_fl.AutoSize"), Boolean)
        Me.LB_Dichte_fl.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.LB_Dichte_fl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Dichte_fl.Dock = CType(resources.GetObject("LB_Dichte_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Dichte_fl.Enabled = CType(resources.GetObject("LB_Dichte_fl.Enabled"), Boolean)
        Me.LB_Dichte_fl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Dichte_fl.Font = CType(resources.GetObject("LB_Dichte_fl.Font"), System.Drawing.Font)
        Me.LB_Dichte_fl.Image = CType(resources.GetObject("LB_Dichte_fl.Image"), System.Drawing.Image)
        Me.LB_Dichte_fl.ImageAlign = CType(resources.GetObject("LB_Dichte_fl.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Dichte_fl.ImageIndex = CType(resources.GetObject("LB_Dichte_fl.ImageIndex"), Integer)
        Me.LB_Dichte_fl.ImageList = Me.ImageList2
        Me.LB_Dichte_fl.ImeMode = CType(resources.GetObject("LB_Dichte_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Dichte_fl.Location = CType(resources.GetObject("LB_Dichte_fl.Location"), System.Drawing.Point)
        Me.LB_Dichte_fl.Name = "LB_Dichte_fl"
        Me.LB_Dichte_fl.RightToLeft = CType(resources.GetObject("LB_Dichte_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Dichte_fl.Size = CType(resources.GetObject("LB_Dichte_fl.Size"), System.Drawing.Size)
        Me.LB_Dichte_fl.TabIndex = CType(resources.GetObject("LB_Dichte_fl.TabIndex"), Integer)
        Me.LB_Dichte_fl.Text = resources.GetString("LB_Dichte_fl.Text")
        Me.LB_Dichte_fl.TextAlign = CType(resources.GetObject("LB_Dichte_fl.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Dichte_fl, resources.GetString("LB_Dichte_fl.ToolTip"))
        Me.LB_Dichte_fl.Visible = CType(resources.GetObject("LB_Dichte_fl.Visible"), Boolean)
        '
        'LB_Viskosität_fl
        '
        Me.LB_Viskosität_fl.AccessibleDescription = resources.GetString("LB_Viskosität_fl.AccessibleDescription")
        Me.LB_Viskosität_fl.AccessibleName = resources.GetString("LB_Viskosität_fl.AccessibleName")
        Me.LB_Viskosität_fl.Anchor = CType(resources.GetObject("LB_Viskosität_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Viskosität_fl.AutoSize = CType(resources.GetObject("LB_Viskosität_fl.AutoSize"), Boolean)
        Me.LB_Viskosität_fl.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.LB_Viskosität_fl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Viskosität_fl.Dock = CType(resources.GetObject("LB_Viskosität_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Viskosität_fl.Enabled = CType(resources.GetObject("LB_Viskosität_fl.Enabled"), Boolean)
        Me.LB_Viskosität_fl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Viskosität_fl.Font = CType(resources.GetObject("LB_Viskosität_fl.Font"), System.Drawing.Font)
        Me.LB_Viskosität_fl.Image = CType(resources.GetObject("LB_Viskosität_fl.Image"), System.Drawing.Image)
        Me.LB_Viskosität_fl.ImageAlign = CType(resources.GetObject("LB_Viskosität_fl.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Viskosität_fl.ImageIndex = CType(resources.GetObject("LB_Viskosität_fl.ImageIndex"), Integer)
        Me.LB_Viskosität_fl.ImageList = Me.ImageList2
        Me.LB_Viskosität_fl.ImeMode = CType(resources.GetObject("LB_Viskosität_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Viskosität_fl.Location = CType(resources.GetObject("LB_Viskosität_fl.Location"), System.Drawing.Point)
        Me.LB_Viskosität_fl.Name = "LB_Viskosität_fl"
        Me.LB_Viskosität_fl.RightToLeft = CType(resources.GetObject("LB_Viskosität_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Viskosität_fl.Size = CType(resources.GetObject("LB_Viskosität_fl.Size"), System.Drawing.Size)
        Me.LB_Viskosität_fl.TabIndex = CType(resources.GetObject("LB_Viskosität_fl.TabIndex"), Integer)
        Me.LB_Viskosität_fl.Text = resources.GetString("LB_Viskosität_fl.Text")
        Me.LB_Viskosität_fl.TextAlign = CType(resources.GetObject("LB_Viskosität_fl.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Viskosität_fl, resources.GetString("LB_Viskosität_fl.ToolTip"))
        Me.LB_Viskosität_fl.Visible = CType(resources.GetObject("LB_Viskosität_fl.Visible"), Boolean)
        '
        'LB_Druck_fl
        '
        Me.LB_Druck_fl.AccessibleDescription = resources.GetString("LB_Druck_fl.AccessibleDescription")
        Me.LB_Druck_fl.AccessibleName = resources.GetString("LB_Druck_fl.AccessibleName")
        Me.LB_Druck_fl.Anchor = CType(resources.GetObject("LB_Druck_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Druck_fl.AutoSize = CType(resources.GetObject("LB_Druck_fl.AutoSize"), Boolean)
        Me.LB_Druck_fl.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.LB_Druck_fl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Druck_fl.Dock = CType(resources.GetObject("LB_Druck_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Druck_fl.Enabled = CType(resources.GetObject("LB_Druck_fl.Enabled"), Boolean)
        Me.LB_Druck_fl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Druck_fl.Font = CType(resources.GetObject("LB_Druck_fl.Font"), System.Drawing.Font)
        Me.LB_Druck_fl.Image = CType(resources.GetObject("LB_Druck_fl.Image"), System.Drawing.Image)
        Me.LB_Druck_fl.ImageAlign = CType(resources.GetObject("LB_Druck_fl.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Druck_fl.ImageIndex = CType(resources.GetObject("LB_Druck_fl.ImageIndex"), Integer)
        Me.LB_Druck_fl.ImageList = Me.ImageList2
        Me.LB_Druck_fl.ImeMode = CType(resources.GetObject("LB_Druck_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Druck_fl.Location = CType(resources.GetObject("LB_Druck_fl.Location"), System.Drawing.Point)
        Me.LB_Druck_fl.Name = "LB_Druck_fl"
        Me.LB_Druck_fl.RightToLeft = CType(resources.GetObject("LB_Druck_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Druck_fl.Size = CType(resources.GetObject("LB_Druck_fl.Size"), System.Drawing.Size)
        Me.LB_Druck_fl.TabIndex = CType(resources.GetObject("LB_Druck_fl.TabIndex"), Integer)
        Me.LB_Druck_fl.Text = resources.GetString("LB_Druck_fl.Text")
        Me.LB_Druck_fl.TextAlign = CType(resources.GetObject("LB_Druck_fl.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Druck_fl, resources.GetString("LB_Druck_fl.ToolTip"))
        Me.LB_Druck_fl.Visible = CType(resources.GetObject("LB_Druck_fl.Visible"), Boolean)
        '
        'LB_Temperatur_FL
        '
        Me.LB_Temperatur_FL.AccessibleDescription = resources.GetString("LB_Temperatur_FL.AccessibleDescription")
        Me.LB_Temperatur_FL.AccessibleName = resources.GetString("LB_Temperatur_FL.AccessibleName")
        Me.LB_Temperatur_FL.Anchor = CType(resources.GetObject("LB_Temperatur_FL.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Temperatur_FL.AutoSize = CType(resources.GetObject("LB_Temperatur_FL.AutoSize"), Boolean)
        Me.LB_Temperatur_FL.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.LB_Temperatur_FL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    End Sub

End Class
