' Binds the form's unit, medium and reference combo boxes to their DataViews and shows captions
' from Bezeichnung_D, _E or _F for Sprache 0, 1 or 2. Auswahllisten_anbinden binds with Start_ok
' set, so the TextChanged handlers of the reference-number boxes do nothing until binding ends.
' After that, a new reference row changes the text of Bezug_nr_gas or Bezug_nr_fl, which refilters
' the flow-unit view by Umrechnung and calls werte_prüfen. The other handlers store typed values
' in DRP_Eingabe and choose the next input box through Kontrolle_Focus.
Option Strict Off
Option Explicit On
Imports DRP2
Imports DataSetSherlock
Imports System
Imports System.Math
Imports System.Data.SqlClient
Imports System.Convert

Imports Tools

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------
    '---- Auswahlisten aktualisieren ab 3.10.02 ----
    '--------------------------------------------------------------------------
    Private Sub Auswahllisten_Aktualisieren()

        ' Rechooses caption columns after a language change; data sources stay as
        ' Auswahllisten_anbinden bound them. A Sprache other than 0, 1 or 2 matches no Case and no
        ' If, so every DisplayMember stays as it was. The overpressure view drops rows whose
        ' caption in the chosen language is empty, so each language may list a different number of
        ' rows; German sorts by ID, the other two by Nr.
        Select Case Sprache
            Case 0
                Dataview_Ueberdruck.RowFilter = "Bezeichnung_D <>''"
                Dataview_Ueberdruck.Sort = "ID"
                CB_Ueberdruck_gas.DisplayMember = "Bezeichnung_D"
                CB_Ueberdruck_fl.DisplayMember = "Bezeichnung_D"

            Case 1
                Dataview_Ueberdruck.RowFilter = "Bezeichnung_E <>''"
                Dataview_Ueberdruck.Sort = "Nr"
                CB_Ueberdruck_gas.DisplayMember = "Bezeichnung_E"
                CB_Ueberdruck_fl.DisplayMember = "Bezeichnung_E"

            Case 2
                Dataview_Ueberdruck.RowFilter = "Bezeichnung_F <>''"
                Dataview_Ueberdruck.Sort = "Nr"
                CB_Ueberdruck_gas.DisplayMember = "Bezeichnung_F"
                CB_Ueberdruck_fl.DisplayMember = "Bezeichnung_F"

        End Select

        ' Each If is tested on its own, so for Sprache 0 to 2 exactly one line per list sets its
        ' DisplayMember.
        If Sprache = 0 Then CB_Medium_gas.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Medium_gas.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Medium_gas.DisplayMember = "Bezeichnung_F"
        If Sprache = 0 Then CB_Medium_fl.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Medium_fl.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Medium_fl.DisplayMember = "Bezeichnung_F"

        If Sprache = 0 Then CB_Bezug_gas.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Bezug_gas.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Bezug_gas.DisplayMember = "Bezeichnung_F"

        If Sprache = 0 Then CB_Bezug_gas_rel.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Bezug_gas_rel.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Bezug_gas_rel.DisplayMember = "Bezeichnung_F"

        If Sprache = 0 Then CB_Bezug_fl.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Bezug_fl.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Bezug_fl.DisplayMember = "Bezeichnung_F"

        ' Only the caption column changes here; the accuracy list gets its data source in
        ' Auswahllisten_anbinden, and only when Fenberix_incl is set.
        Select Case Sprache  'Genauigkeit
            Case 0
                CB_genauigkeit.DisplayMember = "Bezeichnung_D"
            Case 1
                CB_genauigkeit.DisplayMember = "Bezeichnung_E"
            Case 2
                CB_genauigkeit.DisplayMember = "Bezeichnung_F"
        End Select

        Dim ua As Integer
        Dim ub As Integer

    End Sub

    '--------------------------------------------------------------------------
    '---- Auswahlisten aktualisieren wasserberechnung gas  ----
    '--------------------------------------------------------------------------
    Private Sub Auswahlliste_wasser_gas()

        ' With a reference state for the measured fluid, the whole reference list is offered and
        ' its third row chosen, which needs at least three rows in Dataview_Bezug. The inlet
        ' density label, box, unit label and T_Zustand are then shown. Without that state, the
        ' Else branch keeps only rows whose Flüssigkeiten column is true, chooses the first row
        ' and hides the same four controls.
        If DRP_Eingabe.Messstoff_Bezugszustand = True Then
            Dataview_Bezug.RowFilter = ""
            CB_Bezug_gas.DataSource = Dataview_Bezug
            CB_Bezug_gas.SelectedIndex = 2
            LB_Dichte_gas_IN.Visible = True
            IB_Dichte_IN_gas.Visible = True
            LB_Dichte_gas_IN_EINH.Visible = True
            T_Zustand.Visible = True
        Else
            Dataview_Bezug.RowFilter = "Flüssigkeiten=true"
            CB_Bezug_gas.DataSource = Dataview_Bezug
            CB_Bezug_gas.SelectedIndex = 0
            LB_Dichte_gas_IN.Visible = False
            IB_Dichte_IN_gas.Visible = False
            LB_Dichte_gas_IN_EINH.Visible = False
            T_Zustand.Visible = False
        End If

    End Sub

    '--------------------------------------------------------------------------
    '---- Auswahlisten gas bzw.bezug aktualisieren bei Auswahlliste Bezug Fenberix  ----
    '--------------------------------------------------------------------------
    Private Sub Auswahlliste_anbinden_bezug()
        ' With Fenberix_Auswahl set, the view is refiltered without rebinding the data source, and
        ' when Messstoff_Bezugszustand is also set no row is selected here.
        If Fenberix_Auswahl = True Then
            ' The four density controls are shown first and hidden again in the inner Else branch.
            ' Their final visibility therefore follows Messstoff_Bezugszustand, as it does in the
            ' outer Else branch.
            Dataview_Bezug.RowFilter = "Fenberix_gas =true"
            LB_Dichte_gas_IN.Visible = True
            IB_Dichte_IN_gas.Visible = True
            LB_Dichte_gas_IN_EINH.Visible = True
            T_Zustand.Visible = True
            If DRP_Eingabe.Messstoff_Bezugszustand = True Then
                LB_Dichte_gas_IN.Visible = True
                IB_Dichte_IN_gas.Visible = True
                LB_Dichte_gas_IN_EINH.Visible = True
                T_Zustand.Visible = True
            Else
                ' The Fenberix filter is replaced by the liquids filter and the second row is
                ' chosen, which needs at least two rows.
                Dataview_Bezug.RowFilter = "Flüssigkeiten=true"
                CB_Bezug_gas.SelectedIndex = 1
                LB_Dichte_gas_IN.Visible = False
                IB_Dichte_IN_gas.Visible = False
                LB_Dichte_gas_IN_EINH.Visible = False
                T_Zustand.Visible = False
            End If
        Else
            ' These are the same steps Auswahlliste_wasser_gas takes for a reference state: the
            ' filter is cleared, the view rebound and the third row chosen.
            If DRP_Eingabe.Messstoff_Bezugszustand = True Then
                Dataview_Bezug.RowFilter = ""
                CB_Bezug_gas.DataSource = Dataview_Bezug
                CB_Bezug_gas.SelectedIndex = 2
                LB_Dichte_gas_IN.Visible = True
                IB_Dichte_IN_gas.Visible = True
                LB_Dichte_gas_IN_EINH.Visible = True
                T_Zustand.Visible = True
            Else
                ' Mono keeps a list position past the end of the filtered view and then throws on
                ' the next selection, so the first row (in both lists) is chosen before filtering.
                CB_Bezug_gas.SelectedIndex = 0
                Dataview_Bezug.RowFilter = "Flüssigkeiten=true"
                CB_Bezug_gas.DataSource = Dataview_Bezug
                CB_Bezug_gas.SelectedIndex = 0
                LB_Dichte_gas_IN.Visible = False
                IB_Dichte_IN_gas.Visible = False
                LB_Dichte_gas_IN_EINH.Visible = False
                T_Zustand.Visible = False
            End If
        End If

    End Sub

