' Handles device selection on the main form: tab navigation, filtering of tube and float
' combinations, and reacting to a device picked in the result list. filter_Rohrkombi narrows
' Dataview_Rohrkombi one step at a time by medium, tube type, float material, limit switch,
' temperature and pressure. It then reports through the message routines whether the temperature
' or pressure step removed any candidates. When a list entry is picked, its row in the Anzeige
' table is found by description and its values are copied into the shared DRP_Eingabe and
' DRP_Berechnung objects before the model-specific calculation runs. The Tabelle_..._Anbinden
' routines refill option combo boxes from Dataset_DRP tables sorted by Anzeige_reihe.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.ComponentModel 'Für die Übertragung von Enumerationswerten in die Combobox
Imports excel = Microsoft.Office.Interop.Excel
Imports office = Microsoft.Office.Interop.Office
Imports VB_IDE = Microsoft.Vbe.Interop ' Compilertechnischen Konstanten in VBA-Editor automatisch vergeben.

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tabs are unlocked in order, and ImageIndex 1 marks a tab as not yet reachable. Selecting a
    ''' locked tab sets SelectedIndex back one step, which raises this handler again for the earlier
    ''' tab and re-locks the tabs after it. For example, choosing index 2 while Tab3 shows icon 1
    ''' jumps to index 1, and that pass sets Tab3 and Tab4 to 1.
    ''' </summary>
    Private Sub TabAusgabe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabAusgabe.SelectedIndexChanged

        Select Case TabAusgabe.SelectedIndex.ToString
            Case 0  'Daten-Tab
                Tab2.ImageIndex = 1
                Tab3.ImageIndex = 1
                Tab4.ImageIndex = 1
                info3.Visible = False ' Sicherheitshalber. Sonst liegt die info-box noch im Vordergrund
                info4.Visible = False
            Case 1 'Artikel-Tab
                If (Tab2.ImageIndex = 1) Then TabAusgabe.SelectedIndex = 0
                Tab3.ImageIndex = 1
                Tab4.ImageIndex = 1
                info3.Visible = False
                info4.Visible = False
            Case 2 'Options-Tab
                If (Tab3.ImageIndex = 1) Then TabAusgabe.SelectedIndex = 1
                Tab4.ImageIndex = 1
                info3.Visible = False
                info4.Visible = False
            Case 3
                If (Tab4.ImageIndex = 1) Then TabAusgabe.SelectedIndex = 2
        End Select

    End Sub
    ''' <summary>
    ''' Builds a DataView RowFilter string in stages and keeps the final candidate count in
    ''' DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen. The count after each stage is compared with
    ''' the count before it to detect whether temperature or pressure excluded rows.
    ''' </summary>
    Sub filter_Rohrkombi()
        Dim ua As Integer
        Dim druck1 As Double
        Dim filter_alt As String
        Dim filter As String
        Dim swk As String
        Dim i As Integer
        Dim spaltenanzahl As Integer
        Dim modell_akt_gültig As Boolean
        Dim modell_neu_gültig As Boolean

        modell_akt_gültig = False
        modell_neu_gültig = False

        'Modell in der Dataview finden:
        suche_nach_standardmodelle()

        ' Reset first, so the count stays 0 if anything below fails before the final assignment.
        DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen = 0

        ' Gas rows carry medium number 1; every other case is treated as liquid (2).
        If DRP_Eingabe.Messstoff_Gas = True Then
            filter = "Nr_MB_Messstoff =1 "
        Else
            filter = "Nr_MB_Messstoff =2 "
        End If

        If DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = True Then
            'nichts
        Else
            filter = filter + "and Nr_Messr_Typ=" + DRP_Eingabe.Auswahl_Rohr_nr.ToString + " "
        End If

        If Canias_Betrieb = False Then
            ' "?" means no float material was chosen. In that case the filter accepts every
            ' material listed in the gas or liquid selection view, joined with "or" and wrapped in
            ' parentheses so it binds as one term after the preceding "and".
            If DRP_Eingabe.Auswahl_SWK_Werkstoff_Text <> "?" Then
                filter = filter + " and  Nr_SWK_Werkst=" + DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr.ToString
            Else
                If DRP_Eingabe.Messstoff_Gas = True Then
                    swk = ""

                    For i = 0 To Dataview_Ausw_gas.Count - 1
                        If i = 0 Then
                            swk = swk + " Nr_SWK_Werkst=" + Str(Dataview_Ausw_gas(i).Row.Item("Nr_SWK_Werkstoff"))
                        Else
                            swk = swk + " or Nr_SWK_Werkst=" + Str(Dataview_Ausw_gas(i).Row.Item("Nr_SWK_Werkstoff"))
                        End If
                    Next
                    filter = filter + " and (" + swk + ")"
                Else
                    swk = ""

                    For i = 0 To Dataview_Ausw_fl.Count - 1
                        If i = 0 Then
                            swk = swk + " Nr_SWK_Werkst=" + Str(Dataview_Ausw_fl(i).Row.Item("Nr_SWK_Werkstoff"))
                        Else
                            swk = swk + " or Nr_SWK_Werkst=" + Str(Dataview_Ausw_fl(i).Row.Item("Nr_SWK_Werkstoff"))
                        End If
                    Next
                    filter = filter + " and (" + swk + ")"
                End If

            End If
        Else
            ' In Canias mode the single chosen material number is always used, even if its text is
            ' "?".
            filter = filter + " and Nr_SWK_Werkst=" + Str(DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr)
        End If

        If Canias_Betrieb = False Then
            If DRP_Eingabe.Auswahl_Grenzwert = True Then
                ' Only added when the limit switch is requested, so the clause always reads
                ' "Grenzwertschalter=True"; without the request, devices with and without the
                ' switch both remain.
                filter = filter + " and Grenzwertschalter=" + DRP_Eingabe.Auswahl_Grenzwert.ToString
            End If
        Else
            'nichts
        End If

        Dataview_Rohrkombi.RowFilter = filter
        ' The filter before the temperature and pressure stages is kept so it can be restored for
        ' special models.
        filter_alt = filter
        modell_akt_gültig = False
        modell_neu_gültig = False
        ' Candidate count before the temperature stage; despite its name it counts rows, not
        ' columns.
        spaltenanzahl = Dataview_Rohrkombi.Count

        'Filter für Temperatur:

        filter = filter + " and MR_U < " + replacep(DRP_Eingabe.Temperatur_Bezug.ToString) + " and MR_O > " + replacep(DRP_Eingabe.Temperatur_Bezug.ToString) + " and SWK_u < " + replacep(DRP_Eingabe.Temperatur_Bezug.ToString) + " and SWK_O > " + replacep(DRP_Eingabe.Temperatur_Bezug.ToString)

        ' Both the tube (MR) and float (SWK) temperature ranges must strictly contain the
        ' reference temperature, and each value is passed through replacep before it is placed in
        ' the filter text.
        Dataview_Rohrkombi.RowFilter = filter
        i = Dataview_Rohrkombi.Count()


        ' A changed count means the temperature stage removed at least one combination, which
        ' raises message 29 below.
        If i <> spaltenanzahl Then
            modell_akt_gültig = True
        Else
            modell_akt_gültig = False
        End If


        'Filter für den Druck:


        druck1 = DRP_Eingabe.Druck_Bezug - 1.013

        filter = filter + " and Maximaldruck >= " + replacep(druck1.ToString)

        Dataview_Rohrkombi.RowFilter = filter
        ua = Dataview_Rohrkombi.Count()

        ' Compared with the count after the temperature stage (held in i), so message 30 is raised
        ' only for rows lost to pressure alone.
        If ua = i Then
            modell_neu_gültig = False
        Else
            modell_neu_gültig = True
        End If

        ' For standard models, messages are rebuilt and the window is shown only if a stage
        ' removed rows. Special models get no messages and fall back to the pre-temperature
        ' filter, so their count ignores temperature and pressure.
        If DRP_Eingabe.Modell_sonder = False Then
            Meldungen_Löschen()
            If modell_akt_gültig = True Then Meldungen_Anzeigen(29, 0, 0)
            If modell_neu_gültig = True Then Meldungen_Anzeigen(30, 0, 0)

            If (modell_akt_gültig = True Or modell_neu_gültig = True) Then
                Meldungen_Fenster_aktiv()
            End If
        Else
            Dataview_Rohrkombi.RowFilter = filter_alt
        End If

        DRP_Eingabe.Anzahl_mögliche_Rohrkombinationen = Dataview_Rohrkombi.Count


    End Sub
    Private Sub CB_Bezug_fl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Bezug_fl.SelectedIndexChanged

    End Sub

    Private Sub Bezug_nr_einheit_fl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bezug_nr_ID_fl.TextChanged

    End Sub

    Private Sub Bezug_Nr_ID_gas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bezug_Nr_ID_gas.TextChanged

    End Sub

    Private Sub Zubehör_Menu_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zubehör_Menu.Popup

    End Sub


    Private Sub CB_Medium_gas_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Medium_gas.KeyPress
        ' Enter (character 13) moves focus to the matching temperature input instead of leaving
        ' the keystroke to the combo box.
        If e.KeyChar = Chr(13) Then
            IB_Temp_gas.Focus()
        End If
    End Sub
    Private Sub CB_Medium_fl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CB_Medium_fl.KeyPress
        If e.KeyChar = Chr(13) Then
            IB_Temp_fl.Focus()
        End If

    End Sub

    Private Sub BT_alle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Auswahl_alle.Click
        ' Lists every device left after the calculation in rank order, not only Reihe 0.
        Dataview_Anzeige.RowFilter = ""
        Call Aktualisiere_Auswahl()
    End Sub

    Private Sub BT_Standard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Anzeige_GridLineStyleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub LB_Formel_Gas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_Formel_Gas.Click

    End Sub

    ''' <summary>
    ''' Reacts to a pick in the result list by copying the matching Anzeige row into the calculation
    ''' objects and showing the options valid for that model. Until the row is found, any runtime
    ''' error jumps to Einde2 and ends the handler without changes.
    ''' </summary>
    Private Sub ListView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LIST_Auswahl.SelectedIndexChanged

        On Error GoTo Einde2


        ' Built as .NET's ListViewItem.ToString writes it; Mono's omits the braces.
        Auswahl_item = "ListViewItem: {" & LIST_Auswahl.FocusedItem.Text & "}"
        ' "ListViewItem: {" is 15 characters, so Mid from 16 starts at the item text, and the last
        ' character, the closing brace, is then cut off. Example: text "RAKD 10" gives "RAKD 10}"
        ' and then "RAKD 10". At most 60 characters are taken.
        DRP_Eingabe.Auswahl_Anzeigestring = Trim(Mid(Auswahl_item, 16, 60))
        DRP_Eingabe.Auswahl_Anzeigestring = Mid(DRP_Eingabe.Auswahl_Anzeigestring, 1, Len(DRP_Eingabe.Auswahl_Anzeigestring) - 1)

        Auswahl_item = Trim(Mid(Auswahl_item, 16, 60))

        ' Guards the cut so that a lone remaining character is not removed.
        If Len(Auswahl_item) > 1 Then
            Auswahl_item = Mid(Auswahl_item, 1, Len(Auswahl_item) - 1)
        End If

        ' A fresh view over Anzeige is used so the filter here does not disturb the view bound to
        ' the list. The like filter with "*" matches every description that starts with the chosen
        ' text.
        dataview_Anzeige2 = New DataView(Dataset_DRP.Tables("Anzeige"), "", "", DataViewRowState.CurrentRows)
        dataview_Anzeige2.Sort = "Beschreibung"
        dataview_Anzeige2.RowFilter = "Beschreibung like '" + Auswahl_item + "*'"
        ' Values are only taken over when exactly one row matches. From here on, an error skips to
        ' Einde, leaving the fields after the failing line unchanged, and processing then
        ' continues with the SKT_Typ check.
        If dataview_Anzeige2.Count = 1 Then
            BT_Modell_Code.Enabled = True
            On Error GoTo Einde

            DRP_Berechnung.Visko_Grenz = dataview_Anzeige2(0).Row("Visko_grenz")
            DRP_Berechnung.Druckverlust = dataview_Anzeige2(0).Row("Druckverlust")
            DRP_Eingabe.Auswahl_MR_SWK_ID = dataview_Anzeige2(0).Row("ID")
            DRP_Eingabe.Auswahl_MR_SWK_CODE = dataview_Anzeige2(0).Row("Code")
            DRP_Eingabe.Auswahl_SWK_Code = dataview_Anzeige2(0).Row("SWK_Code")
            DRP_Eingabe.Auswahl_MR_Code = dataview_Anzeige2(0).Row("Mr_Code")
            DRP_Eingabe.Auswahl_SWK_Index = dataview_Anzeige2(0).Row("SWK_INDEX")
            DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = dataview_Anzeige2(0).Row.Item("Nr_SWK_Werkst")
            DRP_Berechnung.SWK_index = dataview_Anzeige2(0).Row("SWK_INDEX")

            ' The material name is looked up by ID; zero or several matches leave the text empty.
            Dataview_Werkstoff.RowFilter = "ID=" + DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr.ToString

            If Dataview_Werkstoff.Count = 1 Then
                DRP_Eingabe.Auswahl_SWK_Werkstoff_Text = Werkstoff_bezeichnung_sprache()
            Else
                DRP_Eingabe.Auswahl_SWK_Werkstoff_Text = ""
            End If

            DRP_Berechnung.Maximaldruck = dataview_Anzeige2(0).Row("Maximaldruck")

            DRP_Berechnung.SKAW = dataview_Anzeige2(0).Row("SKAW")
            DRP_Berechnung.SKEW = dataview_Anzeige2(0).Row("SKEW")
            DRP_Berechnung.Teiler = dataview_Anzeige2(0).Row("Teiler")
            DRP_Berechnung.ABW = dataview_Anzeige2(0).Row("ABW")
            DRP_Berechnung.Kennlinienfeld_Bez = dataview_Anzeige2(0).Row("kennlinie")

            ' Regulator options are hidden by default and shown again only when the model
            ' calculation succeeds and a regulator version is possible.
            BOX_Optionen.Visible = False
            CB_Regler.Visible = False

            Select Case DRP_Eingabe.Modell
                Case "RAKD"
                    If berechnen_Nennweite_MC() = True Then
                        If DRP_Eingabe.Auswahl_Geräteausf_mit_regler_möglich = True Then
                            CB_Opt_Regler.Items.Clear()
                            If DRP_Eingabe.Messstoff_Gas = True Then
                                ' Gas allows every regulator, while liquids are limited to rows
                                ' flagged Flüssigkeit=true.
                                dataview_opt_Regler.RowFilter = ""
                            Else
                                dataview_opt_Regler.RowFilter = "Flüssigkeit=true"
                            End If
                            Dim i As Integer = 1
                            For i = 1 To dataview_opt_Regler.Count
                                ' Sprache 0, 1 and 2 pick the German, English or French column;
                                ' any other value adds no items.
                                Select Case Sprache
                                    Case 0 'D
                                        CB_Opt_Regler.Items.Add(dataview_opt_Regler(i - 1).Row("Bezeichnung_D"))
                                    Case 1 'E
                                        CB_Opt_Regler.Items.Add(dataview_opt_Regler(i - 1).Row("Bezeichnung_E"))
                                    Case 2 'F
                                        CB_Opt_Regler.Items.Add(dataview_opt_Regler(i - 1).Row("Bezeichnung_F"))
                                End Select
                            Next

                            ' Needs at least one item in the list; otherwise the error handler
                            ' takes over and jumps to Einde.
                            CB_Opt_Regler.SelectedIndex = 0

                            BOX_Optionen.Visible = True
                            CB_Regler.Visible = True

                        End If
                    End If
                Case "RAGK", "RAGL"
                    If berechnen_glasrohre() = True Then
                        If DRP_Eingabe.Auswahl_Geräteausf_mit_regler_möglich = True Then
                            CB_Opt_Regler.Items.Clear()
                            If DRP_Eingabe.Messstoff_Gas = True Then
                                dataview_opt_Regler.RowFilter = ""
                            Else
                                dataview_opt_Regler.RowFilter = "Flüssigkeit=true"
                            End If

                            Dim i As Integer = 1
                            For i = 1 To dataview_opt_Regler.Count
                                Select Case Sprache
                                    Case 0 'D
                                        CB_Opt_Regler.Items.Add(dataview_opt_Regler(i - 1).Row("Bezeichnung_D"))
                                    Case 1 'E
                                        CB_Opt_Regler.Items.Add(dataview_opt_Regler(i - 1).Row("Bezeichnung_E"))
                                    Case 2 'F
                                        CB_Opt_Regler.Items.Add(dataview_opt_Regler(i - 1).Row("Bezeichnung_F"))
                                End Select
                            Next

                            CB_Opt_Regler.SelectedIndex = 0

                            BOX_Optionen.Visible = True
                            CB_Regler.Visible = True
                        End If
                    End If
            End Select

            ' -99 marks a tube and float combination without a viscosity limit. Otherwise, a
            ' reference viscosity above the limit raises message 13 with the limit value.
            If DRP_Berechnung.Visko_Grenz <> -99 Then
                If DRP_Eingabe.Viskosität_bezug > DRP_Berechnung.Visko_Grenz Then

                    Meldungen_Löschen()
                    Meldungen_Anzeigen(13, DRP_Berechnung.Visko_Grenz, 0)
                    Meldungen_Fenster_aktiv()
                End If
            End If
