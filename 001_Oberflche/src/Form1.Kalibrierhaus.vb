' Saves the calibration-house handover record and drives the cascading device selection lists. It
' also imports and exports Dataset_IO as XML, and stores the screen DPI choice. The handover path
' runs from Button10_Click through Anbinden_Uebergabe_von_V to either Zeile_UE_V_anfügen or
' Zeile_UE_V_ändern. Those two fill one row from the KH_ text boxes and the shared DRP_Eingabe and
' DRP_Berechnung objects, then write it back with DataAdapter_drp. Kalibrierhaus_SQL_Aktiv chooses
' the table: "uebergabe_V", which has the extra release, action and editor columns, or
' "uebergabe_von_V". Each selection handler first looks up the chosen item's ID, then refills the
' next dependent list, and finally rebuilds the model code with erzeuge_Modellcode.
Option Strict Off
Option Explicit On
Imports System.Data.oleDB
Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
#Region "kalibrierhaus"
#Region "Button10_Click"
    ''' <summary>
    ''' Reads KH_Suchfeld as the key and lets Anbinden_Uebergabe_von_V report the match. A result of
    ''' 0 appends a new row. A positive result is used as a 1-based row number, so zeilennr - 1 is
    ''' passed as the 0-based index to Zeile_UE_V_ändern. A result of -1 saves nothing.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        KH_kom.Focus()
        Dim S As String
        Dim zeilennr As Integer
        S = KH_Suchfeld.Text
        ' Any result is followed by hiding k_haus, so a -1, or a No answer to either question,
        ' closes the panel without saving.
        zeilennr = Anbinden_Uebergabe_von_V(S, Kalibrierhaus_SQL_Aktiv)
        Select Case zeilennr
            Case -1
            Case 0
                Zeile_UE_V_anfügen(S, Kalibrierhaus_SQL_Aktiv, False)
            Case Else
                ' The release flag is read from the first row of Dataview_Uebergabe_von_V. A value
                ' of 1 only changes the wording of the confirmation; overwriting is still possible
                ' after Yes.
                If Dataview_Uebergabe_von_V(0).Row("Freigabe") = 1 Then
                    If MsgBox("Diese bestehende Berechnung ist bereits freigegeben Trotzdem überschreiben ??", MsgBoxStyle.YesNo, S) = MsgBoxResult.Yes Then
                        Zeile_UE_V_ändern(S, zeilennr - 1, Kalibrierhaus_SQL_Aktiv)
                    End If
                Else
                    If MsgBox("Soll die bestehende Berechnung überschrieben werden", MsgBoxStyle.YesNo, S) = MsgBoxResult.Yes Then
                        Zeile_UE_V_ändern(S, zeilennr - 1, Kalibrierhaus_SQL_Aktiv)
                    End If
                End If
        End Select
        k_haus.Visible = False
    End Sub
#End Region