#Region "Private Auswahllisten anbinden"

    '--------------------------------------------------------------------------
    '---- Auswahllisten anbinden ----
    '--------------------------------------------------------------------------
    Private Sub Auswahllisten_anbinden()
        ' TextChanged on Bezug_nr_gas and Bezug_nr_fl is raised while the bindings below fill
        ' those boxes. Because Start_ok is true during that time, those handlers return at once.
        ' Start_ok is set back to false near the end of this method.
        Start_ok = True
        ' Both temperature lists use Dataview_Temp. With the form's default binding context they
        ' share one current position. ValueMember is the caption column, so SelectedValue gives
        ' the unit name, not a factor.
        CB_Temp_gas.DataSource = Dataview_Temp
        CB_Temp_gas.DisplayMember = "Bezeichnung"
        CB_Temp_gas.ValueMember = "Bezeichnung"
        CB_Temp_fl.DataSource = Dataview_Temp
        CB_Temp_fl.DisplayMember = "Bezeichnung"
        CB_Temp_fl.ValueMember = "Bezeichnung"

        ' For the pressure lists SelectedValue is the Faktor column of the chosen unit row, while
        ' Bezeichnung is what the user sees.
        CB_druck_gas.DataSource = Dataview_Druck
        CB_druck_gas.DisplayMember = "Bezeichnung"
        CB_druck_gas.ValueMember = "Faktor"

        CB_druck_fl.DataSource = Dataview_Druck
        CB_druck_fl.DisplayMember = "Bezeichnung"
        CB_druck_fl.ValueMember = "Faktor"

        ' Both overpressure lists use the same view, so the language filter and sort set next
        ' apply to both. The Select Case repeats the one in Auswahllisten_Aktualisieren.
        CB_Ueberdruck_gas.DataSource = Dataview_Ueberdruck
        CB_Ueberdruck_fl.DataSource = Dataview_Ueberdruck

        Select Case Sprache
            Case 0


                Dataview_Ueberdruck.RowFilter = "Bezeichnung_D <>''"
                Dataview_Ueberdruck.Sort = "ID"
                CB_Ueberdruck_gas.DisplayMember = "Bezeichnung_D"
                CB_Ueberdruck_fl.DisplayMember = "Bezeichnung_D"

            Case 1

                Dataview_Ueberdruck.RowFilter = "Bezeichnung_E <>''"
                Dataview_Ueberdruck.Sort = "Nr"
                CB_Ueberdruck_gas.DisplayMember = "Bezeichnung_E"
                CB_Ueberdruck_fl.DisplayMember = "Bezeichnung_E"
            Case 2

                Dataview_Ueberdruck.RowFilter = "Bezeichnung_F <>''"
                Dataview_Ueberdruck.Sort = "Nr"
                CB_Ueberdruck_gas.DisplayMember = "Bezeichnung_F"
                CB_Ueberdruck_fl.DisplayMember = "Bezeichnung_F"
        End Select


        ' Density and viscosity lists follow the same pattern as pressure: Bezeichnung is shown
        ' and Faktor is returned.
        CB_Dichte_gas.DataSource = Dataview_Dichte
        CB_Dichte_gas.DisplayMember = "Bezeichnung"
        CB_Dichte_gas.ValueMember = "Faktor"

        CB_Dichte_fl.DataSource = Dataview_Dichte
        CB_Dichte_fl.DisplayMember = "Bezeichnung"
        CB_Dichte_fl.ValueMember = "Faktor"

        CB_Viskosität_gas.DataSource = Dataview_Viskosität
        CB_Viskosität_gas.DisplayMember = "Bezeichnung"
        CB_Viskosität_gas.ValueMember = "Faktor"

        CB_Viskosität_fl.DataSource = Dataview_Viskosität
        CB_Viskosität_fl.DisplayMember = "Bezeichnung"
        CB_Viskosität_fl.ValueMember = "Faktor"

        ' Media are ordered by Anzeige_reihe first, then by the caption in the current language;
        ' for example, Sprache 1 gives "Anzeige_reihe,Bezeichnung_E". For a Sprache outside 0 to
        ' 2, sort_medium keeps its earlier value.
        Select Case Sprache
            Case 0
                sort_medium = "Anzeige_reihe,Bezeichnung_D"
            Case 1
                sort_medium = "Anzeige_reihe,Bezeichnung_E"
            Case 2
                sort_medium = "Anzeige_reihe,Bezeichnung_F"

        End Select

        ' Gas and liquid media come from separate views, filtered by Aggregatzustand 'G' and 'F'.
        ' Their lists therefore hold different rows and keep separate positions.
        Dataview_Medium.RowFilter = "Aggregatzustand ='G'"
        Dataview_Medium.Sort = sort_medium
        ' DisplayMember before DataSource: Mono changes the shown name for a later DisplayMember
        ' without raising TextChanged, which copies the name into TXT_Medium_GAS.
        If Sprache = 0 Then CB_Medium_gas.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Medium_gas.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Medium_gas.DisplayMember = "Bezeichnung_F"
        CB_Medium_gas.DataSource = Dataview_Medium

        ' Unlike the gas medium list, the liquid list gets its DisplayMember after its DataSource.
        Dataview_Medium_FL.RowFilter = "Aggregatzustand ='F'"
        Dataview_Medium_FL.Sort = sort_medium
        CB_Medium_fl.DataSource = Dataview_Medium_FL

        If Sprache = 0 Then CB_Medium_fl.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Medium_fl.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Medium_fl.DisplayMember = "Bezeichnung_F"

        ' IDM_Nr_fl shows the ID of the current row in Dataview_Medium_FL. Clearing first keeps a
        ' repeated call from adding a second binding to the Text property, which DataBindings.Add
        ' would reject.
        IDM_Nr_fl.DataBindings.Clear()
        IDM_Nr_fl.DataBindings.Add("Text", Dataview_Medium_FL, "ID")

        ' The formula lists use the same views as the medium lists. With the default binding
        ' context, choosing a medium moves the formula list to that row's CH_Formel, and choosing
        ' a formula moves the medium list in the same way.
        CB_Formel_gas.DataSource = Dataview_Medium
        CB_Formel_gas.DisplayMember = "CH_Formel"
        CB_Formel_gas.ValueMember = "CH_Formel"

        CB_Formel_fl.DataSource = Dataview_Medium_FL
        CB_Formel_fl.DisplayMember = "CH_Formel"
        CB_Formel_fl.ValueMember = "CH_Formel"

        ' DisplayMember before DataSource, as for CB_Medium_gas: the SelectedIndexChanged that the
        ' binding raises takes the caption of the data sheet's relative density from the text.
        If Sprache = 0 Then CB_Bezug_gas_rel.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Bezug_gas_rel.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Bezug_gas_rel.DisplayMember = "Bezeichnung_F"
        CB_Bezug_gas_rel.DataSource = Dataview_Bezug_rel

        ' With Fenberix_Auswahl set, only rows whose Fenberix_gas is true are offered. Otherwise
        ' the filter is cleared and every reference row is listed.
        If Fenberix_Auswahl = True Then
            Dataview_Bezug.RowFilter = "Fenberix_gas =true"
        Else
            Dataview_Bezug.RowFilter = ""
        End If

        CB_Bezug_gas.DataSource = Dataview_Bezug
        If Sprache = 0 Then CB_Bezug_gas.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Bezug_gas.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Bezug_gas.DisplayMember = "Bezeichnung_F"
        ' Nr_Einheit is also the column bound into Bezug_nr_gas below, and the text of that box
        ' drives the flow-unit filter.
        CB_Bezug_gas.ValueMember = "Nr_Einheit"

        ' Liquid references come from their own view, which is always filtered to rows whose
        ' Flüssigkeiten is true.
        Dataview_Bezug_FL.RowFilter = "Flüssigkeiten =true"
        CB_Bezug_fl.DataSource = Dataview_Bezug_FL
        If Sprache = 0 Then CB_Bezug_fl.DisplayMember = "Bezeichnung_D"
        If Sprache = 1 Then CB_Bezug_fl.DisplayMember = "Bezeichnung_E"
        If Sprache = 2 Then CB_Bezug_fl.DisplayMember = "Bezeichnung_F"
        CB_Bezug_fl.ValueMember = "Nr_Einheit"

        ' The flow-unit views start with the filter Umrechnung 0. Once Start_ok is false, the
        ' Bezug_nr TextChanged handlers replace it with the Nr_Einheit of the chosen reference.
        Dataview_DF.RowFilter = "Umrechnung =0"
        CB_DF_Einheit_gas.DataSource = Dataview_DF
        CB_DF_Einheit_gas.DisplayMember = "Bezeichnung"
        CB_DF_Einheit_gas.ValueMember = "Faktor"
        ' Bezug_nr_gas and Bezug_Nr_ID_gas follow Nr_Einheit and ID of the current reference row.
        ' Moving the reference selection changes their Text, and that runs
        ' Bezug_nr_gas_TextChanged.
        Bezug_nr_gas.DataBindings.Clear()
        Bezug_nr_gas.DataBindings.Add("Text", Dataview_Bezug, "Nr_Einheit")
        Bezug_Nr_ID_gas.DataBindings.Clear()
        Bezug_Nr_ID_gas.DataBindings.Add("Text", Dataview_Bezug, "ID")

        Dataview_DF_FL.RowFilter = "Umrechnung =0"
        CB_DF_Einheit_fl.DataSource = Dataview_DF_FL
        CB_DF_Einheit_fl.DisplayMember = "Bezeichnung"
        CB_DF_Einheit_fl.ValueMember = "Faktor"

        ' The liquid reference boxes are bound the same way, to Dataview_Bezug_FL, so a new liquid
        ' reference row runs Bezug_nr_fl_TextChanged.
        Bezug_nr_fl.DataBindings.Clear()
        Bezug_nr_fl.DataBindings.Add("Text", Dataview_Bezug_FL, "Nr_Einheit")
        Bezug_nr_ID_fl.DataBindings.Clear()
        Bezug_nr_ID_fl.DataBindings.Add("Text", Dataview_Bezug_FL, "ID")

        ' From here on, reference changes refilter the unit lists. The Fenberix lists below are
        ' bound only when Fenberix_incl is set.
        Start_ok = False
        ' In the Fenberix lists, pressure drop and flow velocity return Faktor, and accuracy shows
        ' the caption column of the current language.
        If Fenberix_incl = True Then
            CB_Druckverl.DataSource = Dataview_Fenberix_Druckverlust
            CB_Druckverl.DisplayMember = "Bezeichnung"
            CB_Druckverl.ValueMember = "Faktor"

            CB_ströhmungsgeschw.DataSource = Dataview_Fenberix_Ströhmungsgeschw
            CB_ströhmungsgeschw.DisplayMember = "Bezeichnung"
            CB_ströhmungsgeschw.ValueMember = "Faktor"

            CB_genauigkeit.DataSource = Dataview_Fenberix_Genauigkeit
            Select Case Sprache 'Genauigkeit
                Case 0
                    CB_genauigkeit.DisplayMember = "Bezeichnung_D"
                Case 1
                    CB_genauigkeit.DisplayMember = "Bezeichnung_E"
                Case 2
                    CB_genauigkeit.DisplayMember = "Bezeichnung_F"
            End Select

        End If

        Dim ua As Integer
        Dim ub As Integer
        Dim uc As Integer

    End Sub

