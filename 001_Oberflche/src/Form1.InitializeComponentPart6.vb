Option Strict Off
Option Explicit On 
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports VB = Microsoft.VisualBasic
Imports Excel = Microsoft.Office.Interop.Excel


Partial Public Class Form1
    Inherits System.Windows.Forms.Form
	
#Region " Vom Windows Form Designer generierter Code "
	
	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Sie kann mit dem Windows Form-Designer modifiziert werden.
	'Die Verwendung des Codeeditors zum Bearbeiten ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        '
        'IDM_Nr_fl
        '
        Me.IDM_Nr_fl.ImeMode = CType(resources.GetObject("IDM_Nr_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.IDM_Nr_fl.Location = CType(resources.GetObject("IDM_Nr_fl.Location"), System.Drawing.Point)
        Me.IDM_Nr_fl.MaxLength = CType(resources.GetObject("IDM_Nr_fl.MaxLength"), Integer)
        Me.IDM_Nr_fl.Multiline = CType(resources.GetObject("IDM_Nr_fl.Multiline"), Boolean)
        Me.IDM_Nr_fl.Name = "IDM_Nr_fl"
        Me.IDM_Nr_fl.PasswordChar = CType(resources.GetObject("IDM_Nr_fl.PasswordChar"), Char)
        Me.IDM_Nr_fl.RightToLeft = CType(resources.GetObject("IDM_Nr_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.IDM_Nr_fl.ScrollBars = CType(resources.GetObject("IDM_Nr_fl.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.IDM_Nr_fl.Size = CType(resources.GetObject("IDM_Nr_fl.Size"), System.Drawing.Size)
        Me.IDM_Nr_fl.TabIndex = CType(resources.GetObject("IDM_Nr_fl.TabIndex"), Integer)
        Me.IDM_Nr_fl.Text = resources.GetString("IDM_Nr_fl.Text")
        Me.IDM_Nr_fl.TextAlign = CType(resources.GetObject("IDM_Nr_fl.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.IDM_Nr_fl, resources.GetString("IDM_Nr_fl.ToolTip"))
        Me.IDM_Nr_fl.Visible = CType(resources.GetObject("IDM_Nr_fl.Visible"), Boolean)
        Me.IDM_Nr_fl.WordWrap = CType(resources.GetObject("IDM_Nr_fl.WordWrap"), Boolean)
        '
        'Bezug_nr_fl
        '
        Me.Bezug_nr_fl.AccessibleDescription = resources.GetString("Bezug_nr_fl.AccessibleDescription")
        Me.Bezug_nr_fl.AccessibleName = resources.GetString("Bezug_nr_fl.AccessibleName")
        Me.Bezug_nr_fl.Anchor = CType(resources.GetObject("Bezug_nr_fl.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Bezug_nr_fl.AutoSize = CType(resources.GetObject("Bezug_nr_fl.AutoSize"), Boolean)
        Me.Bezug_nr_fl.BackgroundImage = CType(resources.GetObject("Bezug_nr_fl.BackgroundImage"), System.Drawing.Image)
        Me.Bezug_nr_fl.Dock = CType(resources.GetObject("Bezug_nr_fl.Dock"), System.Windows.Forms.DockStyle)
        Me.Bezug_nr_fl.Enabled = CType(resources.GetObject("Bezug_nr_fl.Enabled"), Boolean)
        Me.Bezug_nr_fl.Font = CType(resources.GetObject("Bezug_nr_fl.Font"), System.Drawing.Font)
        Me.Bezug_nr_fl.ImeMode = CType(resources.GetObject("Bezug_nr_fl.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Bezug_nr_fl.Location = CType(resources.GetObject("Bezug_nr_fl.Location"), System.Drawing.Point)
        Me.Bezug_nr_fl.MaxLength = CType(resources.GetObject("Bezug_nr_fl.MaxLength"), Integer)
        Me.Bezug_nr_fl.Multiline = CType(resources.GetObject("Bezug_nr_fl.Multiline"), Boolean)
        Me.Bezug_nr_fl.Name = "Bezug_nr_fl"
        Me.Bezug_nr_fl.PasswordChar = CType(resources.GetObject("Bezug_nr_fl.PasswordChar"), Char)
        Me.Bezug_nr_fl.RightToLeft = CType(resources.GetObject("Bezug_nr_fl.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Bezug_nr_fl.ScrollBars = CType(resources.GetObject("Bezug_nr_fl.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.Bezug_nr_fl.Size = CType(resources.GetObject("Bezug_nr_fl.Size"), System.Drawing.Size)
        Me.Bezug_nr_fl.TabIndex = CType(resources.GetObject("Bezug_nr_fl.TabIndex"), Integer)
        Me.Bezug_nr_fl.Text = resources.GetString("Bezug_nr_fl.Text")
        Me.Bezug_nr_fl.TextAlign = CType(resources.GetObject("Bezug_nr_fl.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.Bezug_nr_fl, resources.GetString("Bezug_nr_fl.ToolTip"))
        Me.Bezug_nr_fl.Visible = CType(resources.GetObject("Bezug_nr_fl.Visible"), Boolean)
        Me.Bezug_nr_fl.WordWrap = CType(resources.GetObject("Bezug_nr_fl.WordWrap"), Boolean)
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = resources.GetString("PictureBox1.AccessibleDescription")
        Me.PictureBox1.AccessibleName = resources.GetString("PictureBox1.AccessibleName")
        Me.PictureBox1.Anchor = CType(resources.GetObject("PictureBox1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Dock = CType(resources.GetObject("PictureBox1.Dock"), System.Windows.Forms.DockStyle)
        Me.PictureBox1.Enabled = CType(resources.GetObject("PictureBox1.Enabled"), Boolean)
        Me.PictureBox1.Font = CType(resources.GetObject("PictureBox1.Font"), System.Drawing.Font)
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.ImeMode = CType(resources.GetObject("PictureBox1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.PictureBox1.Location = CType(resources.GetObject("PictureBox1.Location"), System.Drawing.Point)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.RightToLeft = CType(resources.GetObject("PictureBox1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.PictureBox1.Size = CType(resources.GetObject("PictureBox1.Size"), System.Drawing.Size)
        Me.PictureBox1.SizeMode = CType(resources.GetObject("PictureBox1.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.PictureBox1.TabIndex = CType(resources.GetObject("PictureBox1.TabIndex"), Integer)
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Text = resources.GetString("PictureBox1.Text")
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        Me.PictureBox1.Visible = CType(resources.GetObject("PictureBox1.Visible"), Boolean)
        '
        'ToolBar2
        '
        Me.ToolBar2.AccessibleDescription = resources.GetString("ToolBar2.AccessibleDescription")
        Me.ToolBar2.AccessibleName = resources.GetString("ToolBar2.AccessibleName")
        Me.ToolBar2.Anchor = CType(resources.GetObject("ToolBar2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.ToolBar2.Appearance = CType(resources.GetObject("ToolBar2.Appearance"), System.Windows.Forms.ToolBarAppearance)
        Me.ToolBar2.AutoSize = CType(resources.GetObject("ToolBar2.AutoSize"), Boolean)
        Me.ToolBar2.BackgroundImage = CType(resources.GetObject("ToolBar2.BackgroundImage"), System.Drawing.Image)
        Me.ToolBar2.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10, Me.ToolBarButton11})
        Me.ToolBar2.ButtonSize = CType(resources.GetObject("ToolBar2.ButtonSize"), System.Drawing.Size)
        Me.ToolBar2.ContextMenu = Me.Zubehör_Menu
        Me.ToolBar2.Dock = CType(resources.GetObject("ToolBar2.Dock"), System.Windows.Forms.DockStyle)
        Me.ToolBar2.DropDownArrows = CType(resources.GetObject("ToolBar2.DropDownArrows"), Boolean)
        Me.ToolBar2.Enabled = CType(resources.GetObject("ToolBar2.Enabled"), Boolean)
        Me.ToolBar2.Font = CType(resources.GetObject("ToolBar2.Font"), System.Drawing.Font)
        Me.ToolBar2.ImageList = Me.ImageList1
        Me.ToolBar2.ImeMode = CType(resources.GetObject("ToolBar2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.ToolBar2.Location = CType(resources.GetObject("ToolBar2.Location"), System.Drawing.Point)
        Me.ToolBar2.Name = "ToolBar2"
        Me.ToolBar2.RightToLeft = CType(resources.GetObject("ToolBar2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.ToolBar2.ShowToolTips = CType(resources.GetObject("ToolBar2.ShowToolTips"), Boolean)
        Me.ToolBar2.Size = CType(resources.GetObject("ToolBar2.Size"), System.Drawing.Size)
        Me.ToolBar2.TabIndex = CType(resources.GetObject("ToolBar2.TabIndex"), Integer)
        Me.ToolBar2.TextAlign = CType(resources.GetObject("ToolBar2.TextAlign"), System.Windows.Forms.ToolBarTextAlign)
        Me.ToolTip1.SetToolTip(Me.ToolBar2, resources.GetString("ToolBar2.ToolTip"))
        Me.ToolBar2.Visible = CType(resources.GetObject("ToolBar2.Visible"), Boolean)
        Me.ToolBar2.Wrappable = CType(resources.GetObject("ToolBar2.Wrappable"), Boolean)
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Enabled = CType(resources.GetObject("ToolBarButton1.Enabled"), Boolean)
        Me.ToolBarButton1.ImageIndex = CType(resources.GetObject("ToolBarButton1.ImageIndex"), Integer)
        Me.ToolBarButton1.Text = resources.GetString("ToolBarButton1.Text")
        Me.ToolBarButton1.ToolTipText = resources.GetString("ToolBarButton1.ToolTipText")
        Me.ToolBarButton1.Visible = CType(resources.GetObject("ToolBarButton1.Visible"), Boolean)
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Enabled = CType(resources.GetObject("ToolBarButton2.Enabled"), Boolean)
        Me.ToolBarButton2.ImageIndex = CType(resources.GetObject("ToolBarButton2.ImageIndex"), Integer)
        Me.ToolBarButton2.Text = resources.GetString("ToolBarButton2.Text")
        Me.ToolBarButton2.ToolTipText = resources.GetString("ToolBarButton2.ToolTipText")
        Me.ToolBarButton2.Visible = CType(resources.GetObject("ToolBarButton2.Visible"), Boolean)
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = CType(resources.GetObject("ToolBarButton3.Enabled"), Boolean)
        Me.ToolBarButton3.ImageIndex = CType(resources.GetObject("ToolBarButton3.ImageIndex"), Integer)
        Me.ToolBarButton3.Text = resources.GetString("ToolBarButton3.Text")
        Me.ToolBarButton3.ToolTipText = resources.GetString("ToolBarButton3.ToolTipText")
        Me.ToolBarButton3.Visible = CType(resources.GetObject("ToolBarButton3.Visible"), Boolean)
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = CType(resources.GetObject("ToolBarButton4.Enabled"), Boolean)
        Me.ToolBarButton4.ImageIndex = CType(resources.GetObject("ToolBarButton4.ImageIndex"), Integer)
        Me.ToolBarButton4.Text = resources.GetString("ToolBarButton4.Text")
        Me.ToolBarButton4.ToolTipText = resources.GetString("ToolBarButton4.ToolTipText")
        Me.ToolBarButton4.Visible = CType(resources.GetObject("ToolBarButton4.Visible"), Boolean)
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Enabled = CType(resources.GetObject("ToolBarButton5.Enabled"), Boolean)
        Me.ToolBarButton5.ImageIndex = CType(resources.GetObject("ToolBarButton5.ImageIndex"), Integer)
        Me.ToolBarButton5.Text = resources.GetString("ToolBarButton5.Text")
        Me.ToolBarButton5.ToolTipText = resources.GetString("ToolBarButton5.ToolTipText")
        Me.ToolBarButton5.Visible = CType(resources.GetObject("ToolBarButton5.Visible"), Boolean)
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Enabled = CType(resources.GetObject("ToolBarButton6.Enabled"), Boolean)
        Me.ToolBarButton6.ImageIndex = CType(resources.GetObject("ToolBarButton6.ImageIndex"), Integer)
        Me.ToolBarButton6.Text = resources.GetString("ToolBarButton6.Text")
        Me.ToolBarButton6.ToolTipText = resources.GetString("ToolBarButton6.ToolTipText")
        Me.ToolBarButton6.Visible = CType(resources.GetObject("ToolBarButton6.Visible"), Boolean)
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Enabled = CType(resources.GetObject("ToolBarButton7.Enabled"), Boolean)
        Me.ToolBarButton7.ImageIndex = CType(resources.GetObject("ToolBarButton7.ImageIndex"), Integer)
        Me.ToolBarButton7.Text = resources.GetString("ToolBarButton7.Text")
        Me.ToolBarButton7.ToolTipText = resources.GetString("ToolBarButton7.ToolTipText")
        Me.ToolBarButton7.Visible = CType(resources.GetObject("ToolBarButton7.Visible"), Boolean)
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Enabled = CType(resources.GetObject("ToolBarButton8.Enabled"), Boolean)
        Me.ToolBarButton8.ImageIndex = CType(resources.GetObject("ToolBarButton8.ImageIndex"), Integer)
        Me.ToolBarButton8.Text = resources.GetString("ToolBarButton8.Text")
        Me.ToolBarButton8.ToolTipText = resources.GetString("ToolBarButton8.ToolTipText")
        Me.ToolBarButton8.Visible = CType(resources.GetObject("ToolBarButton8.Visible"), Boolean)
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Enabled = CType(resources.GetObject("ToolBarButton9.Enabled"), Boolean)
        Me.ToolBarButton9.ImageIndex = CType(resources.GetObject("ToolBarButton9.ImageIndex"), Integer)
        Me.ToolBarButton9.Text = resources.GetString("ToolBarButton9.Text")
        Me.ToolBarButton9.ToolTipText = resources.GetString("ToolBarButton9.ToolTipText")
        Me.ToolBarButton9.Visible = CType(resources.GetObject("ToolBarButton9.Visible"), Boolean)
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Enabled = CType(resources.GetObject("ToolBarButton10.Enabled"), Boolean)
        Me.ToolBarButton10.ImageIndex = CType(resources.GetObject("ToolBarButton10.ImageIndex"), Integer)
        Me.ToolBarButton10.Text = resources.GetString("ToolBarButton10.Text")
        Me.ToolBarButton10.ToolTipText = resources.GetString("ToolBarButton10.ToolTipText")
        Me.ToolBarButton10.Visible = CType(resources.GetObject("ToolBarButton10.Visible"), Boolean)
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.DropDownMenu = Me.Model_Menu
        Me.ToolBarButton11.Enabled = CType(resources.GetObject("ToolBarButton11.Enabled"), Boolean)
        Me.ToolBarButton11.ImageIndex = CType(resources.GetObject("ToolBarButton11.ImageIndex"), Integer)
        Me.ToolBarButton11.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.ToolBarButton11.Text = resources.GetString("ToolBarButton11.Text")
        Me.ToolBarButton11.ToolTipText = resources.GetString("ToolBarButton11.ToolTipText")
        Me.ToolBarButton11.Visible = CType(resources.GetObject("ToolBarButton11.Visible"), Boolean)
        '
        'TabAusgabe
        '
        Me.TabAusgabe.AccessibleDescription = resources.GetString("TabAusgabe.AccessibleDescription")
        Me.TabAusgabe.AccessibleName = resources.GetString("TabAusgabe.AccessibleName")
        Me.TabAusgabe.Alignment = CType(resources.GetObject("TabAusgabe.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TabAusgabe.Anchor = CType(resources.GetObject("TabAusgabe.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabAusgabe.Appearance = CType(resources.GetObject("TabAusgabe.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TabAusgabe.BackgroundImage = CType(resources.GetObject("TabAusgabe.BackgroundImage"), System.Drawing.Image)
        Me.TabAusgabe.Controls.Add(Me.TAB1)
        Me.TabAusgabe.Controls.Add(Me.Tab2)
        Me.TabAusgabe.Controls.Add(Me.Tab3)
        Me.TabAusgabe.Controls.Add(Me.Tab4)
        Me.TabAusgabe.Dock = CType(resources.GetObject("TabAusgabe.Dock"), System.Windows.Forms.DockStyle)
        Me.TabAusgabe.Enabled = CType(resources.GetObject("TabAusgabe.Enabled"), Boolean)
        Me.TabAusgabe.Font = CType(resources.GetObject("TabAusgabe.Font"), System.Drawing.Font)
        Me.TabAusgabe.ImageList = Me.Image_Tabs
        Me.TabAusgabe.ImeMode = CType(resources.GetObject("TabAusgabe.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabAusgabe.ItemSize = CType(resources.GetObject("TabAusgabe.ItemSize"), System.Drawing.Size)
        Me.TabAusgabe.Location = CType(resources.GetObject("TabAusgabe.Location"), System.Drawing.Point)
        Me.TabAusgabe.Multiline = True
        Me.TabAusgabe.Name = "TabAusgabe"
        Me.TabAusgabe.Padding = CType(resources.GetObject("TabAusgabe.Padding"), System.Drawing.Point)
        Me.TabAusgabe.RightToLeft = CType(resources.GetObject("TabAusgabe.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabAusgabe.SelectedIndex = 0
        Me.TabAusgabe.ShowToolTips = CType(resources.GetObject("TabAusgabe.ShowToolTips"), Boolean)
        Me.TabAusgabe.Size = CType(resources.GetObject("TabAusgabe.Size"), System.Drawing.Size)
        Me.TabAusgabe.TabIndex = CType(resources.GetObject("TabAusgabe.TabIndex"), Integer)
        Me.TabAusgabe.Text = resources.GetString("TabAusgabe.Text")
        Me.ToolTip1.SetToolTip(Me.TabAusgabe, resources.GetString("TabAusgabe.ToolTip"))
        Me.TabAusgabe.Visible = CType(resources.GetObject("TabAusgabe.Visible"), Boolean)
        '
        'TAB1
        '
        Me.TAB1.AccessibleDescription = resources.GetString("TAB1.AccessibleDescription")
        Me.TAB1.AccessibleName = resources.GetString("TAB1.AccessibleName")
        Me.TAB1.AllowDrop = True
        Me.TAB1.Anchor = CType(resources.GetObject("TAB1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TAB1.AutoScroll = CType(resources.GetObject("TAB1.AutoScroll"), Boolean)
        Me.TAB1.AutoScrollMargin = CType(resources.GetObject("TAB1.AutoScrollMargin"), System.Drawing.Size)
        Me.TAB1.AutoScrollMinSize = CType(resources.GetObject("TAB1.AutoScrollMinSize"), System.Drawing.Size)
        Me.TAB1.BackColor = System.Drawing.Color.LightGray
        Me.TAB1.BackgroundImage = CType(resources.GetObject("TAB1.BackgroundImage"), System.Drawing.Image)
        Me.TAB1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TAB1.Controls.Add(Me.CB_Grenzwert)
        Me.TAB1.Controls.Add(Me.BT_Berechnen)
        Me.TAB1.Controls.Add(Me.CB_Werkstoff)
        Me.TAB1.Controls.Add(Me.LB_SWKWerkstoff)
        Me.TAB1.Controls.Add(Me.CB_Messrohrtyp)
        Me.TAB1.Controls.Add(Me.LB_Messrohrtyp)
        Me.TAB1.Dock = CType(resources.GetObject("TAB1.Dock"), System.Windows.Forms.DockStyle)
        Me.TAB1.Enabled = CType(resources.GetObject("TAB1.Enabled"), Boolean)
        Me.TAB1.Font = CType(resources.GetObject("TAB1.Font"), System.Drawing.Font)
        Me.TAB1.ImageIndex = CType(resources.GetObject("TAB1.ImageIndex"), Integer)
        Me.TAB1.ImeMode = CType(resources.GetObject("TAB1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TAB1.Location = CType(resources.GetObject("TAB1.Location"), System.Drawing.Point)
        Me.TAB1.Name = "TAB1"
        Me.TAB1.RightToLeft = CType(resources.GetObject("TAB1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TAB1.Size = CType(resources.GetObject("TAB1.Size"), System.Drawing.Size)
        Me.TAB1.TabIndex = CType(resources.GetObject("TAB1.TabIndex"), Integer)
        Me.TAB1.Text = resources.GetString("TAB1.Text")
        Me.ToolTip1.SetToolTip(Me.TAB1, resources.GetString("TAB1.ToolTip"))
        Me.TAB1.ToolTipText = resources.GetString("TAB1.ToolTipText")
        Me.TAB1.Visible = CType(resources.GetObject("TAB1.Visible"), Boolean)
        '
        'CB_Grenzwert
        '
        Me.CB_Grenzwert.AccessibleDescription = resources.GetString("CB_Grenzwert.AccessibleDescription")
        Me.CB_Grenzwert.AccessibleName = resources.GetString("CB_Grenzwert.AccessibleName")
        Me.CB_Grenzwert.Anchor = CType(resources.GetObject("CB_Grenzwert.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Grenzwert.Appearance = CType(resources.GetObject("CB_Grenzwert.Appearance"), System.Windows.Forms.Appearance)
        Me.CB_Grenzwert.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CB_Grenzwert.BackgroundImage = CType(resources.GetObject("CB_Grenzwert.BackgroundImage"), System.Drawing.Image)
        Me.CB_Grenzwert.CheckAlign = CType(resources.GetObject("CB_Grenzwert.CheckAlign"), System.Drawing.ContentAlignment)
        Me.CB_Grenzwert.Dock = CType(resources.GetObject("CB_Grenzwert.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Grenzwert.Enabled = CType(resources.GetObject("CB_Grenzwert.Enabled"), Boolean)
        Me.CB_Grenzwert.FlatStyle = CType(resources.GetObject("CB_Grenzwert.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.CB_Grenzwert.Font = CType(resources.GetObject("CB_Grenzwert.Font"), System.Drawing.Font)
        Me.CB_Grenzwert.Image = CType(resources.GetObject("CB_Grenzwert.Image"), System.Drawing.Image)
        Me.CB_Grenzwert.ImageAlign = CType(resources.GetObject("CB_Grenzwert.ImageAlign"), System.Drawing.ContentAlignment)
        Me.CB_Grenzwert.ImageIndex = CType(resources.GetObject("CB_Grenzwert.ImageIndex"), Integer)
        Me.CB_Grenzwert.ImeMode = CType(resources.GetObject("CB_Grenzwert.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Grenzwert.Location = CType(resources.GetObject("CB_Grenzwert.Location"), System.Drawing.Point)
        Me.CB_Grenzwert.Name = "CB_Grenzwert"
        Me.CB_Grenzwert.RightToLeft = CType(resources.GetObject("CB_Grenzwert.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Grenzwert.Size = CType(resources.GetObject("CB_Grenzwert.Size"), System.Drawing.Size)
        Me.CB_Grenzwert.TabIndex = CType(resources.GetObject("CB_Grenzwert.TabIndex"), Integer)
        Me.CB_Grenzwert.Text = resources.GetString("CB_Grenzwert.Text")
        Me.CB_Grenzwert.TextAlign = CType(resources.GetObject("CB_Grenzwert.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.CB_Grenzwert, resources.GetString("CB_Grenzwert.ToolTip"))
        Me.CB_Grenzwert.Visible = CType(resources.GetObject("CB_Grenzwert.Visible"), Boolean)
        '
        'BT_Berechnen
        '
        Me.BT_Berechnen.AccessibleDescription = resources.GetString("BT_Berechnen.AccessibleDescription")
        Me.BT_Berechnen.AccessibleName = resources.GetString("BT_Berechnen.AccessibleName")
        Me.BT_Berechnen.Anchor = CType(resources.GetObject("BT_Berechnen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BT_Berechnen.BackgroundImage = CType(resources.GetObject("BT_Berechnen.BackgroundImage"), System.Drawing.Image)
        Me.BT_Berechnen.Dock = CType(resources.GetObject("BT_Berechnen.Dock"), System.Windows.Forms.DockStyle)
        Me.BT_Berechnen.Enabled = CType(resources.GetObject("BT_Berechnen.Enabled"), Boolean)
        Me.BT_Berechnen.FlatStyle = CType(resources.GetObject("BT_Berechnen.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.BT_Berechnen.Font = CType(resources.GetObject("BT_Berechnen.Font"), System.Drawing.Font)
        Me.BT_Berechnen.Image = CType(resources.GetObject("BT_Berechnen.Image"), System.Drawing.Image)
        Me.BT_Berechnen.ImageAlign = CType(resources.GetObject("BT_Berechnen.ImageAlign"), System.Drawing.ContentAlignment)
        Me.BT_Berechnen.ImageIndex = CType(resources.GetObject("BT_Berechnen.ImageIndex"), Integer)
        Me.BT_Berechnen.ImeMode = CType(resources.GetObject("BT_Berechnen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BT_Berechnen.Location = CType(resources.GetObject("BT_Berechnen.Location"), System.Drawing.Point)
        Me.BT_Berechnen.Name = "BT_Berechnen"
        Me.BT_Berechnen.RightToLeft = CType(resources.GetObject("BT_Berechnen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BT_Berechnen.Size = CType(resources.GetObject("BT_Berechnen.Size"), System.Drawing.Size)
        Me.BT_Berechnen.TabIndex = CType(resources.GetObject("BT_Berechnen.TabIndex"), Integer)
        Me.BT_Berechnen.Text = resources.GetString("BT_Berechnen.Text")
        Me.BT_Berechnen.TextAlign = CType(resources.GetObject("BT_Berechnen.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.BT_Berechnen, resources.GetString("BT_Berechnen.ToolTip"))
        Me.BT_Berechnen.Visible = CType(resources.GetObject("BT_Berechnen.Visible"), Boolean)
        '
        'CB_Werkstoff
        '
        Me.CB_Werkstoff.AccessibleDescription = resources.GetString("CB_Werkstoff.AccessibleDescription")
        Me.CB_Werkstoff.AccessibleName = resources.GetString("CB_Werkstoff.AccessibleName")
        Me.CB_Werkstoff.Anchor = CType(resources.GetObject("CB_Werkstoff.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Werkstoff.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Werkstoff.BackgroundImage = CType(resources.GetObject("CB_Werkstoff.BackgroundImage"), System.Drawing.Image)
        Me.CB_Werkstoff.Dock = CType(resources.GetObject("CB_Werkstoff.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Werkstoff.Enabled = CType(resources.GetObject("CB_Werkstoff.Enabled"), Boolean)
        Me.CB_Werkstoff.Font = CType(resources.GetObject("CB_Werkstoff.Font"), System.Drawing.Font)
        Me.CB_Werkstoff.ImeMode = CType(resources.GetObject("CB_Werkstoff.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Werkstoff.IntegralHeight = CType(resources.GetObject("CB_Werkstoff.IntegralHeight"), Boolean)
        Me.CB_Werkstoff.ItemHeight = CType(resources.GetObject("CB_Werkstoff.ItemHeight"), Integer)
        Me.CB_Werkstoff.Location = CType(resources.GetObject("CB_Werkstoff.Location"), System.Drawing.Point)
        Me.CB_Werkstoff.MaxDropDownItems = CType(resources.GetObject("CB_Werkstoff.MaxDropDownItems"), Integer)
        Me.CB_Werkstoff.MaxLength = CType(resources.GetObject("CB_Werkstoff.MaxLength"), Integer)
        Me.CB_Werkstoff.Name = "CB_Werkstoff"
        Me.CB_Werkstoff.RightToLeft = CType(resources.GetObject("CB_Werkstoff.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Werkstoff.Size = CType(resources.GetObject("CB_Werkstoff.Size"), System.Drawing.Size)
        Me.CB_Werkstoff.TabIndex = CType(resources.GetObject("CB_Werkstoff.TabIndex"), Integer)
        Me.CB_Werkstoff.Text = resources.GetString("CB_Werkstoff.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Werkstoff, resources.GetString("CB_Werkstoff.ToolTip"))
        Me.CB_Werkstoff.Visible = CType(resources.GetObject("CB_Werkstoff.Visible"), Boolean)
        '
        'LB_SWKWerkstoff
        '
        Me.LB_SWKWerkstoff.AccessibleDescription = resources.GetString("LB_SWKWerkstoff.AccessibleDescription")
        Me.LB_SWKWerkstoff.AccessibleName = resources.GetString("LB_SWKWerkstoff.AccessibleName")
        Me.LB_SWKWerkstoff.Anchor = CType(resources.GetObject("LB_SWKWerkstoff.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_SWKWerkstoff.AutoSize = CType(resources.GetObject("LB_SWKWerkstoff.AutoSize"), Boolean)
        Me.LB_SWKWerkstoff.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_SWKWerkstoff.Dock = CType(resources.GetObject("LB_SWKWerkstoff.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_SWKWerkstoff.Enabled = CType(resources.GetObject("LB_SWKWerkstoff.Enabled"), Boolean)
        Me.LB_SWKWerkstoff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_SWKWerkstoff.Font = CType(resources.GetObject("LB_SWKWerkstoff.Font"), System.Drawing.Font)
        Me.LB_SWKWerkstoff.Image = CType(resources.GetObject("LB_SWKWerkstoff.Image"), System.Drawing.Image)
        Me.LB_SWKWerkstoff.ImageAlign = CType(resources.GetObject("LB_SWKWerkstoff.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_SWKWerkstoff.ImageIndex = CType(resources.GetObject("LB_SWKWerkstoff.ImageIndex"), Integer)
        Me.LB_SWKWerkstoff.ImeMode = CType(resources.GetObject("LB_SWKWerkstoff.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_SWKWerkstoff.Location = CType(resources.GetObject("LB_SWKWerkstoff.Location"), System.Drawing.Point)
        Me.LB_SWKWerkstoff.Name = "LB_SWKWerkstoff"
        Me.LB_SWKWerkstoff.RightToLeft = CType(resources.GetObject("LB_SWKWerkstoff.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_SWKWerkstoff.Size = CType(resources.GetObject("LB_SWKWerkstoff.Size"), System.Drawing.Size)
        Me.LB_SWKWerkstoff.TabIndex = CType(resources.GetObject("LB_SWKWerkstoff.TabIndex"), Integer)
        Me.LB_SWKWerkstoff.Text = resources.GetString("LB_SWKWerkstoff.Text")
        Me.LB_SWKWerkstoff.TextAlign = CType(resources.GetObject("LB_SWKWerkstoff.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_SWKWerkstoff, resources.GetString("LB_SWKWerkstoff.ToolTip"))
        Me.LB_SWKWerkstoff.Visible = CType(resources.GetObject("LB_SWKWerkstoff.Visible"), Boolean)
        '
        'CB_Messrohrtyp
        '
        Me.CB_Messrohrtyp.AccessibleDescription = resources.GetString("CB_Messrohrtyp.AccessibleDescription")
        Me.CB_Messrohrtyp.AccessibleName = resources.GetString("CB_Messrohrtyp.AccessibleName")
        Me.CB_Messrohrtyp.Anchor = CType(resources.GetObject("CB_Messrohrtyp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Messrohrtyp.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CB_Messrohrtyp.BackgroundImage = CType(resources.GetObject("CB_Messrohrtyp.BackgroundImage"), System.Drawing.Image)
        Me.CB_Messrohrtyp.Dock = CType(resources.GetObject("CB_Messrohrtyp.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Messrohrtyp.Enabled = CType(resources.GetObject("CB_Messrohrtyp.Enabled"), Boolean)
        Me.CB_Messrohrtyp.Font = CType(resources.GetObject("CB_Messrohrtyp.Font"), System.Drawing.Font)
        Me.CB_Messrohrtyp.ImeMode = CType(resources.GetObject("CB_Messrohrtyp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Messrohrtyp.IntegralHeight = CType(resources.GetObject("CB_Messrohrtyp.IntegralHeight"), Boolean)
        Me.CB_Messrohrtyp.ItemHeight = CType(resources.GetObject("CB_Messrohrtyp.ItemHeight"), Integer)
        Me.CB_Messrohrtyp.Location = CType(resources.GetObject("CB_Messrohrtyp.Location"), System.Drawing.Point)
        Me.CB_Messrohrtyp.MaxDropDownItems = CType(resources.GetObject("CB_Messrohrtyp.MaxDropDownItems"), Integer)
        Me.CB_Messrohrtyp.MaxLength = CType(resources.GetObject("CB_Messrohrtyp.MaxLength"), Integer)
        Me.CB_Messrohrtyp.Name = "CB_Messrohrtyp"
        Me.CB_Messrohrtyp.RightToLeft = CType(resources.GetObject("CB_Messrohrtyp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Messrohrtyp.Size = CType(resources.GetObject("CB_Messrohrtyp.Size"), System.Drawing.Size)
        Me.CB_Messrohrtyp.TabIndex = CType(resources.GetObject("CB_Messrohrtyp.TabIndex"), Integer)
        Me.CB_Messrohrtyp.Text = resources.GetString("CB_Messrohrtyp.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Messrohrtyp, resources.GetString("CB_Messrohrtyp.ToolTip"))
        Me.CB_Messrohrtyp.Visible = CType(resources.GetObject("CB_Messrohrtyp.Visible"), Boolean)
        '
        'LB_Messrohrtyp
        '
        Me.LB_Messrohrtyp.AccessibleDescription = resources.GetString("LB_Messrohrtyp.AccessibleDescription")
        Me.LB_Messrohrtyp.AccessibleName = resources.GetString("LB_Messrohrtyp.AccessibleName")
        Me.LB_Messrohrtyp.Anchor = CType(resources.GetObject("LB_Messrohrtyp.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.LB_Messrohrtyp.AutoSize = CType(resources.GetObject("LB_Messrohrtyp.AutoSize"), Boolean)
        Me.LB_Messrohrtyp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LB_Messrohrtyp.Dock = CType(resources.GetObject("LB_Messrohrtyp.Dock"), System.Windows.Forms.DockStyle)
        Me.LB_Messrohrtyp.Enabled = CType(resources.GetObject("LB_Messrohrtyp.Enabled"), Boolean)
        Me.LB_Messrohrtyp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LB_Messrohrtyp.Font = CType(resources.GetObject("LB_Messrohrtyp.Font"), System.Drawing.Font)
        Me.LB_Messrohrtyp.Image = CType(resources.GetObject("LB_Messrohrtyp.Image"), System.Drawing.Image)
        Me.LB_Messrohrtyp.ImageAlign = CType(resources.GetObject("LB_Messrohrtyp.ImageAlign"), System.Drawing.ContentAlignment)
        Me.LB_Messrohrtyp.ImageIndex = CType(resources.GetObject("LB_Messrohrtyp.ImageIndex"), Integer)
        Me.LB_Messrohrtyp.ImeMode = CType(resources.GetObject("LB_Messrohrtyp.ImeMode"), System.Windows.Forms.ImeMode)
        Me.LB_Messrohrtyp.Location = CType(resources.GetObject("LB_Messrohrtyp.Location"), System.Drawing.Point)
        Me.LB_Messrohrtyp.Name = "LB_Messrohrtyp"
        Me.LB_Messrohrtyp.RightToLeft = CType(resources.GetObject("LB_Messrohrtyp.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.LB_Messrohrtyp.Size = CType(resources.GetObject("LB_Messrohrtyp.Size"), System.Drawing.Size)
        Me.LB_Messrohrtyp.TabIndex = CType(resources.GetObject("LB_Messrohrtyp.TabIndex"), Integer)
        Me.LB_Messrohrtyp.Text = resources.GetString("LB_Messrohrtyp.Text")
        Me.LB_Messrohrtyp.TextAlign = CType(resources.GetObject("LB_Messrohrtyp.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.LB_Messrohrtyp, resources.GetString("LB_Messrohrtyp.ToolTip"))
        Me.LB_Messrohrtyp.Visible = CType(resources.GetObject("LB_Messrohrtyp.Visible"), Boolean)
        '
        'Tab2
        '
        Me.Tab2.AccessibleDescription = resources.GetString("Tab2.AccessibleDescription")
        Me.Tab2.AccessibleName = resources.GetString("Tab2.AccessibleName")
        Me.Tab2.Anchor = CType(resources.GetObject("Tab2.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Tab2.AutoScroll = CType(resources.GetObject("Tab2.AutoScroll"), Boolean)
        Me.Tab2.AutoScrollMargin = CType(resources.GetObject("Tab2.AutoScrollMargin"), System.Drawing.Size)
        Me.Tab2.AutoScrollMinSize = CType(resources.GetObject("Tab2.AutoScrollMinSize"), System.Drawing.Size)
        Me.Tab2.BackgroundImage = CType(resources.GetObject("Tab2.BackgroundImage"), System.Drawing.Image)
        Me.Tab2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Tab2.Controls.Add(Me.BOX_Optionen)
        Me.Tab2.Controls.Add(Me.Auswahl_alle)
        Me.Tab2.Controls.Add(Me.BT_Modell_Code)
        Me.Tab2.Controls.Add(Me.LIST_Auswahl)
        Me.Tab2.Dock = CType(resources.GetObject("Tab2.Dock"), System.Windows.Forms.DockStyle)
        Me.Tab2.Enabled = CType(resources.GetObject("Tab2.Enabled"), Boolean)
        Me.Tab2.Font = CType(resources.GetObject("Tab2.Font"), System.Drawing.Font)
        Me.Tab2.ImageIndex = CType(resources.GetObject("Tab2.ImageIndex"), Integer)
        Me.Tab2.ImeMode = CType(resources.GetObject("Tab2.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Tab2.Location = CType(resources.GetObject("Tab2.Location"), System.Drawing.Point)
        Me.Tab2.Name = "Tab2"
        Me.Tab2.RightToLeft = CType(resources.GetObject("Tab2.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Tab2.Size = CType(resources.GetObject("Tab2.Size"), System.Drawing.Size)
        Me.Tab2.TabIndex = CType(resources.GetObject("Tab2.TabIndex"), Integer)
        Me.Tab2.Text = resources.GetString("Tab2.Text")
        Me.ToolTip1.SetToolTip(Me.Tab2, resources.GetString("Tab2.ToolTip"))
        Me.Tab2.ToolTipText = resources.GetString("Tab2.ToolTipText")
        Me.Tab2.Visible = CType(resources.GetObject("Tab2.Visible"), Boolean)
        '
        'BOX_Optionen
        '
        Me.BOX_Optionen.AccessibleDescription = resources.GetString("BOX_Optionen.AccessibleDescription")
        Me.BOX_Optionen.AccessibleName = resources.GetString("BOX_Optionen.AccessibleName")
        Me.BOX_Optionen.Anchor = CType(resources.GetObject("BOX_Optionen.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BOX_Optionen.BackgroundImage = CType(resources.GetObject("BOX_Optionen.BackgroundImage"), System.Drawing.Image)
        Me.BOX_Optionen.Controls.Add(Me.CB_Opt_Regler)
        Me.BOX_Optionen.Controls.Add(Me.CB_Regler)
        Me.BOX_Optionen.Dock = CType(resources.GetObject("BOX_Optionen.Dock"), System.Windows.Forms.DockStyle)
        Me.BOX_Optionen.Enabled = CType(resources.GetObject("BOX_Optionen.Enabled"), Boolean)
        Me.BOX_Optionen.Font = CType(resources.GetObject("BOX_Optionen.Font"), System.Drawing.Font)
        Me.BOX_Optionen.ImeMode = CType(resources.GetObject("BOX_Optionen.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BOX_Optionen.Location = CType(resources.GetObject("BOX_Optionen.Location"), System.Drawing.Point)
        Me.BOX_Optionen.Name = "BOX_Optionen"
        Me.BOX_Optionen.RightToLeft = CType(resources.GetObject("BOX_Optionen.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.BOX_Optionen.Size = CType(resources.GetObject("BOX_Optionen.Size"), System.Drawing.Size)
        Me.BOX_Optionen.TabIndex = CType(resources.GetObject("BOX_Optionen.TabIndex"), Integer)
        Me.BOX_Optionen.TabStop = False
        Me.BOX_Optionen.Text = resources.GetString("BOX_Optionen.Text")
        Me.ToolTip1.SetToolTip(Me.BOX_Optionen, resources.GetString("BOX_Optionen.ToolTip"))
        Me.BOX_Optionen.Visible = CType(resources.GetObject("BOX_Optionen.Visible"), Boolean)
        '
        'CB_Opt_Regler
        '
        Me.CB_Opt_Regler.AccessibleDescription = resources.GetString("CB_Opt_Regler.AccessibleDescription")
        Me.CB_Opt_Regler.AccessibleName = resources.GetString("CB_Opt_Regler.AccessibleName")
        Me.CB_Opt_Regler.Anchor = CType(resources.GetObject("CB_Opt_Regler.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Opt_Regler.BackgroundImage = CType(resources.GetObject("CB_Opt_Regler.BackgroundImage"), System.Drawing.Image)
        Me.CB_Opt_Regler.Dock = CType(resources.GetObject("CB_Opt_Regler.Dock"), System.Windows.Forms.DockStyle)
        Me.CB_Opt_Regler.Enabled = CType(resources.GetObject("CB_Opt_Regler.Enabled"), Boolean)
        Me.CB_Opt_Regler.Font = CType(resources.GetObject("CB_Opt_Regler.Font"), System.Drawing.Font)
        Me.CB_Opt_Regler.ImeMode = CType(resources.GetObject("CB_Opt_Regler.ImeMode"), System.Windows.Forms.ImeMode)
        Me.CB_Opt_Regler.IntegralHeight = CType(resources.GetObject("CB_Opt_Regler.IntegralHeight"), Boolean)
        Me.CB_Opt_Regler.ItemHeight = CType(resources.GetObject("CB_Opt_Regler.ItemHeight"), Integer)
        Me.CB_Opt_Regler.Location = CType(resources.GetObject("CB_Opt_Regler.Location"), System.Drawing.Point)
        Me.CB_Opt_Regler.MaxDropDownItems = CType(resources.GetObject("CB_Opt_Regler.MaxDropDownItems"), Integer)
        Me.CB_Opt_Regler.MaxLength = CType(resources.GetObject("CB_Opt_Regler.MaxLength"), Integer)
        Me.CB_Opt_Regler.Name = "CB_Opt_Regler"
        Me.CB_Opt_Regler.RightToLeft = CType(resources.GetObject("CB_Opt_Regler.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.CB_Opt_Regler.Size = CType(resources.GetObject("CB_Opt_Regler.Size"), System.Drawing.Size)
        Me.CB_Opt_Regler.TabIndex = CType(resources.GetObject("CB_Opt_Regler.TabIndex"), Integer)
        Me.CB_Opt_Regler.Text = resources.GetString("CB_Opt_Regler.Text")
        Me.ToolTip1.SetToolTip(Me.CB_Opt_Regler, resources.GetString("CB_Opt_Regler.ToolTip"))
        Me.CB_Opt_Regler.Visible = CType(resources.GetObject("CB_Opt_Regler.Visible"), Boolean)
        '
        'CB_Regler
        '
        Me.CB_Regler.AccessibleDescription = resources.GetString("CB_Regler.AccessibleDescription")
        Me.CB_Regler.AccessibleName = resources.GetString("CB_Regler.AccessibleName")
        Me.CB_Regler.Anchor = CType(resources.GetObject("CB_Regler.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.CB_Regler.Appearance = CType(resources.GetObject("CB_Regler.Appearance"), System.Windows.Forms.Appearance)
    End Sub
    
    
#End Region

End Class