#Region "Zeile übergabetabelle Anfügen"
    ''' <summary>
    ''' Builds one new row with the same column mapping as Zeile_UE_V_ändern, so a column added to
    ''' one method must also be added to the other. The Freigabe argument is used only when SQL_UG
    ''' is True, because only "uebergabe_V" gets the release, action and editor columns. On insert,
    ''' Aktion is 1; on change it is 2.
    ''' </summary>
    Private Sub Zeile_UE_V_anfügen(ByVal suche As String, ByVal SQL_UG As Boolean, ByVal Freigabe As Boolean)
        ' The handler stays active through Rows.Add and Update as well. A failure there also shows
        ' "Fehler Abspeichern". A failure in any column assignment exits before Rows.Add, so no
        ' row is added.
        On Error GoTo L10
        Dim Kenn_Index As String
        Dim ergeb_Zeile As DataRow
        Dim Übergabe_tabelle As DataTable
        If SQL_UG Then
            Übergabe_tabelle = Dataset_DRP.Tables("uebergabe_V")
            ergeb_Zeile = Übergabe_tabelle.NewRow
        Else
            Übergabe_tabelle = Dataset_DRP.Tables("uebergabe_von_V")
            ergeb_Zeile = Übergabe_tabelle.NewRow
        End If
        If SQL_UG Then
            ergeb_Zeile.Item("freigabe") = Freigabe
            ergeb_Zeile.Item("Aktion") = 1
        Else
        End If
        ' Concatenating with "" turns a Nothing argument into an empty string before it is stored.
        ergeb_Zeile.Item("suchfeld") = "" & suche
        ergeb_Zeile.Item("Kundennr") = KH_kom.Text
        ' Date and time are stored as text in the short formats of the current culture, not as
        ' date values.
        ergeb_Zeile.Item("Datum") = Now.ToShortDateString
        ergeb_Zeile.Item("Zeit") = Now.ToShortTimeString
        If SQL_UG Then
            ergeb_Zeile.Item("Bearbeiter_Datum") = Now.ToShortDateString
            ergeb_Zeile.Item("Bearbeiter_Zeit") = Now.ToShortTimeString
            ergeb_Zeile.Item("Bearbeiter") = Environment.UserName
        End If
        ' Mid keeps at most the first 10 characters, so a POS of "123456789012" is stored as
        ' "1234567890".
        ergeb_Zeile.Item("POS") = "" + Mid(KH_pos.Text, 1, 10)
        ergeb_Zeile.Item("UPOS") = "" + Mid(KH_uPos.Text, 1, 10)
        ergeb_Zeile.Item("TAG2") = "" + KH_TAGNr.Text
        ergeb_Zeile.Item("F1") = "" + KH_HartTagNr.Text
        ergeb_Zeile.Item("ItemNr") = "" + KH_ItemNr.Text
        ergeb_Zeile.Item("Serial") = "" + KH_Serial.Text
        ergeb_Zeile.Item("MSCODE1") = "" + KH_MSCODE1.Text
        ergeb_Zeile.Item("MSCODE2") = "" + KH_MSCODE2.Text
        ergeb_Zeile.Item("Bemerkung") = "" + KH_Bemerkung.Text
        ergeb_Zeile.Item("Medium") = "" + DRP_Eingabe.Messstoff_TXT
        ' Medium0 and IB both follow the gas flag: a gas gives "Luft" and IB False, a liquid gives
        ' "Wasser" and IB True.
        If DRP_Eingabe.Messstoff_Gas Then ergeb_Zeile.Item("Medium0") = "Luft" Else ergeb_Zeile.Item("Medium0") = "Wasser"
        ergeb_Zeile.Item("Temperatur") = DRP_Eingabe.Temperatur
        ergeb_Zeile.Item("Temperatur_Einh") = "" + DRP_Eingabe.Temperatur_Einheit
        ergeb_Zeile.Item("Dichte") = DRP_Eingabe.Dichte
        ergeb_Zeile.Item("Dichte_einh") = "" + DRP_Eingabe.Dichte_Einheit
        ergeb_Zeile.Item("Dichte_IN") = DRP_Eingabe.Dichte_IN
        ergeb_Zeile.Item("Viskos") = DRP_Eingabe.Viskosität
        ergeb_Zeile.Item("Viskos_einh") = "" + DRP_Eingabe.Viskosität_Einheit
        ergeb_Zeile.Item("Druck") = DRP_Eingabe.Druck
        ergeb_Zeile.Item("Druck_einh") = "" + DRP_Eingabe.Druck_Einheit
        ergeb_Zeile.Item("Druck_typ_txt") = "" + DRP_Eingabe.Druck_ÜD
        ' Maps the pressure-type text, in any of its accepted spellings, to a code: 2 for gauge, 1
        ' for absolute, 3 for vacuum. It also writes that code back into DRP_Eingabe.Druck_ÜD_ID,
        ' so saving changes the input state. Any other text, for example "abs" without the dot,
        ' leaves Druck_typ unset in the new row and Druck_ÜD_ID unchanged.
        Select Case DRP_Eingabe.Druck_ÜD
            Case "über", "gauge", "mesure", "(Überdruck)", "Überdruck"
                ergeb_Zeile.Item("Druck_typ") = 2 ' Überdruck
                DRP_Eingabe.Druck_ÜD_ID = 2
            Case "abs."
                ergeb_Zeile.Item("Druck_typ") = 1 ' Absolutdruck
                DRP_Eingabe.Druck_ÜD_ID = 1
            Case "unter", "vacuum", "vide", "(Unterdruck)", "Unterdruck"
                ergeb_Zeile.Item("Druck_typ") = 3 ' Unterdruck
                DRP_Eingabe.Druck_ÜD_ID = 3
        End Select
        If DRP_Eingabe.Messstoff_Gas Then
            ergeb_Zeile.Item("IB") = False
        Else
            ergeb_Zeile.Item("IB") = True
        End If
        ' USA is True only when Bezugs_nr is exactly 2.
        ergeb_Zeile.Item("USA") = (DRP_Eingabe.Bezugs_nr = 2)
        ergeb_Zeile.Item("Bezugs_druck") = DRP_Eingabe.Bezug_druck
        ergeb_Zeile.Item("Bezugs_temp") = DRP_Eingabe.Bezug_temp
        ergeb_Zeile.Item("Gas") = DRP_Eingabe.Messstoff_Gas
        ergeb_Zeile.Item("MB_von") = DRP_Berechnung.SKAW
        ergeb_Zeile.Item("MB_bis") = DRP_Berechnung.SKEW
        ergeb_Zeile.Item("MB_teilung") = DRP_Berechnung.Teiler
        ' With the 20 mA field visible, Abgleich takes DBE_20mA; otherwise it repeats the scale
        ' end value SKEW, the same value as MB_bis.
        If DRP_Eingabe.DBE_20mA_visible Then ergeb_Zeile.Item("Abgleich") = DRP_Eingabe.DBE_20mA Else ergeb_Zeile.Item("Abgleich") = DRP_Berechnung.SKEW
        ergeb_Zeile.Item("MB_MAX") = DRP_Eingabe.Qmax
        ergeb_Zeile.Item("Einheit") = "" + DRP_Eingabe.qmax_Einheit
        ergeb_Zeile.Item("mA") = DRP_Eingabe.DBE_20mA_visible
        ergeb_Zeile.Item("Pneumatik") = False
        ' Look_TAB_Bez turns the characteristic-field designation into the value stored as
        ' Kennfeld. A SWK_index of Nothing would make Trim fail, which lands in the error branch.
        Kenn_Index = Look_TAB_Bez(DRP_Berechnung.Kennlinienfeld_Bez)
        ergeb_Zeile.Item("SWK_index") = DRP_Berechnung.SWK_index.Trim
        ergeb_Zeile.Item("Kennfeld") = Kenn_Index
        ' Jumps over the error block so a successful fill goes on to add and save the row.
        GoTo L17
