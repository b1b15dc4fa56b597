' Turns the stored results of one meter into text on a fixed grid of labels on this form.
' Fülle_tabelle picks the meter through Fenberix_Anzeige_nr and Fenberix_Auswahl_gerät. It writes
' a header row of units, then walks ten rows, each bound to one element of that meter's result
' table in reverse order. Every value that has a unit is divided by a factor from DRP_Eingabe, and
' numbers are rounded by signifikant to a fixed count of significant digits. The medium flag,
' Bezugs_nr and the accuracy number in DRP_Eingabe decide which stored field fills the pressure
' and error columns.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the units row, the model caption and the ten result rows for the selected meter. It
    ''' only reads DRP_Eingabe and DRP_Fenberix and only writes label texts. It must therefore run
    ''' after the results are computed, and again after any change to a unit, the medium or the
    ''' accuracy setting, because nothing here reacts to such changes.
    ''' </summary>
    Public Sub Fülle_tabelle()
        ' a is the row counter of the loop below. Row a writes the labels named L followed by a,
        ' and the last digit names the column: 1 percent, 2 flow, 3 pressure, 4 error in % v.M., 5
        ' velocity, 6 the Re value.
        Dim a, s As Integer ' Zählvariable
        Dim i As Integer ' Anpassen an die Reihe
        ' nr stays fixed for the whole call, and only the second index, 11 - a, changes from row
        ' to row.
        Dim nr As Integer ' Nummer des ausgewählten FenbeRix
        ' nr selects the meter in the first dimension of DRP_Fenberix and must be a valid index
        ' there. All ten rows below read from this one meter.
        nr = Fenberix_Anzeige_nr(Fenberix_Auswahl_gerät) ' richtiges Rohr aussuchen

        ' Column 1 shows the raw Proz value, so its header is a fixed percent sign rather than a
        ' unit taken from DRP_Eingabe.
        L_01.Text = "%"
        ' The flow column is Qmax scaled by a percentage with no conversion factor, so its header
        ' is the unit that Qmax itself is held in.
        L_02.Text = DRP_Eingabe.qmax_Einheit     '"m³/h"
        ' The pressure values below are divided by RA_Umrechnung_p2_Faktor, so this unit text and
        ' that factor must describe the same target unit, or the header and the numbers disagree.
        L_03.Text = DRP_Eingabe.RA_Umrechnung_p2_Einheit      '"mbar"
        ' This header stays the same whichever of the two accuracy field groups fills the column.
        L_04.Text = "% v.M."
        ' Velocity uses the same pairing as pressure: values are divided by
        ' RA_Umrechnung_v2_Faktor and labelled with this unit text.
        L05.Text = DRP_Eingabe.RA_Umrechnung_v2_Einheit
        ' The Re column has no unit, so its header is set to an empty string, which also clears
        ' any text left from an earlier call.
        L06.Text = ""
        ' The caption above the table is copied from the input record without any change.
        Info_l0.Text = DRP_Eingabe.RA_Anzeige_Modell_TEXT
        ' Ten passes, one per row. The labels are separate controls rather than an array, so the
        ' Select Case below maps each pass to its own six labels.
        For a = 1 To 10 Step 1
            Select Case a
                Case 1
                    ' Row a reads element 11 - a, so the table appears in reverse: row 1 reads
                    ' element 10, row 10 reads element 1, and element 0 is never shown. Proz is
                    ' written with ToString and does not go through signifikant, so it appears
                    ' with all its digits.
                    L11.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    ' Flow for this row is Qmax times the percentage. For example, Qmax 250 and
                    ' Proz 40 give 250 * 40 / 100 = 100, which signifikant then rounds to 4
                    ' significant digits.
                    L12.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    ' Gas and liquid pressures are stored in separate fields. The medium flag
                    ' picks one, and the same factor converts either. For example, a stored 2500
                    ' with a factor of 100 gives 25 before rounding to 3 digits.
                    If DRP_Eingabe.Messstoff_Gas Then
                        L13.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L13.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    ' Velocity is converted the same way as pressure. Both factors must be set and
                    ' nonzero before this call, because each row divides by them.
                    L15.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    ' The Re value is written without conversion and rounded to 4 significant
                    ' digits, like the flow.
                    L16.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    ' Accuracy number 1 takes the Fp fields and 2 takes the Fa fields. Any other
                    ' number matches no case, so the error label keeps whatever text it had
                    ' before.
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            ' Within a group, the field is chosen three ways: gas uses the field
                            ' ending in mg, liquid with Bezugs_nr 3 uses the one ending in mf, and
                            ' any other liquid uses the one ending in vf. Error values get only 2
                            ' significant digits.
                            If DRP_Eingabe.Messstoff_Gas Then
                                L14.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                ' Only the value 3 selects the mf field. Every other Bezugs_nr,
                                ' including 0, falls through to the vf field.
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L14.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L14.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        ' This is the same three-way choice as case 1 but from the Fa fields. The
                        ' medium and Bezugs_nr tests must stay in step with case 1, so that
                        ' switching the accuracy number changes only the group and not the rule.
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L14.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L14.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L14.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The second row reads element 9 into L21 to L26. Apart from the label names and
                ' the index, it repeats row 1 line for line, so a change to any column must be
                ' made in all ten cases.
                Case 2
                    L21.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    L22.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        L23.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L23.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L25.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L26.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L24.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L24.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L24.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L24.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L24.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L24.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The third row reads element 8 into L31 to L36.
                Case 3
                    L31.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    L32.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        ' As in every row, the gas branch reads p2_gas and the liquid branch reads
                        ' P2_Fl. Both are divided by the same factor, so they must be stored in
                        ' the same base unit.
                        L33.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L33.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L35.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L36.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L34.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L34.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L34.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L34.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L34.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L34.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The fourth row reads element 7 into L41 to L46.
                Case 4
                    L41.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    L42.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        L43.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L43.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L45.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L46.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L44.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L44.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L44.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L44.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L44.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L44.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The fifth row reads element 6 into L51 to L56.
                Case 5
                    L51.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    ' For example, with Qmax 250 and a Proz of 60 in element 6, this label gets
                    ' 150, because 250 * 60 / 100 = 150.
                    L52.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        L53.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L53.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L55.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L56.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L54.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L54.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L54.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L54.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L54.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L54.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The sixth row reads element 5 into L61 to L66.
                Case 6
                    L61.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    L62.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        L63.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L63.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L65.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L66.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L64.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L64.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L64.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L64.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L64.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L64.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The seventh row reads element 4 into L71 to L76.
                Case 7
                    L71.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    L72.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        L73.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L73.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L75.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L76.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    ' If the accuracy number is 0 or 3 here, L74 is not written, just as in the
                    ' other rows.
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L74.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L74.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L74.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L74.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L74.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L74.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The eighth row reads element 3 into L81 to L86.
                Case 8
                    L81.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    L82.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        L83.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L83.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L85.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L86.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L84.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L84.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L84.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L84.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L84.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L84.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The ninth row reads element 2 into L91 to L96.
                Case 9
                    L91.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    L92.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        L93.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L93.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L95.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L96.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L94.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L94.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L94.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L94.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L94.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L94.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
                ' The last row reads element 1, the lowest index this method reads. Its labels
                ' carry the two-digit row number 10, as in L101 to L106.
                Case 10
                    L101.Text = DRP_Fenberix(nr, 11 - a).Proz.ToString
                    L102.Text = signifikant(DRP_Eingabe.Qmax * DRP_Fenberix(nr, 11 - a).Proz / 100, 4)
                    If DRP_Eingabe.Messstoff_Gas Then
                        L103.Text = signifikant(DRP_Fenberix(nr, 11 - a).p2_gas / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    Else
                        L103.Text = signifikant(DRP_Fenberix(nr, 11 - a).P2_Fl / DRP_Eingabe.RA_Umrechnung_p2_Faktor, 3)
                    End If
                    L105.Text = signifikant(DRP_Fenberix(nr, 11 - a).v2 / DRP_Eingabe.RA_Umrechnung_v2_Faktor, 3)
                    L106.Text = signifikant(DRP_Fenberix(nr, 11 - a).Re, 4)
                    ' As in every row, an accuracy number other than 1 or 2 leaves L104 unchanged.
                    Select Case DRP_Eingabe.RA_Umrechnung_Genauigkeit_Nr
                        Case 1
                            If DRP_Eingabe.Messstoff_Gas Then
                                L104.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L104.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpmf, 2)
                                Else
                                    L104.Text = signifikant(DRP_Fenberix(nr, 11 - a).Fpvf, 2)
                                End If

                            End If
                        Case 2
                            If DRP_Eingabe.Messstoff_Gas Then
                                L104.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famg, 2)
                            Else
                                If DRP_Eingabe.Bezugs_nr = 3 Then
                                    L104.Text = signifikant(DRP_Fenberix(nr, 11 - a).Famf, 2)
                                Else
                                    L104.Text = signifikant(DRP_Fenberix(nr, 11 - a).Favf, 2)
                                End If

                            End If
                    End Select
            End Select
        Next a
    End Sub
End Class