Einde:
        End If

        ' This reads the first row matching the selected entry. Only SKT_Typ 3 leaves the
        ' model code button as set above. Types 1 and 2 add messages 8 and 9, any other value just
        ' clears the messages, and all of these disable the button.
        If dataview_Anzeige2(0).Row.Item("SKT_Typ") <> 3 Then
            Meldungen_Löschen()
            If dataview_Anzeige2(0).Row.Item("SKT_Typ") = 1 Then Meldungen_Anzeigen(8, 0, 0)
            If dataview_Anzeige2(0).Row.Item("SKT_Typ") = 2 Then Meldungen_Anzeigen(9, 0, 0)
            Meldungen_Fenster_aktiv()
            BT_Modell_Code.Enabled = False
        End If


Einde2:

    End Sub


    Private Sub Tab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab2.Click

    End Sub

    Private Sub LIST_Auswahl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LIST_Auswahl.GotFocus

    End Sub

    Private Sub Tab3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab3.Click

    End Sub

    Private Sub Tab3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab3.GotFocus

    End Sub

    ''' <summary>
    ''' Fills the connection combo box in Anzeige_reihe order and selects the first entry, so the
    ''' table needs at least one row.
    ''' </summary>
    Private Sub Tabelle_Glasrohr_Anschluss_Anbinden()
        Dim i As Integer
        DataView_Tab_Anschluss = New DataView(Dataset_DRP.Tables("Tab_Anschluss"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
        AW_Anschluss.Items.Clear()

        For i = 1 To DataView_Tab_Anschluss.Count
            AW_Anschluss.Items.Add(DataView_Tab_Anschluss(i - 1).Row("Bezeichnung"))
        Next

        AW_Anschluss.Refresh()
        AW_Anschluss.SelectedIndex = 0


    End Sub
    Private Sub Tabelle_Glasrohr_Armatur_Anbinden()
        Dim i As Integer

        ' For RAQN above the limit temperature, only fittings whose O_temp exceeds Grenz_temp are
        ' offered. Example: with Grenz_temp 100 and a temperature of 120, the filter is
        ' "O_temp>100". All other cases list every fitting.
        If DRP_Eingabe.Modell = "RAQN" Then
            If DRP_Eingabe.Temperatur_Bezug > DRP_Eingabe.Grenz_temp Then
                DataView_Tab_Armatur = New DataView(Dataset_DRP.Tables("Tab_Armatur"), "O_temp>" + DRP_Eingabe.Grenz_temp.ToString, "Anzeige_reihe", DataViewRowState.CurrentRows)
            Else
                DataView_Tab_Armatur = New DataView(Dataset_DRP.Tables("Tab_Armatur"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
            End If
        Else
            DataView_Tab_Armatur = New DataView(Dataset_DRP.Tables("Tab_Armatur"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
        End If
        AW_Armatur.Items.Clear()

        For i = 1 To DataView_Tab_Armatur.Count
            ' For RAQN, the first fitting in display order becomes standard_Armatur, so it depends
            ' on the temperature filter above.
            If i = 1 And DRP_Eingabe.Modell = "RAQN" Then
                standard_Armatur = DataView_Tab_Armatur(i - 1).Row("Bezeichnung")
            End If
            AW_Armatur.Items.Add(DataView_Tab_Armatur(i - 1).Row("Bezeichnung"))
        Next

        AW_Armatur.Refresh()
        ' Selection is guarded because the temperature filter can leave the list empty.
        If AW_Armatur.Items.Count > 0 Then
            AW_Armatur.SelectedIndex = 0
        End If
    End Sub
    Private Sub Tabelle_Glasrohr_Prozessanschluss_Anbinden()
        Dim i As Integer

        DataView_TAB_Prozessanschluss = New DataView(Dataset_DRP.Tables("Tab_prozessanschluss"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
        AW_Prozessanschluss.Items.Clear()
        For i = 1 To DataView_TAB_Prozessanschluss.Count
            AW_Prozessanschluss.Items.Add(DataView_TAB_Prozessanschluss(i - 1).Row("Bezeichnung"))
        Next
        AW_Prozessanschluss.Refresh()
        If DataView_TAB_Prozessanschluss.Count > 0 Then
            AW_Prozessanschluss.SelectedIndex = 0
        End If
        ' After the first entry is selected, a non-empty stored default name replaces it through
        ' the combo box text.
        If standard_Prozessanschluss <> "" Then
            AW_Prozessanschluss.Text = standard_Prozessanschluss
        End If

    End Sub
    ''' <summary>
    ''' Lists device versions in Anzeige_reihe order and selects the first one, so the table must
    ''' not be empty.
    ''' </summary>
    Private Sub Tabelle_Geräteausführung_Anbinden()
        Dim i As Integer
        DataView_Tab_Geräteausf = New DataView(Dataset_DRP.Tables("Tab_geräteausf"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
        AW_Geräteausf.Items.Clear()

        For i = 1 To DataView_Tab_Geräteausf.Count
            AW_Geräteausf.Items.Add(DataView_Tab_Geräteausf(i - 1).Row("Bezeichnung"))
        Next

        AW_Geräteausf.Refresh()
        AW_Geräteausf.SelectedIndex = 0


    End Sub
    ''' <summary>
    ''' Scale versions are listed in the language chosen by Sprache, ordered by Anzeige_reihe.
    ''' Selecting index 0 needs Sprache to be 0, 1 or 2 and the table to have rows, otherwise the
    ''' list stays empty.
    ''' </summary>
    Private Sub Tabelle_Glasrohre_Skalenausführung_Anbinden()
        Dim ua, i As Integer

        'Alte Listen löschen:
        AW_Skalenausf.Items.Clear()
        Dataview_Skalenausf = New DataView(Dataset_DRP.Tables("Skalenausf"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)

        For i = 1 To Dataview_Skalenausf.Count
            Select Case Sprache
                Case 0 'D
                    AW_Skalenausf.Items.Add(Dataview_Skalenausf(i - 1).Row.Item("Bezeichnung_D"))
                Case 1 'E
                    AW_Skalenausf.Items.Add(Dataview_Skalenausf(i - 1).Row.Item("Bezeichnung_E"))
                Case 2 'F
                    AW_Skalenausf.Items.Add(Dataview_Skalenausf(i - 1).Row.Item("Bezeichnung_F"))
            End Select
        Next
        AW_Skalenausf.SelectedIndex = 0

    End Sub


End Class