L10:
        MsgBox("Fehler Abspeichern")
        Exit Sub
L17:
        Übergabe_tabelle.Rows.Add(ergeb_Zeile)
        If SQL_UG Then
            DataAdapter_drp.Update(Dataset_DRP, "uebergabe_V")
        Else
            DataAdapter_drp.Update(Dataset_DRP, "uebergabe_von_V")
        End If
    End Sub
#End Region
#Region "Zeile übergabetabelle ändern"
    ''' <summary>
    ''' Sets the order number on the row at 0-based index pos. In SQL mode it also marks that row
    ''' released, with Freigabe 1 and Aktion 2, and stamps the editor's name, date and time. An
    ''' index outside the table's rows raises an error, which jumps to L0 and skips the save.
    ''' </summary>
    Private Sub Zeile_UE_V_ändern2(ByVal pos As Integer, ByVal K As String, ByVal p As String, ByVal up As String)
        On Error GoTo L0
        Dim Übergabe_tabelle As DataTable
        If Kalibrierhaus_SQL_Aktiv Then
            Übergabe_tabelle = Dataset_DRP.Tables("uebergabe_V")
            Übergabe_tabelle.Rows(pos).Item("Komnummer") = "" + K
            Übergabe_tabelle.Rows(pos).Item("Freigabe") = 1
            Übergabe_tabelle.Rows(pos).Item("Aktion") = 2
            Übergabe_tabelle.Rows(pos).Item("Bearbeiter_Datum") = Now.ToShortDateString
            Übergabe_tabelle.Rows(pos).Item("Bearbeiter_Zeit") = Now.ToShortTimeString
            Übergabe_tabelle.Rows(pos).Item("Bearbeiter") = Environment.UserName
        Else
            Übergabe_tabelle = Dataset_DRP.Tables("uebergabe_von_V")
            Übergabe_tabelle.Rows(pos).Item("Komnummer") = "" + K
        End If
        GoTo L1
L0:
        MsgBox("Fehler Freigabe abspeichern")
        Exit Sub
L1:
        DataAdapter_drp.Update(Dataset_DRP, "uebergabe_V")
    End Sub
#End Region
#Region "Zeile übergabetabelle ändern"
    ''' <summary>
    ''' Overwrites the existing row at 0-based index pos with the current inputs. It uses the same
    ''' column mapping as Zeile_UE_V_anfügen. Because the row already belongs to the table, its
    ''' changes are saved by Update without any Rows.Add.
    ''' </summary>
    Private Sub Zeile_UE_V_ändern(ByVal suche As String, ByVal pos As Integer, ByVal SQL_UG As Boolean)
        On Error GoTo L10
        Dim Kenn_Index As String
        Dim ergeb_Zeile As DataRow
        Dim Übergabe_tabelle As DataTable
        If SQL_UG Then
            Übergabe_tabelle = Dataset_DRP.Tables("uebergabe_V")
            ergeb_Zeile = Übergabe_tabelle.NewRow
            Übergabe_tabelle.Rows(pos).Item("Aktion") = 2
        Else
            Übergabe_tabelle = Dataset_DRP.Tables("uebergabe_von_V")
            ergeb_Zeile = Übergabe_tabelle.NewRow
        End If
        ' Clears the release flag, so a released calculation overwritten after the warning in
        ' Button10_Click must be released again.
        If SQL_UG Then
            Übergabe_tabelle.Rows(pos).Item("freigabe") = False
        End If
        Übergabe_tabelle.Rows(pos).Item("suchfeld") = "" & suche
        Übergabe_tabelle.Rows(pos).Item("Kundennr") = KH_kom.Text
        Übergabe_tabelle.Rows(pos).Item("Datum") = Now.ToShortDateString
        Übergabe_tabelle.Rows(pos).Item("Zeit") = Now.ToShortTimeString
        If SQL_UG Then
            Übergabe_tabelle.Rows(pos).Item("Bearbeiter_Datum") = Now.ToShortDateString
            Übergabe_tabelle.Rows(pos).Item("Bearbeiter_Zeit") = Now.ToShortTimeString
            Übergabe_tabelle.Rows(pos).Item("Bearbeiter") = Environment.UserName
        End If
        Übergabe_tabelle.Rows(pos).Item("POS") = "" + Mid(KH_pos.Text, 1, 10)
        Übergabe_tabelle.Rows(pos).Item("UPOS") = "" + Mid(KH_uPos.Text, 1, 10)
        Übergabe_tabelle.Rows(pos).Item("TAG2") = "" + KH_TAGNr.Text
        Übergabe_tabelle.Rows(pos).Item("F1") = "" + KH_HartTagNr.Text
        Übergabe_tabelle.Rows(pos).Item("ItemNr") = "" + KH_ItemNr.Text
        Übergabe_tabelle.Rows(pos).Item("Serial") = "" + KH_Serial.Text
        Übergabe_tabelle.Rows(pos).Item("MSCODE1") = "" + KH_MSCODE1.Text
        Übergabe_tabelle.Rows(pos).Item("MSCODE2") = "" + KH_MSCODE2.Text
        Übergabe_tabelle.Rows(pos).Item("Bemerkung") = "" + KH_Bemerkung.Text
        Übergabe_tabelle.Rows(pos).Item("Medium") = "" + DRP_Eingabe.Messstoff_TXT
        If DRP_Eingabe.Messstoff_Gas Then Übergabe_tabelle.Rows(pos).Item("Medium0") = "Luft" Else Übergabe_tabelle.Rows(pos).Item("Medium0") = "Wasser"
        Übergabe_tabelle.Rows(pos).Item("Temperatur") = DRP_Eingabe.Temperatur
        Übergabe_tabelle.Rows(pos).Item("Temperatur_Einh") = "" + DRP_Eingabe.Temperatur_Einheit
        Übergabe_tabelle.Rows(pos).Item("Dichte") = DRP_Eingabe.Dichte
        Übergabe_tabelle.Rows(pos).Item("Dichte_einh") = "" + DRP_Eingabe.Dichte_Einheit
        Übergabe_tabelle.Rows(pos).Item("Dichte_IN") = DRP_Eingabe.Dichte_IN
        Übergabe_tabelle.Rows(pos).Item("Viskos") = DRP_Eingabe.Viskosität
        Übergabe_tabelle.Rows(pos).Item("Viskos_einh") = "" + DRP_Eingabe.Viskosität_Einheit
        Übergabe_tabelle.Rows(pos).Item("Druck") = DRP_Eingabe.Druck
        Übergabe_tabelle.Rows(pos).Item("Druck_einh") = "" + DRP_Eingabe.Druck_Einheit
        Übergabe_tabelle.Rows(pos).Item("Druck_typ_txt") = "" + DRP_Eingabe.Druck_ÜD
        ' Same pressure-type mapping as on insert. Here, unknown text leaves the row's previous
        ' Druck_typ in place.
        Select Case DRP_Eingabe.Druck_ÜD
            Case "über", "gauge", "mesure", "(Überdruck)", "Überdruck"
                Übergabe_tabelle.Rows(pos).Item("Druck_typ") = 2 ' Überdruck
                DRP_Eingabe.Druck_ÜD_ID = 2
            Case "abs."
                Übergabe_tabelle.Rows(pos).Item("Druck_typ") = 1 ' Absolutdruck
                DRP_Eingabe.Druck_ÜD_ID = 1
            Case "unter", "vacuum", "vide", "(Unterdruck)", "Unterdruck"
                Übergabe_tabelle.Rows(pos).Item("Druck_typ") = 3 ' Unterdruck
                DRP_Eingabe.Druck_ÜD_ID = 3
        End Select
        If DRP_Eingabe.Messstoff_Gas Then
            Übergabe_tabelle.Rows(pos).Item("IB") = False
            ergeb_Zeile.Item("IB") = True
        Else
            Übergabe_tabelle.Rows(pos).Item("IB") = True
        End If
        Übergabe_tabelle.Rows(pos).Item("USA") = (DRP_Eingabe.Bezugs_nr = 2)
        Übergabe_tabelle.Rows(pos).Item("Bezugs_druck") = DRP_Eingabe.Bezug_druck
        Übergabe_tabelle.Rows(pos).Item("Bezugs_temp") = DRP_Eingabe.Bezug_temp
        Übergabe_tabelle.Rows(pos).Item("Gas") = DRP_Eingabe.Messstoff_Gas
        Übergabe_tabelle.Rows(pos).Item("MB_von") = DRP_Berechnung.SKAW
        Übergabe_tabelle.Rows(pos).Item("MB_bis") = DRP_Berechnung.SKEW
        Übergabe_tabelle.Rows(pos).Item("MB_teilung") = DRP_Berechnung.Teiler
        If DRP_Eingabe.DBE_20mA_visible Then Übergabe_tabelle.Rows(pos).Item("Abgleich") = DRP_Eingabe.DBE_20mA Else Übergabe_tabelle.Rows(pos).Item("Abgleich") = DRP_Berechnung.SKEW
        Übergabe_tabelle.Rows(pos).Item("MB_MAX") = DRP_Eingabe.Qmax
        Übergabe_tabelle.Rows(pos).Item("Einheit") = "" + DRP_Eingabe.qmax_Einheit
        Übergabe_tabelle.Rows(pos).Item("mA") = DRP_Eingabe.DBE_20mA_visible
        Übergabe_tabelle.Rows(pos).Item("Pneumatik") = False
        ' Kennfeld and SWK_index are recomputed from the current calculation, not kept from the
        ' old row.
        Kenn_Index = Look_TAB_Bez(DRP_Berechnung.Kennlinienfeld_Bez)
        Übergabe_tabelle.Rows(pos).Item("SWK_index") = DRP_Berechnung.SWK_index.Trim
        Übergabe_tabelle.Rows(pos).Item("Kennfeld") = Kenn_Index
        GoTo L17