#End Region

    Private Sub CB_Bezug_gas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Bezug_gas.SelectedIndexChanged
    End Sub

#Region "Bezugsnummer Einheit Umrechnungen usw"
    '----------------------------------------------------------------------------------
    'Anbindung an den Bezug auf 0,001 genau Durchflüsse
    '----------------------------------------------------------------------------------
    Private Sub Bezug_nr_gas_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bezug_nr_gas.TextChanged
        ' Nothing happens while Canias_Betrieb is set or while Start_ok is true during binding.
        ' Empty text leaves both the filter and DRP_Eingabe.Bezugs_nr unchanged.
        If Canias_Betrieb = True Then

        Else
            If Start_ok = True Then

            Else
                If Start_ok = False Then
                    Dim uss As String

                    uss = Bezug_nr_gas.Text.Trim
                    If uss = "" Then
                    Else
                        ' Val reads the leading number of the text, and CInt turns it into an
                        ' Integer; "3" gives 3, and text that starts with no digits gives 0.
                        DRP_Eingabe.Bezugs_nr = CInt(Val(uss))
                        ' A reference with Nr_Einheit 3 gives the filter "Umrechnung =3". The
                        ' Count test below runs on the view as newly filtered.
                        Dataview_DF.RowFilter = "Umrechnung =" + Trim(uss)
                        If Dataview_DF.Count > 0 Then
                            ' This step runs only when the filtered view has rows. The unit choice
                            ' goes back to the first row if another row was chosen, and then
                            ' werte_prüfen runs with gas.
                            If CB_DF_Einheit_gas.SelectedIndex > 0 Then CB_DF_Einheit_gas.SelectedIndex = 0

                            werte_prüfen(gas)
                        End If
                    End If

                End If
            End If

        End If

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    ''' <summary>
    ''' This is the liquid counterpart. It does not store Bezugs_nr and has no Count test, so
    ''' werte_prüfen(fl) runs even when no unit row matches the new filter.
    ''' </summary>
    Private Sub Bezug_nr_fl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Bezug_nr_fl.TextChanged
        If Canias_Betrieb = True Then

        Else
            If Start_ok = True Then

            Else
                If Start_ok = False Then
                    Dim uss As String
                    uss = Bezug_nr_fl.Text.Trim
                    If uss = "" Then
                    Else
                        ' For example, a liquid reference with Nr_Einheit 2 gives the filter
                        ' "Umrechnung =2" on Dataview_DF_FL.
                        Dataview_DF_FL.RowFilter = "Umrechnung =" + Trim(uss)
                        If CB_DF_Einheit_fl.SelectedIndex > 0 Then CB_DF_Einheit_fl.SelectedIndex = 0

                        werte_prüfen(fl)
                    End If


                End If
            End If

        End If


    End Sub

