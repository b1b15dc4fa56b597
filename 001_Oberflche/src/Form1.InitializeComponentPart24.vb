Imports Oberfläche.Cls_Change
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Text


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart24()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        '
        '_Laden
        '
        Me._Laden.Dock = CType(resources.GetObject("_Laden.Dock"), System.Windows.Forms.DockStyle)
        Me._Laden.Enabled = CType(resources.GetObject("_Laden.Enabled"), Boolean)
        Me._Laden.Font = CType(resources.GetObject("_Laden.Font"), System.Drawing.Font)
        Me._Laden.Image = CType(resources.GetObject("_Laden.Image"), System.Drawing.Image)
        Me._Laden.ImageAlign = CType(resources.GetObject("_Laden.ImageAlign"), System.Drawing.ContentAlignment)
        Me._Laden.ImageIndex = CType(resources.GetObject("_Laden.ImageIndex"), Integer)
        Me._Laden.ImeMode = CType(resources.GetObject("_Laden.ImeMode"), System.Windows.Forms.ImeMode)
        Me._Laden.Location = CType(resources.GetObject("_Laden.Location"), System.Drawing.Point)
        Me._Laden.Name = "_Laden"
        Me._Laden.RightToLeft = CType(resources.GetObject("_Laden.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me._Laden.Size = CType(resources.GetObject("_Laden.Size"), System.Drawing.Size)
        Me._Laden.TabIndex = CType(resources.GetObject("_Laden.TabIndex"), Integer)
        Me._Laden.Text = resources.GetString("_Laden.Text")
        Me._Laden.TextAlign = CType(resources.GetObject("_Laden.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me._Laden, resources.GetString("_Laden.ToolTip"))
        Me._Laden.Visible = CType(resources.GetObject("_Laden.Visible"), Boolean)
        '
        'CB_Laden
        '
        Me.CB_Laden.AccessibleDescription = resources.GetString("CB_Laden.AccessibleDescription")
        Me.CB_Laden.AccessibleName = resources.GetString("CB_Laden.AccessibleName")
        Me.CB_Laden.Anchor = CType(resources.GetObject("CB_Laden.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Laden.BackgroundImage = CType(resources.GetObject("CB_Laden.BackgroundImage"), System.Drawing.Image)
        Me.CB_Laden.Dock = CType(resources.GetObject("CB_Laden.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Laden.Enabled = CType(resources.GetObject("CB_Laden.Enabled"), Boolean)
        Me.CB_Laden.Font = CType(resources.GetObject("CB_Laden.Font"), System.Drawing.Font)
        Me.CB_Laden.ImeMode = CType(resources.GetObject("CB_Laden.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Laden.IntegralHeight = CType(resources.GetObject("CB_Laden.IntegralHeight"), Boolean)
        Me.CB_Laden.ItemHeight = CType(resources.GetObject("CB_Laden.ItemHeight"), Integer)
        Me.CB_Laden.Location = CType(resources.GetObject("CB_Laden.Location"), System.Drawing.Point)
        Me.CB_Laden.MaxDropDownItems = CType(resources.GetObject("CB_Laden.MaxDropDownItems"), Integer)
        Me.CB_Laden.MaxLength = CType(resources.GetObject("CB_Laden.MaxLength"), Integer)
        Me.CB_Laden.Name = "CB_Laden"
        Me.CB_Laden.RightToLeft = CType(resources.GetObject("CB_Laden.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Laden.Size = CType(resources.GetObject("CB_Laden.Size"), System.Drawing.Size)
        Me.CB_Laden.TabIndex = CType(resources.GetObject("CB_Laden.TabIndex"), Integer)
        Me.CB_Laden.Text = resources.GetString("CB_Laden.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Laden, resources.GetString("CB_Laden.ToolTip"))
        Me.CB_Laden.Visible = CType(resources.GetObject("CB_Laden.Visible"), Boolean)
        '
        'PictureBox3
        '
        Me.PictureBox3.AccessibleDescription = resources.GetString("PictureBox3.AccessibleDescription")
        Me.PictureBox3.AccessibleName = resources.GetString("PictureBox3.AccessibleName")
        Me.PictureBox3.Anchor = CType(resources.GetObject("PictureBox3.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.Dock = CType(resources.GetObject("PictureBox3.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox3.Enabled = CType(resources.GetObject("PictureBox3.Enabled"), Boolean)
        Me.PictureBox3.Font = CType(resources.GetObject("PictureBox3.Font"), System.Drawing.Font)
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.ImeMode = CType(resources.GetObject("PictureBox3.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox3.Location = CType(resources.GetObject("PictureBox3.Location"), System.Drawing.Point)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.RightToLeft = CType(resources.GetObject("PictureBox3.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox3.Size = CType(resources.GetObject("PictureBox3.Size"), System.Drawing.Size)
        Me.PictureBox3.SizeMode = CType(resources.GetObject("PictureBox3.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox3.TabIndex = CType(resources.GetObject("PictureBox3.TabIndex"), Integer)
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Text = resources.GetString("PictureBox3.Text")
        Me.ToolTip1.SetToolTip(Me.PictureBox3, resources.GetString("PictureBox3.ToolTip"))
        Me.PictureBox3.Visible = CType(resources.GetObject("PictureBox3.Visible"), Boolean)
        '
        'PictureBox4
        '
        Me.PictureBox4.AccessibleDescription = resources.GetString("PictureBox4.AccessibleDescription")
        Me.PictureBox4.AccessibleName = resources.GetString("PictureBox4.AccessibleName")
        Me.PictureBox4.Anchor = CType(resources.GetObject("PictureBox4.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBox4.BackgroundImage = CType(resources.GetObject("PictureBox4.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox4.Dock = CType(resources.GetObject("PictureBox4.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox4.Enabled = CType(resources.GetObject("PictureBox4.Enabled"), Boolean)
        Me.PictureBox4.Font = CType(resources.GetObject("PictureBox4.Font"), System.Drawing.Font)
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.ImeMode = CType(resources.GetObject("PictureBox4.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox4.Location = CType(resources.GetObject("PictureBox4.Location"), System.Drawing.Point)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.RightToLeft = CType(resources.GetObject("PictureBox4.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox4.Size = CType(resources.GetObject("PictureBox4.Size"), System.Drawing.Size)
        Me.PictureBox4.SizeMode = CType(resources.GetObject("PictureBox4.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox4.TabIndex = CType(resources.GetObject("PictureBox4.TabIndex"), Integer)
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Text = resources.GetString("PictureBox4.Text")
        Me.ToolTip1.SetToolTip(Me.PictureBox4, resources.GetString("PictureBox4.ToolTip"))
        Me.PictureBox4.Visible = CType(resources.GetObject("PictureBox4.Visible"), Boolean)
        '
        'Canias
        '
        Me.Canias.AccessibleDescription = resources.GetString("Canias.AccessibleDescription")
        Me.Canias.AccessibleName = resources.GetString("Canias.AccessibleName")
        Me.Canias.Alignment = CType(resources.GetObject("Canias.Alignment"), System.Windows.Forms.TabAlignment)
        Me.Canias.Anchor = CType(resources.GetObject("Canias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Canias.Appearance = CType(resources.GetObject("Canias.Appearance"), System.Windows.Forms.TabAppearance)
        Me.Canias.BackgroundImage = CType(resources.GetObject("Canias.BackgroundImage"), System.Drawing.Image)
        Me.Canias.Controls.Add(Me.Work)
        Me.Canias.Dock = CType(resources.GetObject("Canias.Dock"), System.Windows.Forms.DockStyle)
        Me.Canias.Enabled = CType(resources.GetObject("Canias.Enabled"), Boolean)
        Me.Canias.Font = CType(resources.GetObject("Canias.Font"), System.Drawing.Font)
        Me.Canias.ImeMode = CType(resources.GetObject("Canias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Canias.ItemSize = CType(resources.GetObject("Canias.ItemSize"), System.Drawing.Size)
        Me.Canias.Location = CType(resources.GetObject("Canias.Location"), System.Drawing.Point)
        Me.Canias.Name = "Canias"
        Me.Canias.Padding = CType(resources.GetObject("Canias.Padding"), System.Drawing.Point)
        Me.Canias.RightToLeft = CType(resources.GetObject("Canias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Canias.SelectedIndex = 0
        Me.Canias.ShowToolTips = CType(resources.GetObject("Canias.ShowToolTips"), Boolean)
        Me.Canias.Size = CType(resources.GetObject("Canias.Size"), System.Drawing.Size)
        Me.Canias.TabIndex = CType(resources.GetObject("Canias.TabIndex"), Integer)
        Me.Canias.Text = resources.GetString("Canias.Text")
        Me.ToolTip1.SetToolTip(Me.Canias, resources.GetString("Canias.ToolTip"))
        Me.Canias.Visible = CType(resources.GetObject("Canias.Visible"), Boolean)
        '
        'Work
        '
        Me.Work.AccessibleDescription = resources.GetString("Work.AccessibleDescription")
        Me.Work.AccessibleName = resources.GetString("Work.AccessibleName")
        Me.Work.Anchor = CType(resources.GetObject("Work.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Work.AutoScroll = CType(resources.GetObject("Work.AutoScroll"), Boolean)
        Me.Work.AutoScrollMargin = CType(resources.GetObject("Work.AutoScrollMargin"), System.Drawing.Size)
        Me.Work.AutoScrollMinSize = CType(resources.GetObject("Work.AutoScrollMinSize"), System.Drawing.Size)
        Me.Work.BackgroundImage = CType(resources.GetObject("Work.BackgroundImage"), System.Drawing.Image)
        Me.Work.Controls.Add(Me.Canias_info2)
        Me.Work.Controls.Add(Me.Info_canias)
        Me.Work.Controls.Add(Me.Anzeige_Canias)
        Me.Work.Controls.Add(Me.Button14)
        Me.Work.Controls.Add(Me.canias_Info)
        Me.Work.Controls.Add(Me.Canias_stop)
        Me.Work.Controls.Add(Me.Canias_start)
        Me.Work.Dock = CType(resources.GetObject("Work.Dock"), System.Windows.Forms.DockStyle)
        Me.Work.Enabled = CType(resources.GetObject("Work.Enabled"), Boolean)
        Me.Work.Font = CType(resources.GetObject("Work.Font"), System.Drawing.Font)
        Me.Work.ImageIndex = CType(resources.GetObject("Work.ImageIndex"), Integer)
        Me.Work.ImeMode = CType(resources.GetObject("Work.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Work.Location = CType(resources.GetObject("Work.Location"), System.Drawing.Point)
        Me.Work.Name = "Work"
        Me.Work.RightToLeft = CType(resources.GetObject("Work.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Work.Size = CType(resources.GetObject("Work.Size"), System.Drawing.Size)
        Me.Work.TabIndex = CType(resources.GetObject("Work.TabIndex"), Integer)
        Me.Work.Text = resources.GetString("Work.Text")
        Me.ToolTip1.SetToolTip(Me.Work, resources.GetString("Work.ToolTip"))
        Me.Work.ToolTipText = resources.GetString("Work.ToolTipText")
        Me.Work.Visible = CType(resources.GetObject("Work.Visible"), Boolean)
        '
        'Canias_info2
        '
        Me.Canias_info2.AccessibleDescription = resources.GetString("Canias_info2.AccessibleDescription")
        Me.Canias_info2.AccessibleName = resources.GetString("Canias_info2.AccessibleName")
        Me.Canias_info2.Anchor = CType(resources.GetObject("Canias_info2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Canias_info2.AutoSize = CType(resources.GetObject("Canias_info2.AutoSize"), Boolean)
        Me.Canias_info2.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.Canias_info2.BackgroundImage = CType(resources.GetObject("Canias_info2.BackgroundImage"), System.Drawing.Image)
        Me.Canias_info2.BulletIndent = CType(resources.GetObject("Canias_info2.BulletIndent"), Integer)
        Me.Canias_info2.Dock = CType(resources.GetObject("Canias_info2.Dock"), System.Windows.Forms.DockStyle)
        Me.Canias_info2.Enabled = CType(resources.GetObject("Canias_info2.Enabled"), Boolean)
        Me.Canias_info2.Font = CType(resources.GetObject("Canias_info2.Font"), System.Drawing.Font)
        Me.Canias_info2.ForeColor = System.Drawing.Color.DarkRed
        Me.Canias_info2.ImeMode = CType(resources.GetObject("Canias_info2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Canias_info2.Location = CType(resources.GetObject("Canias_info2.Location"), System.Drawing.Point)
        Me.Canias_info2.MaxLength = CType(resources.GetObject("Canias_info2.MaxLength"), Integer)
        Me.Canias_info2.Multiline = CType(resources.GetObject("Canias_info2.Multiline"), Boolean)
        Me.Canias_info2.Name = "Canias_info2"
        Me.Canias_info2.RightMargin = CType(resources.GetObject("Canias_info2.RightMargin"), Integer)
        Me.Canias_info2.RightToLeft = CType(resources.GetObject("Canias_info2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Canias_info2.ScrollBars = CType(resources.GetObject("Canias_info2.ScrollBars"), System.Windows.Forms.RichTextBoxScrollBars)
        Me.Canias_info2.Size = CType(resources.GetObject("Canias_info2.Size"), System.Drawing.Size)
        Me.Canias_info2.TabIndex = CType(resources.GetObject("Canias_info2.TabIndex"), Integer)
        Me.Canias_info2.Text = resources.GetString("Canias_info2.Text")
        Me.ToolTip1.SetToolTip(Me.Canias_info2, resources.GetString("Canias_info2.ToolTip"))
        Me.Canias_info2.Visible = CType(resources.GetObject("Canias_info2.Visible"), Boolean)
        Me.Canias_info2.WordWrap = CType(resources.GetObject("Canias_info2.WordWrap"), Boolean)
        Me.Canias_info2.ZoomFactor = CType(resources.GetObject("Canias_info2.ZoomFactor"), Single)
        '
        'Info_canias
        '
        Me.Info_canias.AccessibleDescription = resources.GetString("Info_canias.AccessibleDescription")
        Me.Info_canias.AccessibleName = resources.GetString("Info_canias.AccessibleName")
        Me.Info_canias.Anchor = CType(resources.GetObject("Info_canias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Info_canias.BackgroundImage = CType(resources.GetObject("Info_canias.BackgroundImage"), System.Drawing.Image)
        Me.Info_canias.Dock = CType(resources.GetObject("Info_canias.Dock"), System.Windows.Forms.DockStyle)
        Me.Info_canias.Enabled = CType(resources.GetObject("Info_canias.Enabled"), Boolean)
        Me.Info_canias.FlatStyle = CType(resources.GetObject("Info_canias.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Info_canias.Font = CType(resources.GetObject("Info_canias.Font"), System.Drawing.Font)
        Me.Info_canias.Image = CType(resources.GetObject("Info_canias.Image"), System.Drawing.Image)
        Me.Info_canias.ImageAlign = CType(resources.GetObject("Info_canias.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Info_canias.ImageIndex = CType(resources.GetObject("Info_canias.ImageIndex"), Integer)
        Me.Info_canias.ImageList = Me.ImageCanias
        Me.Info_canias.ImeMode = CType(resources.GetObject("Info_canias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Info_canias.Location = CType(resources.GetObject("Info_canias.Location"), System.Drawing.Point)
        Me.Info_canias.Name = "Info_canias"
        Me.Info_canias.RightToLeft = CType(resources.GetObject("Info_canias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Info_canias.Size = CType(resources.GetObject("Info_canias.Size"), System.Drawing.Size)
        Me.Info_canias.TabIndex = CType(resources.GetObject("Info_canias.TabIndex"), Integer)
        Me.Info_canias.Text = resources.GetString("Info_canias.Text")
        Me.Info_canias.TextAlign = CType(resources.GetObject("Info_canias.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Info_canias, resources.GetString("Info_canias.ToolTip"))
        Me.Info_canias.Visible = CType(resources.GetObject("Info_canias.Visible"), Boolean)
        '
        'ImageCanias
        '
        Me.ImageCanias.ImageSize = CType(resources.GetObject("ImageCanias.ImageSize"), System.Drawing.Size)
        Me.ImageCanias.ImageStream = CType(resources.GetObject("ImageCanias.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageCanias.TransparentColor = System.Drawing.Color.Transparent
        '
        'Anzeige_Canias
        '
        Me.Anzeige_Canias.AccessibleDescription = resources.GetString("Anzeige_Canias.AccessibleDescription")
        Me.Anzeige_Canias.AccessibleName = resources.GetString("Anzeige_Canias.AccessibleName")
        Me.Anzeige_Canias.Anchor = CType(resources.GetObject("Anzeige_Canias.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Anzeige_Canias.BackgroundImage = CType(resources.GetObject("Anzeige_Canias.BackgroundImage"), System.Drawing.Image)
        Me.Anzeige_Canias.Dock = CType(resources.GetObject("Anzeige_Canias.Dock"), System.Windows.Forms.DockStyle)
        Me.Anzeige_Canias.Enabled = CType(resources.GetObject("Anzeige_Canias.Enabled"), Boolean)
        Me.Anzeige_Canias.FlatStyle = CType(resources.GetObject("Anzeige_Canias.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Anzeige_Canias.Font = CType(resources.GetObject("Anzeige_Canias.Font"), System.Drawing.Font)
        Me.Anzeige_Canias.Image = CType(resources.GetObject("Anzeige_Canias.Image"), System.Drawing.Image)
        Me.Anzeige_Canias.ImageAlign = CType(resources.GetObject("Anzeige_Canias.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Anzeige_Canias.ImageIndex = CType(resources.GetObject("Anzeige_Canias.ImageIndex"), Integer)
        Me.Anzeige_Canias.ImageList = Me.ImageCanias
        Me.Anzeige_Canias.ImeMode = CType(resources.GetObject("Anzeige_Canias.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Anzeige_Canias.Location = CType(resources.GetObject("Anzeige_Canias.Location"), System.Drawing.Point)
        Me.Anzeige_Canias.Name = "Anzeige_Canias"
        Me.Anzeige_Canias.RightToLeft = CType(resources.GetObject("Anzeige_Canias.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Anzeige_Canias.Size = CType(resources.GetObject("Anzeige_Canias.Size"), System.Drawing.Size)
        Me.Anzeige_Canias.TabIndex = CType(resources.GetObject("Anzeige_Canias.TabIndex"), Integer)
        Me.Anzeige_Canias.Text = resources.GetString("Anzeige_Canias.Text")
        Me.Anzeige_Canias.TextAlign = CType(resources.GetObject("Anzeige_Canias.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Anzeige_Canias, resources.GetString("Anzeige_Canias.ToolTip"))
        Me.Anzeige_Canias.Visible = CType(resources.GetObject("Anzeige_Canias.Visible"), Boolean)
        '
        'Button14
        '
        Me.Button14.AccessibleDescription = resources.GetString("Button14.AccessibleDescription")
        Me.Button14.AccessibleName = resources.GetString("Button14.AccessibleName")
        Me.Button14.Anchor = CType(resources.GetObject("Button14.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button14.BackgroundImage = CType(resources.GetObject("Button14.BackgroundImage"), System.Drawing.Image)
        Me.Button14.Dock = CType(resources.GetObject("Button14.Dock"), System.Windows.Forms.DockStyle)
        Me.Button14.Enabled = CType(resources.GetObject("Button14.Enabled"), Boolean)
        Me.Button14.FlatStyle = CType(resources.GetObject("Button14.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button14.Font = CType(resources.GetObject("Button14.Font"), System.Drawing.Font)
        Me.Button14.Image = CType(resources.GetObject("Button14.Image"), System.Drawing.Image)
        Me.Button14.ImageAlign = CType(resources.GetObject("Button14.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button14.ImageIndex = CType(resources.GetObject("Button14.ImageIndex"), Integer)
        Me.Button14.ImeMode = CType(resources.GetObject("Button14.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button14.Location = CType(resources.GetObject("Button14.Location"), System.Drawing.Point)
        Me.Button14.Name = "Button14"
        Me.Button14.RightToLeft = CType(resources.GetObject("Button14.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button14.Size = CType(resources.GetObject("Button14.Size"), System.Drawing.Size)
        Me.Button14.TabIndex = CType(resources.GetObject("Button14.TabIndex"), Integer)
        Me.Button14.Text = resources.GetString("Button14.Text")
        Me.Button14.TextAlign = CType(resources.GetObject("Button14.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Button14, resources.GetString("Button14.ToolTip"))
        Me.Button14.Visible = CType(resources.GetObject("Button14.Visible"), Boolean)
        '
        'canias_Info
        '
        Me.canias_Info.AccessibleDescription = resources.GetString("canias_Info.AccessibleDescription")
        Me.canias_Info.AccessibleName = resources.GetString("canias_Info.AccessibleName")
        Me.canias_Info.Anchor = CType(resources.GetObject("canias_Info.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.canias_Info.AutoSize = CType(resources.GetObject("canias_Info.AutoSize"), Boolean)
        Me.canias_Info.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.canias_Info.BackgroundImage = CType(resources.GetObject("canias_Info.BackgroundImage"), System.Drawing.Image)
        Me.canias_Info.BulletIndent = CType(resources.GetObject("canias_Info.BulletIndent"), Integer)
        Me.canias_Info.Dock = CType(resources.GetObject("canias_Info.Dock"), System.Windows.Forms.DockStyle)
        Me.canias_Info.Enabled = CType(resources.GetObject("canias_Info.Enabled"), Boolean)
        Me.canias_Info.Font = CType(resources.GetObject("canias_Info.Font"), System.Drawing.Font)
        Me.canias_Info.ImeMode = CType(resources.GetObject("canias_Info.ImeMode"), System.Windows.Forms.ImeMode)
        Me.canias_Info.Location = CType(resources.GetObject("canias_Info.Location"), System.Drawing.Point)
        Me.canias_Info.MaxLength = CType(resources.GetObject("canias_Info.MaxLength"), Integer)
        Me.canias_Info.Multiline = CType(resources.GetObject("canias_Info.Multiline"), Boolean)
        Me.canias_Info.Name = "canias_Info"
        Me.canias_Info.RightMargin = CType(resources.GetObject("canias_Info.RightMargin"), Integer)
        Me.canias_Info.RightToLeft = CType(resources.GetObject("canias_Info.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.canias_Info.ScrollBars = CType(resources.GetObject("canias_Info.ScrollBars"), System.Windows.Forms.RichTextBoxScrollBars)
        Me.canias_Info.Size = CType(resources.GetObject("canias_Info.Size"), System.Drawing.Size)
        Me.canias_Info.TabIndex = CType(resources.GetObject("canias_Info.TabIndex"), Integer)
        Me.canias_Info.Text = resources.GetString("canias_Info.Text")
        Me.ToolTip1.SetToolTip(Me.canias_Info, resources.GetString("canias_Info.ToolTip"))
        Me.canias_Info.Visible = CType(resources.GetObject("canias_Info.Visible"), Boolean)
        Me.canias_Info.WordWrap = CType(resources.GetObject("canias_Info.WordWrap"), Boolean)
        Me.canias_Info.ZoomFactor = CType(resources.GetObject("canias_Info.ZoomFactor"), Single)
        '
        'Canias_stop
        '
        Me.Canias_stop.AccessibleDescription = resources.GetString("Canias_stop.AccessibleDescription")
        Me.Canias_stop.AccessibleName = resources.GetString("Canias_stop.AccessibleName")
        Me.Canias_stop.Anchor = CType(resources.GetObject("Canias_stop.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Canias_stop.BackgroundImage = CType(resources.GetObject("Canias_stop.BackgroundImage"), System.Drawing.Image)
        Me.Canias_stop.Dock = CType(resources.GetObject("Canias_stop.Dock"), System.Windows.Forms.DockStyle)
        Me.Canias_stop.Enabled = CType(resources.GetObject("Canias_stop.Enabled"), Boolean)
        Me.Canias_stop.FlatStyle = CType(resources.GetObject("Canias_stop.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Canias_stop.Font = CType(resources.GetObject("Canias_stop.Font"), System.Drawing.Font)
        Me.Canias_stop.Image = CType(resources.GetObject("Canias_stop.Image"), System.Drawing.Image)
        Me.Canias_stop.ImageAlign = CType(resources.GetObject("Canias_stop.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Canias_stop.ImageIndex = CType(resources.GetObject("Canias_stop.ImageIndex"), Integer)
        Me.Canias_stop.ImeMode = CType(resources.GetObject("Canias_stop.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Canias_stop.Location = CType(resources.GetObject("Canias_stop.Location"), System.Drawing.Point)
        Me.Canias_stop.Name = "Canias_stop"
        Me.Canias_stop.RightToLeft = CType(resources.GetObject("Canias_stop.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Canias_stop.Size = CType(resources.GetObject("Canias_stop.Size"), System.Drawing.Size)
        Me.Canias_stop.TabIndex = CType(resources.GetObject("Canias_stop.TabIndex"), Integer)
        Me.Canias_stop.Text = resources.GetString("Canias_stop.Text")
        Me.Canias_stop.TextAlign = CType(resources.GetObject("Canias_stop.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Canias_stop, resources.GetString("Canias_stop.ToolTip"))
        Me.Canias_stop.Visible = CType(resources.GetObject("Canias_stop.Visible"), Boolean)
        '
        'Canias_start
        '
        Me.Canias_start.AccessibleDescription = resources.GetString("Canias_start.AccessibleDescription")
        Me.Canias_start.AccessibleName = resources.GetString("Canias_start.AccessibleName")
        Me.Canias_start.Anchor = CType(resources.GetObject("Canias_start.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Canias_start.BackgroundImage = CType(resources.GetObject("Canias_start.BackgroundImage"), System.Drawing.Image)
        Me.Canias_start.Dock = CType(resources.GetObject("Canias_start.Dock"), System.Windows.Forms.DockStyle)
        Me.Canias_start.Enabled = CType(resources.GetObject("Canias_start.Enabled"), Boolean)
        Me.Canias_start.FlatStyle = CType(resources.GetObject("Canias_start.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Canias_start.Font = CType(resources.GetObject("Canias_start.Font"), System.Drawing.Font)
        Me.Canias_start.Image = CType(resources.GetObject("Canias_start.Image"), System.Drawing.Image)
        Me.Canias_start.ImageAlign = CType(resources.GetObject("Canias_start.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Canias_start.ImageIndex = CType(resources.GetObject("Canias_start.ImageIndex"), Integer)
        Me.Canias_start.ImeMode = CType(resources.GetObject("Canias_start.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Canias_start.Location = CType(resources.GetObject("Canias_start.Location"), System.Drawing.Point)
        Me.Canias_start.Name = "Canias_start"
        Me.Canias_start.RightToLeft = CType(resources.GetObject("Canias_start.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Canias_start.Size = CType(resources.GetObject("Canias_start.Size"), System.Drawing.Size)
        Me.Canias_start.TabIndex = CType(resources.GetObject("Canias_start.TabIndex"), Integer)
        Me.Canias_start.Text = resources.GetString("Canias_start.Text")
        Me.Canias_start.TextAlign = CType(resources.GetObject("Canias_start.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Canias_start, resources.GetString("Canias_start.ToolTip"))
        Me.Canias_start.Visible = CType(resources.GetObject("Canias_start.Visible"), Boolean)
        '
        'Bestell_Verwaltung
        '
        Me.Bestell_Verwaltung.AccessibleDescription = resources.GetString("Bestell_Verwaltung.AccessibleDescription")
        Me.Bestell_Verwaltung.AccessibleName = resources.GetString("Bestell_Verwaltung.AccessibleName")
        Me.Bestell_Verwaltung.Alignment = CType(resources.GetObject("Bestell_Verwaltung.Alignment"), System.Windows.Forms.TabAlignment)
        Me.Bestell_Verwaltung.Anchor = CType(resources.GetObject("Bestell_Verwaltung.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Bestell_Verwaltung.Appearance = CType(resources.GetObject("Bestell_Verwaltung.Appearance"), System.Windows.Forms.TabAppearance)
        Me.Bestell_Verwaltung.BackgroundImage = CType(resources.GetObject("Bestell_Verwaltung.BackgroundImage"), System.Drawing.Image)
        Me.Bestell_Verwaltung.Controls.Add(Me.KomnummerTab)
        Me.Bestell_Verwaltung.Dock = CType(resources.GetObject("Bestell_Verwaltung.Dock"), System.Windows.Forms.DockStyle)
        Me.Bestell_Verwaltung.Enabled = CType(resources.GetObject("Bestell_Verwaltung.Enabled"), Boolean)
        Me.Bestell_Verwaltung.Font = CType(resources.GetObject("Bestell_Verwaltung.Font"), System.Drawing.Font)
        Me.Bestell_Verwaltung.ImeMode = CType(resources.GetObject("Bestell_Verwaltung.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Bestell_Verwaltung.ItemSize = CType(resources.GetObject("Bestell_Verwaltung.ItemSize"), System.Drawing.Size)
        Me.Bestell_Verwaltung.Location = CType(resources.GetObject("Bestell_Verwaltung.Location"), System.Drawing.Point)
        Me.Bestell_Verwaltung.Name = "Bestell_Verwaltung"
        Me.Bestell_Verwaltung.Padding = CType(resources.GetObject("Bestell_Verwaltung.Padding"), System.Drawing.Point)
        Me.Bestell_Verwaltung.RightToLeft = CType(resources.GetObject("Bestell_Verwaltung.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Bestell_Verwaltung.SelectedIndex = 0
        Me.Bestell_Verwaltung.ShowToolTips = CType(resources.GetObject("Bestell_Verwaltung.ShowToolTips"), Boolean)
        Me.Bestell_Verwaltung.Size = CType(resources.GetObject("Bestell_Verwaltung.Size"), System.Drawing.Size)
        Me.Bestell_Verwaltung.TabIndex = CType(resources.GetObject("Bestell_Verwaltung.TabIndex"), Integer)
        Me.Bestell_Verwaltung.Text = resources.GetString("Bestell_Verwaltung.Text")
        Me.ToolTip1.SetToolTip(Me.Bestell_Verwaltung, resources.GetString("Bestell_Verwaltung.ToolTip"))
        Me.Bestell_Verwaltung.Visible = CType(resources.GetObject("Bestell_Verwaltung.Visible"), Boolean)
        '
        'KomnummerTab
        '
        Me.KomnummerTab.AccessibleDescription = resources.GetString("KomnummerTab.AccessibleDescription")
        Me.KomnummerTab.AccessibleName = resources.GetString("KomnummerTab.AccessibleName")
        Me.KomnummerTab.Anchor = CType(resources.GetObject("KomnummerTab.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.KomnummerTab.AutoScroll = CType(resources.GetObject("KomnummerTab.AutoScroll"), Boolean)
        Me.KomnummerTab.AutoScrollMargin = CType(resources.GetObject("KomnummerTab.AutoScrollMargin"), System.Drawing.Size)
        Me.KomnummerTab.AutoScrollMinSize = CType(resources.GetObject("KomnummerTab.AutoScrollMinSize"), System.Drawing.Size)
        Me.KomnummerTab.BackgroundImage = CType(resources.GetObject("KomnummerTab.BackgroundImage"), System.Drawing.Image)
        Me.KomnummerTab.Controls.Add(Me.Button17)
        Me.KomnummerTab.Controls.Add(Me.Button15)
        Me.KomnummerTab.Controls.Add(Me.L_komNr)
        Me.KomnummerTab.Controls.Add(Me.TextBox1)
        Me.KomnummerTab.Controls.Add(Me.Label20)
        Me.KomnummerTab.Controls.Add(Me.CB_KundenNr)
        Me.KomnummerTab.Dock = CType(resources.GetObject("KomnummerTab.Dock"), System.Windows.Forms.DockStyle)
        Me.KomnummerTab.Enabled = CType(resources.GetObject("KomnummerTab.Enabled"), Boolean)
        Me.KomnummerTab.Font = CType(resources.GetObject("KomnummerTab.Font"), System.Drawing.Font)
        Me.KomnummerTab.ImageIndex = CType(resources.GetObject("KomnummerTab.ImageIndex"), Integer)
        Me.KomnummerTab.ImeMode = CType(resources.GetObject("KomnummerTab.ImeMode"), System.Windows.Forms.ImeMode)
        Me.KomnummerTab.Location = CType(resources.GetObject("KomnummerTab.Location"), System.Drawing.Point)
        Me.KomnummerTab.Name = "KomnummerTab"
        Me.KomnummerTab.RightToLeft = CType(resources.GetObject("KomnummerTab.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.KomnummerTab.Size = CType(resources.GetObject("KomnummerTab.Size"), System.Drawing.Size)
        Me.KomnummerTab.TabIndex = CType(resources.GetObject("KomnummerTab.TabIndex"), Integer)
        Me.KomnummerTab.Text = resources.GetString("KomnummerTab.Text")
        Me.ToolTip1.SetToolTip(Me.KomnummerTab, resources.GetString("KomnummerTab.ToolTip"))
        Me.KomnummerTab.ToolTipText = resources.GetString("KomnummerTab.ToolTipText")
        Me.KomnummerTab.Visible = CType(resources.GetObject("KomnummerTab.Visible"), Boolean)
        '
        'Button17
        '
        Me.Button17.AccessibleDescription = resources.GetString("Button17.AccessibleDescription")
        Me.Button17.AccessibleName = resources.GetString("Button17.AccessibleName")
        Me.Button17.Anchor = CType(resources.GetObject("Button17.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button17.BackgroundImage = CType(resources.GetObject("Button17.BackgroundImage"), System.Drawing.Image)
        Me.Button17.Dock = CType(resources.GetObject("Button17.Dock"), System.Windows.Forms.DockStyle)
        Me.Button17.Enabled = CType(resources.GetObject("Button17.Enabled"), Boolean)
        Me.Button17.FlatStyle = CType(resources.GetObject("Button17.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button17.Font = CType(resources.GetObject("Button17.Font"), System.Drawing.Font)
        Me.Button17.Image = CType(resources.GetObject("Button17.Image"), System.Drawing.Image)
        Me.Button17.ImageAlign = CType(resources.GetObject("Button17.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button17.ImageIndex = CType(resources.GetObject("Button17.ImageIndex"), Integer)
        Me.Button17.ImeMode = CType(resources.GetObject("Button17.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button17.Location = CType(resources.GetObject("Button17.Location"), System.Drawing.Point)
        Me.Button17.Name = "Button17"
        Me.Button17.RightToLeft = CType(resources.GetObject("Button17.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button17.Size = CType(resources.GetObject("Button17.Size"), System.Drawing.Size)
        Me.Button17.TabIndex = CType(resources.GetObject("Button17.TabIndex"), Integer)
        Me.Button17.Text = resources.GetString("Button17.Text")
        Me.Button17.TextAlign = CType(resources.GetObject("Button17.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Button17, resources.GetString("Button17.ToolTip"))
        Me.Button17.Visible = CType(resources.GetObject("Button17.Visible"), Boolean)
        '
        'Button15
        '
        Me.Button15.AccessibleDescription = resources.GetString("Button15.AccessibleDescription")
        Me.Button15.AccessibleName = resources.GetString("Button15.AccessibleName")
        Me.Button15.Anchor = CType(resources.GetObject("Button15.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Button15.BackgroundImage = CType(resources.GetObject("Button15.BackgroundImage"), System.Drawing.Image)
        Me.Button15.Dock = CType(resources.GetObject("Button15.Dock"), System.Windows.Forms.DockStyle)
        Me.Button15.Enabled = CType(resources.GetObject("Button15.Enabled"), Boolean)
        Me.Button15.FlatStyle = CType(resources.GetObject("Button15.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.Button15.Font = CType(resources.GetObject("Button15.Font"), System.Drawing.Font)
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = CType(resources.GetObject("Button15.ImageAlign"), System.Drawing.ContentAlignment)
        Me.Button15.ImageIndex = CType(resources.GetObject("Button15.ImageIndex"), Integer)
        Me.Button15.ImeMode = CType(resources.GetObject("Button15.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Button15.Location = CType(resources.GetObject("Button15.Location"), System.Drawing.Point)
        Me.Button15.Name = "Button15"
        Me.Button15.RightToLeft = CType(resources.GetObject("Button15.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Button15.Size = CType(resources.GetObject("Button15.Size"), System.Drawing.Size)
        Me.Button15.TabIndex = CType(resources.GetObject("Button15.TabIndex"), Integer)
        Me.Button15.Text = resources.GetString("Button15.Text")
        Me.Button15.TextAlign = CType(resources.GetObject("Button15.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.Button15, resources.GetString("Button15.ToolTip"))
        Me.Button15.Visible = CType(resources.GetObject("Button15.Visible"), Boolean)
        '
        'L_komNr
        '
        Me.L_komNr.AccessibleDescription = resources.GetString("L_komNr.AccessibleDescription")
        Me.L_komNr.AccessibleName = resources.GetString("L_komNr.AccessibleName")
    End Sub

#End Region

End Class
