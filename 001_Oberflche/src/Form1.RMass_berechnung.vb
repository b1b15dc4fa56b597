' Runs the Fenberix model selection for the input held in DRP_Eingabe. Each model is computed,
' flagged in Fenberix_Modelle and counted in RA_Anz_Modelle. Each later stage clears the flags of
' models that fail its check and recounts the ones left. A stage that leaves no model shows a
' numbered message and jumps to verlassen. When models remain, they are entered into the form and
' a proposal is picked among the displayed positions. The result is then either shown to the user
' or, in Canias mode, only checked against the requested model name.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

#Region "Fenberix"
    ''' <summary>
    ''' Computes every Fenberix model, then narrows the list by pressure loss, cavitation (liquid
    ''' only), maximum flow and minimum flow. It stops with a message at the first stage that leaves
    ''' no model.
    ''' </summary>
    Private Sub RMass_berechnung()
        ' Gebiet and Durchfluss are indexed by model number from 1 up to 11, so GSMTAnz_RM_Modelle
        ' must not exceed 11.
        Dim Gebiet(11) As Boolean, Durchfluss(11) As Double
        Dim Mindiff, Diff As Double, exit_loop, exit_loop2, exit_loop3, Canias_ausgabe As Boolean
        Dim Index As Integer, Dichte_rel, P1konst, P1konst_alt As Double

        exit_loop = False
        exit_loop2 = False
        Canias_ausgabe = False
        ' Every stage resets this count and then counts only the models still flagged, so after
        ' each stage it equals the number of surviving models.
        DRP_Eingabe.RA_Anz_Modelle = 0
        For Index = 1 To GSMTAnz_RM_Modelle
            Dichte_rel = DRP_Eingabe.Dichte_bezug
            P1konst_alt = 0
            exit_loop3 = False
            'Soll der P1 explizit eingegeben werden sucht RM selbst den richtigen heraus 
            'für Flüssig reicht dies normalerweise gut
            If DRP_Eingabe.Messstoff_Gas = True Then
                Dim Z As Integer
                Z = 1
                ' For gas the model is recomputed until its pressure loss settles. Each pass feeds
                ' the next one a density taken at the mean pressure across the loss. The loop ends
                ' when the loss exceeds the reference pressure, when it changes by less than 0.1
                ' percent, or after 20 passes.
                Do
                    RM_Berechne_Modell_gas(Index, Dichte_rel)
                    P1konst = DRP_Fenberix(Index, 10).p2_gas
                    ' This is the density scaled to the pressure halfway through the loss. For
                    ' example, Dichte_bezug 10, Druck_Bezug 5 and a loss of 2 give 10 / 5 * (5 -
                    ' 1) = 8 for the next pass.
                    Dichte_rel = DRP_Eingabe.Dichte_bezug / DRP_Eingabe.Druck_Bezug * (DRP_Eingabe.Druck_Bezug - P1konst * 0.5)
                    If DRP_Eingabe.Druck_Bezug < P1konst Then exit_loop3 = True
                    ' On the first pass P1konst_alt is 0, so the ratio is infinite or NaN and this
                    ' test cannot end the loop. Convergence can end it from the second pass on.
                    If Math.Abs((P1konst_alt - P1konst) / P1konst_alt) < 0.001 Then exit_loop3 = True
                    P1konst_alt = P1konst
                    Z = Z + 1
                    ' When the loop has not converged, p2_gas is set equal to Druck_Bezug. The
                    ' strict "<" test below then rejects the model.
                    If Z > 20 Then
                        DRP_Fenberix(Index, 10).p2_gas = DRP_Eingabe.Druck_Bezug
                        'automatisch Trifft hier genau den Sättigungsdampfdruck                
                    End If
                Loop Until Z > 20 Or exit_loop3 = True
            Else
                RM_Berechne_Modell(Index)
            End If
            Durchfluss(Index) = 0
            ' Gas uses the gas mass flow. Liquid uses the mass flow when Bezugs_nr is 3 and the
            ' volume flow otherwise. The minimum-flow stage compares this value with 10.
            If DRP_Eingabe.Messstoff_Gas = True Then
                Durchfluss(Index) = DRP_Fenberix(Index, 10).Fpmg
            Else
                If DRP_Eingabe.Bezugs_nr = 3 Then
                    Durchfluss(Index) = DRP_Fenberix(Index, 10).Fpmf
                Else
                    Durchfluss(Index) = DRP_Fenberix(Index, 10).Fpvf
                End If
            End If
            ' First stage: a model is kept only if its pressure loss is below the reference
            ' pressure.
            If DRP_Eingabe.Messstoff_Gas = True Then
                Fenberix_Modelle(Index) = (DRP_Fenberix(Index, 10).p2_gas < DRP_Eingabe.Druck_Bezug)
            Else
                Fenberix_Modelle(Index) = (DRP_Fenberix(Index, 10).P2_Fl < DRP_Eingabe.Druck_Bezug)
            End If
            If Fenberix_Modelle(Index) = True Then DRP_Eingabe.RA_Anz_Modelle = DRP_Eingabe.RA_Anz_Modelle + 1
        Next Index
        ' Message 11 reports that no model passed the pressure-loss stage.
        If DRP_Eingabe.RA_Anz_Modelle = 0 Then
            Fenberix_fehler = True
            Meldungen_Löschen()
            Meldungen_Anzeigen(11, 0, 0)
            Meldungen_Fenster_aktiv()
            GoTo verlassen
        End If
        '=========================
        If DRP_Eingabe.Messstoff_Gas = False Then
            DRP_Eingabe.RA_Anz_Modelle = 0
            ' Cavitation stage, liquid only. A model survives when the inlet pressure covers 1.7
            ' times its loss plus the saturation vapour pressure.
            For Index = 1 To GSMTAnz_RM_Modelle    'erste prüfung eignung
                If Fenberix_Modelle(Index) = True Then
                    If DRP_Eingabe.Messstoff_Gas = True Then
                        Fenberix_Modelle(Index) = Not (1.7 * DRP_Fenberix(Index, 10).p2_gas + DRP_Eingabe.Medium_Sat_Dampfdruck <= DRP_Eingabe.Druck_Bezug)
                    Else
                        ' For example, a loss of 2 with a vapour pressure of 0.5 needs Druck_Bezug
                        ' of at least 3.9.
                        Fenberix_Modelle(Index) = (DRP_Eingabe.Druck_Bezug >= 1.7 * DRP_Fenberix(Index, 10).P2_Fl + DRP_Eingabe.Medium_Sat_Dampfdruck)
                    End If
                    If Fenberix_Modelle(Index) = True Then DRP_Eingabe.RA_Anz_Modelle = DRP_Eingabe.RA_Anz_Modelle + 1
                End If
            Next Index
        End If

        '=============================================
        If DRP_Eingabe.RA_Anz_Modelle = 0 Then
            Fenberix_fehler = True
            Meldungen_Löschen()
            Meldungen_Anzeigen(16, 0, 0)
            Meldungen_Fenster_aktiv()
            GoTo verlassen
        End If
        '====================================
        Fenberix_Modelle_Merke = Fenberix_Modelle
        ' Keeps the number of models that passed the pressure-loss and cavitation stages.
        DRP_Eingabe.RA_ANz_Modelle_merke = DRP_Eingabe.RA_Anz_Modelle
        For Index = 1 To GSMTAnz_RM_Modelle
            Gebiet(Index) = Fenberix_Modelle(Index)
        Next Index
        DRP_Eingabe.RA_Anz_Modelle = 0

        ' Maximum-flow stage. Gas compares the velocity v2 with vmax, and liquid compares QV with
        ' Qmax. A failure here shows message 10 for gas or 9 for liquid.
        For Index = 1 To GSMTAnz_RM_Modelle    'Prüfung der Volumenstromgrenzwerte    
            If Fenberix_Modelle(Index) = True Then
                If DRP_Eingabe.Messstoff_Gas = True Then
                    Fenberix_Modelle(Index) = ((DRP_Fenberix(Index, 10).v2 <= DRP_Fenberix(Index, 10).vmax))
                Else
                    Fenberix_Modelle(Index) = ((DRP_Fenberix(Index, 10).Qmax >= DRP_Fenberix(Index, 10).QV))
                End If
            End If
            If Fenberix_Modelle(Index) = True Then DRP_Eingabe.RA_Anz_Modelle = DRP_Eingabe.RA_Anz_Modelle + 1
        Next Index
        If DRP_Eingabe.RA_Anz_Modelle = 0 Then
            Fenberix_fehler = True
            Meldungen_Löschen()
            If DRP_Eingabe.Messstoff_Gas = True Then
                Meldungen_Anzeigen(10, 0, 0)
            Else
                Meldungen_Anzeigen(9, 0, 0)
            End If
            Meldungen_Fenster_aktiv()
            GoTo verlassen
        End If
        '======================================
        DRP_Eingabe.RA_Anz_Modelle = 0

        For Index = 1 To GSMTAnz_RM_Modelle    'Prüfung der minimalen Durchdfluss        
            If Fenberix_Modelle(Index) = True Then

                If DRP_Eingabe.Messstoff_Gas = True Then
                    ' Minimum-flow stage. A model passes if its minimum flow is below QV, or if
                    ' the flow chosen above is under 10 whatever the minimum is.
                    Fenberix_Modelle(Index) = (DRP_Fenberix(Index, 10).Qmin_G < DRP_Fenberix(Index, 10).QV) Or (Durchfluss(Index) < 10)
                Else
                    Fenberix_Modelle(Index) = (DRP_Fenberix(Index, 10).Qmin_fl < DRP_Fenberix(Index, 10).QV) Or (Durchfluss(Index) < 10)
                End If
            End If
            If Fenberix_Modelle(Index) = True Then DRP_Eingabe.RA_Anz_Modelle = DRP_Eingabe.RA_Anz_Modelle + 1
        Next Index
        If DRP_Eingabe.RA_Anz_Modelle = 0 Then
            Fenberix_fehler = True
            Meldungen_Löschen()
            Meldungen_Anzeigen(8, 0, 0)
            Meldungen_Fenster_aktiv()
            GoTo verlassen
        End If


        '====================================
        If DRP_Eingabe.RA_Anz_Modelle = 0 Then
            If DRP_Eingabe.Messstoff_Gas = True Then
                If DRP_Fenberix(Index, 10).vmax < DRP_Fenberix(Index, 10).v2 Then
                    Fenberix_fehler = True
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(10, 0, 0)
                    Meldungen_Fenster_aktiv()
                    GoTo verlassen
                End If
                If DRP_Fenberix(Index, 10).Qmin_G > DRP_Fenberix(Index, 10).QV Then
                    Fenberix_fehler = True
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(8, 0, 0)
                    Meldungen_Fenster_aktiv()
                    GoTo verlassen
                End If
                Fenberix_Modelle = Fenberix_Modelle_Merke
                DRP_Eingabe.RA_Anz_Modelle = DRP_Eingabe.RA_ANz_Modelle_merke
                If DRP_Eingabe.RA_Anz_Modelle > 4 Then DRP_Eingabe.RA_Anz_Modelle = 4    'Ausgabe auf 4 beschränken
            End If
            'Canias Modellvorgabe abfangen und Fehler Ausgeben 
            If DRP_Eingabe.Messstoff_Gas = False Then
                If DRP_Eingabe.Viskosität_bezug > Fenberix_Visk_prüfung_Fl Then
                    Fenberix_fehler = True
                    Meldungen_Löschen()
                    Meldungen_Anzeigen(12, 0, 0)
                    Meldungen_Fenster_aktiv()
                    Fenberix_Modelle = Fenberix_Modelle_Merke
                    DRP_Eingabe.RA_Anz_Modelle = DRP_Eingabe.RA_ANz_Modelle_merke
                    If DRP_Eingabe.RA_Anz_Modelle > 4 Then DRP_Eingabe.RA_Anz_Modelle = 4    'Ausgabe auf 4 beschränken
                End If
            End If
        End If

        '===========================================
        If Dataview_Fenberix_Ströhmungsgeschw.Count <> 0 Then
            ' Conversion factors come from the first row of each view. An empty view leaves the
            ' earlier factor in place.
            DRP_Eingabe.RA_Umrechnung_v2_Faktor = Dataview_Fenberix_Ströhmungsgeschw(0).Row("Faktor")
        End If
        ' The filter narrows the pressure view to rows flagged Druckverl_Rmass before the first
        ' row is read.
        Dataview_druck_Temp.RowFilter = "Druckverl_Rmass= true"
        If Dataview_druck_Temp.Count <> 0 Then
            DRP_Eingabe.RA_Umrechnung_p2_Faktor = Dataview_druck_Temp(0).Row("Faktor")
        End If
        '==========================================================
        '==============================================
        '======ersten Treffer einsetzen nachgesetzte Prüfung=========
        If DRP_Eingabe.RA_Anz_Modelle > 0 Then
            ' The proposal loops below read Fenberix_Anzeige_nr at positions 1 to RA_Anz_Modelle,
            ' after this call has entered the models into the form.
            RM_eintragen_Modelle_in_Form(True)

            ' Liquid proposal: the displayed model whose loss is nearest 1. The strict "<" keeps
            ' the earlier entry on a tie. Fenberix_Vorschlag is a position in Fenberix_Anzeige_nr,
            ' not a model index.
            If DRP_Eingabe.Messstoff_Gas = False Then
                For Index = 1 To DRP_Eingabe.RA_Anz_Modelle
                    If Index = 1 Then
                        ' For example, losses of 0.6, 1.3 and 0.9 give distances 0.4, 0.3 and 0.1,
                        ' so position 3 is proposed.
                        Mindiff = DRP_Fenberix(Fenberix_Anzeige_nr(Index), 10).P2_Fl - 1
                        If Mindiff < 0 Then Mindiff *= -1
                        Fenberix_Vorschlag = Index
                    Else
                        Diff = DRP_Fenberix(Fenberix_Anzeige_nr(Index), 10).P2_Fl - 1
                        If Diff < 0 Then Diff *= -1
                        If Diff < Mindiff Then
                            Mindiff = Diff
                            Fenberix_Vorschlag = Index
                        End If
                    End If 'index=1
                Next Index
            Else
                'Prüfung 0,1*Druck_bezug<p_2
                For Index = 1 To DRP_Eingabe.RA_Anz_Modelle
                    If Index = 1 Then
                        ' Gas proposal: the displayed model whose loss is nearest a tenth of the
                        ' reference pressure. With Druck_Bezug 10, losses of 0.8 and 1.5 give
                        ' distances 0.2 and 0.5, so position 1 is proposed. On a tie the earlier
                        ' position stays.
                        Mindiff = Math.Abs(DRP_Eingabe.Druck_Bezug * 0.1 - DRP_Fenberix(Fenberix_Anzeige_nr(Index), 10).p2_gas)
                        Fenberix_Vorschlag = Index
                    Else
                        If Math.Abs(DRP_Eingabe.Druck_Bezug * 0.1 - DRP_Fenberix(Fenberix_Anzeige_nr(Index), 10).p2_gas) < Mindiff Then
                            Mindiff = Math.Abs(DRP_Eingabe.Druck_Bezug * 0.1 - DRP_Fenberix(Fenberix_Anzeige_nr(Index), 10).p2_gas)
                            Fenberix_Vorschlag = Index
                        End If
                    End If
                Next Index
            End If
            ' In interactive mode the proposal is marked and the output tab and info box are
            ' shown. In Canias mode nothing is displayed.
            If Canias_Betrieb = False Then
                RA_Markiere_auswahl(Fenberix_Vorschlag, Fenberix_Vorschlag)
                Tab_Ausgabe_RM.SelectedIndex = 0
                Tab_Ausgabe_RM.Visible = True
                Fülle_info_Anzeige()
                Info_box.Visible = True
                RM_allgemeine_umrechnung()
            Else
                DRP_Eingabe.Canias_Model_Match = False
                For Index = 1 To DRP_Eingabe.RA_Anz_Modelle
                    ' An exact name comparison: the flag is true if any displayed model carries
                    ' the requested name.
                    If DRP_Eingabe.Modell = DRP_Fenberix(Fenberix_Anzeige_nr(Index), 10).Modell_Name Then DRP_Eingabe.Canias_Model_Match = True
                Next Index
                Exit Sub
            End If 'canias_betrieb
        Else
            Exit Sub
        End If
        Exit Sub
' Every rejection path sets Canias_Fehler to 2 and a successful run leaves it unchanged.
' Fenberix_fehler is set before each jump here.
verlassen:
        Canias_Fehler = 2
    End Sub

#End Region

End Class
