Imports System.Data.OleDb
Imports System.Data.OleDb.OleDbException
Imports System
Imports Microsoft.VisualBasic
Imports System.Text.RegularExpressions ' zur Stringumwandlung in Excel

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Vom Windows Form Designer generierter Code "

    '*****************************************************************************

    ' Die folgende Prozedur werden im Windows Form-Designer benötigt.
    ' Das Bearbeiten kann im Windows Form-Designer erfolgen.  
    ' Das Bearbeiten mit dem Code-Editor ist nicht möglich!
    Public WithEvents Banner As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Holds M1 through M6 in that order, and each item's Index is also set explicitly from 0 to 5,
    ''' so the AddRange array and the Index values have to be reordered together.
    ''' </summary>
    Public WithEvents Model_Menu As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' The only item in Model_Menu with RadioCheck set, so it shows a radio bullet instead of a
    ''' check mark when it is checked.
    ''' </summary>
    Public WithEvents M1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Second entry of Model_Menu, with Index 1. Like M3 to M6 it has no RadioCheck, so a checked
    ''' state shows as a plain check mark. Its Enabled, Shortcut, ShowShortcut, Text and Visible
    ''' values all come from resource keys that start with "M2.".
    ''' </summary>
    Public WithEvents M2 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Index 2. If an item is inserted before it in the AddRange array, this Index and every later
    ''' one must each move up by one. Otherwise the explicit values no longer match the item
    ''' positions in Model_Menu.
    ''' </summary>
    Public WithEvents M3 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Index 3. Its Shortcut is cast from a resource object. If that key is absent, CType(Nothing,
    ''' Shortcut) gives Shortcut.None, so the item then has no key combination at all.
    ''' </summary>
    Public WithEvents M4 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Index 4. The resource-driven ShowShortcut only decides whether the key combination is
    ''' displayed beside the text. A shortcut that is set still works while it is hidden.
    ''' </summary>
    Public WithEvents M5 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Index 5 and the last element of the AddRange array, so it is the bottom entry of Model_Menu.
    ''' </summary>
    Public WithEvents M6 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Uses 32-bit colour depth and treats RosyBrown pixels as transparent, so images put into this
    ''' list must not use that colour for parts that should stay visible.
    ''' </summary>
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Holds TabPage1 and then TabPage2, and SelectedIndex is set to 0, so TabPage1 is the page
    ''' shown when the form opens. Its layout is suspended at the start of InitializeComponent, so
    ''' adding the pages does not trigger a layout pass for each Add.
    ''' </summary>
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    ''' <summary>
    ''' Receives on_scale, T_Zustand, CB1 and the gas input controls through Controls.Add while its
    ''' layout is suspended. A control declared here but never added to a container does not appear
    ''' on the form.
    ''' </summary>
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Like nearly every control on this form, its properties are read from the form resources
    ''' under keys built from the field name, such as "on_scale.Text" or "on_scale.Visible". If the
    ''' field is renamed without renaming those keys, the lookups find nothing. CType(Nothing,
    ''' Boolean) then gives False, so the control silently becomes disabled and invisible.
    ''' </summary>
    Public WithEvents on_scale As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Second control added to TabPage1, right after on_scale. Its PasswordChar is read from
    ''' resources; if that key is absent, CType(Nothing, Char) yields the null character, which
    ''' leaves the text unmasked. An absent MaxLength or TabIndex key likewise turns into 0.
    ''' </summary>
    Public WithEvents TXT_Medium_GAS As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Only its AccessibleDescription and AccessibleName are set directly in InitializeComponent.
    ''' Right after them the method calls InitializeComponentPart2 through InitializeComponentPart25
    ''' one after another, so every further setting of this combo box happens after that hand-off.
    ''' </summary>
    Public WithEvents CB_Bezug_gas_rel As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Fourth control added to TabPage1. Controls added earlier sit further to the front in the
    ''' z-order, so where this label overlaps a control that is added later, this label is drawn on
    ''' top.
    ''' </summary>
    Public WithEvents LB_Dichte_gas_rel_EINH As System.Windows.Forms.Label
    ''' <summary>
    ''' Fifth control added to TabPage1, ahead of LB_Dichte_gas_rel, even though that label is
    ''' constructed later. The order of the Controls.Add calls sets the z-order; the order of the
    ''' New calls does not.
    ''' </summary>
    Public WithEvents IB_Dichte_rel_gas As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A ContextMenu appears only where it is assigned to a control's ContextMenu property or
    ''' opened with Show. The MenuItem fields constructed right after it come in the order 1, 2, 3,
    ''' 19, 8, 9, 10, 13, 14, 15, 16, so their numbers say nothing about creation order.
    ''' </summary>
    Public WithEvents Zubehör_Menu As System.Windows.Forms.ContextMenu
    ''' <summary>
    ''' All menu items and controls are declared WithEvents so that handlers can attach to them with
    ''' Handles clauses. Removing WithEvents from a field breaks every Handles clause that names it.
    ''' </summary>
    Public WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Like every MenuItem on this form, it is constructed without the components container. A
    ''' MenuItem becomes part of a menu only through its parent's MenuItems collection.
    ''' </summary>
    Public WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Assigning a new object to a WithEvents field moves every Handles-bound handler from the old
    ''' object to the new one. So replacing this item at run time through the field keeps its
    ''' handlers, while replacing it only inside a MenuItems collection does not.
    ''' </summary>
    Public WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Public WithEvents LB_Dichte_gas_rel As System.Windows.Forms.Label
    ''' <summary>
    ''' An ImageList hands out its images by index. Reordering or removing images in its ImageStream
    ''' therefore shifts every ImageIndex that points into this list.
    ''' </summary>
    Public WithEvents ImageList2 As System.Windows.Forms.ImageList
    Public WithEvents T_Zustand As System.Windows.Forms.Label
    Public WithEvents CB1 As System.Windows.Forms.CheckBox
    Public WithEvents LB_Dichte_gas_IN_EINH As System.Windows.Forms.Label
    Public WithEvents Bild_gas As System.Windows.Forms.PictureBox
    Public WithEvents LB_Bezug_gas As System.Windows.Forms.Label
    Public WithEvents Bezug_nr_gas As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The field name contains an umlaut. The resource keys such as "Prüfbutton_gas.Text" must use
    ''' exactly that spelling, because a key written with ue instead of ü is a different string and
    ''' the lookup returns nothing.
    ''' </summary>
    Public WithEvents Prüfbutton_gas As System.Windows.Forms.Button
    Public WithEvents LB_Dichte_gas_IN As System.Windows.Forms.Label
    Public WithEvents IB_Dichte_IN_gas As System.Windows.Forms.TextBox
    Public WithEvents LB_Qmax_gas As System.Windows.Forms.Label
    Public WithEvents CB_Bezug_gas As System.Windows.Forms.ComboBox
    Public WithEvents LB_Dichte_gas As System.Windows.Forms.Label
    Public WithEvents LB_Viskositaet_Gas As System.Windows.Forms.Label
    Public WithEvents LB_Druck_Gas As System.Windows.Forms.Label
    Public WithEvents LB_Temp_gas As System.Windows.Forms.Label
    Public WithEvents LB_Formel_Gas As System.Windows.Forms.Label
    Public WithEvents LB_Messstoff_gas As System.Windows.Forms.Label
    Public WithEvents CB_DF_Einheit_gas As System.Windows.Forms.ComboBox
    Public WithEvents IB_Qmax_gas As System.Windows.Forms.TextBox
    Public WithEvents CB_Ueberdruck_gas As System.Windows.Forms.ComboBox
    Public WithEvents CB_Dichte_gas As System.Windows.Forms.ComboBox
    Public WithEvents IB_Dichte_gas As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Written with ä, while the label declared above is LB_Viskositaet_Gas, written with ae. Code
    ''' cannot derive one of these names from the other by a single rule.
    ''' </summary>
    Public WithEvents CB_Viskosität_gas As System.Windows.Forms.ComboBox
    Public WithEvents IB_Viskosität_gas As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Spelled with a lower-case "druck", while the label is LB_Druck_Gas. VB identifiers ignore
    ''' case, so CB_Druck_gas in code reaches this same field. The resource keys, however, are
    ''' literal strings, and a ResourceManager matches them case-sensitively by default.
    ''' </summary>
    Public WithEvents CB_druck_gas As System.Windows.Forms.ComboBox
    Public WithEvents CB_Temp_gas As System.Windows.Forms.ComboBox
    Public WithEvents CB_Formel_gas As System.Windows.Forms.ComboBox
    Public WithEvents IB_Druck_gas As System.Windows.Forms.TextBox
    Public WithEvents CB_Medium_gas As System.Windows.Forms.ComboBox
    Public WithEvents IB_Temp_gas As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Last control added to TabPage1, so it sits at the back of that page's z-order. TabPage1 gets
    ''' two tooltip settings: SetToolTip for the page body and ToolTipText for its tab header.
    ''' TabControl1 shows the header one only when its resource-driven ShowToolTips is True.
    ''' </summary>
    Public WithEvents Bezug_Nr_ID_gas As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The second page of TabControl1, after TabPage1. Its layout is suspended together with
    ''' TabPage1 while the controls are added.
    ''' </summary>
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Most fields from here to Bezug_nr_fl match a _gas field above except for the suffix, but not
    ''' by one fixed rewrite. LB_Temperatur_FL stands against LB_Temp_gas, LB_Messtoff_fl against
    ''' LB_Messstoff_gas and LB_Viskosität_fl against LB_Viskositaet_Gas, and IDM_Nr_fl has no _gas
    ''' name. Mapping one set onto the other by name needs an explicit table.
    ''' </summary>
    Public WithEvents TXT_MEDIUM_FL As System.Windows.Forms.TextBox
    Public WithEvents LB_Bezug_fl As System.Windows.Forms.Label
    Public WithEvents Bezug_nr_ID_fl As System.Windows.Forms.TextBox
    Public WithEvents Bild_fl As System.Windows.Forms.PictureBox
    Public WithEvents prüfbutton_fl As System.Windows.Forms.Button
    Public WithEvents LB_Qmax_fl As System.Windows.Forms.Label
    Public WithEvents CB_Bezug_fl As System.Windows.Forms.ComboBox
    Public WithEvents LB_Dichte_fl As System.Windows.Forms.Label
    Public WithEvents LB_Viskosität_fl As System.Windows.Forms.Label
    Public WithEvents LB_Druck_fl As System.Windows.Forms.Label
    Public WithEvents LB_Temperatur_FL As System.Windows.Forms.Label
    Public WithEvents LB_Formel_FL As System.Windows.Forms.Label
    Public WithEvents LB_Messtoff_fl As System.Windows.Forms.Label
    Public WithEvents CB_DF_Einheit_fl As System.Windows.Forms.ComboBox
    Public WithEvents IB_Qmax_fl As System.Windows.Forms.TextBox
    Public WithEvents CB_Ueberdruck_fl As System.Windows.Forms.ComboBox
    Public WithEvents CB_Dichte_fl As System.Windows.Forms.ComboBox
    Public WithEvents IB_Dichte_fl As System.Windows.Forms.TextBox
    Public WithEvents CB_Viskosität_fl As System.Windows.Forms.ComboBox
    Public WithEvents IB_Viskosität_fl As System.Windows.Forms.TextBox
    Public WithEvents CB_druck_fl As System.Windows.Forms.ComboBox
    Public WithEvents CB_Temp_fl As System.Windows.Forms.ComboBox
    Public WithEvents CB_Formel_fl As System.Windows.Forms.ComboBox
    Public WithEvents IB_Druck_fl As System.Windows.Forms.TextBox
    Public WithEvents CB_Medium_fl As System.Windows.Forms.ComboBox
    Public WithEvents IB_Temp_fl As System.Windows.Forms.TextBox
    Public WithEvents IDM_Nr_fl As System.Windows.Forms.TextBox
    Public WithEvents Bezug_nr_fl As System.Windows.Forms.TextBox
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A ToolBar reports clicks through a single ButtonClick event, whose e.Button is the clicked
    ''' ToolBarButton. Handlers tell ToolBarButton1 to ToolBarButton11 apart by comparing e.Button
    ''' with these fields or by its position in the Buttons collection.
    ''' </summary>
    Public WithEvents ToolBar2 As System.Windows.Forms.ToolBar
    ''' <summary>
    ''' A ToolBarButton is a component, not a control, and has no Click event of its own. Its clicks
    ''' arrive only through ToolBar2.
    ''' </summary>
    Public WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Public WithEvents ToolBarButton11 As System.Windows.Forms.ToolBarButton
    ''' <summary>
    ''' This tab control, its pages TAB1 to Tab4, BOX_Optionen, GB_Kunden and k_haus all have
    ''' SuspendLayout called before their properties are set. A new container placed on these pages
    ''' should join that list so that it gets the same batching.
    ''' </summary>
    Public WithEvents TabAusgabe As System.Windows.Forms.TabControl
    Public WithEvents TAB1 As System.Windows.Forms.TabPage
    Public WithEvents CB_Grenzwert As System.Windows.Forms.CheckBox
    Public WithEvents BT_Berechnen As System.Windows.Forms.Button
    Public WithEvents CB_Werkstoff As System.Windows.Forms.ComboBox
    Public WithEvents LB_SWKWerkstoff As System.Windows.Forms.Label
    Public WithEvents CB_Messrohrtyp As System.Windows.Forms.ComboBox
    Public WithEvents LB_Messrohrtyp As System.Windows.Forms.Label
    ''' <summary>
    ''' The pages of TabAusgabe are named TAB1, then Tab2 to Tab4. The mixed case makes no
    ''' difference in VB code, but it does matter in the literal resource keys built from these
    ''' names.
    ''' </summary>
    Public WithEvents Tab2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A GroupBox is a container. A control that should appear inside it has to be added to its own
    ''' Controls collection, not to the page's; otherwise it is laid out against the page.
    ''' </summary>
    Public WithEvents BOX_Optionen As System.Windows.Forms.GroupBox
    Public WithEvents CB_Opt_Regler As System.Windows.Forms.ComboBox
    Public WithEvents CB_Regler As System.Windows.Forms.CheckBox
    Public WithEvents Auswahl_alle As System.Windows.Forms.Button
    Public WithEvents BT_Modell_Code As System.Windows.Forms.Button
    ''' <summary>
    ''' Adding many items one at a time repaints the ListView after each one. Wrapping a bulk fill
    ''' in BeginUpdate and EndUpdate defers the redraw until EndUpdate.
    ''' </summary>
    Public WithEvents LIST_Auswahl As System.Windows.Forms.ListView
    Public WithEvents Image_Auswahl As System.Windows.Forms.ImageList
    Public WithEvents Tab3 As System.Windows.Forms.TabPage
    Public WithEvents B_Merker_ModelCode As System.Windows.Forms.Button
    Public WithEvents Textclip As System.Windows.Forms.TextBox
    Public WithEvents GB_Kunden As System.Windows.Forms.GroupBox
    Public WithEvents T_Zeichnung2 As System.Windows.Forms.TextBox
    Public WithEvents T_Zeichnung1 As System.Windows.Forms.TextBox
    Public WithEvents L_Zeichnungsnummer As System.Windows.Forms.Label
    Public WithEvents AWL_Skalenausf As System.Windows.Forms.Label
    ''' <summary>
    ''' Each AW_ combo box here has an AWL_ label with the same suffix. Two pairs differ in case,
    ''' AW_HIAUS with AWL_HiAus and AW_STyle with AWL_Style, so code that builds a label name from a
    ''' combo name must compare the names without regard to case.
    ''' </summary>
    Public WithEvents AW_Skalenausf As System.Windows.Forms.ComboBox
    Public WithEvents AWL_Armatur As System.Windows.Forms.Label
    Public WithEvents AW_Armatur As System.Windows.Forms.ComboBox
    Public WithEvents AWL_Anschluss As System.Windows.Forms.Label
    Public WithEvents AW_Anschluss As System.Windows.Forms.ComboBox
    Public WithEvents Fehler_Icon As System.Windows.Forms.PictureBox
    Public WithEvents AW_Geräteausf As System.Windows.Forms.ComboBox
    Public WithEvents AWL_Geräteausf As System.Windows.Forms.Label
    Public WithEvents ID_Prozess As System.Windows.Forms.TextBox
    Public WithEvents B_Weiter As System.Windows.Forms.Button
    Public WithEvents L_Gerätedaten As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the LB_ fields elsewhere on this form, which are all Labels, this one is a ListBox.
    ''' The prefix alone does not tell the control type.
    ''' </summary>
    Public WithEvents LB_Gerätedaten As System.Windows.Forms.ListBox
    Public WithEvents ANZ_Modellcode As System.Windows.Forms.Label
    Public WithEvents L_Modellcode As System.Windows.Forms.Label
    Public WithEvents AW_HIAUS As System.Windows.Forms.ComboBox
    Public WithEvents AW_Gehäuse As System.Windows.Forms.ComboBox
    Public WithEvents AWL_HiAus As System.Windows.Forms.Label
    Public WithEvents AWL_Gehäuse As System.Windows.Forms.Label
    Public WithEvents AWL_Anzeigeteil As System.Windows.Forms.Label
    Public WithEvents AWL_Prozessanschluss As System.Windows.Forms.Label
    Public WithEvents AWL_Nennweite As System.Windows.Forms.Label
    Public WithEvents AW_Anzeigeteil As System.Windows.Forms.ComboBox
    Public WithEvents AW_Prozessanschluss As System.Windows.Forms.ComboBox
    Public WithEvents AW_Nennweite As System.Windows.Forms.ComboBox
    Public WithEvents AWL_Style As System.Windows.Forms.Label
    Public WithEvents AW_STyle As System.Windows.Forms.ComboBox
    Public WithEvents Tab4 As System.Windows.Forms.TabPage
    Public WithEvents Ausgabe_menu As System.Windows.Forms.ContextMenu
    Public WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Public WithEvents Button13 As System.Windows.Forms.Button
    Public WithEvents k_haus As System.Windows.Forms.GroupBox
    Public WithEvents Button16 As System.Windows.Forms.Button
    ''' <summary>
    ''' Each KH_ text box from here to KH_kom is followed by a numbered Label: Label19, then Label17
    ''' down to Label9, and finally Label6. The numbers skip values and do not step evenly, so none
    ''' can be computed from the text box it follows.
    ''' </summary>
    Public WithEvents KH_MSCODE2 As System.Windows.Forms.TextBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents ImageDBL As System.Windows.Forms.ImageList
    Public WithEvents Button11 As System.Windows.Forms.Button
    Public WithEvents Button10 As System.Windows.Forms.Button
    Public WithEvents KH_Bemerkung As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents KH_Suchfeld As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents KH_MSCODE1 As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents KH_Serial As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents KH_ItemNr As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents KH_HartTagNr As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents KH_TAGNr As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents KH_uPos As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents KH_pos As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents KH_kom As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Button12 As System.Windows.Forms.Button
    Public WithEvents BT_save2 As System.Windows.Forms.Button
    Public WithEvents BT_SAP As System.Windows.Forms.Button
    Public WithEvents BT_save As System.Windows.Forms.Button
    Public WithEvents BT_Load As System.Windows.Forms.Button
    Public WithEvents BT_Delete As System.Windows.Forms.Button
    Public WithEvents L_suchname As System.Windows.Forms.Label
    Public WithEvents T_Suchname As System.Windows.Forms.TextBox
    Public WithEvents L_DBL_20mA_Einh As System.Windows.Forms.Label
    Public WithEvents TB_DBL_20mA As System.Windows.Forms.TextBox
    Public WithEvents L_DBL_20mA As System.Windows.Forms.Label
    Public WithEvents BT_Preview As System.Windows.Forms.Button
    Public WithEvents BT_Druck As System.Windows.Forms.Button
    ''' <summary>
    ''' The nine text boxes from here to TB_DBL_Bearbeiter are followed by nine labels from
    ''' L_DBL_Bemerkung to L_DBL_Bearbeiter, in the same order and with matching suffixes.
    ''' tb_DBL_Pos is the only one that starts in lower case; VB code ignores this, but a
    ''' case-sensitive comparison of Name strings would not.
    ''' </summary>
    Public WithEvents TB_DBL_Bemerkung As System.Windows.Forms.TextBox
    Public WithEvents TB_DBL_Z_Nummer As System.Windows.Forms.TextBox
    Public WithEvents TB_DBL_opt_B0B1 As System.Windows.Forms.TextBox
    Public WithEvents TB_DBL_OPT_BG As System.Windows.Forms.TextBox
    Public WithEvents TB_DBL_Optionen As System.Windows.Forms.TextBox
    Public WithEvents TB_DBL_stück As System.Windows.Forms.TextBox
    Public WithEvents tb_DBL_Pos As System.Windows.Forms.TextBox
    Public WithEvents TB_DBL_Datenblatt As System.Windows.Forms.TextBox
    Public WithEvents TB_DBL_Bearbeiter As System.Windows.Forms.TextBox
    Public WithEvents L_DBL_Bemerkung As System.Windows.Forms.Label
    Public WithEvents L_DBL_Z_Nummer As System.Windows.Forms.Label
    Public WithEvents L_DBL_opt_B0B1 As System.Windows.Forms.Label
    Public WithEvents L_DBL_OPT_BG As System.Windows.Forms.Label
    Public WithEvents L_DBL_Optionen As System.Windows.Forms.Label
    Public WithEvents L_DBL_stück As System.Windows.Forms.Label
    Public WithEvents L_DBL_Pos As System.Windows.Forms.Label
    Public WithEvents L_DBL_Datenblatt As System.Windows.Forms.Label
    Public WithEvents L_DBL_Bearbeiter As System.Windows.Forms.Label
    Public WithEvents BT_XML As System.Windows.Forms.Button
    Public WithEvents BT_Seite As System.Windows.Forms.Button
    Public WithEvents B_Merker As System.Windows.Forms.Button
    Public WithEvents Image_Tabs As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Another ContextMenu. The items constructed right after it are MenuItem7, MenuItem11 and
    ''' MenuItem12.
    ''' </summary>
    Public WithEvents Speicher_Menu As System.Windows.Forms.ContextMenu
    Public WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Public WithEvents Image_Anzeigebild As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Created with the components container, as are Timer_Canias and SAP_startverzögerung.
    ''' </summary>
    Public WithEvents Start As System.Windows.Forms.Timer
    Public WithEvents icon1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A StatusBar shows its Panels only while ShowPanels is True; otherwise it displays its own
    ''' Text in place of the panels.
    ''' </summary>
    Public WithEvents Status_Zeile As System.Windows.Forms.StatusBar
    ''' <summary>
    ''' The menu items constructed right after it come in the order MenuItem25, 27, 28, 29, 26, 30.
    ''' Their numbers give neither the creation order nor the order in the menu.
    ''' </summary>
    Public WithEvents screen_menu As System.Windows.Forms.ContextMenu
    Public WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The six status bar panels from info1 to france are put into BeginInit through
    ''' ISupportInitialize before any of their properties are set, so their settings are applied as
    ''' one batch.
    ''' </summary>
    Public WithEvents info1 As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' Because Form1 has a member named Help, the bare name Help inside Form1 refers to this panel.
    ''' The Windows Forms Help class must therefore be written with its namespace there.
    ''' </summary>
    Public WithEvents Help As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' A StatusBarPanel is a component with no Click event. Clicks on it arrive through the
    ''' StatusBar's PanelClick event, whose e.StatusBarPanel identifies which panel was clicked.
    ''' </summary>
    Public WithEvents Infopanel As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' german, english and france are constructed in that order after Infopanel. A panel's position
    ''' in the bar comes from the order in which it is added to the bar's Panels collection, not
    ''' from the order of construction.
    ''' </summary>
    Public WithEvents german As System.Windows.Forms.StatusBarPanel
    Public WithEvents english As System.Windows.Forms.StatusBarPanel
    Public WithEvents france As System.Windows.Forms.StatusBarPanel
    ''' <summary>
    ''' A PageSetupDialog needs its Document, PageSettings or PrinterSettings set before ShowDialog.
    ''' With none of these set, ShowDialog throws an ArgumentException.
    ''' </summary>
    Public WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    ''' <summary>
    ''' Unlike the image lists and timers, the print documents and the page setup, print and preview
    ''' dialogs are created without the components container.
    ''' </summary>
    Public WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms. The chosen printer is then
    ''' in the dialog's PrinterSettings, which are those of its Document when a Document is
    ''' assigned.
    ''' </summary>
    Public WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' The preview runs the assigned document's BeginPrint, PrintPage and EndPrint events to render
    ''' its pages. PrintPage handlers therefore run for preview as well as for real printing, and
    ''' must not assume that a physical printer is attached.
    ''' </summary>
    Public WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Public WithEvents Rota As System.Windows.Forms.ImageList
    Public WithEvents welbetor As System.Windows.Forms.ImageList
    ''' <summary>
    ''' Tooltip texts do not belong to the controls themselves. Each one is attached through
    ''' ToolTip1.SetToolTip with a resource string whose key ends in ".ToolTip". A renamed or
    ''' removed control needs its SetToolTip call and key changed as well.
    ''' </summary>
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Its pages TAB_RM1 to TAB_RM4 and the group boxes GB1 to GB4 also have their layout suspended
    ''' during initialisation.
    ''' </summary>
    Public WithEvents Tab_Ausgabe_RM As System.Windows.Forms.TabControl
    Public WithEvents TAB_RM1 As System.Windows.Forms.TabPage
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' GB1 to GB4 each hold one set of labels whose names start with the matching prefix, from L1_
    ''' to L4_. Code that fills these labels by number has to keep the group number and the label
    ''' prefix the same.
    ''' </summary>
    Public WithEvents GB4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The L4_ labels are eleven: Modell plus DF, DP, Genau, V and RE, each once with suffix 10 and
    ''' once with suffix 100. The L3_, L2_ and L1_ labels below repeat the same eleven suffixes, so
    ''' a name can be built from group number and suffix.
    ''' </summary>
    Public WithEvents L4_RE100 As System.Windows.Forms.Label
    Public WithEvents L4_V100 As System.Windows.Forms.Label
    Public WithEvents L4_Genau100 As System.Windows.Forms.Label
    Public WithEvents L4_DP100 As System.Windows.Forms.Label
    Public WithEvents L4_DF100 As System.Windows.Forms.Label
    Public WithEvents L4_RE10 As System.Windows.Forms.Label
    Public WithEvents L4_V10 As System.Windows.Forms.Label
    Public WithEvents L4_Genau10 As System.Windows.Forms.Label
    Public WithEvents L4_DP10 As System.Windows.Forms.Label
    Public WithEvents L4_DF10 As System.Windows.Forms.Label
    Public WithEvents L4_Modell As System.Windows.Forms.Label
    Public WithEvents GB3 As System.Windows.Forms.GroupBox
    Public WithEvents L3_RE100 As System.Windows.Forms.Label
    Public WithEvents L3_V100 As System.Windows.Forms.Label
    Public WithEvents L3_Genau100 As System.Windows.Forms.Label
    Public WithEvents L3_DP100 As System.Windows.Forms.Label
    Public WithEvents L3_DF100 As System.Windows.Forms.Label
    Public WithEvents L3_RE10 As System.Windows.Forms.Label
    Public WithEvents L3_V10 As System.Windows.Forms.Label
    Public WithEvents L3_Genau10 As System.Windows.Forms.Label
    Public WithEvents L3_DP10 As System.Windows.Forms.Label
    Public WithEvents L3_DF10 As System.Windows.Forms.Label
    Public WithEvents L3_Modell As System.Windows.Forms.Label
    Public WithEvents GB2 As System.Windows.Forms.GroupBox
    Public WithEvents L2_RE100 As System.Windows.Forms.Label
    Public WithEvents L2_V100 As System.Windows.Forms.Label
    Public WithEvents L2_Genau100 As System.Windows.Forms.Label
    Public WithEvents L2_DP100 As System.Windows.Forms.Label
    Public WithEvents L2_DF100 As System.Windows.Forms.Label
    Public WithEvents L2_RE10 As System.Windows.Forms.Label
    Public WithEvents L2_V10 As System.Windows.Forms.Label
    Public WithEvents L2_Genau10 As System.Windows.Forms.Label
    Public WithEvents L2_DP10 As System.Windows.Forms.Label
    Public WithEvents L2_DF10 As System.Windows.Forms.Label
    Public WithEvents L2_Modell As System.Windows.Forms.Label
    ''' <summary>
    ''' In the L1_ set, L1_DP100 is declared and constructed first, not RE100 as in the other sets.
    ''' Declaration and construction order have no effect on layout, so the four sets still line up
    ''' by suffix.
    ''' </summary>
    Public WithEvents GB1 As System.Windows.Forms.GroupBox
    Public WithEvents L1_DP100 As System.Windows.Forms.Label
    Public WithEvents L1_RE100 As System.Windows.Forms.Label
    Public WithEvents L1_V100 As System.Windows.Forms.Label
    Public WithEvents L1_Genau100 As System.Windows.Forms.Label
    Public WithEvents L1_DF100 As System.Windows.Forms.Label
    Public WithEvents L1_RE10 As System.Windows.Forms.Label
    Public WithEvents L1_V10 As System.Windows.Forms.Label
    Public WithEvents L1_Genau10 As System.Windows.Forms.Label
    Public WithEvents L1_DP10 As System.Windows.Forms.Label
    Public WithEvents L1_DF10 As System.Windows.Forms.Label
    Public WithEvents L1_Modell As System.Windows.Forms.Label
    Public WithEvents CB_ströhmungsgeschw As System.Windows.Forms.ComboBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents CB_genauigkeit As System.Windows.Forms.ComboBox
    Public WithEvents CB_Druckverl As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The pages of Tab_Ausgabe_RM are constructed in the order TAB_RM1, Tab_RM3, Tab_RM2, Tab_RM4.
    ''' Their order as tabs is set by the order in which they are added to Tab_Ausgabe_RM.Controls,
    ''' not by their numbers.
    ''' </summary>
    Public WithEvents Tab_RM3 As System.Windows.Forms.TabPage
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button4 As System.Windows.Forms.Button
    ''' <summary>
    ''' This is the only ChartDirector type on the form. Like the other controls, it is created
    ''' before the containers are laid out, and it takes its settings from the resources.
    ''' </summary>
    Public WithEvents WinChartViewer1 As ChartDirector.WinChartViewer
    Public WithEvents Tab_RM2 As System.Windows.Forms.TabPage
    Public WithEvents Button6 As System.Windows.Forms.Button
    Public WithEvents BZurück_2 As System.Windows.Forms.Button
    Public WithEvents B_Graph1 As System.Windows.Forms.Button
    ''' <summary>
    ''' The labels from L106 down to L11 come in groups of six per tens value, from x1 to x6,
    ''' declared from the highest group down. The lowest group is written L06 and L05, but L_04 to
    ''' L_01 with an underscore, so no single formula such as "L" &amp; n produces all of these
    ''' names.
    ''' </summary>
    Public WithEvents L106 As System.Windows.Forms.Label
    Public WithEvents L105 As System.Windows.Forms.Label
    Public WithEvents L104 As System.Windows.Forms.Label
    Public WithEvents L103 As System.Windows.Forms.Label
    Public WithEvents L102 As System.Windows.Forms.Label
    Public WithEvents L101 As System.Windows.Forms.Label
    Public WithEvents L96 As System.Windows.Forms.Label
    Public WithEvents L95 As System.Windows.Forms.Label
    Public WithEvents L94 As System.Windows.Forms.Label
    Public WithEvents L93 As System.Windows.Forms.Label
    Public WithEvents L92 As System.Windows.Forms.Label
    Public WithEvents L91 As System.Windows.Forms.Label
    Public WithEvents L86 As System.Windows.Forms.Label
    Public WithEvents L85 As System.Windows.Forms.Label
    Public WithEvents L84 As System.Windows.Forms.Label
    Public WithEvents L83 As System.Windows.Forms.Label
    Public WithEvents L82 As System.Windows.Forms.Label
    Public WithEvents L81 As System.Windows.Forms.Label
    Public WithEvents L76 As System.Windows.Forms.Label
    Public WithEvents L75 As System.Windows.Forms.Label
    Public WithEvents L74 As System.Windows.Forms.Label
    Public WithEvents L73 As System.Windows.Forms.Label
    Public WithEvents L72 As System.Windows.Forms.Label
    Public WithEvents L71 As System.Windows.Forms.Label
    Public WithEvents L66 As System.Windows.Forms.Label
    Public WithEvents L65 As System.Windows.Forms.Label
    Public WithEvents L64 As System.Windows.Forms.Label
    Public WithEvents L63 As System.Windows.Forms.Label
    Public WithEvents L62 As System.Windows.Forms.Label
    Public WithEvents L61 As System.Windows.Forms.Label
    Public WithEvents L56 As System.Windows.Forms.Label
    Public WithEvents L55 As System.Windows.Forms.Label
    Public WithEvents L54 As System.Windows.Forms.Label
    Public WithEvents L53 As System.Windows.Forms.Label
    Public WithEvents L52 As System.Windows.Forms.Label
    Public WithEvents L51 As System.Windows.Forms.Label
    Public WithEvents L46 As System.Windows.Forms.Label
    Public WithEvents L45 As System.Windows.Forms.Label
    Public WithEvents L44 As System.Windows.Forms.Label
    Public WithEvents L43 As System.Windows.Forms.Label
    Public WithEvents L42 As System.Windows.Forms.Label
    Public WithEvents L41 As System.Windows.Forms.Label
    Public WithEvents L36 As System.Windows.Forms.Label
    Public WithEvents L35 As System.Windows.Forms.Label
    Public WithEvents L34 As System.Windows.Forms.Label
    Public WithEvents L33 As System.Windows.Forms.Label
    Public WithEvents L32 As System.Windows.Forms.Label
    Public WithEvents L31 As System.Windows.Forms.Label
    Public WithEvents L26 As System.Windows.Forms.Label
    Public WithEvents L25 As System.Windows.Forms.Label
    Public WithEvents L24 As System.Windows.Forms.Label
    Public WithEvents L23 As System.Windows.Forms.Label
    Public WithEvents L22 As System.Windows.Forms.Label
    Public WithEvents L21 As System.Windows.Forms.Label
    Public WithEvents L16 As System.Windows.Forms.Label
    Public WithEvents L15 As System.Windows.Forms.Label
    Public WithEvents L14 As System.Windows.Forms.Label
    Public WithEvents L13 As System.Windows.Forms.Label
    Public WithEvents L12 As System.Windows.Forms.Label
    Public WithEvents L11 As System.Windows.Forms.Label
    Public WithEvents L06 As System.Windows.Forms.Label
    Public WithEvents L05 As System.Windows.Forms.Label
    Public WithEvents L_04 As System.Windows.Forms.Label
    Public WithEvents L_03 As System.Windows.Forms.Label
    Public WithEvents L_02 As System.Windows.Forms.Label
    Public WithEvents L_01 As System.Windows.Forms.Label
    ''' <summary>
    ''' The UE_ labels declared in this list are UE_6, UE_5, UE_4, UE_3 and UE_1. A loop over 1 to 6
    ''' that looks these names up finds no field here for 2.
    ''' </summary>
    Public WithEvents UE_6 As System.Windows.Forms.Label
    Public WithEvents UE_5 As System.Windows.Forms.Label
    Public WithEvents UE_4 As System.Windows.Forms.Label
    Public WithEvents UE_3 As System.Windows.Forms.Label
    Public WithEvents UE_1 As System.Windows.Forms.Label
    Public WithEvents Tab_RM4 As System.Windows.Forms.TabPage
    Public WithEvents Button9 As System.Windows.Forms.Button
    Public WithEvents DR2_Bemerkung As System.Windows.Forms.TextBox
    Public WithEvents DR2_Tag As System.Windows.Forms.TextBox
    Public WithEvents DR2_Kunde As System.Windows.Forms.TextBox
    Public WithEvents DR2_Excel As System.Windows.Forms.Button
    Public WithEvents Button8 As System.Windows.Forms.Button
    Public WithEvents Button7 As System.Windows.Forms.Button
    Public WithEvents DR2_Merker As System.Windows.Forms.Button
    ''' <summary>
    ''' Written DR_2_vor with an extra underscore, unlike the DR2_ controls around it. A name lookup
    ''' by the DR2_ prefix does not match it.
    ''' </summary>
    Public WithEvents DR_2_vor As System.Windows.Forms.Button
    Public WithEvents DR2_Print As System.Windows.Forms.Button
    Public WithEvents DR_L3 As System.Windows.Forms.Label
    Public WithEvents DR_L2 As System.Windows.Forms.Label
    Public WithEvents DR_L1 As System.Windows.Forms.Label
    Public WithEvents Info_box As System.Windows.Forms.GroupBox
    Public WithEvents Info_l0 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents INFO_L3 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents INFO_L5 As System.Windows.Forms.Label
    Public WithEvents INFO_L4 As System.Windows.Forms.Label
    Public WithEvents INFO_L2 As System.Windows.Forms.Label
    Public WithEvents INFO_L1 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents info3 As System.Windows.Forms.GroupBox
    Public WithEvents B_Uebernehmen As System.Windows.Forms.Button
    ''' <summary>
    ''' It is put into BeginInit through ISupportInitialize before its properties are set, in the
    ''' same way as the status bar panels.
    ''' </summary>
    Public WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Public WithEvents info4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' LI_0 to LI_11 and L_1 to L_11 are declared out of numeric order: 11 and 10 first, then 9
    ''' down to 1, with LI_0 last. L_1 and L_01 are separate fields, so numbered name lookups must
    ''' use the exact form.
    ''' </summary>
    Public WithEvents LI_11 As System.Windows.Forms.Label
    Public WithEvents L_11 As System.Windows.Forms.Label
    Public WithEvents LI_10 As System.Windows.Forms.Label
    Public WithEvents L_10 As System.Windows.Forms.Label
    Public WithEvents B_ende As System.Windows.Forms.Button
    Public WithEvents LI_9 As System.Windows.Forms.Label
    Public WithEvents LI_8 As System.Windows.Forms.Label
    Public WithEvents LI_7 As System.Windows.Forms.Label
    Public WithEvents LI_6 As System.Windows.Forms.Label
    Public WithEvents LI_5 As System.Windows.Forms.Label
    Public WithEvents LI_4 As System.Windows.Forms.Label
    Public WithEvents LI_3 As System.Windows.Forms.Label
    Public WithEvents LI_2 As System.Windows.Forms.Label
    Public WithEvents LI_1 As System.Windows.Forms.Label
    Public WithEvents L_9 As System.Windows.Forms.Label
    Public WithEvents L_8 As System.Windows.Forms.Label
    Public WithEvents L_7 As System.Windows.Forms.Label
    Public WithEvents L_6 As System.Windows.Forms.Label
    Public WithEvents L_5 As System.Windows.Forms.Label
    Public WithEvents L_4 As System.Windows.Forms.Label
    Public WithEvents L_3 As System.Windows.Forms.Label
    Public WithEvents L_2 As System.Windows.Forms.Label
    Public WithEvents L_1 As System.Windows.Forms.Label
    Public WithEvents LI_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' A VB identifier may start with an underscore as long as at least one more character follows,
    ''' so _Laden is a normal field name.
    ''' </summary>
    Public WithEvents _Laden As System.Windows.Forms.Label
    Public WithEvents CB_Laden As System.Windows.Forms.ComboBox
    Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Canias, Work, Bestell_Verwaltung and KomnummerTab have their layout suspended along with the
    ''' other containers at the start of InitializeComponent.
    ''' </summary>
    Public WithEvents Canias As System.Windows.Forms.TabControl
    Public WithEvents Work As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A RichTextBox. canias_Info below is a second one, and Info_canias is a Button, so these
    ''' three names differ only in word order, case and suffix and are easy to confuse.
    ''' </summary>
    Public WithEvents Canias_info2 As System.Windows.Forms.RichTextBox
    Public WithEvents Info_canias As System.Windows.Forms.Button
    Public WithEvents ImageCanias As System.Windows.Forms.ImageList
    Public WithEvents Anzeige_Canias As System.Windows.Forms.Button
    Public WithEvents Button14 As System.Windows.Forms.Button
    Public WithEvents canias_Info As System.Windows.Forms.RichTextBox
    Public WithEvents Canias_stop As System.Windows.Forms.Button
    Public WithEvents Canias_start As System.Windows.Forms.Button
    Public WithEvents Bestell_Verwaltung As System.Windows.Forms.TabControl
    Public WithEvents KomnummerTab As System.Windows.Forms.TabPage
    Public WithEvents Button17 As System.Windows.Forms.Button
    Public WithEvents Button15 As System.Windows.Forms.Button
    Public WithEvents L_komNr As System.Windows.Forms.Label
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents CB_KundenNr As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A second PrintDocument. Each PrintDocument raises its own BeginPrint, PrintPage and EndPrint
    ''' events, with PrintPage repeated while e.HasMorePages is True, so handlers for this document
    ''' are separate from those for PrintDocument1.
    ''' </summary>
    Public WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread. Its handler may touch the form's
    ''' controls directly, but a long-running handler blocks the form until it returns.
    ''' </summary>
    Public WithEvents Timer_Canias As System.Windows.Forms.Timer
    ''' <summary>
    ''' A Windows Forms Timer does not tick until Enabled is set to True or its Start method is
    ''' called, and its Interval is measured in milliseconds. A Tick cannot start until the UI
    ''' thread is free, so ticks can come later than the Interval.
    ''' </summary>
    Public WithEvents SAP_startverzögerung As System.Windows.Forms.Timer
    ''' <summary>
    ''' Created with the components container, which ties its lifetime to the same container as the
    ''' timers and image lists.
    ''' </summary>
    Public WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    ''' <summary>
    ''' A NotifyIcon stays hidden until its Visible is True, and it needs an Icon to show anything.
    ''' notifyMenu, followed in construction by MenuItem18, MenuItem20 and MenuItem23, is a
    ''' ContextMenu, which is the menu type that NotifyIcon.ContextMenu accepts.
    ''' </summary>
    Public WithEvents notifyMenu As System.Windows.Forms.ContextMenu
    Public WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Public WithEvents MenuItem23 As System.Windows.Forms.MenuItem

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
        Me.Banner = New System.Windows.Forms.PictureBox
        Me.Model_Menu = New System.Windows.Forms.ContextMenu
        Me.M1 = New System.Windows.Forms.MenuItem
        Me.M2 = New System.Windows.Forms.MenuItem
        Me.M3 = New System.Windows.Forms.MenuItem
        Me.M4 = New System.Windows.Forms.MenuItem
        Me.M5 = New System.Windows.Forms.MenuItem
        Me.M6 = New System.Windows.Forms.MenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.on_scale = New System.Windows.Forms.CheckBox
        Me.TXT_Medium_GAS = New System.Windows.Forms.TextBox
        Me.CB_Bezug_gas_rel = New System.Windows.Forms.ComboBox
        Me.LB_Dichte_gas_rel_EINH = New System.Windows.Forms.Label
        Me.IB_Dichte_rel_gas = New System.Windows.Forms.TextBox
        Me.Zubehör_Menu = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.LB_Dichte_gas_rel = New System.Windows.Forms.Label
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.T_Zustand = New System.Windows.Forms.Label
        Me.CB1 = New System.Windows.Forms.CheckBox
        Me.LB_Dichte_gas_IN_EINH = New System.Windows.Forms.Label
        Me.Bild_gas = New System.Windows.Forms.PictureBox
        Me.LB_Bezug_gas = New System.Windows.Forms.Label
        Me.Bezug_nr_gas = New System.Windows.Forms.TextBox
        Me.Prüfbutton_gas = New System.Windows.Forms.Button
        Me.LB_Dichte_gas_IN = New System.Windows.Forms.Label
        Me.IB_Dichte_IN_gas = New System.Windows.Forms.TextBox
        Me.LB_Qmax_gas = New System.Windows.Forms.Label
        Me.CB_Bezug_gas = New System.Windows.Forms.ComboBox
        Me.LB_Dichte_gas = New System.Windows.Forms.Label
        Me.LB_Viskositaet_Gas = New System.Windows.Forms.Label
        Me.LB_Druck_Gas = New System.Windows.Forms.Label
        Me.LB_Temp_gas = New System.Windows.Forms.Label
        Me.LB_Formel_Gas = New System.Windows.Forms.Label
        Me.LB_Messstoff_gas = New System.Windows.Forms.Label
        Me.CB_DF_Einheit_gas = New System.Windows.Forms.ComboBox
        Me.IB_Qmax_gas = New System.Windows.Forms.TextBox
        Me.CB_Ueberdruck_gas = New System.Windows.Forms.ComboBox
        Me.CB_Dichte_gas = New System.Windows.Forms.ComboBox
        Me.IB_Dichte_gas = New System.Windows.Forms.TextBox
        Me.CB_Viskosität_gas = New System.Windows.Forms.ComboBox
        Me.IB_Viskosität_gas = New System.Windows.Forms.TextBox
        Me.CB_druck_gas = New System.Windows.Forms.ComboBox
        Me.CB_Temp_gas = New System.Windows.Forms.ComboBox
        Me.CB_Formel_gas = New System.Windows.Forms.ComboBox
        Me.IB_Druck_gas = New System.Windows.Forms.TextBox
        Me.CB_Medium_gas = New System.Windows.Forms.ComboBox
        Me.IB_Temp_gas = New System.Windows.Forms.TextBox
        Me.Bezug_Nr_ID_gas = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TXT_MEDIUM_FL = New System.Windows.Forms.TextBox
        Me.LB_Bezug_fl = New System.Windows.Forms.Label
        Me.Bezug_nr_ID_fl = New System.Windows.Forms.TextBox
        Me.Bild_fl = New System.Windows.Forms.PictureBox
        Me.prüfbutton_fl = New System.Windows.Forms.Button
        Me.LB_Qmax_fl = New System.Windows.Forms.Label
        Me.CB_Bezug_fl = New System.Windows.Forms.ComboBox
        Me.LB_Dichte_fl = New System.Windows.Forms.Label
        Me.LB_Viskosität_fl = New System.Windows.Forms.Label
        Me.LB_Druck_fl = New System.Windows.Forms.Label
        Me.LB_Temperatur_FL = New System.Windows.Forms.Label
        Me.LB_Formel_FL = New System.Windows.Forms.Label
        Me.LB_Messtoff_fl = New System.Windows.Forms.Label
        Me.CB_DF_Einheit_fl = New System.Windows.Forms.ComboBox
        Me.IB_Qmax_fl = New System.Windows.Forms.TextBox
        Me.CB_Ueberdruck_fl = New System.Windows.Forms.ComboBox
        Me.CB_Dichte_fl = New System.Windows.Forms.ComboBox
        Me.IB_Dichte_fl = New System.Windows.Forms.TextBox
        Me.CB_Viskosität_fl = New System.Windows.Forms.ComboBox
        Me.IB_Viskosität_fl = New System.Windows.Forms.TextBox
        Me.CB_druck_fl = New System.Windows.Forms.ComboBox
        Me.CB_Temp_fl = New System.Windows.Forms.ComboBox
        Me.CB_Formel_fl = New System.Windows.Forms.ComboBox
        Me.IB_Druck_fl = New System.Windows.Forms.TextBox
        Me.CB_Medium_fl = New System.Windows.Forms.ComboBox
        Me.IB_Temp_fl = New System.Windows.Forms.TextBox
        Me.IDM_Nr_fl = New System.Windows.Forms.TextBox
        Me.Bezug_nr_fl = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ToolBar2 = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton
        Me.TabAusgabe = New System.Windows.Forms.TabControl
        Me.TAB1 = New System.Windows.Forms.TabPage
        Me.CB_Grenzwert = New System.Windows.Forms.CheckBox
        Me.BT_Berechnen = New System.Windows.Forms.Button
        Me.CB_Werkstoff = New System.Windows.Forms.ComboBox
        Me.LB_SWKWerkstoff = New System.Windows.Forms.Label
        Me.CB_Messrohrtyp = New System.Windows.Forms.ComboBox
        Me.LB_Messrohrtyp = New System.Windows.Forms.Label
        Me.Tab2 = New System.Windows.Forms.TabPage
        Me.BOX_Optionen = New System.Windows.Forms.GroupBox
        Me.CB_Opt_Regler = New System.Windows.Forms.ComboBox
        Me.CB_Regler = New System.Windows.Forms.CheckBox
        Me.Auswahl_alle = New System.Windows.Forms.Button
        Me.BT_Modell_Code = New System.Windows.Forms.Button
        Me.LIST_Auswahl = New System.Windows.Forms.ListView
        Me.Image_Auswahl = New System.Windows.Forms.ImageList(Me.components)
        Me.Tab3 = New System.Windows.Forms.TabPage
        Me.B_Merker_ModelCode = New System.Windows.Forms.Button
        Me.Textclip = New System.Windows.Forms.TextBox
        Me.GB_Kunden = New System.Windows.Forms.GroupBox
        Me.T_Zeichnung2 = New System.Windows.Forms.TextBox
        Me.T_Zeichnung1 = New System.Windows.Forms.TextBox
        Me.L_Zeichnungsnummer = New System.Windows.Forms.Label
        Me.AWL_Skalenausf = New System.Windows.Forms.Label
        Me.AW_Skalenausf = New System.Windows.Forms.ComboBox
        Me.AWL_Armatur = New System.Windows.Forms.Label
        Me.AW_Armatur = New System.Windows.Forms.ComboBox
        Me.AWL_Anschluss = New System.Windows.Forms.Label
        Me.AW_Anschluss = New System.Windows.Forms.ComboBox
        Me.Fehler_Icon = New System.Windows.Forms.PictureBox
        Me.AW_Geräteausf = New System.Windows.Forms.ComboBox
        Me.AWL_Geräteausf = New System.Windows.Forms.Label
        Me.ID_Prozess = New System.Windows.Forms.TextBox
        Me.B_Weiter = New System.Windows.Forms.Button
        Me.L_Gerätedaten = New System.Windows.Forms.Label
        Me.LB_Gerätedaten = New System.Windows.Forms.ListBox
        Me.ANZ_Modellcode = New System.Windows.Forms.Label
        Me.L_Modellcode = New System.Windows.Forms.Label
        Me.AW_HIAUS = New System.Windows.Forms.ComboBox
        Me.AW_Gehäuse = New System.Windows.Forms.ComboBox
        Me.AWL_HiAus = New System.Windows.Forms.Label
        Me.AWL_Gehäuse = New System.Windows.Forms.Label
        Me.AWL_Anzeigeteil = New System.Windows.Forms.Label
        Me.AWL_Prozessanschluss = New System.Windows.Forms.Label
        Me.AWL_Nennweite = New System.Windows.Forms.Label
        Me.AW_Anzeigeteil = New System.Windows.Forms.ComboBox
        Me.AW_Prozessanschluss = New System.Windows.Forms.ComboBox
        Me.AW_Nennweite = New System.Windows.Forms.ComboBox
        Me.AWL_Style = New System.Windows.Forms.Label
        Me.AW_STyle = New System.Windows.Forms.ComboBox
        Me.Tab4 = New System.Windows.Forms.TabPage
        Me.Ausgabe_menu = New System.Windows.Forms.ContextMenu
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.Button13 = New System.Windows.Forms.Button
        Me.k_haus = New System.Windows.Forms.GroupBox
        Me.Button16 = New System.Windows.Forms.Button
        Me.KH_MSCODE2 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.ImageDBL = New System.Windows.Forms.ImageList(Me.components)
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.KH_Bemerkung = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.KH_Suchfeld = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.KH_MSCODE1 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.KH_Serial = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.KH_ItemNr = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.KH_HartTagNr = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.KH_TAGNr = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.KH_uPos = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.KH_pos = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.KH_kom = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button12 = New System.Windows.Forms.Button
        Me.BT_save2 = New System.Windows.Forms.Button
        Me.BT_SAP = New System.Windows.Forms.Button
        Me.BT_save = New System.Windows.Forms.Button
        Me.BT_Load = New System.Windows.Forms.Button
        Me.BT_Delete = New System.Windows.Forms.Button
        Me.L_suchname = New System.Windows.Forms.Label
        Me.T_Suchname = New System.Windows.Forms.TextBox
        Me.L_DBL_20mA_Einh = New System.Windows.Forms.Label
        Me.TB_DBL_20mA = New System.Windows.Forms.TextBox
        Me.L_DBL_20mA = New System.Windows.Forms.Label
        Me.BT_Preview = New System.Windows.Forms.Button
        Me.BT_Druck = New System.Windows.Forms.Button
        Me.TB_DBL_Bemerkung = New System.Windows.Forms.TextBox
        Me.TB_DBL_Z_Nummer = New System.Windows.Forms.TextBox
        Me.TB_DBL_opt_B0B1 = New System.Windows.Forms.TextBox
        Me.TB_DBL_OPT_BG = New System.Windows.Forms.TextBox
        Me.TB_DBL_Optionen = New System.Windows.Forms.TextBox
        Me.TB_DBL_stück = New System.Windows.Forms.TextBox
        Me.tb_DBL_Pos = New System.Windows.Forms.TextBox
        Me.TB_DBL_Datenblatt = New System.Windows.Forms.TextBox
        Me.TB_DBL_Bearbeiter = New System.Windows.Forms.TextBox
        Me.L_DBL_Bemerkung = New System.Windows.Forms.Label
        Me.L_DBL_Z_Nummer = New System.Windows.Forms.Label
        Me.L_DBL_opt_B0B1 = New System.Windows.Forms.Label
        Me.L_DBL_OPT_BG = New System.Windows.Forms.Label
        Me.L_DBL_Optionen = New System.Windows.Forms.Label
        Me.L_DBL_stück = New System.Windows.Forms.Label
        Me.L_DBL_Pos = New System.Windows.Forms.Label
        Me.L_DBL_Datenblatt = New System.Windows.Forms.Label
        Me.L_DBL_Bearbeiter = New System.Windows.Forms.Label
        Me.BT_XML = New System.Windows.Forms.Button
        Me.BT_Seite = New System.Windows.Forms.Button
        Me.B_Merker = New System.Windows.Forms.Button
        Me.Image_Tabs = New System.Windows.Forms.ImageList(Me.components)
        Me.Speicher_Menu = New System.Windows.Forms.ContextMenu
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.Image_Anzeigebild = New System.Windows.Forms.ImageList(Me.components)
        Me.Start = New System.Windows.Forms.Timer(Me.components)
        Me.icon1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Status_Zeile = New System.Windows.Forms.StatusBar
        Me.screen_menu = New System.Windows.Forms.ContextMenu
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.info1 = New System.Windows.Forms.StatusBarPanel
        Me.Help = New System.Windows.Forms.StatusBarPanel
        Me.Infopanel = New System.Windows.Forms.StatusBarPanel
        Me.german = New System.Windows.Forms.StatusBarPanel
        Me.english = New System.Windows.Forms.StatusBarPanel
        Me.france = New System.Windows.Forms.StatusBarPanel
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.Rota = New System.Windows.Forms.ImageList(Me.components)
        Me.welbetor = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tab_Ausgabe_RM = New System.Windows.Forms.TabControl
        Me.TAB_RM1 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GB4 = New System.Windows.Forms.GroupBox
        Me.L4_RE100 = New System.Windows.Forms.Label
        Me.L4_V100 = New System.Windows.Forms.Label
        Me.L4_Genau100 = New System.Windows.Forms.Label
        Me.L4_DP100 = New System.Windows.Forms.Label
        Me.L4_DF100 = New System.Windows.Forms.Label
        Me.L4_RE10 = New System.Windows.Forms.Label
        Me.L4_V10 = New System.Windows.Forms.Label
        Me.L4_Genau10 = New System.Windows.Forms.Label
        Me.L4_DP10 = New System.Windows.Forms.Label
        Me.L4_DF10 = New System.Windows.Forms.Label
        Me.L4_Modell = New System.Windows.Forms.Label
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.L3_RE100 = New System.Windows.Forms.Label
        Me.L3_V100 = New System.Windows.Forms.Label
        Me.L3_Genau100 = New System.Windows.Forms.Label
        Me.L3_DP100 = New System.Windows.Forms.Label
        Me.L3_DF100 = New System.Windows.Forms.Label
        Me.L3_RE10 = New System.Windows.Forms.Label
        Me.L3_V10 = New System.Windows.Forms.Label
        Me.L3_Genau10 = New System.Windows.Forms.Label
        Me.L3_DP10 = New System.Windows.Forms.Label
        Me.L3_DF10 = New System.Windows.Forms.Label
        Me.L3_Modell = New System.Windows.Forms.Label
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.L2_RE100 = New System.Windows.Forms.Label
        Me.L2_V100 = New System.Windows.Forms.Label
        Me.L2_Genau100 = New System.Windows.Forms.Label
        Me.L2_DP100 = New System.Windows.Forms.Label
        Me.L2_DF100 = New System.Windows.Forms.Label
        Me.L2_RE10 = New System.Windows.Forms.Label
        Me.L2_V10 = New System.Windows.Forms.Label
        Me.L2_Genau10 = New System.Windows.Forms.Label
        Me.L2_DP10 = New System.Windows.Forms.Label
        Me.L2_DF10 = New System.Windows.Forms.Label
        Me.L2_Modell = New System.Windows.Forms.Label
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.L1_DP100 = New System.Windows.Forms.Label
        Me.L1_RE100 = New System.Windows.Forms.Label
        Me.L1_V100 = New System.Windows.Forms.Label
        Me.L1_Genau100 = New System.Windows.Forms.Label
        Me.L1_DF100 = New System.Windows.Forms.Label
        Me.L1_RE10 = New System.Windows.Forms.Label
        Me.L1_V10 = New System.Windows.Forms.Label
        Me.L1_Genau10 = New System.Windows.Forms.Label
        Me.L1_DP10 = New System.Windows.Forms.Label
        Me.L1_DF10 = New System.Windows.Forms.Label
        Me.L1_Modell = New System.Windows.Forms.Label
        Me.CB_ströhmungsgeschw = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.CB_genauigkeit = New System.Windows.Forms.ComboBox
        Me.CB_Druckverl = New System.Windows.Forms.ComboBox
        Me.Tab_RM3 = New System.Windows.Forms.TabPage
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.WinChartViewer1 = New ChartDirector.WinChartViewer
        Me.Tab_RM2 = New System.Windows.Forms.TabPage
        Me.Button6 = New System.Windows.Forms.Button
        Me.BZurück_2 = New System.Windows.Forms.Button
        Me.B_Graph1 = New System.Windows.Forms.Button
        Me.L106 = New System.Windows.Forms.Label
        Me.L105 = New System.Windows.Forms.Label
        Me.L104 = New System.Windows.Forms.Label
        Me.L103 = New System.Windows.Forms.Label
        Me.L102 = New System.Windows.Forms.Label
        Me.L101 = New System.Windows.Forms.Label
        Me.L96 = New System.Windows.Forms.Label
        Me.L95 = New System.Windows.Forms.Label
        Me.L94 = New System.Windows.Forms.Label
        Me.L93 = New System.Windows.Forms.Label
        Me.L92 = New System.Windows.Forms.Label
        Me.L91 = New System.Windows.Forms.Label
        Me.L86 = New System.Windows.Forms.Label
        Me.L85 = New System.Windows.Forms.Label
        Me.L84 = New System.Windows.Forms.Label
        Me.L83 = New System.Windows.Forms.Label
        Me.L82 = New System.Windows.Forms.Label
        Me.L81 = New System.Windows.Forms.Label
        Me.L76 = New System.Windows.Forms.Label
        Me.L75 = New System.Windows.Forms.Label
        Me.L74 = New System.Windows.Forms.Label
        Me.L73 = New System.Windows.Forms.Label
        Me.L72 = New System.Windows.Forms.Label
        Me.L71 = New System.Windows.Forms.Label
        Me.L66 = New System.Windows.Forms.Label
        Me.L65 = New System.Windows.Forms.Label
        Me.L64 = New System.Windows.Forms.Label
        Me.L63 = New System.Windows.Forms.Label
        Me.L62 = New System.Windows.Forms.Label
        Me.L61 = New System.Windows.Forms.Label
        Me.L56 = New System.Windows.Forms.Label
        Me.L55 = New System.Windows.Forms.Label
        Me.L54 = New System.Windows.Forms.Label
        Me.L53 = New System.Windows.Forms.Label
        Me.L52 = New System.Windows.Forms.Label
        Me.L51 = New System.Windows.Forms.Label
        Me.L46 = New System.Windows.Forms.Label
        Me.L45 = New System.Windows.Forms.Label
        Me.L44 = New System.Windows.Forms.Label
        Me.L43 = New System.Windows.Forms.Label
        Me.L42 = New System.Windows.Forms.Label
        Me.L41 = New System.Windows.Forms.Label
        Me.L36 = New System.Windows.Forms.Label
        Me.L35 = New System.Windows.Forms.Label
        Me.L34 = New System.Windows.Forms.Label
        Me.L33 = New System.Windows.Forms.Label
        Me.L32 = New System.Windows.Forms.Label
        Me.L31 = New System.Windows.Forms.Label
        Me.L26 = New System.Windows.Forms.Label
        Me.L25 = New System.Windows.Forms.Label
        Me.L24 = New System.Windows.Forms.Label
        Me.L23 = New System.Windows.Forms.Label
        Me.L22 = New System.Windows.Forms.Label
        Me.L21 = New System.Windows.Forms.Label
        Me.L16 = New System.Windows.Forms.Label
        Me.L15 = New System.Windows.Forms.Label
        Me.L14 = New System.Windows.Forms.Label
        Me.L13 = New System.Windows.Forms.Label
        Me.L12 = New System.Windows.Forms.Label
        Me.L11 = New System.Windows.Forms.Label
        Me.L06 = New System.Windows.Forms.Label
        Me.L05 = New System.Windows.Forms.Label
        Me.L_04 = New System.Windows.Forms.Label
        Me.L_03 = New System.Windows.Forms.Label
        Me.L_02 = New System.Windows.Forms.Label
        Me.L_01 = New System.Windows.Forms.Label
        Me.UE_6 = New System.Windows.Forms.Label
        Me.UE_5 = New System.Windows.Forms.Label
        Me.UE_4 = New System.Windows.Forms.Label
        Me.UE_3 = New System.Windows.Forms.Label
        Me.UE_1 = New System.Windows.Forms.Label
        Me.Tab_RM4 = New System.Windows.Forms.TabPage
        Me.Button9 = New System.Windows.Forms.Button
        Me.DR2_Bemerkung = New System.Windows.Forms.TextBox
        Me.DR2_Tag = New System.Windows.Forms.TextBox
        Me.DR2_Kunde = New System.Windows.Forms.TextBox
        Me.DR2_Excel = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.DR2_Merker = New System.Windows.Forms.Button
        Me.DR_2_vor = New System.Windows.Forms.Button
        Me.DR2_Print = New System.Windows.Forms.Button
        Me.DR_L3 = New System.Windows.Forms.Label
        Me.DR_L2 = New System.Windows.Forms.Label
        Me.DR_L1 = New System.Windows.Forms.Label
        Me.Info_box = New System.Windows.Forms.GroupBox
        Me.Info_l0 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.INFO_L3 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.INFO_L5 = New System.Windows.Forms.Label
        Me.INFO_L4 = New System.Windows.Forms.Label
        Me.INFO_L2 = New System.Windows.Forms.Label
        Me.INFO_L1 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.info3 = New System.Windows.Forms.GroupBox
        Me.B_Uebernehmen = New System.Windows.Forms.Button
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.info4 = New System.Windows.Forms.GroupBox
        Me.LI_11 = New System.Windows.Forms.Label
        Me.L_11 = New System.Windows.Forms.Label
        Me.LI_10 = New System.Windows.Forms.Label
        Me.L_10 = New System.Windows.Forms.Label
        Me.B_ende = New System.Windows.Forms.Button
        Me.LI_9 = New System.Windows.Forms.Label
        Me.LI_8 = New System.Windows.Forms.Label
        Me.LI_7 = New System.Windows.Forms.Label
        Me.LI_6 = New System.Windows.Forms.Label
        Me.LI_5 = New System.Windows.Forms.Label
        Me.LI_4 = New System.Windows.Forms.Label
        Me.LI_3 = New System.Windows.Forms.Label
        Me.LI_2 = New System.Windows.Forms.Label
        Me.LI_1 = New System.Windows.Forms.Label
        Me.L_9 = New System.Windows.Forms.Label
        Me.L_8 = New System.Windows.Forms.Label
        Me.L_7 = New System.Windows.Forms.Label
        Me.L_6 = New System.Windows.Forms.Label
        Me.L_5 = New System.Windows.Forms.Label
        Me.L_4 = New System.Windows.Forms.Label
        Me.L_3 = New System.Windows.Forms.Label
        Me.L_2 = New System.Windows.Forms.Label
        Me.L_1 = New System.Windows.Forms.Label
        Me.LI_0 = New System.Windows.Forms.Label
        Me._Laden = New System.Windows.Forms.Label
        Me.CB_Laden = New System.Windows.Forms.ComboBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Canias = New System.Windows.Forms.TabControl
        Me.Work = New System.Windows.Forms.TabPage
        Me.Canias_info2 = New System.Windows.Forms.RichTextBox
        Me.Info_canias = New System.Windows.Forms.Button
        Me.ImageCanias = New System.Windows.Forms.ImageList(Me.components)
        Me.Anzeige_Canias = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.canias_Info = New System.Windows.Forms.RichTextBox
        Me.Canias_stop = New System.Windows.Forms.Button
        Me.Canias_start = New System.Windows.Forms.Button
        Me.Bestell_Verwaltung = New System.Windows.Forms.TabControl
        Me.KomnummerTab = New System.Windows.Forms.TabPage
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.L_komNr = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.CB_KundenNr = New System.Windows.Forms.ComboBox
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer_Canias = New System.Windows.Forms.Timer(Me.components)
        Me.SAP_startverzögerung = New System.Windows.Forms.Timer(Me.components)
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.notifyMenu = New System.Windows.Forms.ContextMenu
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabAusgabe.SuspendLayout()
        Me.TAB1.SuspendLayout()
        Me.Tab2.SuspendLayout()
        Me.BOX_Optionen.SuspendLayout()
        Me.Tab3.SuspendLayout()
        Me.GB_Kunden.SuspendLayout()
        Me.Tab4.SuspendLayout()
        Me.k_haus.SuspendLayout()
        CType(Me.info1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Help, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Infopanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.german, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.english, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.france, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_Ausgabe_RM.SuspendLayout()
        Me.TAB_RM1.SuspendLayout()
        Me.GB4.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.Tab_RM3.SuspendLayout()
        Me.Tab_RM2.SuspendLayout()
        Me.Tab_RM4.SuspendLayout()
        Me.Info_box.SuspendLayout()
        Me.info3.SuspendLayout()
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.info4.SuspendLayout()
        Me.Canias.SuspendLayout()
        Me.Work.SuspendLayout()
        Me.Bestell_Verwaltung.SuspendLayout()
        Me.KomnummerTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'Banner
        '
        Me.Banner.AccessibleDescription = resources.GetString("Banner.AccessibleDescription")
        Me.Banner.AccessibleName = resources.GetString("Banner.AccessibleName")
        Me.Banner.Anchor = CType(resources.GetObject("Banner.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Banner.BackgroundImage = CType(resources.GetObject("Banner.BackgroundImage"), System.Drawing.Image)
        Me.Banner.Dock = CType(resources.GetObject("Banner.Dock"), System.Windows.Forms.DockStyle)
        Me.Banner.Enabled = CType(resources.GetObject("Banner.Enabled"), Boolean)
        Me.Banner.Font = CType(resources.GetObject("Banner.Font"), System.Drawing.Font)
        Me.Banner.Image = CType(resources.GetObject("Banner.Image"), System.Drawing.Image)
        Me.Banner.ImeMode = CType(resources.GetObject("Banner.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Banner.Location = CType(resources.GetObject("Banner.Location"), System.Drawing.Point)
        Me.Banner.Name = "Banner"
        Me.Banner.RightToLeft = CType(resources.GetObject("Banner.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.Banner.Size = CType(resources.GetObject("Banner.Size"), System.Drawing.Size)
        Me.Banner.SizeMode = CType(resources.GetObject("Banner.SizeMode"), System.Windows.Forms.PictureBoxSizeMode)
        Me.Banner.TabIndex = CType(resources.GetObject("Banner.TabIndex"), Integer)
        Me.Banner.TabStop = False
        Me.Banner.Text = resources.GetString("Banner.Text")
        Me.ToolTip1.SetToolTip(Me.Banner, resources.GetString("Banner.ToolTip"))
        Me.Banner.Visible = CType(resources.GetObject("Banner.Visible"), Boolean)
        '
        'Model_Menu
        '
        Me.Model_Menu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.M1, Me.M2, Me.M3, Me.M4, Me.M5, Me.M6})
        Me.Model_Menu.RightToLeft = CType(resources.GetObject("Model_Menu.RightToLeft"), System.Windows.Forms.RightToLeft)
        '
        'M1
        '
        Me.M1.Enabled = CType(resources.GetObject("M1.Enabled"), Boolean)
        Me.M1.Index = 0
        Me.M1.RadioCheck = True
        Me.M1.Shortcut = CType(resources.GetObject("M1.Shortcut"), System.Windows.Forms.Shortcut)
        Me.M1.ShowShortcut = CType(resources.GetObject("M1.ShowShortcut"), Boolean)
        Me.M1.Text = resources.GetString("M1.Text")
        Me.M1.Visible = CType(resources.GetObject("M1.Visible"), Boolean)
        '
        'M2
        '
        Me.M2.Enabled = CType(resources.GetObject("M2.Enabled"), Boolean)
        Me.M2.Index = 1
        Me.M2.Shortcut = CType(resources.GetObject("M2.Shortcut"), System.Windows.Forms.Shortcut)
        Me.M2.ShowShortcut = CType(resources.GetObject("M2.ShowShortcut"), Boolean)
        Me.M2.Text = resources.GetString("M2.Text")
        Me.M2.Visible = CType(resources.GetObject("M2.Visible"), Boolean)
        '
        'M3
        '
        Me.M3.Enabled = CType(resources.GetObject("M3.Enabled"), Boolean)
        Me.M3.Index = 2
        Me.M3.Shortcut = CType(resources.GetObject("M3.Shortcut"), System.Windows.Forms.Shortcut)
        Me.M3.ShowShortcut = CType(resources.GetObject("M3.ShowShortcut"), Boolean)
        Me.M3.Text = resources.GetString("M3.Text")
        Me.M3.Visible = CType(resources.GetObject("M3.Visible"), Boolean)
        '
        'M4
        '
        Me.M4.Enabled = CType(resources.GetObject("M4.Enabled"), Boolean)
        Me.M4.Index = 3
        Me.M4.Shortcut = CType(resources.GetObject("M4.Shortcut"), System.Windows.Forms.Shortcut)
        Me.M4.ShowShortcut = CType(resources.GetObject("M4.ShowShortcut"), Boolean)
        Me.M4.Text = resources.GetString("M4.Text")
        Me.M4.Visible = CType(resources.GetObject("M4.Visible"), Boolean)
        '
        'M5
        '
        Me.M5.Enabled = CType(resources.GetObject("M5.Enabled"), Boolean)
        Me.M5.Index = 4
        Me.M5.Shortcut = CType(resources.GetObject("M5.Shortcut"), System.Windows.Forms.Shortcut)
        Me.M5.ShowShortcut = CType(resources.GetObject("M5.ShowShortcut"), Boolean)
        Me.M5.Text = resources.GetString("M5.Text")
        Me.M5.Visible = CType(resources.GetObject("M5.Visible"), Boolean)
        '
        'M6
        '
        Me.M6.Enabled = CType(resources.GetObject("M6.Enabled"), Boolean)
        Me.M6.Index = 5
        Me.M6.Shortcut = CType(resources.GetObject("M6.Shortcut"), System.Windows.Forms.Shortcut)
        Me.M6.ShowShortcut = CType(resources.GetObject("M6.ShowShortcut"), Boolean)
        Me.M6.Text = resources.GetString("M6.Text")
        Me.M6.Visible = CType(resources.GetObject("M6.Visible"), Boolean)
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = CType(resources.GetObject("ImageList1.ImageSize"), System.Drawing.Size)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.RosyBrown
        '
        'TabControl1
        '
        Me.TabControl1.AccessibleDescription = resources.GetString("TabControl1.AccessibleDescription")
        Me.TabControl1.AccessibleName = resources.GetString("TabControl1.AccessibleName")
        Me.TabControl1.Alignment = CType(resources.GetObject("TabControl1.Alignment"), System.Windows.Forms.TabAlignment)
        Me.TabControl1.Anchor = CType(resources.GetObject("TabControl1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = CType(resources.GetObject("TabControl1.Appearance"), System.Windows.Forms.TabAppearance)
        Me.TabControl1.BackgroundImage = CType(resources.GetObject("TabControl1.BackgroundImage"), System.Drawing.Image)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = CType(resources.GetObject("TabControl1.Dock"), System.Windows.Forms.DockStyle)
        Me.TabControl1.Enabled = CType(resources.GetObject("TabControl1.Enabled"), Boolean)
        Me.TabControl1.Font = CType(resources.GetObject("TabControl1.Font"), System.Drawing.Font)
        Me.TabControl1.ImeMode = CType(resources.GetObject("TabControl1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabControl1.ItemSize = CType(resources.GetObject("TabControl1.ItemSize"), System.Drawing.Size)
        Me.TabControl1.Location = CType(resources.GetObject("TabControl1.Location"), System.Drawing.Point)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = CType(resources.GetObject("TabControl1.Padding"), System.Drawing.Point)
        Me.TabControl1.RightToLeft = CType(resources.GetObject("TabControl1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = CType(resources.GetObject("TabControl1.ShowToolTips"), Boolean)
        Me.TabControl1.Size = CType(resources.GetObject("TabControl1.Size"), System.Drawing.Size)
        Me.TabControl1.TabIndex = CType(resources.GetObject("TabControl1.TabIndex"), Integer)
        Me.TabControl1.Text = resources.GetString("TabControl1.Text")
        Me.ToolTip1.SetToolTip(Me.TabControl1, resources.GetString("TabControl1.ToolTip"))
        Me.TabControl1.Visible = CType(resources.GetObject("TabControl1.Visible"), Boolean)
        '
        'TabPage1
        '
        Me.TabPage1.AccessibleDescription = resources.GetString("TabPage1.AccessibleDescription")
        Me.TabPage1.AccessibleName = resources.GetString("TabPage1.AccessibleName")
        Me.TabPage1.Anchor = CType(resources.GetObject("TabPage1.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TabPage1.AutoScroll = CType(resources.GetObject("TabPage1.AutoScroll"), Boolean)
        Me.TabPage1.AutoScrollMargin = CType(resources.GetObject("TabPage1.AutoScrollMargin"), System.Drawing.Size)
        Me.TabPage1.AutoScrollMinSize = CType(resources.GetObject("TabPage1.AutoScrollMinSize"), System.Drawing.Size)
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.BackgroundImage = CType(resources.GetObject("TabPage1.BackgroundImage"), System.Drawing.Image)
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage1.Controls.Add(Me.on_scale)
        Me.TabPage1.Controls.Add(Me.TXT_Medium_GAS)
        Me.TabPage1.Controls.Add(Me.CB_Bezug_gas_rel)
        Me.TabPage1.Controls.Add(Me.LB_Dichte_gas_rel_EINH)
        Me.TabPage1.Controls.Add(Me.IB_Dichte_rel_gas)
        Me.TabPage1.Controls.Add(Me.LB_Dichte_gas_rel)
        Me.TabPage1.Controls.Add(Me.T_Zustand)
        Me.TabPage1.Controls.Add(Me.CB1)
        Me.TabPage1.Controls.Add(Me.LB_Dichte_gas_IN_EINH)
        Me.TabPage1.Controls.Add(Me.Bild_gas)
        Me.TabPage1.Controls.Add(Me.LB_Bezug_gas)
        Me.TabPage1.Controls.Add(Me.Bezug_nr_gas)
        Me.TabPage1.Controls.Add(Me.Prüfbutton_gas)
        Me.TabPage1.Controls.Add(Me.LB_Dichte_gas_IN)
        Me.TabPage1.Controls.Add(Me.IB_Dichte_IN_gas)
        Me.TabPage1.Controls.Add(Me.LB_Qmax_gas)
        Me.TabPage1.Controls.Add(Me.CB_Bezug_gas)
        Me.TabPage1.Controls.Add(Me.LB_Dichte_gas)
        Me.TabPage1.Controls.Add(Me.LB_Viskositaet_Gas)
        Me.TabPage1.Controls.Add(Me.LB_Druck_Gas)
        Me.TabPage1.Controls.Add(Me.LB_Temp_gas)
        Me.TabPage1.Controls.Add(Me.LB_Formel_Gas)
        Me.TabPage1.Controls.Add(Me.LB_Messstoff_gas)
        Me.TabPage1.Controls.Add(Me.CB_DF_Einheit_gas)
        Me.TabPage1.Controls.Add(Me.IB_Qmax_gas)
        Me.TabPage1.Controls.Add(Me.CB_Ueberdruck_gas)
        Me.TabPage1.Controls.Add(Me.CB_Dichte_gas)
        Me.TabPage1.Controls.Add(Me.IB_Dichte_gas)
        Me.TabPage1.Controls.Add(Me.CB_Viskosität_gas)
        Me.TabPage1.Controls.Add(Me.IB_Viskosität_gas)
        Me.TabPage1.Controls.Add(Me.CB_druck_gas)
        Me.TabPage1.Controls.Add(Me.CB_Temp_gas)
        Me.TabPage1.Controls.Add(Me.CB_Formel_gas)
        Me.TabPage1.Controls.Add(Me.IB_Druck_gas)
        Me.TabPage1.Controls.Add(Me.CB_Medium_gas)
        Me.TabPage1.Controls.Add(Me.IB_Temp_gas)
        Me.TabPage1.Controls.Add(Me.Bezug_Nr_ID_gas)
        Me.TabPage1.Dock = CType(resources.GetObject("TabPage1.Dock"), System.Windows.Forms.DockStyle)
        Me.TabPage1.Enabled = CType(resources.GetObject("TabPage1.Enabled"), Boolean)
        Me.TabPage1.Font = CType(resources.GetObject("TabPage1.Font"), System.Drawing.Font)
        Me.TabPage1.ImageIndex = CType(resources.GetObject("TabPage1.ImageIndex"), Integer)
        Me.TabPage1.ImeMode = CType(resources.GetObject("TabPage1.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TabPage1.Location = CType(resources.GetObject("TabPage1.Location"), System.Drawing.Point)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.RightToLeft = CType(resources.GetObject("TabPage1.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TabPage1.Size = CType(resources.GetObject("TabPage1.Size"), System.Drawing.Size)
        Me.TabPage1.TabIndex = CType(resources.GetObject("TabPage1.TabIndex"), Integer)
        Me.TabPage1.Text = resources.GetString("TabPage1.Text")
        Me.ToolTip1.SetToolTip(Me.TabPage1, resources.GetString("TabPage1.ToolTip"))
        Me.TabPage1.ToolTipText = resources.GetString("TabPage1.ToolTipText")
        Me.TabPage1.Visible = CType(resources.GetObject("TabPage1.Visible"), Boolean)
        '
        'on_scale
        '
        Me.on_scale.AccessibleDescription = resources.GetString("on_scale.AccessibleDescription")
        Me.on_scale.AccessibleName = resources.GetString("on_scale.AccessibleName")
        Me.on_scale.Anchor = CType(resources.GetObject("on_scale.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.on_scale.Appearance = CType(resources.GetObject("on_scale.Appearance"), System.Windows.Forms.Appearance)
        Me.on_scale.BackgroundImage = CType(resources.GetObject("on_scale.BackgroundImage"), System.Drawing.Image)
        Me.on_scale.CheckAlign = CType(resources.GetObject("on_scale.CheckAlign"), System.Drawing.ContentAlignment)
        Me.on_scale.Dock = CType(resources.GetObject("on_scale.Dock"), System.Windows.Forms.DockStyle)
        Me.on_scale.Enabled = CType(resources.GetObject("on_scale.Enabled"), Boolean)
        Me.on_scale.FlatStyle = CType(resources.GetObject("on_scale.FlatStyle"), System.Windows.Forms.FlatStyle)
        Me.on_scale.Font = CType(resources.GetObject("on_scale.Font"), System.Drawing.Font)
        Me.on_scale.Image = CType(resources.GetObject("on_scale.Image"), System.Drawing.Image)
        Me.on_scale.ImageAlign = CType(resources.GetObject("on_scale.ImageAlign"), System.Drawing.ContentAlignment)
        Me.on_scale.ImageIndex = CType(resources.GetObject("on_scale.ImageIndex"), Integer)
        Me.on_scale.ImeMode = CType(resources.GetObject("on_scale.ImeMode"), System.Windows.Forms.ImeMode)
        Me.on_scale.Location = CType(resources.GetObject("on_scale.Location"), System.Drawing.Point)
        Me.on_scale.Name = "on_scale"
        Me.on_scale.RightToLeft = CType(resources.GetObject("on_scale.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.on_scale.Size = CType(resources.GetObject("on_scale.Size"), System.Drawing.Size)
        Me.on_scale.TabIndex = CType(resources.GetObject("on_scale.TabIndex"), Integer)
        Me.on_scale.Text = resources.GetString("on_scale.Text")
        Me.on_scale.TextAlign = CType(resources.GetObject("on_scale.TextAlign"), System.Drawing.ContentAlignment)
        Me.ToolTip1.SetToolTip(Me.on_scale, resources.GetString("on_scale.ToolTip"))
        Me.on_scale.Visible = CType(resources.GetObject("on_scale.Visible"), Boolean)
        '
        'TXT_Medium_GAS
        '
        Me.TXT_Medium_GAS.AccessibleDescription = resources.GetString("TXT_Medium_GAS.AccessibleDescription")
        Me.TXT_Medium_GAS.AccessibleName = resources.GetString("TXT_Medium_GAS.AccessibleName")
        Me.TXT_Medium_GAS.Anchor = CType(resources.GetObject("TXT_Medium_GAS.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.TXT_Medium_GAS.AutoSize = CType(resources.GetObject("TXT_Medium_GAS.AutoSize"), Boolean)
        Me.TXT_Medium_GAS.BackgroundImage = CType(resources.GetObject("TXT_Medium_GAS.BackgroundImage"), System.Drawing.Image)
        Me.TXT_Medium_GAS.Dock = CType(resources.GetObject("TXT_Medium_GAS.Dock"), System.Windows.Forms.DockStyle)
        Me.TXT_Medium_GAS.Enabled = CType(resources.GetObject("TXT_Medium_GAS.Enabled"), Boolean)
        Me.TXT_Medium_GAS.Font = CType(resources.GetObject("TXT_Medium_GAS.Font"), System.Drawing.Font)
        Me.TXT_Medium_GAS.ImeMode = CType(resources.GetObject("TXT_Medium_GAS.ImeMode"), System.Windows.Forms.ImeMode)
        Me.TXT_Medium_GAS.Location = CType(resources.GetObject("TXT_Medium_GAS.Location"), System.Drawing.Point)
        Me.TXT_Medium_GAS.MaxLength = CType(resources.GetObject("TXT_Medium_GAS.MaxLength"), Integer)
        Me.TXT_Medium_GAS.Multiline = CType(resources.GetObject("TXT_Medium_GAS.Multiline"), Boolean)
        Me.TXT_Medium_GAS.Name = "TXT_Medium_GAS"
        Me.TXT_Medium_GAS.PasswordChar = CType(resources.GetObject("TXT_Medium_GAS.PasswordChar"), Char)
        Me.TXT_Medium_GAS.RightToLeft = CType(resources.GetObject("TXT_Medium_GAS.RightToLeft"), System.Windows.Forms.RightToLeft)
        Me.TXT_Medium_GAS.ScrollBars = CType(resources.GetObject("TXT_Medium_GAS.ScrollBars"), System.Windows.Forms.ScrollBars)
        Me.TXT_Medium_GAS.Size = CType(resources.GetObject("TXT_Medium_GAS.Size"), System.Drawing.Size)
        Me.TXT_Medium_GAS.TabIndex = CType(resources.GetObject("TXT_Medium_GAS.TabIndex"), Integer)
        Me.TXT_Medium_GAS.Text = resources.GetString("TXT_Medium_GAS.Text")
        Me.TXT_Medium_GAS.TextAlign = CType(resources.GetObject("TXT_Medium_GAS.TextAlign"), System.Windows.Forms.HorizontalAlignment)
        Me.ToolTip1.SetToolTip(Me.TXT_Medium_GAS, resources.GetString("TXT_Medium_GAS.ToolTip"))
        Me.TXT_Medium_GAS.Visible = CType(resources.GetObject("TXT_Medium_GAS.Visible"), Boolean)
        Me.TXT_Medium_GAS.WordWrap = CType(resources.GetObject("TXT_Medium_GAS.WordWrap"), Boolean)
        '
        'CB_Bezug_gas_rel
        '
        Me.CB_Bezug_gas_rel.AccessibleDescription = resources.GetString("CB_Bezug_gas_rel.AccessibleDescription")
        Me.CB_Bezug_gas_rel.AccessibleName = resources.GetString("CB_Bezug_gas_rel.AccessibleName")
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
        InitializeComponentPart9()
        InitializeComponentPart10()
        InitializeComponentPart11()
        InitializeComponentPart12()
        InitializeComponentPart13()
        InitializeComponentPart14()
        InitializeComponentPart15()
        InitializeComponentPart16()
        InitializeComponentPart17()
        InitializeComponentPart18()
        InitializeComponentPart19()
        InitializeComponentPart20()
        InitializeComponentPart21()
        InitializeComponentPart22()
        InitializeComponentPart23()
        InitializeComponentPart24()
        InitializeComponentPart25()
    End Sub

#End Region

End Class
