' Handles the model-code button on Form1 by first resetting DRP_Eingabe's selection codes and
' emptying the cached selection tables, then branching on DRP_Eingabe.Modell. Each model branch
' runs its berechnen/Berechnen functions, which fill tables of Dataset_DRP. Those tables are then
' wrapped in DataViews sorted by Anzeige_reihe and copied row by row into the AW_ combo boxes. For
' RAMC, RAGM and RAKD the steps are chained: the Nennweite text yields the ID for the
' Prozessanschluss lookup, and the first Anzeigeteil row's ID drives the Gehäuse and HiAus
' lookups. Form-level state such as MC_sonder and the Merker_ fields shapes the lists and their
' preselected text. A second Select Case then places and shows or hides the controls for each
' model group, and erzeuge_LB_Anzeige runs last in every case.
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.Office.Interop
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Steuerung Modellauswahl "

    ''' <summary>
    ''' Both Select Case blocks key on the same DRP_Eingabe.Modell string, so a model that matches
    ''' no Case leaves the lists and the layout as they were; only the resets at the top and
    ''' erzeuge_LB_Anzeige at the end still run.
    ''' </summary>
    Private Sub BT_Modell_Code_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Modell_Code.Click
        ' Starts at 0 and stays 0 when Tab_Anzeigeteil has no rows; Berechnen_HiAus_MC_GM is still
        ' called afterwards, outside that Count check, so it then receives 0.
        Dim ID_Anzeigeteil As Integer
        ' One-based counter for every list-filling loop below; rows are read at j - 1 because a
        ' DataView is indexed from zero, so for 3 rows j runs 1..3 and reads rows 0..2.
        Dim j As Integer
        Tab2.Enabled = True
        '-------------------------------------------------------------------------------------------------
        DRP_Eingabe.Auswahl_Nennweite_Code = ""
        DRP_Eingabe.Auswahl_Prozessanschluss_Code = ""
        DRP_Eingabe.Auswahl_STYLE_Code = ""
        DRP_Eingabe.Auswahl_HIAUS_Code = ""
        DRP_Eingabe.Auswahl_Gehäuse_code = ""
        DRP_Eingabe.Auswahl_Anzeigeteil_Code = ""
        ' The Geräteausf code is cleared for every model, including RAKD, which shows that list
        ' again further down.
        DRP_Eingabe.Auswahl_Geräteausf_Code = ""
        '---------------------------------------------------
        AW_Geräteausf.Visible = False : AWL_Geräteausf.Visible = False
        '--------------------------------------------------------------------------------------------

        DataTable_TAB_Nennweite.Clear()
        ' Every cached selection table is emptied before branching, so a table that the chosen
        ' branch does not refill stays without rows.
        DataTable_TAB_Prozessanschluss.Clear()
        DataTable_TAB_Gehäuse.Clear()
        DataTable_TAB_HiAus.Clear()
        Datatable_Tab_Geräteausf.Clear()
        Datatable_Tab_Anschluss.Clear()
        Datatable_Tab_Armatur.Clear()
        DataTable_TAB_Anzeigeteil.Clear()
        ' The regulator flag is only read from the checkbox while it is visible; otherwise the
        ' earlier value is kept, and the RAKD branch below still acts on it.
        If CB_Regler.Visible = True Then DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler = CB_Regler.Checked
        ' The first Select Case fills the data and lists per model; the second one further down
        ' only arranges the controls.
        Select Case DRP_Eingabe.Modell

            '*******************************
            ' Glasschwebekörperdurchflussmesser
            '*******************************
            Case "QK", "QKE", "QI/QIV"
                ' The model name is trimmed and quoted inside the filter, so "QI/QIV" is matched
                ' as one literal value.
                Dataview_Modelle.RowFilter = "Modell='" & DRP_Eingabe.Modell.Trim & "'"
                ' Grenz_temp and max_druck are only taken over when exactly one model row matches;
                ' with zero or several matches the values from an earlier run remain in
                ' DRP_Eingabe.
                If Dataview_Modelle.Count = 1 Then
                    DRP_Eingabe.Grenz_temp = Dataview_Modelle(0).Row.Item("Grenz_temp")
                    DRP_Eingabe.Modell_max_druck = Dataview_Modelle(0).Row.Item("max_druck")
                End If
                ' Example: Grenz_temp 100 and Temperatur_Bezug 120 raises message 25 with the
                ' limit 100. Messages are cleared, the new one is added, and only then is the
                ' message window shown.
                If DRP_Eingabe.Temperatur_Bezug > DRP_Eingabe.Grenz_temp Then
                    'Meldungen auf Fehlerzustand initlalisieren
                    Meldungen_Löschen()
                    'Anzeige Meldung und Fenster Meldungen aufrufen
                    Meldungen_Anzeigen(25, DRP_Eingabe.Grenz_temp, 0)
                    Meldungen_Fenster_aktiv()
                End If
                '***Startzahlen setzen
                T_Zeichnung2.Text = "XXXX"
                ' The glass-meter models only get fixed start texts in the two drawing fields; no
                ' selection lists are filled for them here.
                T_Zeichnung1.Text = "811"
                ' Tab3 is unlocked for these models without any calculation.
                Tab3.ImageIndex = 0
                Tab3.Enabled = True

                '*********************************
                'Typ RA Glasausführung
                '*********************************
            Case "RAGG", "RAGH", "RAGL", "RAQN", "RAGK", "RAGR"
                ' The Nennweite list is only rebuilt when berechnen_glasrohre reports success; on
                ' failure the user gets a message and AW_Nennweite keeps its old items.
                If berechnen_glasrohre() = True Then
                    ' The sort key is given with a trailing space here, unlike the other branches.
                    DataView_TAB_Nennweite = New DataView(Dataset_DRP.Tables("Tab_Nennweite"), "", "Anzeige_reihe ", DataViewRowState.CurrentRows)
                    AW_Nennweite.Items.Clear()
                    ' Each row's Bezeichnung becomes one combo entry, in Anzeige_reihe order, so
                    ' list index and view index line up.
                    For j = 1 To DataView_TAB_Nennweite.Count
                        AW_Nennweite.Items.Add(DataView_TAB_Nennweite(j - 1).Row.Item("Bezeichnung"))
                    Next j
                    AW_Nennweite.Refresh()
                    ' Blanking Text first makes the next assignment a real change even when
                    ' standard_Nennweite equals the current text.
                    AW_Nennweite.Text = ""
                    AW_Nennweite.Text = standard_Nennweite

                    Tab3.ImageIndex = 0
                    Tab3.Enabled = True
                Else
                    MsgBox("Berechnen Modellcode nicht möglich")
                End If

                '************************
                'Typ RAMC Metallausführung
                '************************
            Case "RAMC"

                ' RAMC, RAGM and RAKD run the same chain: Nennweite, then Prozessanschluss from
                ' the Nennweite ID, then Anzeigeteil, then Gehäuse and HiAus from the first
                ' Anzeigeteil ID. Each step reads the combo text set by the step before, so the
                ' order cannot be swapped.
                If berechnen_Nennweite_MC() = True Then
                    ' When MC_sonder is set, the next filter narrows this view to the one row
                    ' whose ID is 64.
                    DataView_TAB_Nennweite = New DataView(Dataset_DRP.Tables("Tab_Nennweite"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                    '------------------------------------------------------------------------------------------------------------------------------------
                    '--- Sonderbehandlung Metall 
                    '------------------------------------------------------------------------------------------------------------------------------------
                    If MC_sonder = True Then DataView_TAB_Nennweite.RowFilter = "ID=" & 64
                    '------------------------------------------------------------------------------------------------------------------------------------
                    If DataView_TAB_Nennweite.Count > 0 Then
                        ' The combo is only rebuilt when the view has rows; with an empty view the
                        ' old items and text stay and are used for the ID lookup below.
                        AW_Nennweite.Items.Clear()
                        For j = 1 To DataView_TAB_Nennweite.Count
                            AW_Nennweite.Items.Add(DataView_TAB_Nennweite(j - 1).Row.Item("Bezeichnung"))
                        Next j
                        AW_Nennweite.Refresh()
                        AW_Nennweite.Text = ""
                        AW_Nennweite.Text = Merker_nennweite
                        ' Under MC_sonder the single remaining row is selected, so it wins over
                        ' Merker_nennweite. With no rows, or with more than one, the Merker text
                        ' stands.
                        If MC_sonder = True And DataView_TAB_Nennweite.Count = 1 Then AW_Nennweite.SelectedIndex = 0
                    End If
                    ' The ID is looked up from the text now showing in the combo, so it reflects
                    ' the MC_sonder choice or the Merker value set just above.
                    DRP_Eingabe.Auswahl_Nennweite_ID = suche_nennweite_ID(AW_Nennweite.Text)
                    ' The Prozessanschluss rows depend on both the MR_SWK ID and the Nennweite ID
                    ' just found; on failure the list keeps its previous items.
                    If berechnung_Prozessanschluss_MC(DRP_Eingabe.Auswahl_MR_SWK_ID, DRP_Eingabe.Auswahl_Nennweite_ID) = True Then
                        DataView_TAB_Prozessanschluss = New DataView(Dataset_DRP.Tables("Tab_prozessanschluss"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                        AW_Prozessanschluss.Items.Clear()

                        For j = 1 To DataView_TAB_Prozessanschluss.Count
                            AW_Prozessanschluss.Items.Add(DataView_TAB_Prozessanschluss(j - 1).Row.Item("Bezeichnung"))
                        Next j
                        AW_Prozessanschluss.Refresh()
                        ' An earlier Prozessanschluss text is only restored when one is stored; an
                        ' empty Merker leaves the combo text untouched.
                        If Merker_Prozessanschluss <> "" Then AW_Prozessanschluss.Text = Merker_Prozessanschluss
                    End If
                    'Anzeigeteil initialsieren
                    Berechnen_Anzeigeteil_MC_GM()
                    ' Two views of the same table are built: the first sorted by Anzeige_reihe for
                    ' display, the second left unsorted in this branch, while RAGM and RAKD sort
                    ' both.
                    DataView_TAB_Anzeigeteil = New DataView(Dataset_DRP.Tables("Tab_Anzeigeteil"), "", "Anzeige_Reihe", DataViewRowState.CurrentRows)
                    DataView_TAB_Anzeigeteil2 = New DataView(Dataset_DRP.Tables("Tab_Anzeigeteil"), "", "", DataViewRowState.CurrentRows)
                    If DataView_TAB_Anzeigeteil.Count > 0 Then
                        AW_Anzeigeteil.Items.Clear()
                        For j = 1 To DataView_TAB_Anzeigeteil.Count
                            AW_Anzeigeteil.Items.Add(DataView_TAB_Anzeigeteil(j - 1).Row.Item("Bezeichnung"))
                            ' Only the first row's ID is kept. Because index 0 is selected right
                            ' after, this ID matches the entry shown in the combo.
                            If j = 1 Then ID_Anzeigeteil = CInt(DataView_TAB_Anzeigeteil(j - 1).Row.Item("ID"))
                        Next j
                        AW_Anzeigeteil.Refresh()
                        AW_Anzeigeteil.SelectedIndex = 0
                        ' Gehäuse rows are computed for the first Anzeigeteil only, and only when
                        ' the Anzeigeteil list had at least one row.
                        If Berechnen_Gehäuse_MC_GM(ID_Anzeigeteil) = True Then
                            DataView_TAB_Gehäuse = New DataView(Dataset_DRP.Tables("Tab_gehäuse"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                            If DataView_TAB_Gehäuse.Count > 0 Then
                                AW_Gehäuse.Items.Clear()
                                For j = 1 To DataView_TAB_Gehäuse.Count
                                    AW_Gehäuse.Items.Add(DataView_TAB_Gehäuse(j - 1).Row.Item("Bezeichnung"))
                                Next j
                                AW_Gehäuse.Refresh()
                                If Merker_Gehäuse <> "" Then AW_Gehäuse.Text = Merker_Gehäuse
                            End If
                        End If
                    End If

                    '----------------------------------------------------------
                    '--- HIAUS-Material ermitteln-----
                    '----------------------------------------------------------
                    If Berechnen_HiAus_MC_GM(ID_Anzeigeteil) = True Then
                        ' Like the other lists, the HiAus combo is only rebuilt when the
                        ' calculation succeeds and returns rows.
                        DataView_TAB_HiAus = New DataView(Dataset_DRP.Tables("Tab_hiaus"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                        If DataView_TAB_HiAus.Count > 0 Then
                            AW_HIAUS.Items.Clear()
                            For j = 1 To DataView_TAB_HiAus.Count
                                AW_HIAUS.Items.Add(DataView_TAB_HiAus(j - 1).Row.Item("Bezeichnung"))
                            Next j
                            AW_HIAUS.Refresh()
                            If Merker_HiAus <> "" Then AW_HIAUS.Text = Merker_HiAus
                        End If
                    End If
                    '----------------------------------------------------------


                    Tab3.ImageIndex = 0
                    ' Tab3 is only unlocked when the Nennweite calculation succeeded.
                    Tab3.Enabled = True
                End If
                ' The model code is built even when the Nennweite calculation failed, from
                ' whatever selections are present.
                erzeuge_Modellcode()


                '************************
                'Typ RAGM Metallausführung
                '************************
            Case "RAGM"
                ' Same chain as RAMC, with two differences: under MC_sonder the first entry is
                ' selected whatever the row count, and both Anzeigeteil views are sorted.
                If berechnen_Nennweite_MC() = True Then
                    DataView_TAB_Nennweite = New DataView(Dataset_DRP.Tables("Tab_Nennweite"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                    '------------------------------------------------------------------------------------------------------------------------------------
                    '--- Sonderbehandlung Metall 
                    '------------------------------------------------------------------------------------------------------------------------------------
                    If MC_sonder = True Then DataView_TAB_Nennweite.RowFilter = "ID=" & 64
                    '------------------------------------------------------------------------------------------------------------------------------------
                    If DataView_TAB_Nennweite.Count > 0 Then
                        AW_Nennweite.Items.Clear()
                        For j = 1 To DataView_TAB_Nennweite.Count
                            AW_Nennweite.Items.Add(DataView_TAB_Nennweite(j - 1).Row.Item("Bezeichnung"))
                        Next j
                        AW_Nennweite.Refresh()
                        AW_Nennweite.Text = ""
                        AW_Nennweite.Text = Merker_nennweite
                        ' With the ID filter above, this normally picks the single ID 64 row; when
                        ' the filter leaves several rows it still picks the first.
                        If MC_sonder = True Then AW_Nennweite.SelectedIndex = 0
                    End If
                    DRP_Eingabe.Auswahl_Nennweite_ID = suche_nennweite_ID(AW_Nennweite.Text)
                    If berechnung_Prozessanschluss_MC(DRP_Eingabe.Auswahl_MR_SWK_ID, DRP_Eingabe.Auswahl_Nennweite_ID) = True Then
                        DataView_TAB_Prozessanschluss = New DataView(Dataset_DRP.Tables("Tab_prozessanschluss"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                        AW_Prozessanschluss.Items.Clear()

                        For j = 1 To DataView_TAB_Prozessanschluss.Count
                            AW_Prozessanschluss.Items.Add(DataView_TAB_Prozessanschluss(j - 1).Row.Item("Bezeichnung"))
                        Next j
                        AW_Prozessanschluss.Refresh()
                        If Merker_Prozessanschluss <> "" Then AW_Prozessanschluss.Text = Merker_Prozessanschluss
                    End If
                    'Anzeigeteil initialsieren
                    Berechnen_Anzeigeteil_MC_GM()
                    DataView_TAB_Anzeigeteil = New DataView(Dataset_DRP.Tables("Tab_Anzeigeteil"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                    DataView_TAB_Anzeigeteil2 = New DataView(Dataset_DRP.Tables("Tab_Anzeigeteil"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                    If DataView_TAB_Anzeigeteil.Count > 0 Then
                        AW_Anzeigeteil.Items.Clear()
                        For j = 1 To DataView_TAB_Anzeigeteil.Count
                            AW_Anzeigeteil.Items.Add(DataView_TAB_Anzeigeteil(j - 1).Row.Item("Bezeichnung"))
                            If j = 1 Then ID_Anzeigeteil = CInt(DataView_TAB_Anzeigeteil(j - 1).Row.Item("ID"))
                        Next j
                        AW_Anzeigeteil.Refresh()
                        AW_Anzeigeteil.SelectedIndex = 0
                        If Berechnen_Gehäuse_MC_GM(ID_Anzeigeteil) = True Then

                            DataView_TAB_Gehäuse = New DataView(Dataset_DRP.Tables("Tab_gehäuse"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                            If DataView_TAB_Gehäuse.Count > 0 Then
                                AW_Gehäuse.Items.Clear()

                                For j = 1 To DataView_TAB_Gehäuse.Count
                                    AW_Gehäuse.Items.Add(DataView_TAB_Gehäuse(j - 1).Row.Item("Bezeichnung"))
                                Next j
                                AW_Gehäuse.Refresh()
                                If Merker_Gehäuse <> "" Then AW_Gehäuse.Text = Merker_Gehäuse
                            End If
                        End If
                    End If

                    '----------------------------------------------------------
                    '--- HIAUS-Material ermitteln-----
                    '----------------------------------------------------------
                    If Berechnen_HiAus_MC_GM(ID_Anzeigeteil) = True Then
                        DataView_TAB_HiAus = New DataView(Dataset_DRP.Tables("Tab_hiaus"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                        If DataView_TAB_HiAus.Count > 0 Then
                            AW_HIAUS.Items.Clear()

                            For j = 1 To DataView_TAB_HiAus.Count
                                AW_HIAUS.Items.Add(DataView_TAB_HiAus(j - 1).Row.Item("Bezeichnung"))
                            Next j
                            AW_HIAUS.Refresh()
                            If Merker_HiAus <> "" Then AW_HIAUS.Text = Merker_HiAus
                        End If
                    End If
                    '----------------------------------------------------------


                    Tab3.ImageIndex = 0
                    Tab3.Enabled = True
                End If
                ' As with RAMC, this runs whether or not the Nennweite calculation succeeded.
                erzeuge_Modellcode()

                '************************
                'Typ RAKD Metallausführung
                '************************
            Case "RAKD"
                ' Both regulator flags are reset first, so at most one of them ends up True after
                ' the lookup below.
                DRP_Eingabe.Auswahl_Gegendruckregler = False
                DRP_Eingabe.Auswahl_Vordruckregler = False
                If DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler = True Then
                    ' The regulator ID is found from the combo's text. IDs 1 and 2 set
                    ' Vordruckregler, 3 and 4 set Gegendruckregler, and 0 shows an error. Any
                    ' other ID leaves both flags False.
                    Select Case suche_Opt_Regler_id(CB_Opt_Regler.Text)
                        Case 0
                            MsgBox("Fehler: suche_opt_Regler/Form1")
                        Case 1, 2
                            DRP_Eingabe.Auswahl_Vordruckregler = True
                        Case 3, 4
                            DRP_Eingabe.Auswahl_Gegendruckregler = True
                    End Select
                Else
                    ' Without a regulator, the option's description and code are blanked so no
                    ' earlier regulator choice remains.
                    DRP_Eingabe.Auswahl_Opt_Regler_Bezeichnungung = ""
                    DRP_Eingabe.Auswahl_Opt_Regler_Code = ""

                End If

                ' RAKD is the only metal model that shows the Geräteausf list; it is set visible
                ' again in the layout block below.
                AW_Geräteausf.Visible = True : AWL_Geräteausf.Visible = True
                If berechnen_Nennweite_MC() = True Then
                    DataView_TAB_Nennweite = New DataView(Dataset_DRP.Tables("Tab_Nennweite"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                    '------------------------------------------------------------------------------------------------------------------------------------
                    '--- Sonderbehandlung Metall 
                    '------------------------------------------------------------------------------------------------------------------------------------
                    If MC_sonder = True Then DataView_TAB_Nennweite.RowFilter = "ID=" & 64
                    '------------------------------------------------------------------------------------------------------------------------------------
                    If DataView_TAB_Nennweite.Count > 0 Then
                        AW_Nennweite.Items.Clear()
                        For j = 1 To DataView_TAB_Nennweite.Count
                            AW_Nennweite.Items.Add(DataView_TAB_Nennweite(j - 1).Row.Item("Bezeichnung"))
                        Next j
                        AW_Nennweite.Refresh()
                        AW_Nennweite.Text = ""
                        AW_Nennweite.Text = Merker_nennweite
                        ' As in RAMC, the single filtered row is only forced when exactly one row
                        ' remains.
                        If MC_sonder = True And DataView_TAB_Nennweite.Count = 1 Then AW_Nennweite.SelectedIndex = 0

                    End If
                    DRP_Eingabe.Auswahl_Nennweite_ID = suche_nennweite_ID(AW_Nennweite.Text)
                    If berechnung_Prozessanschluss_MC(DRP_Eingabe.Auswahl_MR_SWK_ID, DRP_Eingabe.Auswahl_Nennweite_ID) = True Then
                        DataView_TAB_Prozessanschluss = New DataView(Dataset_DRP.Tables("Tab_prozessanschluss"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                        AW_Prozessanschluss.Items.Clear()

                        For j = 1 To DataView_TAB_Prozessanschluss.Count
                            AW_Prozessanschluss.Items.Add(DataView_TAB_Prozessanschluss(j - 1).Row.Item("Bezeichnung"))
                        Next j
                        AW_Prozessanschluss.Refresh()
                        If Merker_Prozessanschluss <> "" Then AW_Prozessanschluss.Text = Merker_Prozessanschluss
                    End If

                    'Anzeigeteil initialsieren
                    Berechnen_Anzeigeteil_MC_GM()
                    DataView_TAB_Anzeigeteil = New DataView(Dataset_DRP.Tables("Tab_Anzeigeteil"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                    DataView_TAB_Anzeigeteil2 = New DataView(Dataset_DRP.Tables("Tab_Anzeigeteil"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                    If DataView_TAB_Anzeigeteil.Count > 0 Then
                        AW_Anzeigeteil.Items.Clear()
                        For j = 1 To DataView_TAB_Anzeigeteil.Count
                            AW_Anzeigeteil.Items.Add(DataView_TAB_Anzeigeteil(j - 1).Row.Item("Bezeichnung"))
                            If j = 1

                                ' The first Anzeigeteil ID again drives the Gehäuse and HiAus
                                ' lookups below.
                                ID_Anzeigeteil = CInt(DataView_TAB_Anzeigeteil(j - 1).Row.Item("ID"))


                            End If
                        Next j
                        AW_Anzeigeteil.Refresh()
                        AW_Anzeigeteil.SelectedIndex = 0
                        If Berechnen_Gehäuse_MC_GM(ID_Anzeigeteil) = True Then
                            '----------------------------------------------------------
                            '--- Anzeigeteil-Gehäuse ermitteln-----
                            '----------------------------------------------------------
                            DataView_TAB_Gehäuse = New DataView(Dataset_DRP.Tables("Tab_gehäuse"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                            If DataView_TAB_Gehäuse.Count > 0 Then
                                AW_Gehäuse.Items.Clear()

                                For j = 1 To DataView_TAB_Gehäuse.Count
                                    AW_Gehäuse.Items.Add(DataView_TAB_Gehäuse(j - 1).Row.Item("Bezeichnung"))
                                Next j
                                AW_Gehäuse.Refresh()
                                If Merker_Gehäuse <> "" Then AW_Gehäuse.Text = Merker_Gehäuse
                            End If
                        End If
                    End If
                    '----------------------------------------------------------
                    '--- HIAUS-Material ermitteln-----
                    '----------------------------------------------------------
                    If Berechnen_HiAus_MC_GM(ID_Anzeigeteil) = True Then
                        DataView_TAB_HiAus = New DataView(Dataset_DRP.Tables("Tab_hiaus"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                        If DataView_TAB_HiAus.Count > 0 Then
                            AW_HIAUS.Items.Clear()

                            For j = 1 To DataView_TAB_HiAus.Count
                                AW_HIAUS.Items.Add(DataView_TAB_HiAus(j - 1).Row.Item("Bezeichnung"))
                            Next j
                            AW_HIAUS.Refresh()
                            If Merker_HiAus <> "" Then AW_HIAUS.Text = Merker_HiAus
                        End If
                    End If
                    ' This extra Gehäuse calculation for RAKD runs after the generic Gehäuse and
                    ' HiAus lists are filled, and only when the Nennweite calculation succeeded.
                    berechnen_gehäuse_KD()
                    ' Example: a regulator with MAX_temp 80 and Temperatur_Bezug 90 raises message
                    ' 21 showing 80 and sets MC_sonder. The Nennweite filter has already run by
                    ' then, so the flag only narrows the list on a later pass through this
                    ' handler.
                    If DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler = True And DRP_Eingabe.Temperatur_Bezug > DRP_Eingabe.Auswahl_Opt_Regler_MAX_temp Then
                        'Meldungen auf Fehlerzustand initlalisieren
                        Meldungen_Löschen()
                        'Anzeige Meldung und Fenster Meldungen aufrufen
                        Meldungen_Anzeigen(21, DRP_Eingabe.Auswahl_Opt_Regler_MAX_temp, 0)
                        Meldungen_Fenster_aktiv()
                        MC_sonder = True
                    End If
                End If
        End Select


        ' Control placement is grouped differently from the data branches: RAGR is filled like the
        ' glass models but laid out with the QK group.
        Select Case DRP_Eingabe.Modell
            Case "RAMC", "RAGM", "RAKD"

                ' Fixed pixel positions move the remaining labels and combos into the space left
                ' by the hidden Anschluss, Armatur and Skalenausf lists.
                AWL_Geräteausf.Left = 8 : AWL_Geräteausf.Top = 52 : AW_Geräteausf.Top = 52
                AWL_Anschluss.Left = 8 : AWL_Anschluss.Top = 80
                AW_Anschluss.Left = 8 : AW_Anschluss.Top = 96
                AWL_Armatur.Top = 80 : AW_Armatur.Top = 96
                AWL_Skalenausf.Left = 248 : AWL_Skalenausf.Top = 80
                AW_Skalenausf.Left = 248 : AW_Skalenausf.Top = 96
                GB_Kunden.Visible = False
                AWL_Anzeigeteil.Visible = True : AW_Anzeigeteil.Visible = True
                AW_Gehäuse.Visible = True : AWL_Gehäuse.Visible = True
                AW_HIAUS.Visible = True : AWL_HiAus.Visible = True
                AW_Anschluss.Visible = False : AWL_Anschluss.Visible = False
                AW_Armatur.Visible = False : AWL_Armatur.Visible = False
                AW_Skalenausf.Visible = False : AWL_Skalenausf.Visible = False
                If DRP_Eingabe.Modell = "RAKD" Then
                    AW_Geräteausf.Visible = True : AWL_Geräteausf.Visible = True
                End If
                ' The button is disabled for metal models, so this handler cannot be re-run until
                ' other code enables it again; the other groups keep it enabled.
                BT_Modell_Code.Enabled = False
                Tab3.Visible = True : Tab3.Enabled = True
                ' Index 2 switches TabAusgabe to its third page.
                TabAusgabe.SelectedIndex = 2
                Tab3.ImageIndex = 0
                AW_Prozessanschluss.Visible = True

            ' The glass models show Anschluss, Armatur, Skalenausf and Geräteausf and hide the
            ' three metal-only lists.
            Case "RAGG", "RAGH", "RAQN", "RAGL", "RAGK"
                AWL_Geräteausf.Left = 8 : AWL_Geräteausf.Top = 79 : AW_Geräteausf.Top = 79
                AWL_Anschluss.Left = 8 : AWL_Anschluss.Top = 40
                AW_Anschluss.Left = 8 : AW_Anschluss.Top = 56
                AWL_Armatur.Top = 40 : AW_Armatur.Top = 56
                AWL_Skalenausf.Left = 8 : AWL_Skalenausf.Top = 102
                AW_Skalenausf.Left = 120 : AW_Skalenausf.Top = 102
                AWL_Anzeigeteil.Visible = False : AW_Anzeigeteil.Visible = False
                AW_Gehäuse.Visible = False : AWL_Gehäuse.Visible = False
                AW_HIAUS.Visible = False : AWL_HiAus.Visible = False
                AW_Anschluss.Visible = True : AWL_Anschluss.Visible = True
                AW_Armatur.Visible = True : AWL_Armatur.Visible = True
                AW_Skalenausf.Visible = True : AWL_Skalenausf.Visible = True
                AW_Geräteausf.Visible = True : AWL_Geräteausf.Visible = True
                BT_Modell_Code.Enabled = True
                Tab3.Visible = True : Tab3.Enabled = True
                TabAusgabe.SelectedIndex = 2
                Tab3.ImageIndex = 0
                GB_Kunden.Visible = False

            ' The QK group and RAGR hide the metal-only lists and Anschluss/Armatur. Only the QK
            ' group shows GB_Kunden, hides Skalenausf and blanks ANZ_Modellcode, while RAGR keeps
            ' Skalenausf visible.
            Case "RAGR", "QK", "QKE", "QI/QIV"
                AWL_Skalenausf.Left = 8 : AWL_Skalenausf.Top = 102
                AW_Skalenausf.Left = 120 : AW_Skalenausf.Top = 102
                AWL_Anzeigeteil.Visible = False : AW_Anzeigeteil.Visible = False
                AW_Gehäuse.Visible = False : AWL_Gehäuse.Visible = False
                AW_HIAUS.Visible = False : AWL_HiAus.Visible = False
                AW_Anschluss.Visible = False : AWL_Anschluss.Visible = False
                AW_Armatur.Visible = False : AWL_Armatur.Visible = False
                AW_Skalenausf.Visible = True : AWL_Skalenausf.Visible = True
                ' The Geräteausf label is already hidden by the reset at the top, and nothing in
                ' this branch sets it visible again.
                AW_Geräteausf.Visible = False
                GB_Kunden.Visible = True
                If DRP_Eingabe.Modell = "RAGR" Then
                    GB_Kunden.Visible = False
                Else
                    AWL_Geräteausf.Visible = False
                    AW_Skalenausf.Visible = False : AWL_Skalenausf.Visible = False
                    ANZ_Modellcode.Text = ""
                End If
                BT_Modell_Code.Enabled = True
                Tab3.Visible = True : Tab3.Enabled = True
                TabAusgabe.SelectedIndex = 2
                Tab3.ImageIndex = 0

        End Select
        ' This runs after both Select blocks for every model, including models that matched no
        ' Case.
        erzeuge_LB_Anzeige()
    End Sub

#End Region
End Class
