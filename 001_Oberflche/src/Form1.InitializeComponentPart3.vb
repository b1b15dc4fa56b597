Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        '
        'CB_Bezug_gas
        '
        Me.CB_Bezug_gas.AccessibleDescription = resources.GetString("CB_Bezug_gas.AccessibleDescription")
        Me.CB_Bezug_gas.AccessibleName = resources.GetString("CB_Bezug_gas.AccessibleName")
        Me.CB_Bezug_gas.Anchor = CType(resources.GetObject("CB_Bezug_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Bezug_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Bezug_gas.BackgroundImage = CType(resources.GetObject("CB_Bezug_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Bezug_gas.Dock = CType(resources.GetObject("CB_Bezug_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Bezug_gas.Enabled = CType(resources.GetObject("CB_Bezug_gas.Enabled"), Boolean)
        Me.CB_Bezug_gas.Font = CType(resources.GetObject("CB_Bezug_gas.Font"), System.Drawing.Font)
        Me.CB_Bezug_gas.ImeMode = CType(resources.GetObject("CB_Bezug_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Bezug_gas.IntegralHeight = CType(resources.GetObject("CB_Bezug_gas.IntegralHeight"), Boolean)
        Me.CB_Bezug_gas.ItemHeight = CType(resources.GetObject("CB_Bezug_gas.ItemHeight"), Integer)
        Me.CB_Bezug_gas.Location = CType(resources.GetObject("CB_Bezug_gas.Location"), System.Drawing.Point)
        Me.CB_Bezug_gas.MaxDropDownItems = CType(resources.GetObject("CB_Bezug_gas.MaxDropDownItems"), Integer)
        Me.CB_Bezug_gas.MaxLength = CType(resources.GetObject("CB_Bezug_gas.MaxLength"), Integer)
        Me.CB_Bezug_gas.Name = "CB_Bezug_gas"
        Me.CB_Bezug_gas.RightToLeft = CType(resources.GetObject("CB_Bezug_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Bezug_gas.Size = CType(resources.GetObject("CB_Bezug_gas.Size"), System.Drawing.Size)
        Me.CB_Bezug_gas.TabIndex = CType(resources.GetObject("CB_Bezug_gas.TabIndex"), Integer)
        Me.CB_Bezug_gas.Text = resources.GetString("CB_Bezug_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Bezug_gas, resources.GetString("CB_Bezug_gas.ToolTip"))
        Me.CB_Bezug_gas.Visible = CType(resources.GetObject("CB_Bezug_gas.Visible"), Boolean)
        '
        'LB_Dichte_gas
        '
        Me.LB_Dichte_gas.AccessibleDescription = resources.GetString("LB_Dichte_gas.AccessibleDescription")
        Me.LB_Dichte_gas.AccessibleName = resources.GetString("LB_Dichte_gas.AccessibleName")
        Me.LB_Dichte_gas.Anchor = CType(resources.GetObject("LB_Dichte_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Dichte_gas.AutoSize = CType(resources.GetObject("LB_Dichte_gas.AutoSize"), Boolean)
        Me.LB_Dichte_gas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Dichte_gas.Dock = CType(resources.GetObject("LB_Dichte_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Dichte_gas.Enabled = CType(resources.GetObject("LB_Dichte_gas.Enabled"), Boolean)
        Me.LB_Dichte_gas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Dichte_gas.Font = CType(resources.GetObject("LB_Dichte_gas.Font"), System.Drawing.Font)
        Me.LB_Dichte_gas.Image = CType(resources.GetObject("LB_Dichte_gas.Image"), System.Drawing.Image)
        Me.LB_Dichte_gas.ImageAlign = CType(resources.GetObject("LB_Dichte_gas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Dichte_gas.ImageIndex = CType(resources.GetObject("LB_Dichte_gas.ImageIndex"), Integer)
        Me.LB_Dichte_gas.ImageList = Me.ImageList2
        Me.LB_Dichte_gas.ImeMode = CType(resources.GetObject("LB_Dichte_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Dichte_gas.Location = CType(resources.GetObject("LB_Dichte_gas.Location"), System.Drawing.Point)
        Me.LB_Dichte_gas.Name = "LB_Dichte_gas"
        Me.LB_Dichte_gas.RightToLeft = CType(resources.GetObject("LB_Dichte_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Dichte_gas.Size = CType(resources.GetObject("LB_Dichte_gas.Size"), System.Drawing.Size)
        Me.LB_Dichte_gas.TabIndex = CType(resources.GetObject("LB_Dichte_gas.TabIndex"), Integer)
        Me.LB_Dichte_gas.Text = resources.GetString("LB_Dichte_gas.Text")
        Me.LB_Dichte_gas.TextAlign = CType(resources.GetObject("LB_Dichte_gas.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Dichte_gas, resources.GetString("LB_Dichte_gas.ToolTip"))
        Me.LB_Dichte_gas.Visible = CType(resources.GetObject("LB_Dichte_gas.Visible"), Boolean)
        '
        'LB_Viskositaet_Gas
        '
        Me.LB_Viskositaet_Gas.AccessibleDescription = resources.GetString("LB_Viskositaet_Gas.AccessibleDescription")
        Me.LB_Viskositaet_Gas.AccessibleName = resources.GetString("LB_Viskositaet_Gas.AccessibleName")
        Me.LB_Viskositaet_Gas.Anchor = CType(resources.GetObject("LB_Viskositaet_Gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Viskositaet_Gas.AutoSize = CType(resources.GetObject("LB_Viskositaet_Gas.AutoSize"), Boolean)
        Me.LB_Viskositaet_Gas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Viskositaet_Gas.Dock = CType(resources.GetObject("LB_Viskositaet_Gas.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Viskositaet_Gas.Enabled = CType(resources.GetObject("LB_Viskositaet_Gas.Enabled"), Boolean)
        Me.LB_Viskositaet_Gas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Viskositaet_Gas.Font = CType(resources.GetObject("LB_Viskositaet_Gas.Font"), System.Drawing.Font)
        Me.LB_Viskositaet_Gas.Image = CType(resources.GetObject("LB_Viskositaet_Gas.Image"), System.Drawing.Image)
        Me.LB_Viskositaet_Gas.ImageAlign = CType(resources.GetObject("LB_Viskositaet_Gas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Viskositaet_Gas.ImageIndex = CType(resources.GetObject("LB_Viskositaet_Gas.ImageIndex"), Integer)
        Me.LB_Viskositaet_Gas.ImageList = Me.ImageList2
        Me.LB_Viskositaet_Gas.ImeMode = CType(resources.GetObject("LB_Viskositaet_Gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Viskositaet_Gas.Location = CType(resources.GetObject("LB_Viskositaet_Gas.Location"), System.Drawing.Point)
        Me.LB_Viskositaet_Gas.Name = "LB_Viskositaet_Gas"
        Me.LB_Viskositaet_Gas.RightToLeft = CType(resources.GetObject("LB_Viskositaet_Gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Viskositaet_Gas.Size = CType(resources.GetObject("LB_Viskositaet_Gas.Size"), System.Drawing.Size)
        Me.LB_Viskositaet_Gas.TabIndex = CType(resources.GetObject("LB_Viskositaet_Gas.TabIndex"), Integer)
        Me.LB_Viskositaet_Gas.Text = resources.GetString("LB_Viskositaet_Gas.Text")
        Me.LB_Viskositaet_Gas.TextAlign = CType(resources.GetObject("LB_Viskositaet_Gas.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Viskositaet_Gas, resources.GetString("LB_Viskositaet_Gas.ToolTip"))
        Me.LB_Viskositaet_Gas.Visible = CType(resources.GetObject("LB_Viskositaet_Gas.Visible"), Boolean)
        '
        'LB_Druck_Gas
        '
        Me.LB_Druck_Gas.AccessibleDescription = resources.GetString("LB_Druck_Gas.AccessibleDescription")
        Me.LB_Druck_Gas.AccessibleName = resources.GetString("LB_Druck_Gas.AccessibleName")
        Me.LB_Druck_Gas.Anchor = CType(resources.GetObject("LB_Druck_Gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Druck_Gas.AutoSize = CType(resources.GetObject("LB_Druck_Gas.AutoSize"), Boolean)
        Me.LB_Druck_Gas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Druck_Gas.Dock = CType(resources.GetObject("LB_Druck_Gas.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Druck_Gas.Enabled = CType(resources.GetObject("LB_Druck_Gas.Enabled"), Boolean)
        Me.LB_Druck_Gas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Druck_Gas.Font = CType(resources.GetObject("LB_Druck_Gas.Font"), System.Drawing.Font)
        Me.LB_Druck_Gas.Image = CType(resources.GetObject("LB_Druck_Gas.Image"), System.Drawing.Image)
        Me.LB_Druck_Gas.ImageAlign = CType(resources.GetObject("LB_Druck_Gas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Druck_Gas.ImageIndex = CType(resources.GetObject("LB_Druck_Gas.ImageIndex"), Integer)
        Me.LB_Druck_Gas.ImageList = Me.ImageList2
        Me.LB_Druck_Gas.ImeMode = CType(resources.GetObject("LB_Druck_Gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Druck_Gas.Location = CType(resources.GetObject("LB_Druck_Gas.Location"), System.Drawing.Point)
        Me.LB_Druck_Gas.Name = "LB_Druck_Gas"
        Me.LB_Druck_Gas.RightToLeft = CType(resources.GetObject("LB_Druck_Gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Druck_Gas.Size = CType(resources.GetObject("LB_Druck_Gas.Size"), System.Drawing.Size)
        Me.LB_Druck_Gas.TabIndex = CType(resources.GetObject("LB_Druck_Gas.TabIndex"), Integer)
        Me.LB_Druck_Gas.Text = resources.GetString("LB_Druck_Gas.Text")
        Me.LB_Druck_Gas.TextAlign = CType(resources.GetObject("LB_Druck_Gas.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Druck_Gas, resources.GetString("LB_Druck_Gas.ToolTip"))
        Me.LB_Druck_Gas.Visible = CType(resources.GetObject("LB_Druck_Gas.Visible"), Boolean)
        '
        'LB_Temp_gas
        '
        Me.LB_Temp_gas.AccessibleDescription = resources.GetString("LB_Temp_gas.AccessibleDescription")
        Me.LB_Temp_gas.AccessibleName = resources.GetString("LB_Temp_gas.AccessibleName")
        Me.LB_Temp_gas.Anchor = CType(resources.GetObject("LB_Temp_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Temp_gas.AutoSize = CType(resources.GetObject("LB_Temp_gas.AutoSize"), Boolean)
        Me.LB_Temp_gas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Temp_gas.Dock = CType(resources.GetObject("LB_Temp_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Temp_gas.Enabled = CType(resources.GetObject("LB_Temp_gas.Enabled"), Boolean)
        Me.LB_Temp_gas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Temp_gas.Font = CType(resources.GetObject("LB_Temp_gas.Font"), System.Drawing.Font)
        Me.LB_Temp_gas.Image = CType(resources.GetObject("LB_Temp_gas.Image"), System.Drawing.Image)
        Me.LB_Temp_gas.ImageAlign = CType(resources.GetObject("LB_Temp_gas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Temp_gas.ImageIndex = CType(resources.GetObject("LB_Temp_gas.ImageIndex"), Integer)
        Me.LB_Temp_gas.ImageList = Me.ImageList2
        Me.LB_Temp_gas.ImeMode = CType(resources.GetObject("LB_Temp_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Temp_gas.Location = CType(resources.GetObject("LB_Temp_gas.Location"), System.Drawing.Point)
        Me.LB_Temp_gas.Name = "LB_Temp_gas"
        Me.LB_Temp_gas.RightToLeft = CType(resources.GetObject("LB_Temp_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Temp_gas.Size = CType(resources.GetObject("LB_Temp_gas.Size"), System.Drawing.Size)
        Me.LB_Temp_gas.TabIndex = CType(resources.GetObject("LB_Temp_gas.TabIndex"), Integer)
        Me.LB_Temp_gas.Text = resources.GetString("LB_Temp_gas.Text")
        Me.LB_Temp_gas.TextAlign = CType(resources.GetObject("LB_Temp_gas.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Temp_gas, resources.GetString("LB_Temp_gas.ToolTip"))
        Me.LB_Temp_gas.Visible = CType(resources.GetObject("LB_Temp_gas.Visible"), Boolean)
        '
        'LB_Formel_Gas
        '
        Me.LB_Formel_Gas.AccessibleDescription = resources.GetString("LB_Formel_Gas.AccessibleDescription")
        Me.LB_Formel_Gas.AccessibleName = resources.GetString("LB_Formel_Gas.AccessibleName")
        Me.LB_Formel_Gas.Anchor = CType(resources.GetObject("LB_Formel_Gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Formel_Gas.AutoSize = CType(resources.GetObject("LB_Formel_Gas.AutoSize"), Boolean)
        Me.LB_Formel_Gas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Formel_Gas.Dock = CType(resources.GetObject("LB_Formel_Gas.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Formel_Gas.Enabled = CType(resources.GetObject("LB_Formel_Gas.Enabled"), Boolean)
        Me.LB_Formel_Gas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Formel_Gas.Font = CType(resources.GetObject("LB_Formel_Gas.Font"), System.Drawing.Font)
        Me.LB_Formel_Gas.Image = CType(resources.GetObject("LB_Formel_Gas.Image"), System.Drawing.Image)
        Me.LB_Formel_Gas.ImageAlign = CType(resources.GetObject("LB_Formel_Gas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Formel_Gas.ImageIndex = CType(resources.GetObject("LB_Formel_Gas.ImageIndex"), Integer)
        Me.LB_Formel_Gas.ImageList = Me.ImageList2
        Me.LB_Formel_Gas.ImeMode = CType(resources.GetObject("LB_Formel_Gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Formel_Gas.Location = CType(resources.GetObject("LB_Formel_Gas.Location"), System.Drawing.Point)
        Me.LB_Formel_Gas.Name = "LB_Formel_Gas"
        Me.LB_Formel_Gas.RightToLeft = CType(resources.GetObject("LB_Formel_Gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Formel_Gas.Size = CType(resources.GetObject("LB_Formel_Gas.Size"), System.Drawing.Size)
        Me.LB_Formel_Gas.TabIndex = CType(resources.GetObject("LB_Formel_Gas.TabIndex"), Integer)
        Me.LB_Formel_Gas.Text = resources.GetString("LB_Formel_Gas.Text")
        Me.LB_Formel_Gas.TextAlign = CType(resources.GetObject("LB_Formel_Gas.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Formel_Gas, resources.GetString("LB_Formel_Gas.ToolTip"))
        Me.LB_Formel_Gas.Visible = CType(resources.GetObject("LB_Formel_Gas.Visible"), Boolean)
        '
        'LB_Messstoff_gas
        '
        Me.LB_Messstoff_gas.AccessibleDescription = resources.GetString("LB_Messstoff_gas.AccessibleDescription")
        Me.LB_Messstoff_gas.AccessibleName = resources.GetString("LB_Messstoff_gas.AccessibleName")
        Me.LB_Messstoff_gas.Anchor = CType(resources.GetObject("LB_Messstoff_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Messstoff_gas.AutoSize = CType(resources.GetObject("LB_Messstoff_gas.AutoSize"), Boolean)
        Me.LB_Messstoff_gas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Messstoff_gas.Dock = CType(resources.GetObject("LB_Messstoff_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Messstoff_gas.Enabled = CType(resources.GetObject("LB_Messstoff_gas.Enabled"), Boolean)
        Me.LB_Messstoff_gas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Messstoff_gas.Font = CType(resources.GetObject("LB_Messstoff_gas.Font"), System.Drawing.Font)
        Me.LB_Messstoff_gas.Image = CType(resources.GetObject("LB_Messstoff_gas.Image"), System.Drawing.Image)
        Me.LB_Messstoff_gas.ImageAlign = CType(resources.GetObject("LB_Messstoff_gas.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Messstoff_gas.ImageIndex = CType(resources.GetObject("LB_Messstoff_gas.ImageIndex"), Integer)
        Me.LB_Messstoff_gas.ImageList = Me.ImageList2
        Me.LB_Messstoff_gas.ImeMode = CType(resources.GetObject("LB_Messstoff_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Messstoff_gas.Location = CType(resources.GetObject("LB_Messstoff_gas.Location"), System.Drawing.Point)
        Me.LB_Messstoff_gas.Name = "LB_Messstoff_gas"
        Me.LB_Messstoff_gas.RightToLeft = CType(resources.GetObject("LB_Messstoff_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Messstoff_gas.Size = CType(resources.GetObject("LB_Messstoff_gas.Size"), System.Drawing.Size)
        Me.LB_Messstoff_gas.TabIndex = CType(resources.GetObject("LB_Messstoff_gas.TabIndex"), Integer)
        Me.LB_Messstoff_gas.Text = resources.GetString("LB_Messstoff_gas.Text")
        Me.LB_Messstoff_gas.TextAlign = CType(resources.GetObject("LB_Messstoff_gas.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Messstoff_gas, resources.GetString("LB_Messstoff_gas.ToolTip"))
        Me.LB_Messstoff_gas.Visible = CType(resources.GetObject("LB_Messstoff_gas.Visible"), Boolean)
        '
        'CB_DF_Einheit_gas
        '
        Me.CB_DF_Einheit_gas.AccessibleDescription = resources.GetString("CB_DF_Einheit_gas.AccessibleDescription")
        Me.CB_DF_Einheit_gas.AccessibleName = resources.GetString("CB_DF_Einheit_gas.AccessibleName")
        Me.CB_DF_Einheit_gas.Anchor = CType(resources.GetObject("CB_DF_Einheit_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_DF_Einheit_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_DF_Einheit_gas.BackgroundImage = CType(resources.GetObject("CB_DF_Einheit_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_DF_Einheit_gas.Dock = CType(resources.GetObject("CB_DF_Einheit_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_DF_Einheit_gas.Enabled = CType(resources.GetObject("CB_DF_Einheit_gas.Enabled"), Boolean)
        Me.CB_DF_Einheit_gas.Font = CType(resources.GetObject("CB_DF_Einheit_gas.Font"), System.Drawing.Font)
        Me.CB_DF_Einheit_gas.ImeMode = CType(resources.GetObject("CB_DF_Einheit_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_DF_Einheit_gas.IntegralHeight = CType(resources.GetObject("CB_DF_Einheit_gas.IntegralHeight"), Boolean)
        Me.CB_DF_Einheit_gas.ItemHeight = CType(resources.GetObject("CB_DF_Einheit_gas.ItemHeight"), Integer)
        Me.CB_DF_Einheit_gas.Location = CType(resources.GetObject("CB_DF_Einheit_gas.Location"), System.Drawing.Point)
        Me.CB_DF_Einheit_gas.MaxDropDownItems = CType(resources.GetObject("CB_DF_Einheit_gas.MaxDropDownItems"), Integer)
        Me.CB_DF_Einheit_gas.MaxLength = CType(resources.GetObject("CB_DF_Einheit_gas.MaxLength"), Integer)
        Me.CB_DF_Einheit_gas.Name = "CB_DF_Einheit_gas"
        Me.CB_DF_Einheit_gas.RightToLeft = CType(resources.GetObject("CB_DF_Einheit_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_DF_Einheit_gas.Size = CType(resources.GetObject("CB_DF_Einheit_gas.Size"), System.Drawing.Size)
        Me.CB_DF_Einheit_gas.TabIndex = CType(resources.GetObject("CB_DF_Einheit_gas.TabIndex"), Integer)
        Me.CB_DF_Einheit_gas.Text = resources.GetString("CB_DF_Einheit_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_DF_Einheit_gas, resources.GetString("CB_DF_Einheit_gas.ToolTip"))
        Me.CB_DF_Einheit_gas.Visible = CType(resources.GetObject("CB_DF_Einheit_gas.Visible"), Boolean)
        '
        'IB_Qmax_gas
        '
        Me.IB_Qmax_gas.AccessibleDescription = resources.GetString("IB_Qmax_gas.AccessibleDescription")
        Me.IB_Qmax_gas.AccessibleName = resources.GetString("IB_Qmax_gas.AccessibleName")
        Me.IB_Qmax_gas.Anchor = CType(resources.GetObject("IB_Qmax_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.IB_Qmax_gas.AutoSize = CType(resources.GetObject("IB_Qmax_gas.AutoSize"), Boolean)
        Me.IB_Qmax_gas.BackgroundImage = CType(resources.GetObject("IB_Qmax_gas.BackgroundImage"), System.Drawing.Image)
        Me.IB_Qmax_gas.ContextMenu = Me.Zubehör_Menu
        Me.IB_Qmax_gas.Dock = CType(resources.GetObject("IB_Qmax_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.IB_Qmax_gas.Enabled = CType(resources.GetObject("IB_Qmax_gas.Enabled"), Boolean)
        Me.IB_Qmax_gas.Font = CType(resources.GetObject("IB_Qmax_gas.Font"), System.Drawing.Font)
        Me.IB_Qmax_gas.ImeMode = CType(resources.GetObject("IB_Qmax_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.IB_Qmax_gas.Location = CType(resources.GetObject("IB_Qmax_gas.Location"), System.Drawing.Point)
        Me.IB_Qmax_gas.MaxLength = CType(resources.GetObject("IB_Qmax_gas.MaxLength"), Integer)
        Me.IB_Qmax_gas.Multiline = CType(resources.GetObject("IB_Qmax_gas.Multiline"), Boolean)
        Me.IB_Qmax_gas.Name = "IB_Qmax_gas"
        Me.IB_Qmax_gas.PasswordChar = CType(resources.GetObject("IB_Qmax_gas.PasswordChar"), Char)
        Me.IB_Qmax_gas.RightToLeft = CType(resources.GetObject("IB_Qmax_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.IB_Qmax_gas.ScrollBars = CType(resources.GetObject("IB_Qmax_gas.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.IB_Qmax_gas.Size = CType(resources.GetObject("IB_Qmax_gas.Size"), System.Drawing.Size)
        Me.IB_Qmax_gas.TabIndex = CType(resources.GetObject("IB_Qmax_gas.TabIndex"), Integer)
        Me.IB_Qmax_gas.Text = resources.GetString("IB_Qmax_gas.Text")
        Me.IB_Qmax_gas.TextAlign = CType(resources.GetObject("IB_Qmax_gas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.IB_Qmax_gas, resources.GetString("IB_Qmax_gas.ToolTip"))
        Me.IB_Qmax_gas.Visible = CType(resources.GetObject("IB_Qmax_gas.Visible"), Boolean)
        Me.IB_Qmax_gas.WordWrap = CType(resources.GetObject("IB_Qmax_gas.WordWrap"), Boolean)
        '
        'CB_Ueberdruck_gas
        '
        Me.CB_Ueberdruck_gas.AccessibleDescription = resources.GetString("CB_Ueberdruck_gas.AccessibleDescription")
        Me.CB_Ueberdruck_gas.AccessibleName = resources.GetString("CB_Ueberdruck_gas.AccessibleName")
        Me.CB_Ueberdruck_gas.Anchor = CType(resources.GetObject("CB_Ueberdruck_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Ueberdruck_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Ueberdruck_gas.BackgroundImage = CType(resources.GetObject("CB_Ueberdruck_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Ueberdruck_gas.Dock = CType(resources.GetObject("CB_Ueberdruck_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Ueberdruck_gas.Enabled = CType(resources.GetObject("CB_Ueberdruck_gas.Enabled"), Boolean)
        Me.CB_Ueberdruck_gas.Font = CType(resources.GetObject("CB_Ueberdruck_gas.Font"), System.Drawing.Font)
        Me.CB_Ueberdruck_gas.ImeMode = CType(resources.GetObject("CB_Ueberdruck_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Ueberdruck_gas.IntegralHeight = CType(resources.GetObject("CB_Ueberdruck_gas.IntegralHeight"), Boolean)
        Me.CB_Ueberdruck_gas.ItemHeight = CType(resources.GetObject("CB_Ueberdruck_gas.ItemHeight"), Integer)
        Me.CB_Ueberdruck_gas.Location = CType(resources.GetObject("CB_Ueberdruck_gas.Location"), System.Drawing.Point)
        Me.CB_Ueberdruck_gas.MaxDropDownItems = CType(resources.GetObject("CB_Ueberdruck_gas.MaxDropDownItems"), Integer)
        Me.CB_Ueberdruck_gas.MaxLength = CType(resources.GetObject("CB_Ueberdruck_gas.MaxLength"), Integer)
        Me.CB_Ueberdruck_gas.Name = "CB_Ueberdruck_gas"
        Me.CB_Ueberdruck_gas.RightToLeft = CType(resources.GetObject("CB_Ueberdruck_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Ueberdruck_gas.Size = CType(resources.GetObject("CB_Ueberdruck_gas.Size"), System.Drawing.Size)
        Me.CB_Ueberdruck_gas.TabIndex = CType(resources.GetObject("CB_Ueberdruck_gas.TabIndex"), Integer)
        Me.CB_Ueberdruck_gas.Text = resources.GetString("CB_Ueberdruck_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Ueberdruck_gas, resources.GetString("CB_Ueberdruck_gas.ToolTip"))
        Me.CB_Ueberdruck_gas.Visible = CType(resources.GetObject("CB_Ueberdruck_gas.Visible"), Boolean)
        '
        'CB_Dichte_gas
        '
        Me.CB_Dichte_gas.AccessibleDescription = resources.GetString("CB_Dichte_gas.AccessibleDescription")
        Me.CB_Dichte_gas.AccessibleName = resources.GetString("CB_Dichte_gas.AccessibleName")
        Me.CB_Dichte_gas.Anchor = CType(resources.GetObject("CB_Dichte_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Dichte_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Dichte_gas.BackgroundImage = CType(resources.GetObject("CB_Dichte_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Dichte_gas.Dock = CType(resources.GetObject("CB_Dichte_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Dichte_gas.Enabled = CType(resources.GetObject("CB_Dichte_gas.Enabled"), Boolean)
        Me.CB_Dichte_gas.Font = CType(resources.GetObject("CB_Dichte_gas.Font"), System.Drawing.Font)
        Me.CB_Dichte_gas.ImeMode = CType(resources.GetObject("CB_Dichte_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Dichte_gas.IntegralHeight = CType(resources.GetObject("CB_Dichte_gas.IntegralHeight"), Boolean)
        Me.CB_Dichte_gas.ItemHeight = CType(resources.GetObject("CB_Dichte_gas.ItemHeight"), Integer)
        Me.CB_Dichte_gas.Location = CType(resources.GetObject("CB_Dichte_gas.Location"), System.Drawing.Point)
        Me.CB_Dichte_gas.MaxDropDownItems = CType(resources.GetObject("CB_Dichte_gas.MaxDropDownItems"), Integer)
        Me.CB_Dichte_gas.MaxLength = CType(resources.GetObject("CB_Dichte_gas.MaxLength"), Integer)
        Me.CB_Dichte_gas.Name = "CB_Dichte_gas"
        Me.CB_Dichte_gas.RightToLeft = CType(resources.GetObject("CB_Dichte_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Dichte_gas.Size = CType(resources.GetObject("CB_Dichte_gas.Size"), System.Drawing.Size)
        Me.CB_Dichte_gas.TabIndex = CType(resources.GetObject("CB_Dichte_gas.TabIndex"), Integer)
        Me.CB_Dichte_gas.Text = resources.GetString("CB_Dichte_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Dichte_gas, resources.GetString("CB_Dichte_gas.ToolTip"))
        Me.CB_Dichte_gas.Visible = CType(resources.GetObject("CB_Dichte_gas.Visible"), Boolean)
        '
        'IB_Dichte_gas
        '
        Me.IB_Dichte_gas.AccessibleDescription = resources.GetString("IB_Dichte_gas.AccessibleDescription")
        Me.IB_Dichte_gas.AccessibleName = resources.GetString("IB_Dichte_gas.AccessibleName")
        Me.IB_Dichte_gas.Anchor = CType(resources.GetObject("IB_Dichte_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.IB_Dichte_gas.AutoSize = CType(resources.GetObject("IB_Dichte_gas.AutoSize"), Boolean)
        Me.IB_Dichte_gas.BackgroundImage = CType(resources.GetObject("IB_Dichte_gas.BackgroundImage"), System.Drawing.Image)
        Me.IB_Dichte_gas.ContextMenu = Me.Zubehör_Menu
        Me.IB_Dichte_gas.Dock = CType(resources.GetObject("IB_Dichte_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.IB_Dichte_gas.Enabled = CType(resources.GetObject("IB_Dichte_gas.Enabled"), Boolean)
        Me.IB_Dichte_gas.Font = CType(resources.GetObject("IB_Dichte_gas.Font"), System.Drawing.Font)
        Me.IB_Dichte_gas.ImeMode = CType(resources.GetObject("IB_Dichte_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.IB_Dichte_gas.Location = CType(resources.GetObject("IB_Dichte_gas.Location"), System.Drawing.Point)
        Me.IB_Dichte_gas.MaxLength = CType(resources.GetObject("IB_Dichte_gas.MaxLength"), Integer)
        Me.IB_Dichte_gas.Multiline = CType(resources.GetObject("IB_Dichte_gas.Multiline"), Boolean)
        Me.IB_Dichte_gas.Name = "IB_Dichte_gas"
        Me.IB_Dichte_gas.PasswordChar = CType(resources.GetObject("IB_Dichte_gas.PasswordChar"), Char)
        Me.IB_Dichte_gas.RightToLeft = CType(resources.GetObject("IB_Dichte_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.IB_Dichte_gas.ScrollBars = CType(resources.GetObject("IB_Dichte_gas.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.IB_Dichte_gas.Size = CType(resources.GetObject("IB_Dichte_gas.Size"), System.Drawing.Size)
        Me.IB_Dichte_gas.TabIndex = CType(resources.GetObject("IB_Dichte_gas.TabIndex"), Integer)
        Me.IB_Dichte_gas.Text = resources.GetString("IB_Dichte_gas.Text")
        Me.IB_Dichte_gas.TextAlign = CType(resources.GetObject("IB_Dichte_gas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.IB_Dichte_gas, resources.GetString("IB_Dichte_gas.ToolTip"))
        Me.IB_Dichte_gas.Visible = CType(resources.GetObject("IB_Dichte_gas.Visible"), Boolean)
        Me.IB_Dichte_gas.WordWrap = CType(resources.GetObject("IB_Dichte_gas.WordWrap"), Boolean)
        '
        'CB_Viskosität_gas
        '
        Me.CB_Viskosität_gas.AccessibleDescription = resources.GetString("CB_Viskosität_gas.AccessibleDescription")
        Me.CB_Viskosität_gas.AccessibleName = resources.GetString("CB_Viskosität_gas.AccessibleName")
        Me.CB_Viskosität_gas.Anchor = CType(resources.GetObject("CB_Viskosität_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Viskosität_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Viskosität_gas.BackgroundImage = CType(resources.GetObject("CB_Viskosität_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Viskosität_gas.Dock = CType(resources.GetObject("CB_Viskosität_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Viskosität_gas.Enabled = CType(resources.GetObject("CB_Viskosität_gas.Enabled"), Boolean)
        Me.CB_Viskosität_gas.Font = CType(resources.GetObject("CB_Viskosität_gas.Font"), System.Drawing.Font)
        Me.CB_Viskosität_gas.ImeMode = CType(resources.GetObject("CB_Viskosität_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Viskosität_gas.IntegralHeight = CType(resources.GetObject("CB_Viskosität_gas.IntegralHeight"), Boolean)
        Me.CB_Viskosität_gas.ItemHeight = CType(resources.GetObject("CB_Viskosität_gas.ItemHeight"), Integer)
        Me.CB_Viskosität_gas.Location = CType(resources.GetObject("CB_Viskosität_gas.Location"), System.Drawing.Point)
        Me.CB_Viskosität_gas.MaxDropDownItems = CType(resources.GetObject("CB_Viskosität_gas.MaxDropDownItems"), Integer)
        Me.CB_Viskosität_gas.MaxLength = CType(resources.GetObject("CB_Viskosität_gas.MaxLength"), Integer)
        Me.CB_Viskosität_gas.Name = "CB_Viskosität_gas"
        Me.CB_Viskosität_gas.RightToLeft = CType(resources.GetObject("CB_Viskosität_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Viskosität_gas.Size = CType(resources.GetObject("CB_Viskosität_gas.Size"), System.Drawing.Size)
        Me.CB_Viskosität_gas.TabIndex = CType(resources.GetObject("CB_Viskosität_gas.TabIndex"), Integer)
        Me.CB_Viskosität_gas.Text = resources.GetString("CB_Viskosität_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Viskosität_gas, resources.GetString("CB_Viskosität_gas.ToolTip"))
        Me.CB_Viskosität_gas.Visible = CType(resources.GetObject("CB_Viskosität_gas.Visible"), Boolean)
        '
        'IB_Viskosität_gas
        '
        Me.IB_Viskosität_gas.AccessibleDescription = resources.GetString("IB_Viskosität_gas.AccessibleDescription")
        Me.IB_Viskosität_gas.AccessibleName = resources.GetString("IB_Viskosität_gas.AccessibleName")
        Me.IB_Viskosität_gas.Anchor = CType(resources.GetObject("IB_Viskosität_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.IB_Viskosität_gas.AutoSize = CType(resources.GetObject("IB_Viskosität_gas.AutoSize"), Boolean)
        Me.IB_Viskosität_gas.BackgroundImage = CType(resources.GetObject("IB_Viskosität_gas.BackgroundImage"), System.Drawing.Image)
        Me.IB_Viskosität_gas.ContextMenu = Me.Zubehör_Menu
        Me.IB_Viskosität_gas.Dock = CType(resources.GetObject("IB_Viskosität_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.IB_Viskosität_gas.Enabled = CType(resources.GetObject("IB_Viskosität_gas.Enabled"), Boolean)
        Me.IB_Viskosität_gas.Font = CType(resources.GetObject("IB_Viskosität_gas.Font"), System.Drawing.Font)
        Me.IB_Viskosität_gas.ImeMode = CType(resources.GetObject("IB_Viskosität_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.IB_Viskosität_gas.Location = CType(resources.GetObject("IB_Viskosität_gas.Location"), System.Drawing.Point)
        Me.IB_Viskosität_gas.MaxLength = CType(resources.GetObject("IB_Viskosität_gas.MaxLength"), Integer)
        Me.IB_Viskosität_gas.Multiline = CType(resources.GetObject("IB_Viskosität_gas.Multiline"), Boolean)
        Me.IB_Viskosität_gas.Name = "IB_Viskosität_gas"
        Me.IB_Viskosität_gas.PasswordChar = CType(resources.GetObject("IB_Viskosität_gas.PasswordChar"), Char)
        Me.IB_Viskosität_gas.RightToLeft = CType(resources.GetObject("IB_Viskosität_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.IB_Viskosität_gas.ScrollBars = CType(resources.GetObject("IB_Viskosität_gas.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.IB_Viskosität_gas.Size = CType(resources.GetObject("IB_Viskosität_gas.Size"), System.Drawing.Size)
        Me.IB_Viskosität_gas.TabIndex = CType(resources.GetObject("IB_Viskosität_gas.TabIndex"), Integer)
        Me.IB_Viskosität_gas.Text = resources.GetString("IB_Viskosität_gas.Text")
        Me.IB_Viskosität_gas.TextAlign = CType(resources.GetObject("IB_Viskosität_gas.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.IB_Viskosität_gas, resources.GetString("IB_Viskosität_gas.ToolTip"))
        Me.IB_Viskosität_gas.Visible = CType(resources.GetObject("IB_Viskosität_gas.Visible"), Boolean)
        Me.IB_Viskosität_gas.WordWrap = CType(resources.GetObject("IB_Viskosität_gas.WordWrap"), Boolean)
        '
        'CB_druck_gas
        '
        Me.CB_druck_gas.AccessibleDescription = resources.GetString("CB_druck_gas.AccessibleDescription")
        Me.CB_druck_gas.AccessibleName = resources.GetString("CB_druck_gas.AccessibleName")
        Me.CB_druck_gas.Anchor = CType(resources.GetObject("CB_druck_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_druck_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_druck_gas.BackgroundImage = CType(resources.GetObject("CB_druck_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_druck_gas.Dock = CType(resources.GetObject("CB_druck_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_druck_gas.Enabled = CType(resources.GetObject("CB_druck_gas.Enabled"), Boolean)
        Me.CB_druck_gas.Font = CType(resources.GetObject("CB_druck_gas.Font"), System.Drawing.Font)
        Me.CB_druck_gas.ImeMode = CType(resources.GetObject("CB_druck_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_druck_gas.IntegralHeight = CType(resources.GetObject("CB_druck_gas.IntegralHeight"), Boolean)
        Me.CB_druck_gas.ItemHeight = CType(resources.GetObject("CB_druck_gas.ItemHeight"), Integer)
        Me.CB_druck_gas.Location = CType(resources.GetObject("CB_druck_gas.Location"), System.Drawing.Point)
        Me.CB_druck_gas.MaxDropDownItems = CType(resources.GetObject("CB_druck_gas.MaxDropDownItems"), Integer)
        Me.CB_druck_gas.MaxLength = CType(resources.GetObject("CB_druck_gas.MaxLength"), Integer)
        Me.CB_druck_gas.Name = "CB_druck_gas"
        Me.CB_druck_gas.RightToLeft = CType(resources.GetObject("CB_druck_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_druck_gas.Size = CType(resources.GetObject("CB_druck_gas.Size"), System.Drawing.Size)
        Me.CB_druck_gas.TabIndex = CType(resources.GetObject("CB_druck_gas.TabIndex"), Integer)
        Me.CB_druck_gas.Text = resources.GetString("CB_druck_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_druck_gas, resources.GetString("CB_druck_gas.ToolTip"))
        Me.CB_druck_gas.Visible = CType(resources.GetObject("CB_druck_gas.Visible"), Boolean)
        '
        'CB_Temp_gas
        '
        Me.CB_Temp_gas.AccessibleDescription = resources.GetString("CB_Temp_gas.AccessibleDescription")
        Me.CB_Temp_gas.AccessibleName = resources.GetString("CB_Temp_gas.AccessibleName")
        Me.CB_Temp_gas.Anchor = CType(resources.GetObject("CB_Temp_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Temp_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Temp_gas.BackgroundImage = CType(resources.GetObject("CB_Temp_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Temp_gas.Dock = CType(resources.GetObject("CB_Temp_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Temp_gas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Temp_gas.Enabled = CType(resources.GetObject("CB_Temp_gas.Enabled"), Boolean)
        Me.CB_Temp_gas.Font = CType(resources.GetObject("CB_Temp_gas.Font"), System.Drawing.Font)
        Me.CB_Temp_gas.ImeMode = CType(resources.GetObject("CB_Temp_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Temp_gas.IntegralHeight = CType(resources.GetObject("CB_Temp_gas.IntegralHeight"), Boolean)
        Me.CB_Temp_gas.ItemHeight = CType(resources.GetObject("CB_Temp_gas.ItemHeight"), Integer)
        Me.CB_Temp_gas.Location = CType(resources.GetObject("CB_Temp_gas.Location"), System.Drawing.Point)
        Me.CB_Temp_gas.MaxDropDownItems = CType(resources.GetObject("CB_Temp_gas.MaxDropDownItems"), Integer)
        Me.CB_Temp_gas.MaxLength = CType(resources.GetObject("CB_Temp_gas.MaxLength"), Integer)
        Me.CB_Temp_gas.Name = "CB_Temp_gas"
        Me.CB_Temp_gas.RightToLeft = CType(resources.GetObject("CB_Temp_gas.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Temp_gas.Size = CType(resources.GetObject("CB_Temp_gas.Size"), System.Drawing.Size)
        Me.CB_Temp_gas.TabIndex = CType(resources.GetObject("CB_Temp_gas.TabIndex"), Integer)
        Me.CB_Temp_gas.Text = resources.GetString("CB_Temp_gas.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Temp_gas, resources.GetString("CB_Temp_gas.ToolTip"))
        Me.CB_Temp_gas.Visible = CType(resources.GetObject("CB_Temp_gas.Visible"), Boolean)
        '
        'CB_Formel_gas
        '
        Me.CB_Formel_gas.AccessibleDescription = resources.GetString("CB_Formel_gas.AccessibleDescription")
        Me.CB_Formel_gas.AccessibleName = resources.GetString("CB_Formel_gas.AccessibleName")
        Me.CB_Formel_gas.Anchor = CType(resources.GetObject("CB_Formel_gas.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Formel_gas.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Formel_gas.BackgroundImage = CType(resources.GetObject("CB_Formel_gas.BackgroundImage"), System.Drawing.Image)
        Me.CB_Formel_gas.Dock = CType(resources.GetObject("CB_Formel_gas.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Formel_gas.Enabled = CType(resources.GetObject("CB_Formel_gas.Enabled"), Boolean)
        Me.CB_Formel_gas.Font = CType(resources.GetObject("CB_Formel_gas.Font"), System.Drawing.Font)
        Me.CB_Formel_gas.ImeMode = CType(resources.GetObject("CB_Formel_gas.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Formel_gas.IntegralHeight = CType(resources.GetObject("CB_Formel_gas.IntegralHeight"), Boolean)
        Me.CB_Formel_gas.ItemHeight = CType(resources.GetObject("CB_Formel_gas.ItemHeight"), Integer)
        Me.CB_Formel_gas.Location = CType(resources.GetObject("CB_Formel_gas.Location"), System.Drawing.Point)
        Me.CB_Formel_gas.MaxDropDownItems = CType(resources.GetObject("CB_Formel_gas.MaxDropDownItems"), Integer)
    End Sub

#End Region

End Class