L10:
        MsgBox("Fehler Abspeichern")
        Exit Sub
L17:
        ' The changed row is written back to whichever table was edited, chosen by the same SQL_UG
        ' flag as at the start.
        If SQL_UG Then
            DataAdapter_drp.Update(Dataset_DRP, "uebergabe_V")
        Else
            DataAdapter_drp.Update(Dataset_DRP, "uebergabe_von_V")
        End If
    End Sub
#End Region
#Region "Button11_Click"
    ''' <summary>
    ''' Closes the handover panel without saving anything.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        k_haus.Visible = False
    End Sub
#End Region
#End Region

#Region "Info_Box Meldungen (loggbuch)"
    ''' <summary>
    ''' These handlers have empty bodies. The ones with a Handles clause are still attached to their
    ''' events.
    ''' </summary>
    Private Sub Info_box_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Info_box.Enter
    End Sub
    Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KH_MSCODE2.TextChanged
    End Sub
#End Region
#Region "messlabor Aufschrift"
    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
    End Sub
#End Region
#Region "Kalibrierhaus Fenster"
#Region "KH_TAGNr_TextChanged"
    Private Sub KH_TAGNr_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KH_TAGNr.TextChanged
    End Sub
#End Region
    Private Sub Label11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click
    End Sub
#Region "KH_kom_LostFocus"
    ''' <summary>
    ''' The key fields form a chain: leaving KH_kom moves focus to KH_pos, and leaving KH_pos moves
    ''' it to KH_uPos. Each step rebuilds KH_Suchfeld and refreshes through KH_aktuell. Leaving
    ''' KH_kom searches by the order number alone.
    ''' </summary>
    Private Sub KH_kom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_kom.LostFocus
        KH_Suchfeld.Text = KH_kom.Text
        KH_aktuell()
        KH_pos.Focus()
    End Sub
#End Region
#Region "KH_pos_LostFocus"
    Private Sub KH_pos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_pos.LostFocus
        ' From the position onward, the key joins all three parts with slashes. For example, "A1",
        ' "10" and "2" give "A1/10/2", and an empty sub-position gives "A1/10/".
        KH_Suchfeld.Text = KH_kom.Text + "/" + KH_pos.Text + "/" + KH_uPos.Text
        KH_aktuell()
        KH_uPos.Focus()
    End Sub
#End Region
#Region "KH_uPos_LostFocus"
    ''' <summary>
    ''' KH_uPos does not move the focus, so the chain ends here.
    ''' </summary>
    Private Sub KH_uPos_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles KH_uPos.LostFocus
        KH_Suchfeld.Text = KH_kom.Text + "/" + KH_pos.Text + "/" + KH_uPos.Text
        KH_aktuell()
    End Sub
