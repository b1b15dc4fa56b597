Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Vom Windows Form Designer generierter Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart22()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.Label2.ImageIndex = CType(resources.GetObject("Label2.ImageIndex"), Integer)
        Me.Label2.ImageList = Me.ImageList2
        Me.Label2.ImeMode = CType(resources.GetObject("Label2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.Point)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = CType(resources.GetObject("Label2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label2.Size = CType(resources.GetObject("Label2.Size"), System.Drawing.Size)
        Me.Label2.TabIndex = CType(resources.GetObject("Label2.TabIndex"), Integer)
        Me.Label2.Text = resources.GetString("Label2.Text")
        Me.Label2.TextAlign = CType(resources.GetObject("Label2.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        Me.Label2.Visible = CType(resources.GetObject("Label2.Visible"), Boolean)
        '
        'INFO_L3
        '
        Me.INFO_L3.AccessibleDescription = resources.GetString("INFO_L3.AccessibleDescription")
        Me.INFO_L3.AccessibleName = resources.GetString("INFO_L3.AccessibleName")
        Me.INFO_L3.Anchor = CType(resources.GetObject("INFO_L3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.INFO_L3.AutoSize = CType(resources.GetObject("INFO_L3.AutoSize"), Boolean)
        Me.INFO_L3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.INFO_L3.Dock = CType(resources.GetObject("INFO_L3.Dock"), System.Windows.Forms.DockStyle)
        Me.INFO_L3.Enabled = CType(resources.GetObject("INFO_L3.Enabled"), Boolean)
        Me.INFO_L3.Font = CType(resources.GetObject("INFO_L3.Font"), System.Drawing.Font)
        Me.INFO_L3.Image = CType(resources.GetObject("INFO_L3.Image"), System.Drawing.Image)
        Me.INFO_L3.ImageAlign = CType(resources.GetObject("INFO_L3.ImageAlign"), System.Drawing.ContentAlignment)
        Me.INFO_L3.ImageIndex = CType(resources.GetObject("INFO_L3.ImageIndex"), Integer)
        Me.INFO_L3.ImeMode = CType(resources.GetObject("INFO_L3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.INFO_L3.Location = CType(resources.GetObject("INFO_L3.Location"), System.Drawing.Point)
        Me.INFO_L3.Name = "INFO_L3"
        Me.INFO_L3.RightToLeft = CType(resources.GetObject("INFO_L3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.INFO_L3.Size = CType(resources.GetObject("INFO_L3.Size"), System.Drawing.Size)
        Me.INFO_L3.TabIndex = CType(resources.GetObject("INFO_L3.TabIndex"), Integer)
        Me.INFO_L3.Text = resources.GetString("INFO_L3.Text")
        Me.INFO_L3.TextAlign = CType(resources.GetObject("INFO_L3.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.INFO_L3, resources.GetString("INFO_L3.ToolTip"))
        Me.INFO_L3.Visible = CType(resources.GetObject("INFO_L3.Visible"), Boolean)
        '
        'Label18
        '
        Me.Label18.AccessibleDescription = resources.GetString("Label18.AccessibleDescription")
        Me.Label18.AccessibleName = resources.GetString("Label18.AccessibleName")
        Me.Label18.Anchor = CType(resources.GetObject("Label18.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = CType(resources.GetObject("Label18.AutoSize"), Boolean)
        Me.Label18.BackColor = System.Drawing.Color.LightGray
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Dock = CType(resources.GetObject("Label18.Dock"), System.Windows.Forms.DockStyle)
        Me.Label18.Enabled = CType(resources.GetObject("Label18.Enabled"), Boolean)
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = CType(resources.GetObject("Label18.Font"), System.Drawing.Font)
        Me.Label18.Image = CType(resources.GetObject("Label18.Image"), System.Drawing.Image)
        Me.Label18.ImageAlign = CType(resources.GetObject("Label18.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label18.ImageIndex = CType(resources.GetObject("Label18.ImageIndex"), Integer)
        Me.Label18.ImageList = Me.ImageList2
        Me.Label18.ImeMode = CType(resources.GetObject("Label18.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label18.Location = CType(resources.GetObject("Label18.Location"), System.Drawing.Point)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = CType(resources.GetObject("Label18.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label18.Size = CType(resources.GetObject("Label18.Size"), System.Drawing.Size)
        Me.Label18.TabIndex = CType(resources.GetObject("Label18.TabIndex"), Integer)
        Me.Label18.Text = resources.GetString("Label18.Text")
        Me.Label18.TextAlign = CType(resources.GetObject("Label18.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Label18, resources.GetString("Label18.ToolTip"))
        Me.Label18.Visible = CType(resources.GetObject("Label18.Visible"), Boolean)
        '
        'INFO_L5
        '
        Me.INFO_L5.AccessibleDescription = resources.GetString("INFO_L5.AccessibleDescription")
        Me.INFO_L5.AccessibleName = resources.GetString("INFO_L5.AccessibleName")
        Me.INFO_L5.Anchor = CType(resources.GetObject("INFO_L5.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.INFO_L5.AutoSize = CType(resources.GetObject("INFO_L5.AutoSize"), Boolean)
        Me.INFO_L5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.INFO_L5.Dock = CType(resources.GetObject("INFO_L5.Dock"), System.Windows.Forms.DockStyle)
        Me.INFO_L5.Enabled = CType(resources.GetObject("INFO_L5.Enabled"), Boolean)
        Me.INFO_L5.Font = CType(resources.GetObject("INFO_L5.Font"), System.Drawing.Font)
        Me.INFO_L5.Image = CType(resources.GetObject("INFO_L5.Image"), System.Drawing.Image)
        Me.INFO_L5.ImageAlign = CType(resources.GetObject("INFO_L5.ImageAlign"), System.Drawing.ContentAlignment)
        Me.INFO_L5.ImageIndex = CType(resources.GetObject("INFO_L5.ImageIndex"), Integer)
        Me.INFO_L5.ImeMode = CType(resources.GetObject("INFO_L5.ImeMode"), System.Windows.Forms.ImeMode)
        Me.INFO_L5.Location = CType(resources.GetObject("INFO_L5.Location"), System.Drawing.Point)
        Me.INFO_L5.Name = "INFO_L5"
        Me.INFO_L5.RightToLeft = CType(resources.GetObject("INFO_L5.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.INFO_L5.Size = CType(resources.GetObject("INFO_L5.Size"), System.Drawing.Size)
        Me.INFO_L5.TabIndex = CType(resources.GetObject("INFO_L5.TabIndex"), Integer)
        Me.INFO_L5.Text = resources.GetString("INFO_L5.Text")
        Me.INFO_L5.TextAlign = CType(resources.GetObject("INFO_L5.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.INFO_L5, resources.GetString("INFO_L5.ToolTip"))
        Me.INFO_L5.Visible = CType(resources.GetObject("INFO_L5.Visible"), Boolean)
        '
        'INFO_L4
        '
        Me.INFO_L4.AccessibleDescription = resources.GetString("INFO_L4.AccessibleDescription")
        Me.INFO_L4.AccessibleName = resources.GetString("INFO_L4.AccessibleName")
        Me.INFO_L4.Anchor = CType(resources.GetObject("INFO_L4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.INFO_L4.AutoSize = CType(resources.GetObject("INFO_L4.AutoSize"), Boolean)
        Me.INFO_L4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.INFO_L4.Dock = CType(resources.GetObject("INFO_L4.Dock"), System.Windows.Forms.DockStyle)
        Me.INFO_L4.Enabled = CType(resources.GetObject("INFO_L4.Enabled"), Boolean)
        Me.INFO_L4.Font = CType(resources.GetObject("INFO_L4.Font"), System.Drawing.Font)
        Me.INFO_L4.Image = CType(resources.GetObject("INFO_L4.Image"), System.Drawing.Image)
        Me.INFO_L4.ImageAlign = CType(resources.GetObject("INFO_L4.ImageAlign"), System.Drawing.ContentAlignment)
        Me.INFO_L4.ImageIndex = CType(resources.GetObject("INFO_L4.ImageIndex"), Integer)
        Me.INFO_L4.ImeMode = CType(resources.GetObject("INFO_L4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.INFO_L4.Location = CType(resources.GetObject("INFO_L4.Location"), System.Drawing.Point)
        Me.INFO_L4.Name = "INFO_L4"
        Me.INFO_L4.RightToLeft = CType(resources.GetObject("INFO_L4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.INFO_L4.Size = CType(resources.GetObject("INFO_L4.Size"), System.Drawing.Size)
        Me.INFO_L4.TabIndex = CType(resources.GetObject("INFO_L4.TabIndex"), Integer)
        Me.INFO_L4.Text = resources.GetString("INFO_L4.Text")
        Me.INFO_L4.TextAlign = CType(resources.GetObject("INFO_L4.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.INFO_L4, resources.GetString("INFO_L4.ToolTip"))
        Me.INFO_L4.Visible = CType(resources.GetObject("INFO_L4.Visible"), Boolean)
        '
        'INFO_L2
        '
        Me.INFO_L2.AccessibleDescription = resources.GetString("INFO_L2.AccessibleDescription")
        Me.INFO_L2.AccessibleName = resources.GetString("INFO_L2.AccessibleName")
        Me.INFO_L2.Anchor = CType(resources.GetObject("INFO_L2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.INFO_L2.AutoSize = CType(resources.GetObject("INFO_L2.AutoSize"), Boolean)
        Me.INFO_L2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.INFO_L2.Dock = CType(resources.GetObject("INFO_L2.Dock"), System.Windows.Forms.DockStyle)
        Me.INFO_L2.Enabled = CType(resources.GetObject("INFO_L2.Enabled"), Boolean)
        Me.INFO_L2.Font = CType(resources.GetObject("INFO_L2.Font"), System.Drawing.Font)
        Me.INFO_L2.Image = CType(resources.GetObject("INFO_L2.Image"), System.Drawing.Image)
        Me.INFO_L2.ImageAlign = CType(resources.GetObject("INFO_L2.ImageAlign"), System.Drawing.ContentAlignment)
        Me.INFO_L2.ImageIndex = CType(resources.GetObject("INFO_L2.ImageIndex"), Integer)
        Me.INFO_L2.ImeMode = CType(resources.GetObject("INFO_L2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.INFO_L2.Location = CType(resources.GetObject("INFO_L2.Location"), System.Drawing.Point)
        Me.INFO_L2.Name = "INFO_L2"
        Me.INFO_L2.RightToLeft = CType(resources.GetObject("INFO_L2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.INFO_L2.Size = CType(resources.GetObject("INFO_L2.Size"), System.Drawing.Size)
        Me.INFO_L2.TabIndex = CType(resources.GetObject("INFO_L2.TabIndex"), Integer)
        Me.INFO_L2.Text = resources.GetString("INFO_L2.Text")
        Me.INFO_L2.TextAlign = CType(resources.GetObject("INFO_L2.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.INFO_L2, resources.GetString("INFO_L2.ToolTip"))
        Me.INFO_L2.Visible = CType(resources.GetObject("INFO_L2.Visible"), Boolean)
        '
        'INFO_L1
        '
        Me.INFO_L1.AccessibleDescription = resources.GetString("INFO_L1.AccessibleDescription")
        Me.INFO_L1.AccessibleName = resources.GetString("INFO_L1.AccessibleName")
        Me.INFO_L1.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.INFO_L1.Anchor = CType(resources.GetObject("INFO_L1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.INFO_L1.AutoSize = CType(resources.GetObject("INFO_L1.AutoSize"), Boolean)
        Me.INFO_L1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.INFO_L1.Dock = CType(resources.GetObject("INFO_L1.Dock"), System.Windows.Forms.DockStyle)
        Me.INFO_L1.Enabled = CType(resources.GetObject("INFO_L1.Enabled"), Boolean)
        Me.INFO_L1.Font = CType(resources.GetObject("INFO_L1.Font"), System.Drawing.Font)
        Me.INFO_L1.Image = CType(resources.GetObject("INFO_L1.Image"), System.Drawing.Image)
        Me.INFO_L1.ImageAlign = CType(resources.GetObject("INFO_L1.ImageAlign"), System.Drawing.ContentAlignment)
        Me.INFO_L1.ImageIndex = CType(resources.GetObject("INFO_L1.ImageIndex"), Integer)
        Me.INFO_L1.ImeMode = CType(resources.GetObject("INFO_L1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.INFO_L1.Location = CType(resources.GetObject("INFO_L1.Location"), System.Drawing.Point)
        Me.INFO_L1.Name = "INFO_L1"
        Me.INFO_L1.RightToLeft = CType(resources.GetObject("INFO_L1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.INFO_L1.Size = CType(resources.GetObject("INFO_L1.Size"), System.Drawing.Size)
        Me.INFO_L1.TabIndex = CType(resources.GetObject("INFO_L1.TabIndex"), Integer)
        Me.INFO_L1.Text = resources.GetString("INFO_L1.Text")
        Me.INFO_L1.TextAlign = CType(resources.GetObject("INFO_L1.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.INFO_L1, resources.GetString("INFO_L1.ToolTip"))
        Me.INFO_L1.Visible = CType(resources.GetObject("INFO_L1.Visible"), Boolean)
        '
        'Label23
        '
        Me.Label23.AccessibleDescription = resources.GetString("Label23.AccessibleDescription")
        Me.Label23.AccessibleName = resources.GetString("Label23.AccessibleName")
        Me.Label23.Anchor = CType(resources.GetObject("Label23.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = CType(resources.GetObject("Label23.AutoSize"), Boolean)
        Me.Label23.BackColor = System.Drawing.Color.LightGray
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Dock = CType(resources.GetObject("Label23.Dock"), System.Windows.Forms.DockStyle)
        Me.Label23.Enabled = CType(resources.GetObject("Label23.Enabled"), Boolean)
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label23.Font = CType(resources.GetObject("Label23.Font"), System.Drawing.Font)
        Me.Label23.Image = CType(resources.GetObject("Label23.Image"), System.Drawing.Image)
        Me.Label23.ImageAlign = CType(resources.GetObject("Label23.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label23.ImageIndex = CType(resources.GetObject("Label23.ImageIndex"), Integer)
        Me.Label23.ImageList = Me.ImageList2
        Me.Label23.ImeMode = CType(resources.GetObject("Label23.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label23.Location = CType(resources.GetObject("Label23.Location"), System.Drawing.Point)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = CType(resources.GetObject("Label23.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label23.Size = CType(resources.GetObject("Label23.Size"), System.Drawing.Size)
        Me.Label23.TabIndex = CType(resources.GetObject("Label23.TabIndex"), Integer)
        Me.Label23.Text = resources.GetString("Label23.Text")
        Me.Label23.TextAlign = CType(resources.GetObject("Label23.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Label23, resources.GetString("Label23.ToolTip"))
        Me.Label23.Visible = CType(resources.GetObject("Label23.Visible"), Boolean)
        '
        'Label24
        '
        Me.Label24.AccessibleDescription = resources.GetString("Label24.AccessibleDescription")
        Me.Label24.AccessibleName = resources.GetString("Label24.AccessibleName")
        Me.Label24.Anchor = CType(resources.GetObject("Label24.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = CType(resources.GetObject("Label24.AutoSize"), Boolean)
        Me.Label24.BackColor = System.Drawing.Color.LightGray
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label24.Dock = CType(resources.GetObject("Label24.Dock"), System.Windows.Forms.DockStyle)
        Me.Label24.Enabled = CType(resources.GetObject("Label24.Enabled"), Boolean)
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = CType(resources.GetObject("Label24.Font"), System.Drawing.Font)
        Me.Label24.Image = CType(resources.GetObject("Label24.Image"), System.Drawing.Image)
        Me.Label24.ImageAlign = CType(resources.GetObject("Label24.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label24.ImageIndex = CType(resources.GetObject("Label24.ImageIndex"), Integer)
        Me.Label24.ImageList = Me.ImageList2
        Me.Label24.ImeMode = CType(resources.GetObject("Label24.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label24.Location = CType(resources.GetObject("Label24.Location"), System.Drawing.Point)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = CType(resources.GetObject("Label24.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label24.Size = CType(resources.GetObject("Label24.Size"), System.Drawing.Size)
        Me.Label24.TabIndex = CType(resources.GetObject("Label24.TabIndex"), Integer)
        Me.Label24.Text = resources.GetString("Label24.Text")
        Me.Label24.TextAlign = CType(resources.GetObject("Label24.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Label24, resources.GetString("Label24.ToolTip"))
        Me.Label24.Visible = CType(resources.GetObject("Label24.Visible"), Boolean)
        '
        'Label25
        '
        Me.Label25.AccessibleDescription = resources.GetString("Label25.AccessibleDescription")
        Me.Label25.AccessibleName = resources.GetString("Label25.AccessibleName")
        Me.Label25.Anchor = CType(resources.GetObject("Label25.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = CType(resources.GetObject("Label25.AutoSize"), Boolean)
        Me.Label25.BackColor = System.Drawing.Color.LightGray
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label25.Dock = CType(resources.GetObject("Label25.Dock"), System.Windows.Forms.DockStyle)
        Me.Label25.Enabled = CType(resources.GetObject("Label25.Enabled"), Boolean)
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label25.Font = CType(resources.GetObject("Label25.Font"), System.Drawing.Font)
        Me.Label25.Image = CType(resources.GetObject("Label25.Image"), System.Drawing.Image)
        Me.Label25.ImageAlign = CType(resources.GetObject("Label25.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label25.ImageIndex = CType(resources.GetObject("Label25.ImageIndex"), Integer)
        Me.Label25.ImageList = Me.ImageList2
        Me.Label25.ImeMode = CType(resources.GetObject("Label25.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label25.Location = CType(resources.GetObject("Label25.Location"), System.Drawing.Point)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = CType(resources.GetObject("Label25.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label25.Size = CType(resources.GetObject("Label25.Size"), System.Drawing.Size)
        Me.Label25.TabIndex = CType(resources.GetObject("Label25.TabIndex"), Integer)
        Me.Label25.Text = resources.GetString("Label25.Text")
        Me.Label25.TextAlign = CType(resources.GetObject("Label25.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Label25, resources.GetString("Label25.ToolTip"))
        Me.Label25.Visible = CType(resources.GetObject("Label25.Visible"), Boolean)
        '
        'Label26
        '
        Me.Label26.AccessibleDescription = resources.GetString("Label26.AccessibleDescription")
        Me.Label26.AccessibleName = resources.GetString("Label26.AccessibleName")
        Me.Label26.Anchor = CType(resources.GetObject("Label26.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = CType(resources.GetObject("Label26.AutoSize"), Boolean)
        Me.Label26.BackColor = System.Drawing.Color.LightGray
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label26.Dock = CType(resources.GetObject("Label26.Dock"), System.Windows.Forms.DockStyle)
        Me.Label26.Enabled = CType(resources.GetObject("Label26.Enabled"), Boolean)
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label26.Font = CType(resources.GetObject("Label26.Font"), System.Drawing.Font)
        Me.Label26.Image = CType(resources.GetObject("Label26.Image"), System.Drawing.Image)
        Me.Label26.ImageAlign = CType(resources.GetObject("Label26.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Label26.ImageIndex = CType(resources.GetObject("Label26.ImageIndex"), Integer)
        Me.Label26.ImageList = Me.ImageList2
        Me.Label26.ImeMode = CType(resources.GetObject("Label26.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Label26.Location = CType(resources.GetObject("Label26.Location"), System.Drawing.Point)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = CType(resources.GetObject("Label26.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Label26.Size = CType(resources.GetObject("Label26.Size"), System.Drawing.Size)
        Me.Label26.TabIndex = CType(resources.GetObject("Label26.TabIndex"), Integer)
        Me.Label26.Text = resources.GetString("Label26.Text")
        Me.Label26.TextAlign = CType(resources.GetObject("Label26.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Label26, resources.GetString("Label26.ToolTip"))
        Me.Label26.Visible = CType(resources.GetObject("Label26.Visible"), Boolean)
        '
        'info3
        '
        Me.info3.AccessibleDescription = resources.GetString("info3.AccessibleDescription")
        Me.info3.AccessibleName = resources.GetString("info3.AccessibleName")
        Me.info3.Anchor = CType(resources.GetObject("info3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.info3.BackColor = System.Drawing.SystemColors.Control
        Me.info3.BackgroundImage = CType(resources.GetObject("info3.BackgroundImage"), System.Drawing.Image)
        Me.info3.Controls.Add(Me.B_Uebernehmen)
        Me.info3.Controls.Add(Me.DataGrid1)
        Me.info3.Dock = CType(resources.GetObject("info3.Dock"), System.Windows.Forms.DockStyle)
        Me.info3.Enabled = CType(resources.GetObject("info3.Enabled"), Boolean)
        Me.info3.Font = CType(resources.GetObject("info3.Font"), System.Drawing.Font)
        Me.info3.ImeMode = CType(resources.GetObject("info3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.info3.Location = CType(resources.GetObject("info3.Location"), System.Drawing.Point)
        Me.info3.Name = "info3"
        Me.info3.RightToLeft = CType(resources.GetObject("info3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.info3.Size = CType(resources.GetObject("info3.Size"), System.Drawing.Size)
        Me.info3.TabIndex = CType(resources.GetObject("info3.TabIndex"), Integer)
        Me.info3.TabStop = False
        Me.info3.Text = resources.GetString("info3.Text")
        Me.ToolTip1.SetToolTip(Me.info3, resources.GetString("info3.ToolTip"))
        Me.info3.Visible = CType(resources.GetObject("info3.Visible"), Boolean)
        '
        'B_Uebernehmen
        '
        Me.B_Uebernehmen.AccessibleDescription = resources.GetString("B_Uebernehmen.AccessibleDescription")
        Me.B_Uebernehmen.AccessibleName = resources.GetString("B_Uebernehmen.AccessibleName")
        Me.B_Uebernehmen.Anchor = CType(resources.GetObject("B_Uebernehmen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.B_Uebernehmen.BackgroundImage = CType(resources.GetObject("B_Uebernehmen.BackgroundImage"), System.Drawing.Image)
        Me.B_Uebernehmen.Dock = CType(resources.GetObject("B_Uebernehmen.Dock"), System.Windows.Forms.DockStyle)
        Me.B_Uebernehmen.Enabled = CType(resources.GetObject("B_Uebernehmen.Enabled"), Boolean)
        Me.B_Uebernehmen.FlatStyle = CType(resources.GetObject("B_Uebernehmen.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.B_Uebernehmen.Font = CType(resources.GetObject("B_Uebernehmen.Font"), System.Drawing.Font)
        Me.B_Uebernehmen.Image = CType(resources.GetObject("B_Uebernehmen.Image"), System.Drawing.Image)
        Me.B_Uebernehmen.ImageAlign = CType(resources.GetObject("B_Uebernehmen.ImageAlign"), System.Drawing.ContentAlignment)
        Me.B_Uebernehmen.ImageIndex = CType(resources.GetObject("B_Uebernehmen.ImageIndex"), Integer)
        Me.B_Uebernehmen.ImeMode = CType(resources.GetObject("B_Uebernehmen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.B_Uebernehmen.Location = CType(resources.GetObject("B_Uebernehmen.Location"), System.Drawing.Point)
        Me.B_Uebernehmen.Name = "B_Uebernehmen"
        Me.B_Uebernehmen.RightToLeft = CType(resources.GetObject("B_Uebernehmen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.B_Uebernehmen.Size = CType(resources.GetObject("B_Uebernehmen.Size"), System.Drawing.Size)
        Me.B_Uebernehmen.TabIndex = CType(resources.GetObject("B_Uebernehmen.TabIndex"), Integer)
        Me.B_Uebernehmen.Text = resources.GetString("B_Uebernehmen.Text")
        Me.B_Uebernehmen.TextAlign = CType(resources.GetObject("B_Uebernehmen.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.B_Uebernehmen, resources.GetString("B_Uebernehmen.ToolTip"))
        Me.B_Uebernehmen.Visible = CType(resources.GetObject("B_Uebernehmen.Visible"), Boolean)
        '
        'DataGrid1
        '
        Me.DataGrid1.AccessibleDescription = resources.GetString("DataGrid1.AccessibleDescription")
        Me.DataGrid1.AccessibleName = resources.GetString("DataGrid1.AccessibleName")
        Me.DataGrid1.Anchor = CType(resources.GetObject("DataGrid1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.DataGrid1.BackgroundImage = CType(resources.GetObject("DataGrid1.BackgroundImage"), System.Drawing.Image)
        Me.DataGrid1.CaptionFont = CType(resources.GetObject("DataGrid1.CaptionFont"), System.Drawing.Font)
        Me.DataGrid1.CaptionText = resources.GetString("DataGrid1.CaptionText")
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.Dock = CType(resources.GetObject("DataGrid1.Dock"), System.Windows.Forms.DockStyle)
        Me.DataGrid1.Enabled = CType(resources.GetObject("DataGrid1.Enabled"), Boolean)
        Me.DataGrid1.Font = CType(resources.GetObject("DataGrid1.Font"), System.Drawing.Font)
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.ImeMode = CType(resources.GetObject("DataGrid1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.DataGrid1.Location = CType(resources.GetObject("DataGrid1.Location"), System.Drawing.Point)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.RightToLeft = CType(resources.GetObject("DataGrid1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.DataGrid1.Size = CType(resources.GetObject("DataGrid1.Size"), System.Drawing.Size)
        Me.DataGrid1.TabIndex = CType(resources.GetObject("DataGrid1.TabIndex"), Integer)
        Me.ToolTip1.SetToolTip(Me.DataGrid1, resources.GetString("DataGrid1.ToolTip"))
        Me.DataGrid1.Visible = CType(resources.GetObject("DataGrid1.Visible"), Boolean)
        '
        'info4
        '
        Me.info4.AccessibleDescription = resources.GetString("info4.AccessibleDescription")
        Me.info4.AccessibleName = resources.GetString("info4.AccessibleName")
        Me.info4.Anchor = CType(resources.GetObject("info4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.info4.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.info4.BackgroundImage = CType(resources.GetObject("info4.BackgroundImage"), System.Drawing.Image)
        Me.info4.Controls.Add(Me.LI_11)
        Me.info4.Controls.Add(Me.L_11)
        Me.info4.Controls.Add(Me.LI_10)
        Me.info4.Controls.Add(Me.L_10)
        Me.info4.Controls.Add(Me.B_ende)
        Me.info4.Controls.Add(Me.LI_9)
        Me.info4.Controls.Add(Me.LI_8)
        Me.info4.Controls.Add(Me.LI_7)
        Me.info4.Controls.Add(Me.LI_6)
        Me.info4.Controls.Add(Me.LI_5)
        Me.info4.Controls.Add(Me.LI_4)
        Me.info4.Controls.Add(Me.LI_3)
        Me.info4.Controls.Add(Me.LI_2)
        Me.info4.Controls.Add(Me.LI_1)
        Me.info4.Controls.Add(Me.L_9)
        Me.info4.Controls.Add(Me.L_8)
        Me.info4.Controls.Add(Me.L_7)
        Me.info4.Controls.Add(Me.L_6)
        Me.info4.Controls.Add(Me.L_5)
        Me.info4.Controls.Add(Me.L_4)
        Me.info4.Controls.Add(Me.L_3)
        Me.info4.Controls.Add(Me.L_2)
        Me.info4.Controls.Add(Me.L_1)
        Me.info4.Controls.Add(Me.LI_0)
        Me.info4.Controls.Add(Me._Laden)
        Me.info4.Controls.Add(Me.CB_Laden)
        Me.info4.Dock = CType(resources.GetObject("info4.Dock"), System.Windows.Forms.DockStyle)
        Me.info4.Enabled = CType(resources.GetObject("info4.Enabled"), Boolean)
        Me.info4.Font = CType(resources.GetObject("info4.Font"), System.Drawing.Font)
        Me.info4.ImeMode = CType(resources.GetObject("info4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.info4.Location = CType(resources.GetObject("info4.Location"), System.Drawing.Point)
        Me.info4.Name = "info4"
        Me.info4.RightToLeft = CType(resources.GetObject("info4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.info4.Size = CType(resources.GetObject("info4.Size"), System.Drawing.Size)
        Me.info4.TabIndex = CType(resources.GetObject("info4.TabIndex"), Integer)
        Me.info4.TabStop = False
        Me.info4.Text = resources.GetString("info4.Text")
        Me.ToolTip1.SetToolTip(Me.info4, resources.GetString("info4.ToolTip"))
        Me.info4.Visible = CType(resources.GetObject("info4.Visible"), Boolean)
        '
        'LI_11
        '
        Me.LI_11.AccessibleDescription = resources.GetString("LI_11.AccessibleDescription")
        Me.LI_11.AccessibleName = resources.GetString("LI_11.AccessibleName")
        Me.LI_11.Anchor = CType(resources.GetObject("LI_11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LI_11.AutoSize = CType(resources.GetObject("LI_11.AutoSize"), Boolean)
        Me.LI_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LI_11.Dock = CType(resources.GetObject("LI_11.Dock"), System.Windows.Forms.DockStyle)
        Me.LI_11.Enabled = CType(resources.GetObject("LI_11.Enabled"), Boolean)
        Me.LI_11.Font = CType(resources.GetObject("LI_11.Font"), System.Drawing.Font)
        Me.LI_11.Image = CType(resources.GetObject("LI_11.Image"), System.Drawing.Image)
        Me.LI_11.ImageAlign = CType(resources.GetObject("LI_11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LI_11.ImageIndex = CType(resources.GetObject("LI_11.ImageIndex"), Integer)
        Me.LI_11.ImeMode = CType(resources.GetObject("LI_11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LI_11.Location = CType(resources.GetObject("LI_11.Location"), System.Drawing.Point)
        Me.LI_11.Name = "LI_11"
        Me.LI_11.RightToLeft = CType(resources.GetObject("LI_11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LI_11.Size = CType(resources.GetObject("LI_11.Size"), System.Drawing.Size)
        Me.LI_11.TabIndex = CType(resources.GetObject("LI_11.TabIndex"), Integer)
        Me.LI_11.Text = resources.GetString("LI_11.Text")
        Me.LI_11.TextAlign = CType(resources.GetObject("LI_11.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LI_11, resources.GetString("LI_11.ToolTip"))
        Me.LI_11.Visible = CType(resources.GetObject("LI_11.Visible"), Boolean)
        '
        'L_11
        '
        Me.L_11.AccessibleDescription = resources.GetString("L_11.AccessibleDescription")
        Me.L_11.AccessibleName = resources.GetString("L_11.AccessibleName")
        Me.L_11.Anchor = CType(resources.GetObject("L_11.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_11.AutoSize = CType(resources.GetObject("L_11.AutoSize"), Boolean)
        Me.L_11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_11.Dock = CType(resources.GetObject("L_11.Dock"), System.Windows.Forms.DockStyle)
        Me.L_11.Enabled = CType(resources.GetObject("L_11.Enabled"), Boolean)
        Me.L_11.Font = CType(resources.GetObject("L_11.Font"), System.Drawing.Font)
        Me.L_11.Image = CType(resources.GetObject("L_11.Image"), System.Drawing.Image)
        Me.L_11.ImageAlign = CType(resources.GetObject("L_11.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_11.ImageIndex = CType(resources.GetObject("L_11.ImageIndex"), Integer)
        Me.L_11.ImeMode = CType(resources.GetObject("L_11.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_11.Location = CType(resources.GetObject("L_11.Location"), System.Drawing.Point)
        Me.L_11.Name = "L_11"
        Me.L_11.RightToLeft = CType(resources.GetObject("L_11.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_11.Size = CType(resources.GetObject("L_11.Size"), System.Drawing.Size)
        Me.L_11.TabIndex = CType(resources.GetObject("L_11.TabIndex"), Integer)
        Me.L_11.Text = resources.GetString("L_11.Text")
        Me.L_11.TextAlign = CType(resources.GetObject("L_11.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_11, resources.GetString("L_11.ToolTip"))
        Me.L_11.Visible = CType(resources.GetObject("L_11.Visible"), Boolean)
        '
        'LI_10
        '
        Me.LI_10.AccessibleDescription = resources.GetString("LI_10.AccessibleDescription")
        Me.LI_10.AccessibleName = resources.GetString("LI_10.AccessibleName")
        Me.LI_10.Anchor = CType(resources.GetObject("LI_10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LI_10.AutoSize = CType(resources.GetObject("LI_10.AutoSize"), Boolean)
        Me.LI_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LI_10.Dock = CType(resources.GetObject("LI_10.Dock"), System.Windows.Forms.DockStyle)
        Me.LI_10.Enabled = CType(resources.GetObject("LI_10.Enabled"), Boolean)
        Me.LI_10.Font = CType(resources.GetObject("LI_10.Font"), System.Drawing.Font)
        Me.LI_10.Image = CType(resources.GetObject("LI_10.Image"), System.Drawing.Image)
        Me.LI_10.ImageAlign = CType(resources.GetObject("LI_10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LI_10.ImageIndex = CType(resources.GetObject("LI_10.ImageIndex"), Integer)
        Me.LI_10.ImeMode = CType(resources.GetObject("LI_10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LI_10.Location = CType(resources.GetObject("LI_10.Location"), System.Drawing.Point)
        Me.LI_10.Name = "LI_10"
        Me.LI_10.RightToLeft = CType(resources.GetObject("LI_10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LI_10.Size = CType(resources.GetObject("LI_10.Size"), System.Drawing.Size)
        Me.LI_10.TabIndex = CType(resources.GetObject("LI_10.TabIndex"), Integer)
        Me.LI_10.Text = resources.GetString("LI_10.Text")
        Me.LI_10.TextAlign = CType(resources.GetObject("LI_10.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LI_10, resources.GetString("LI_10.ToolTip"))
        Me.LI_10.Visible = CType(resources.GetObject("LI_10.Visible"), Boolean)
        '
        'L_10
        '
        Me.L_10.AccessibleDescription = resources.GetString("L_10.AccessibleDescription")
        Me.L_10.AccessibleName = resources.GetString("L_10.AccessibleName")
        Me.L_10.Anchor = CType(resources.GetObject("L_10.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.L_10.AutoSize = CType(resources.GetObject("L_10.AutoSize"), Boolean)
        Me.L_10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_10.Dock = CType(resources.GetObject("L_10.Dock"), System.Windows.Forms.DockStyle)
        Me.L_10.Enabled = CType(resources.GetObject("L_10.Enabled"), Boolean)
        Me.L_10.Font = CType(resources.GetObject("L_10.Font"), System.Drawing.Font)
        Me.L_10.Image = CType(resources.GetObject("L_10.Image"), System.Drawing.Image)
        Me.L_10.ImageAlign = CType(resources.GetObject("L_10.ImageAlign"), System.Drawing.ContentAlignment)
        Me.L_10.ImageIndex = CType(resources.GetObject("L_10.ImageIndex"), Integer)
        Me.L_10.ImeMode = CType(resources.GetObject("L_10.ImeMode"), System.Windows.Forms.ImeMode)
        Me.L_10.Location = CType(resources.GetObject("L_10.Location"), System.Drawing.Point)
        Me.L_10.Name = "L_10"
        Me.L_10.RightToLeft = CType(resources.GetObject("L_10.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.L_10.Size = CType(resources.GetObject("L_10.Size"), System.Drawing.Size)
        Me.L_10.TabIndex = CType(resources.GetObject("L_10.TabIndex"), Integer)
        Me.L_10.Text = resources.GetString("L_10.Text")
        Me.L_10.TextAlign = CType(resources.GetObject("L_10.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.L_10, resources.GetString("L_10.ToolTip"))
    End Sub

#End Region

End Class