#End Region
    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub IB_Temp_fl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Temp_fl.TextChanged


    End Sub

    ''' <summary>
    ''' On focus the whole text is selected, so typing replaces it. TabAusgabe is hidden while
    ''' Lader_ok is false, and then Fehler_Textbox_freigeben is called for this box.
    ''' </summary>
    Private Sub IB_Temp_fl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Temp_fl.GotFocus
        IB_Temp_fl.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

        Fehler_Textbox_freigeben(IB_Temp_fl)
    End Sub

    Private Sub IB_Temp_fl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Temp_fl.Click
        IB_Temp_fl.SelectAll()
    End Sub

    Private Sub IB_Temp_gas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Temp_gas.TextChanged

    End Sub

    Private Sub IB_Temp_gas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Temp_gas.Click
        IB_Temp_gas.SelectAll()
    End Sub

    Private Sub IB_Temp_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Temp_gas.GotFocus
        IB_Temp_gas.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

        Fehler_Textbox_freigeben(IB_Temp_gas)
    End Sub

    ''' <summary>
    ''' The gas density box calls Fehler_Textbox_freigeben on every text change, not on focus as the
    ''' temperature boxes do.
    ''' </summary>
    Private Sub IB_Dichte_gas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Dichte_gas.TextChanged
        Fehler_Textbox_freigeben(IB_Dichte_gas)

    End Sub

    Private Sub IB_Dichte_gas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Dichte_gas.Click
        IB_Dichte_gas.SelectAll()
    End Sub

    Private Sub IB_Dichte_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Dichte_gas.GotFocus
        IB_Dichte_gas.SelectAll()

    End Sub

    '--------------------------------------------------------------------------
    '---- Bereich Eingabe Qmax ----
    '--------------------------------------------------------------------------
    Private Sub IB_Qmax_gas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Qmax_gas.TextChanged
        ' Each edit converts the trimmed text with CDbl into DRP_Eingabe.Qmax; empty text leaves
        ' Qmax as it was. Text that CDbl cannot read jumps to l0, which sets the text to 0. That
        ' raises TextChanged again, and this time 0 is stored.
        If Canias_Betrieb = True Then Exit Sub
        On Error GoTo l0
        Fehler_Textbox_freigeben(IB_Qmax_gas)
        If IB_Qmax_gas.Text = "" Then Exit Sub
        DRP_Eingabe.Qmax = CDbl(IB_Qmax_gas.Text.Trim())
        Exit Sub