#End Region
#Region "Kommentare Tags und Serialnummern"
#Region "KH_kom_TextChanged"
    Private Sub KH_kom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KH_kom.TextChanged
    End Sub
#End Region
#End Region
#End Region
#Region "Auswahlmenü"
    Private Sub AWL_Armatur_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWL_Armatur.Click
    End Sub
#End Region


    ''' <summary>
    ''' Opens a modal inspector dialog on Dataset_IO.
    ''' </summary>
    Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
        Dim k As DataSetSherlock.DataSetInspector
        k = New DataSetSherlock.DataSetInspector(Dataset_IO)
        k.ShowDialog()

    End Sub
    ''' <summary>
    ''' Fills Dataset_IO through xml_einfügen before writing it to a fixed file path.
    ''' MenuItem22_Click reads the same path back.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        xml_einfügen()
        Dataset_IO.WriteXml("c:\durep_V.xml")
    End Sub

    Private Sub ContextMenu1_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ausgabe_menu.Popup
    End Sub

    ''' <summary>
    ''' Saves under a name that counts up. On first use the name is "standard" and the counter is 1,
    ''' so the prompt offers "standard-1". Str gives " 1" with a leading blank, which Trim removes.
    ''' After the save, the part before the first "-" is kept and the counter has already moved to
    ''' 2, so the next prompt offers "standard-2".
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        xml_einfügen()
        If xml_name = "" Then xml_name = "standard" : xml_counter = 1
        xml_name = InputBox("?", "save as ?", xml_name & "-" & Str(xml_counter).Trim)
        ' An empty answer cancels the save. xml_name then stays empty, so the next call starts
        ' again at "standard".
        If xml_name = "" Then Exit Sub
        xml_counter = xml_counter + 1
        Dataset_IO.WriteXml(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\" & xml_name & ".xml")
        ' A name without a dash in position 2 or later, for example "probe", is kept whole and the
        ' counter is set to 2, so the next prompt offers "probe-2".
        If InStr(xml_name, "-") > 1 Then xml_name = Mid(xml_name, 1, InStr(xml_name, "-") - 1) Else xml_counter = 2
    End Sub

    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        ' Reads the file written by MenuItem20_Click into Dataset_IO.
        Dataset_IO.ReadXml("c:\durep_V.xml")
    End Sub

    ''' <summary>
    ''' Each AW_ TextChanged handler copies the box text into its DRP_Eingabe field on every change,
    ''' typed or selected, so the stored text always matches what is shown. The ID lookups happen in
    ''' the SelectedIndexChanged handlers below.
    ''' </summary>
    Private Sub AW_Geräteausf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Geräteausf.TextChanged
        DRP_Eingabe.Auswahl_Geräteausf_txt = AW_Geräteausf.Text
    End Sub

    Private Sub AW_Armatur_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Armatur.TextChanged
        DRP_Eingabe.Auswahl_Armatur_txt = AW_Armatur.Text
    End Sub


    Private Sub AW_Skalenausf_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Skalenausf.TextChanged
        DRP_Eingabe.Auswahl_Skalenausf_txt = AW_Skalenausf.Text
    End Sub


    Private Sub AW_Anschluss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Anschluss.TextChanged
        DRP_Eingabe.Auswahl_Anschluss_txt = AW_Anschluss.Text
    End Sub

    Private Sub AW_Nennweite_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Nennweite.TextChanged
        DRP_Eingabe.Auswahl_Nennweite_TXT = AW_Nennweite.Text
    End Sub

    Private Sub AW_Prozessanschluss_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Prozessanschluss.TextChanged
        DRP_Eingabe.Auswahl_Prozessanschluss_txt = AW_Prozessanschluss.Text
    End Sub

    Private Sub AW_Anzeigeteil_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Anzeigeteil.TextChanged
        DRP_Eingabe.Auswahl_Anzeigeteil_TXT = AW_Anzeigeteil.Text
    End Sub

    Private Sub AW_Gehäuse_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Gehäuse.TextChanged
        DRP_Eingabe.Auswahl_Gehäuse_txt = AW_Gehäuse.Text
    End Sub

    Private Sub AW_HIAUS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_HIAUS.TextChanged
        DRP_Eingabe.Auswahl_HIAUS_txt = AW_HIAUS.Text
    End Sub

    ''' <summary>
    ''' A new nominal size refills the process connections that fit it (metal: the standard one is
    ''' preselected; glass: all lists below it) and rebuilds the model code.
    ''' </summary>
    Private Sub AW_Nennweite_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Nennweite.SelectedIndexChanged
        Dim j As Integer
        ' The ID is looked up first because the metal branch passes it to
        ' berechnung_Prozessanschluss_MC. Models not named in either Case only get the ID update
        ' and the model code.
        DRP_Eingabe.Auswahl_Nennweite_ID = suche_nennweite_ID(AW_Nennweite.Text)
        Select Case DRP_Eingabe.Modell
            Case "RAMC", "RAGM", "RAKD"
                If berechnung_Prozessanschluss_MC(DRP_Eingabe.Auswahl_MR_SWK_ID, DRP_Eingabe.Auswahl_Nennweite_ID) = True Then
                    ' The view shows all current rows of Tab_prozessanschluss, with no filter,
                    ' sorted by Anzeige_reihe, and that order is the order of the list. The loop
                    ' runs from 1 to Count and reads index j - 1. With an empty view the list
                    ' stays empty.
                    DataView_TAB_Prozessanschluss = New DataView(Dataset_DRP.Tables("Tab_prozessanschluss"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
                    AW_Prozessanschluss.Items.Clear()
                    For j = 1 To DataView_TAB_Prozessanschluss.Count
                        AW_Prozessanschluss.Items.Add(DataView_TAB_Prozessanschluss(j - 1).Row.Item("Bezeichnung"))
                    Next j
                    AW_Prozessanschluss.Refresh()
                    ' A non-empty Merker_Prozessanschluss is put back as the box text. Setting a
                    ' ComboBox's Text to an item's text selects that item, which can run
                    ' AW_Prozessanschluss_SelectedIndexChanged and the rest of the cascade.
                    If Merker_Prozessanschluss <> "" Then AW_Prozessanschluss.Text = Merker_Prozessanschluss
                End If
            Case "RAGG", "RAGH", "RAQN", "RAGL", "RAGK", "RAGR"
                berechnen_Glasrohre_ab_NWx()
                Tabelle_Glasrohr_Prozessanschluss_Anbinden()
        End Select
        ' The model code is rebuilt last, so it sees the IDs and lists as updated above.
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' The process connection decides the next step for each model. RAKD goes on to the housing.
    ''' Glass models other than RAGR refill the connection list. RAGR skips that step and goes
    ''' straight to the scale versions.
    ''' </summary>
    Private Sub AW_Prozessanschluss_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Prozessanschluss.SelectedIndexChanged
        suche_Prozessanschluss_ID(AW_Prozessanschluss.Text)
        Select Case DRP_Eingabe.Modell
            Case "RAKD"
                berechnen_gehäuse_KD()
            Case "RAGG", "RAGH", "RAQN", "RAGL", "RAGK"
                berechne_Anschluss()
                Tabelle_Glasrohr_Anschluss_Anbinden()
            Case "RAGR"
                Tabelle_Glasrohre_Skalenausführung_Anbinden()
        End Select
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' Connection leads to fitting: the new connection ID feeds berechne_Armatur before the fitting
    ''' list is bound again.
    ''' </summary>
    Private Sub AW_Anschluss_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Anschluss.SelectedIndexChanged
        suche_Anschluss_id(AW_Anschluss.Text)
        berechne_Armatur()
        Tabelle_Glasrohr_Armatur_Anbinden()
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' Fitting leads to device version, following the same lookup, calculate, bind and code order.
    ''' </summary>
    Private Sub AW_Armatur_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Armatur.SelectedIndexChanged
        suche_Armatur_id(AW_Armatur.Text)
        berechne_Geräteausführung()
        Tabelle_Geräteausführung_Anbinden()
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' Only the glass models handled at AW_Prozessanschluss_SelectedIndexChanged refill the scale
    ''' versions here. RAGR already did so when its process connection was chosen.
    ''' </summary>
    Private Sub AW_Geräteausf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Geräteausf.SelectedIndexChanged
        suche_geräteausf_ID(AW_Geräteausf.Text)
        Select Case DRP_Eingabe.Modell
            Case "RAGG", "RAGH", "RAQN", "RAGL", "RAGK"
                Tabelle_Glasrohre_Skalenausführung_Anbinden()
        End Select
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' The scale version ends its branch of the cascade: it only updates its ID and the code.
    ''' </summary>
    Private Sub AW_Skalenausf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Skalenausf.SelectedIndexChanged
        suche_skalenausf_ID(AW_Skalenausf.Text)
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' A new display part refills the housings and outputs offered with it (standard ones
    ''' preselected) and rebuilds the model code.
    ''' </summary>
    Private Sub AW_Anzeigeteil_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Anzeigeteil.SelectedIndexChanged
        Dim j As Integer
        ' The same display-part ID feeds both calculations. The housing list and the HiAus list
        ' are each rebuilt only when their function returns True; otherwise the old list stays.
        Dim ID_Anzeigeteil As Integer = suche_Anzeigeteil_ID(AW_Anzeigeteil.Text)
        If Berechnen_Gehäuse_MC_GM(ID_Anzeigeteil) = True Then
            DataView_TAB_Gehäuse = New DataView(Dataset_DRP.Tables("Tab_gehäuse"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
            AW_Gehäuse.Items.Clear()
            For j = 1 To DataView_TAB_Gehäuse.Count
                AW_Gehäuse.Items.Add(DataView_TAB_Gehäuse(j - 1).Row.Item("Bezeichnung"))
            Next j
            AW_Gehäuse.Refresh()
            ' As with the process connection, a stored Merker value becomes the selected text
            ' after the refill.
            If Merker_Gehäuse <> "" Then AW_Gehäuse.Text = Merker_Gehäuse
        End If
        If Berechnen_HiAus_MC_GM(ID_Anzeigeteil) = True Then
            DataView_TAB_HiAus = New DataView(Dataset_DRP.Tables("Tab_hiaus"), "", "Anzeige_reihe", DataViewRowState.CurrentRows)
            AW_HIAUS.Items.Clear()
            For j = 1 To DataView_TAB_HiAus.Count
                AW_HIAUS.Items.Add(DataView_TAB_HiAus(j - 1).Row.Item("Bezeichnung"))
            Next j
            AW_HIAUS.Refresh()
            If Merker_HiAus <> "" Then AW_HIAUS.Text = Merker_HiAus
        End If
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' Housing and HiAus have no dependent lists, so a change only updates the ID and rebuilds the
    ''' code.
    ''' </summary>
    Private Sub AW_Gehäuse_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_Gehäuse.SelectedIndexChanged
        suche_gehäuse_ID(AW_Gehäuse.Text)
        erzeuge_Modellcode()
    End Sub

    Private Sub AW_HIAUS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_HIAUS.SelectedIndexChanged
        suche_HiAus_ID(AW_HIAUS.Text)
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' The style is taken as typed or chosen; it ends the code of RAGM, RAMC and RAKD.
    ''' </summary>
    Private Sub AW_STyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AW_STyle.SelectedIndexChanged
        ' Trim keeps blanks typed around the style out of the model code.
        DRP_Eingabe.Auswahl_STYLE_Code = AW_STyle.Text.Trim
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' The drawing number of QK, QKE and QI/QIV is part of their model code.
    ''' </summary>
    Private Sub T_Zeichnung1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Zeichnung1.TextChanged
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' Like the first drawing-number field, every keystroke rebuilds the model code.
    ''' </summary>
    Private Sub T_Zeichnung2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Zeichnung2.TextChanged
        erzeuge_Modellcode()
    End Sub

    ''' <summary>
    ''' Selecting all the text lets new typing replace the old number. Fehler_Textbox_freigeben is
    ''' applied to the box on entry.
    ''' </summary>
    Private Sub T_Zeichnung2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles T_Zeichnung2.GotFocus
        T_Zeichnung2.SelectAll()
        Fehler_Textbox_freigeben(T_Zeichnung2)
    End Sub

    ''' <summary>
    ''' Stores the controller checkbox state without rebuilding the model code.
    ''' </summary>
    Private Sub CB_Regler_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Regler.CheckedChanged
        DRP_Eingabe.Auswahl_Geräteausf_Mit_Regler = CB_Regler.Checked
    End Sub

    Private Sub ANZ_Modellcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ANZ_Modellcode.Click

    End Sub

    Private Sub AWL_Gehäuse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWL_Gehäuse.Click

    End Sub

    Private Sub AWL_Prozessanschluss_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWL_Prozessanschluss.Click

    End Sub

    Private Sub AWL_Style_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWL_Style.Click

    End Sub

    Private Sub BT_Modell_Code_ContextMenuChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_Modell_Code.ContextMenuChanged

    End Sub

    Private Sub LB_Gerätedaten_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LB_Gerätedaten.SelectedIndexChanged

    End Sub


    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Each DPI choice is applied at once through screen_Einstellen, and its index is stored with
    ''' SaveSetting under the SCREEN key: 0 for DPI=800, 1 for DPI=96, 2 for DPI=120.
    ''' </summary>
    Private Sub MenuItem4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        screen_Einstellen("DPI=800")
        SaveSetting("WELBETOR", "DUREP_V", "SCREEN", "0")
    End Sub

    Private Sub MenuItem5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        screen_Einstellen("DPI=96")
        SaveSetting("WELBETOR", "DUREP_V", "SCREEN", "1")
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        screen_Einstellen("DPI=120")
        SaveSetting("WELBETOR", "DUREP_V", "SCREEN", "2")
    End Sub

    Private Sub CB_Medium_gas_ChangeUICues(ByVal sender As System.Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles CB_Medium_gas.ChangeUICues

    End Sub

    Private Sub IB_Druck_gas_LocationChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Druck_gas.LocationChanged
    End Sub

    ''' <summary>
    ''' When Canias_Betrieb is False, Qmax is parsed straight from the box in the current culture's
    ''' number format, and the method returns before Kontrolle_Focus and werte_prüfen run. An empty
    ''' box leaves Qmax unchanged.
    ''' </summary>
    Private Sub IB_Qmax_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Qmax_gas.LostFocus
        On Error GoTo L0
        If Canias_Betrieb = False Then
            Fehler_Textbox_freigeben(IB_Qmax_gas)
            If IB_Qmax_gas.Text <> "" Then DRP_Eingabe.Qmax = Double.Parse(IB_Qmax_gas.Text.Trim)
            Exit Sub
        End If
        ' Otherwise the box goes through Kontrolle_Focus with the gas Qmax format, and then all
        ' gas values are checked.
        Kontrolle_Focus(e, IB_Qmax_gas, Format_Qmax_gas, IB_Qmax_gas)
        werte_prüfen(gas)
        Exit Sub
' A parse failure, for example "1,2,3", or an error in the checks, sets the box to 0 but does not
' change DRP_Eingabe.Qmax.
L0:
        IB_Qmax_gas.Text = 0
    End Sub
    ''' <summary>
    ''' The liquid box only runs the liquid value check, with no format step or parse of its own.
    ''' </summary>
    Private Sub IB_Qmax_fl_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Qmax_fl.LostFocus
        werte_prüfen(fl)
    End Sub


    ''' <summary>
    ''' Each unit or accuracy selection is copied into DRP_Eingabe just before the conversion that
    ''' reads it. All three conversions run before RM_eintragen_Modelle_in_Form and Fülle_tabelle,
    ''' so the form and the table show converted values.
    ''' </summary>
    Private Sub RM_allgemeine_umrechnung()
        DRP_Eingabe.RA_Umrechnung_p2_Einheit = CB_Druckverl.Text
        Druckverlust_umrechnung()
        DRP_Eingabe.RA_Umrechnung_v2_Einheit = CB_ströhmungsgeschw.Text
        StröhmungsGeschw_umrechnung()
        DRP_Eingabe.RA_Umrechnung_Genauigkeit_Bezeichnung = CB_genauigkeit.Text
        Genauigkeit_umrechnung()
        RM_eintragen_Modelle_in_Form(False)
        Fülle_tabelle()
    End Sub


    Private Sub CB_Formel_gas_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Formel_gas.SelectedValueChanged
    End Sub


    ''' <summary>
    ''' Committing a formula choice moves the focus on to the matching medium box.
    ''' </summary>
    Private Sub CB_Formel_gas_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Formel_gas.SelectionChangeCommitted
        Me.CB_Medium_gas.Focus()
    End Sub


    Private Sub CB_Formel_fl_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CB_Formel_fl.SelectionChangeCommitted
        Me.CB_Medium_fl.Focus()
    End Sub

    ''' <summary>
    ''' Checks the inputs, reads the medium's data and converts viscosity and densities. The values
    ''' are checked again afterwards, then pushed back to the form. Messstoff_Fehler_nr keeps the
    ''' result of the medium lookup.
    ''' </summary>
    Private Sub Medium_db_Abgleich()
        werte_prüfen_neu(DRP_Eingabe.Messstoff_Gas)
        DRP_Eingabe.Messstoff_Fehler_nr = Medium_Daten_auslesen_neu(DRP_Eingabe.Messstoff_TXT)
        If Medium_Temp_prüfung_grenzen() = False Then
        End If
        DRP_Eingabe.Viskosität = Viskosität_umrechnung_medium(DRP_Eingabe.Medium_such_Visk)
        DRP_Eingabe.Dichte = Dichte_umrechnung_Medium(DRP_Eingabe.Medium_Such_Dichte)
        DRP_Eingabe.Dichte_IN = Dichte_umrechnung_Medium(DRP_Eingabe.Medium_Such_Dichte_IN)
        ' Dichte_rel scales Dichte_IN by Umrechnung_Bezug_Betrieb. That function is called with
        ' the fixed arguments 0 and 1.013 and the Bezug_ID entries of Temp_rel_C and
        ' Druck_rel_bar.
        DRP_Eingabe.Dichte_rel = DRP_Eingabe.Dichte_IN * Umrechnung_Bezug_Betrieb(0, 1.013, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID))
        ' For a gas, Dichte is replaced by Dichte_IN times the operating-to-norm factor for the
        ' reference temperature and pressure. This discards the value converted two lines above.
        If DRP_Eingabe.Messstoff_Gas Then DRP_Eingabe.Dichte = DRP_Eingabe.Dichte_IN * Umrechnung_Betrieb_Norm(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)
        ' The second check runs on the converted values before drp_eingabe_nach_form writes them
        ' into the gas or liquid fields.
        werte_prüfen_neu(DRP_Eingabe.Messstoff_Gas)
        drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)
    End Sub

    Private Sub IB_Dichte_IN_gas_TextAlignChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Dichte_IN_gas.TextAlignChanged
    End Sub

    Private Sub CB_Dichte_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Dichte_gas.LostFocus
    End Sub

    Private Sub IB_Dichte_IN_gas_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IB_Dichte_IN_gas.Validated
    End Sub
    Private Sub Tab4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab4.Click

    End Sub
End Class