l0:
        IB_Qmax_gas.Text = 0
    End Sub


    Private Sub IB_Qmax_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Qmax_gas.GotFocus
        IB_Qmax_gas.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If

    End Sub

    Private Sub IB_Qmax_gas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Qmax_gas.Click
        IB_Qmax_gas.SelectAll()
    End Sub

    Private Sub IB_Druck_gas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Druck_gas.Click
        IB_Druck_gas.SelectAll()
    End Sub
    Private Sub IB_Druck_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Druck_gas.GotFocus
        IB_Druck_gas.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub IB_Viskosität_gas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Viskosität_gas.Click
        IB_Viskosität_gas.SelectAll()
    End Sub

    Private Sub IB_Viskosität_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Viskosität_gas.GotFocus
        IB_Viskosität_gas.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If
    End Sub

    Private Sub IB_Dichte_IN_gas_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Dichte_IN_gas.TextChanged
        Fehler_Textbox_freigeben(IB_Dichte_IN_gas)
    End Sub

    Private Sub IB_Dichte_IN_gas_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Dichte_IN_gas.Click
        IB_Dichte_IN_gas.SelectAll()
    End Sub

    Private Sub IB_Dichte_IN_gas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Dichte_IN_gas.GotFocus
        IB_Dichte_IN_gas.SelectAll()
        If Lader_ok = False Then
            TabAusgabe.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Kontrolle_Focus receives the key event, the box, its format field and the box that comes
    ''' next in the input order; here temperature is followed by pressure.
    ''' </summary>
    Private Sub IB_Temp_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Temp_gas.KeyPress
        Kontrolle_Focus(e, IB_Temp_gas, Format_Temp_gas, IB_Druck_gas)
    End Sub

    Private Sub IB_Druck_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Druck_gas.KeyPress
        ' While Start_ok is true, key presses in the pressure box get no handling. With
        ' Medium_Hand the next box is viscosity; otherwise it is Qmax, which skips viscosity and
        ' density.
        If Start_ok = True Then
        Else
            If DRP_Eingabe.Medium_Hand = True Then
                Kontrolle_Focus(e, IB_Druck_gas, Format_Druck_gas, IB_Viskosität_gas)
            Else
                Kontrolle_Focus(e, IB_Druck_gas, Format_Druck_gas, IB_Qmax_gas)
            End If

        End If

    End Sub

    Private Sub IB_Viskosität_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Viskosität_gas.KeyPress
        ' INFO_Status(1, "") is called on every key press in the viscosity box, before
        ' Kontrolle_Focus runs.
        INFO_Status(1, "")
        Kontrolle_Focus(e, IB_Viskosität_gas, Format_Viskosität_gas, IB_Dichte_gas)
    End Sub

    Private Sub IB_Dichte_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Dichte_gas.KeyPress
        ' With SetupVAR.Kalibrierhaus set, the density box is followed by the inlet density box;
        ' otherwise it goes straight to Qmax.
        If SetupVAR.Kalibrierhaus = False Then
            Kontrolle_Focus(e, IB_Dichte_gas, Format_Dichte_gas, IB_Qmax_gas)
        Else
            Kontrolle_Focus(e, IB_Dichte_gas, Format_Dichte_gas, IB_Dichte_IN_gas)
        End If

    End Sub

    Private Sub IB_Dichte_IN_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Dichte_IN_gas.KeyPress
        ' With Canias_Betrieb set, key presses get no handling. Otherwise Enter calls
        ' werte_prüfen_neu for gas after Kontrolle_Focus has handled the key.
        If Canias_Betrieb Then

        Else
            Kontrolle_Focus(e, IB_Dichte_IN_gas, Format_Dichte_gas, IB_Qmax_gas)
            If e.KeyChar = CChar(ChrW(Keys.Enter)) Then
                werte_prüfen_neu(gas)
            End If

        End If

        Dim ua As Double
        Dim ub As Double
        Dim uc As Double

    End Sub

    Private Sub IB_Qmax_gas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Qmax_gas.KeyPress
        ' Qmax gives itself as the next box. After Kontrolle_Focus, Enter moves focus to
        ' Prüfbutton_gas.
        Kontrolle_Focus(e, IB_Qmax_gas, Format_Qmax_gas, IB_Qmax_gas)

        If e.KeyChar = CChar(ChrW(Keys.Enter)) Then
            Prüfbutton_gas.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The gas and liquid Qmax boxes both write DRP_Eingabe.Qmax, so the box edited last sets the
    ''' value. Text that cannot be read resets to 0, as in the gas handler.
    ''' </summary>
    Private Sub IB_Qmax_fl_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Qmax_fl.TextChanged
        If Canias_Betrieb = True Then Exit Sub
        On Error GoTo l0
        Fehler_Textbox_freigeben(IB_Qmax_fl)
        If IB_Qmax_fl.Text = "" Then Exit Sub
        DRP_Eingabe.Qmax = CDbl(IB_Qmax_fl.Text.Trim())
        Exit Sub
l0:
        IB_Qmax_fl.Text = 0
    End Sub


    Private Sub IB_Temp_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Temp_fl.KeyPress
        Kontrolle_Focus(e, IB_Temp_fl, Format_Temp_fl, IB_Druck_fl)
    End Sub

    ''' <summary>
    ''' Unlike the Qmax handlers, this one runs even while Canias_Betrieb is set. Text that cannot
    ''' be read is reset to 1, which raises TextChanged again and stores 1 in DRP_Eingabe.Druck.
    ''' </summary>
    Private Sub IB_Druck_fl_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Druck_fl.TextChanged
        On Error GoTo ue
        Fehler_Textbox_freigeben(IB_Druck_fl)
        If IB_Druck_fl.Text = "" Then Exit Sub
        DRP_Eingabe.Druck = CDbl(IB_Druck_fl.Text.Trim())
        Exit Sub
ue:
        IB_Druck_fl.Text = 1
    End Sub

    Private Sub IB_Druck_fl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles IB_Druck_fl.KeyPress
        ' The liquid input order matches the gas one: viscosity follows pressure with Medium_Hand,
        ' otherwise Qmax does. Unlike the gas pressure box, there is no Start_ok test here.
        If DRP_Eingabe.Medium_Hand = True Then
            Kontrolle_Focus(e, IB_Druck_fl, Format_Druck_fl, IB_Viskosität_fl)
        Else
            Kontrolle_Focus(e, IB_Druck_fl, Format_Druck_fl, IB_Qmax_fl)
        End If

    End Sub


End Class
