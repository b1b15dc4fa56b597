' Shared helpers for a Windows Forms program. They set fixed screen positions for several form
' tabs and load value tables and default inputs into global state. Text-box routines parse,
' format, limit and highlight numeric entries, and the Enter-key handlers normalize a box through
' Kontrolle_Eingabe before moving focus to the next one. Messages are looked up by number in one
' of two DataViews, get #1/#2 filled in, and collect in Fehlertext and Error_Memory_Meldungen;
' Meldungen_Fenster_aktiv then either shows them in a message box or, when Canias_Betrieb is set,
' writes them into DRP_Eingabe. signifikant rounds a number to a given count of significant digits
' for display.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic

Module standard

    
    ''' <summary>
    ''' Indices 0 to 4 of each position table get the same coordinates, so every tab of one kind
    ''' starts at one spot: input and FenbeRix at x 80, output and picture at x 512, all at y 184,
    ''' and the info table at 64/76.
    ''' </summary>
    Public Sub Positionen_festlegen()

        '     ' Eingabe

        POS_Tab_eingabe(0).x = 80 : POS_Tab_eingabe(0).y = 184
        POS_Tab_eingabe(1).x = 80 : POS_Tab_eingabe(1).y = 184
        POS_Tab_eingabe(2).x = 80 : POS_Tab_eingabe(2).y = 184
        POS_Tab_eingabe(3).x = 80 : POS_Tab_eingabe(3).y = 184
        POS_Tab_eingabe(4).x = 80 : POS_Tab_eingabe(4).y = 184

        '        ' Ausgabe

        POS_Tab_Ausgabe(0).x = 512 : POS_Tab_Ausgabe(0).y = 184
        POS_Tab_Ausgabe(1).x = 512 : POS_Tab_Ausgabe(1).y = 184
        POS_Tab_Ausgabe(2).x = 512 : POS_Tab_Ausgabe(2).y = 184
        POS_Tab_Ausgabe(3).x = 512 : POS_Tab_Ausgabe(3).y = 184
        POS_Tab_Ausgabe(4).x = 512 : POS_Tab_Ausgabe(4).y = 184

        '        ' FenbeRix

        POS_Tab_RMASS(0).x = 80 : POS_Tab_RMASS(0).y = 184
        POS_Tab_RMASS(1).x = 80 : POS_Tab_RMASS(1).y = 184
        POS_Tab_RMASS(2).x = 80 : POS_Tab_RMASS(2).y = 184
        POS_Tab_RMASS(3).x = 80 : POS_Tab_RMASS(3).y = 184
        POS_Tab_RMASS(4).x = 80 : POS_Tab_RMASS(4).y = 184

        '        ' Rmass_info

        POS_Tab_RMAS_info(0).x = 64 : POS_Tab_RMAS_info(0).y = 76
        POS_Tab_RMAS_info(1).x = 64 : POS_Tab_RMAS_info(1).y = 76
        POS_Tab_RMAS_info(2).x = 64 : POS_Tab_RMAS_info(2).y = 76
        POS_Tab_RMAS_info(3).x = 64 : POS_Tab_RMAS_info(3).y = 76
        POS_Tab_RMAS_info(4).x = 64 : POS_Tab_RMAS_info(4).y = 76

        '    ' Bild

        POS_Tab_Bild(0).x = 512 : POS_Tab_Bild(0).y = 184
        POS_Tab_Bild(1).x = 512 : POS_Tab_Bild(1).y = 184
        POS_Tab_Bild(2).x = 512 : POS_Tab_Bild(2).y = 184
        POS_Tab_Bild(3).x = 512 : POS_Tab_Bild(3).y = 184
        POS_Tab_Bild(4).x = 512 : POS_Tab_Bild(4).y = 184

    End Sub
    ''' <summary>
    ''' Shows Wert rounded to sig significant digits; a negative sig gives scientific notation, as
    ''' handled in signifikant.
    ''' </summary>
    Public Sub Fülle_textbox_sig(ByVal Textfeld As TextBox, ByVal Wert As Double, ByVal sig As Integer)

        Textfeld.Text = signifikant(Wert, sig)

    End Sub
    ''' <summary>
    ''' Writes the number, then reparses and reformats it with Formatierung; both steps use the
    ''' current culture, so the round trip keeps the value.
    ''' </summary>
    Public Sub Fülle_textbox(ByVal Textfeld As TextBox, ByVal Wert As Double, ByVal Formatierung As String)

        Textfeld.Text = Wert.ToString
        Call Kontrolle_Eingabe(Textfeld, Formatierung)

    End Sub
    ''' <summary>
    ''' Counts digits and lowercase "e" in the trimmed text; signs, separators and an upper-case "E"
    ''' are not counted. Example: "-12.5e3" gives 5.
    ''' </summary>
    Public Function Ermittle_Anzahl_Stellen(ByVal Textfeld As System.Windows.Forms.TextBox) As Integer

        Dim Text_str As String
        Dim Zähler, cnt, len_str As Integer


        Text_str = Textfeld.Text.Trim
        len_str = Len(Text_str)
        cnt = 0
        If len_str > 0 Then
            For Zähler = 1 To len_str
                Select Case Mid(Text_str, Zähler, 1)
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "e"
                        cnt = cnt + 1
                End Select
            Next
        End If
        Ermittle_Anzahl_Stellen = cnt

    End Function
    ''' <summary>
    ''' When the text holds too many counted characters, that many characters are cut from its end,
    ''' whatever they are. Example: "1.2345" with limit 3 has 5 counted of 6 characters, so Mid
    ''' keeps 4 and leaves "1.23".
    ''' </summary>
    Public Sub Begrenze_Anzahl_Stellen(ByVal textfeld As System.Windows.Forms.TextBox, ByVal Anz_stellen As Integer)

        Dim Anz_ges As Integer

        Anz_ges = Ermittle_Anzahl_Stellen(textfeld)

        If Anz_ges > Anz_stellen Then
            textfeld.Text = Mid(textfeld.Text, 1, (Len(textfeld.Text) - Anz_ges + Anz_stellen))
        Else
            ' Ok Nix machen
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when more than Anz_Stellen digits or "e" are present; the count is skipped
    ''' when the trimmed text is no longer than the limit, since it cannot exceed it then.
    ''' </summary>
    Public Function Fehler_Kontrolle_Anz_Stellen(ByVal Textfeld As System.Windows.Forms.TextBox, ByVal Anz_Stellen As Integer) As Boolean

        Dim Text_str As String
        Dim Zähler1, cnt1, len_str As Integer

        Text_str = Textfeld.Text.Trim
        len_str = Len(Text_str)
        Fehler_Kontrolle_Anz_Stellen = False

        If len_str > Anz_Stellen Then
            For Zähler1 = 1 To len_str
                Select Case Mid(Text_str, Zähler1, 1)
                    Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "e"
                        cnt1 = cnt1 + 1
                End Select
            Next
            If cnt1 > Anz_Stellen Then
                Fehler_Kontrolle_Anz_Stellen = True
            End If
        End If

    End Function
    Public Sub Kontrolle_Eingabe(ByVal Textfeld As TextBox, ByVal Formatierung As String)

        Dim Wert As Double

        ' Any text Double.Parse rejects, an empty box included, jumps to Fehler and is shown as 0
        ' in the given format.
        On Error GoTo Fehler

        Wert = Double.Parse(Textfeld.Text)

        GoTo weiter
Fehler:
        Wert = 0
weiter:

        Textfeld.Text = Wert.ToString(Formatierung)
    End Sub


    ''' <summary>
    ''' Enter is marked handled so the key does not reach the box itself; focus moves only to a
    ''' target that is enabled and visible.
    ''' </summary>
    Public Sub Focus_Textbox_setzen(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal to_textbox As System.Windows.Forms.TextBox)
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            If to_textbox.Enabled And to_textbox.Visible Then
                to_textbox.Focus()
            End If
        End If

    End Sub


    ''' <summary>
    ''' On Enter the error colour is cleared and the value normalized, then the next box gets focus
    ''' with its text selected so typing replaces it.
    ''' </summary>
    Public Sub Kontrolle_Focus(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal Textfeld As System.Windows.Forms.TextBox, ByVal Formatierung As String, ByVal to_textbox As System.Windows.Forms.TextBox)
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            Call Fehler_Textbox_freigeben(Textfeld)
            Call Kontrolle_Eingabe(Textfeld, Formatierung)

            'Vom neuen Platz zu setzender Focus:
            If to_textbox.Enabled And to_textbox.Visible Then
                to_textbox.Focus()
                to_textbox.SelectAll()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Colours change only outside Canias_Betrieb; the marked box is also re-enabled so the user
    ''' can correct it.
    ''' </summary>
    Public Sub Fehler_Textbox_markieren(ByVal ob As System.Windows.Forms.TextBox)

        If Canias_Betrieb = False Then
            ob.BackColor = Color.Khaki : ob.Enabled = True
        End If


    End Sub
    Public Sub Fehler_Textbox_freigeben(ByVal ob As System.Windows.Forms.TextBox)
        If Canias_Betrieb = False Then
            ob.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Fills Rubbel(0..36) with a fixed ascending series from 0 to 12000.
    ''' </summary>
    Public Sub Startwerte_eintragen()


        Rubbel(0) = 0
        Rubbel(1) = 1
        Rubbel(2) = 2
        Rubbel(3) = 4
        Rubbel(4) = 6
        Rubbel(5) = 8
        Rubbel(6) = 10
        Rubbel(7) = 12
        Rubbel(8) = 16
        Rubbel(9) = 20
        Rubbel(10) = 25
        Rubbel(11) = 30
        Rubbel(12) = 40
        Rubbel(13) = 50
        Rubbel(14) = 60
        Rubbel(15) = 80
        Rubbel(16) = 100
        Rubbel(17) = 120
        Rubbel(18) = 160
        Rubbel(19) = 200
        Rubbel(20) = 250
        Rubbel(21) = 300
        Rubbel(22) = 400
        Rubbel(23) = 500
        Rubbel(24) = 600
        Rubbel(25) = 800
        Rubbel(26) = 1000
        Rubbel(27) = 1200
        Rubbel(28) = 1600
        Rubbel(29) = 2000
        Rubbel(30) = 2500
        Rubbel(31) = 3000
        Rubbel(32) = 4000
        Rubbel(33) = 5000
        Rubbel(34) = 6000
        Rubbel(35) = 8000
        Rubbel(36) = 12000

    End Sub

    ''' <summary>
    ''' Resets the shared input record to its defaults: 20 °C, 1 bar absolute, 1 mPas and 1 g/cm³,
    ''' with no flow unit.
    ''' </summary>
    Public Sub Vorgabewerte_eintragen()


        DRP_Eingabe.Temperatur = 20
        DRP_Eingabe.Temperatur_Einheit = "°C"
        DRP_Eingabe.Temperatur_Bezug = 0
        DRP_Eingabe.Druck = 1
        DRP_Eingabe.Druck_Bezug = 1
        DRP_Eingabe.Druck_Einheit = "bar"
        DRP_Eingabe.Druck_ÜD = "abs."
        DRP_Eingabe.Viskosität = 1
        DRP_Eingabe.Viskosität_bezug = 1
        DRP_Eingabe.Viskosität_Einheit = "mPas"
        DRP_Eingabe.Dichte = 1
        DRP_Eingabe.Dichte_bezug = 1
        DRP_Eingabe.Dichte_Einheit = "g/cm³"
        DRP_Eingabe.Dichte_Einheit_F = 1
        DRP_Eingabe.qmax_Einheit = ""

    End Sub
    ''' <summary>
    ''' True when Double.Parse accepts the text in the current culture, False otherwise; with no As
    ''' clause the Boolean comes back as Object.
    ''' </summary>
    Public Function wert_ok(ByVal Text_str As String)
        Dim faktor As Double

        On Error GoTo Fehler

        faktor = Double.Parse(Text_str)

        wert_ok = True
        Exit Function
Fehler:
        wert_ok = False
    End Function


    Public Sub Meldungen_Anzeigen(ByVal Nummer As Integer, ByVal Wert1 As Double, ByVal Wert2 As Double)

        Dim Meldung2, Meldung_1 As String
        Dim Pos As Integer

        ' Canias_Fehler is raised to 1 only while it is still 0, so a nonzero value set elsewhere
        ' is kept.
        If Canias_Fehler = 0 Then
            Canias_Fehler = 1
        End If

        DRP_Eingabe.Canius_ERRNUM = Nummer

        ' The FenbeRix table gives one text per language and leaves the second line empty; the
        ' general table gives two lines.
        If Fenberix_fehler Then
            Dataview_FenbeRix_Meldungen.RowFilter = "Nr_meldung =" & Nummer.ToString
            Meldung2 = ""
            ' Text is taken only when exactly one row matches the number; otherwise the texts stay
            ' empty. Sprache 0, 1 and 2 pick the D, E and F columns, and any other value also
            ' leaves them empty.
            If Dataview_FenbeRix_Meldungen.Count = 1 Then
                Select Case Sprache
                    Case 0
                        If Not (Dataview_FenbeRix_Meldungen(0).Row.IsNull("Text_D")) Then Meldung_1 = Dataview_FenbeRix_Meldungen(0).Row("Text_D")
                    Case 1
                        If Not (Dataview_FenbeRix_Meldungen(0).Row.IsNull("Text_E")) Then Meldung_1 = Dataview_FenbeRix_Meldungen(0).Row("Text_E")
                    Case 2
                        If Not (Dataview_FenbeRix_Meldungen(0).Row.IsNull("Text_F")) Then Meldung_1 = Dataview_FenbeRix_Meldungen(0).Row("Text_F")
                End Select
            End If
        Else

            Dataview_Meldungen.RowFilter = "Nr_meldung =" & Nummer.ToString

            If Dataview_Meldungen.Count = 1 Then

                Select Case Sprache


                    Case 0
                        'Meldung_1
                        If Not (Dataview_Meldungen(0).Row.IsNull("Text_D_1")) Then
                            Meldung_1 = Dataview_Meldungen(0).Row("Text_D_1")
                        End If
                        'Meldung_2
                        If Not (Dataview_Meldungen(0).Row.IsNull("Text_D_2")) Then
                            Meldung2 = Dataview_Meldungen(0).Row("Text_D_2")
                        End If
                    Case 1
                        'Meldung_1
                        If Not (Dataview_Meldungen(0).Row.IsNull("Text_E_1")) Then
                            Meldung_1 = Dataview_Meldungen(0).Row("Text_E_1")
                        End If
                        'Meldung_2
                        If Not (Dataview_Meldungen(0).Row.IsNull("Text_E_2")) Then
                            Meldung2 = Dataview_Meldungen(0).Row("Text_E_2")
                        End If
                    Case 2
                        'Meldung_1
                        If Not (Dataview_Meldungen(0).Row.IsNull("Text_F_1")) Then
                            Meldung_1 = Dataview_Meldungen(0).Row("Text_F_1")
                        End If
                        'Meldung_2
                        If Not (Dataview_Meldungen(0).Row.IsNull("Text_F_2")) Then
                            Meldung2 = Dataview_Meldungen(0).Row("Text_F_2")
                        End If
                End Select
            End If
        End If

        ' Only the first "#1" and the first "#2" are replaced. Example: "Wert #1 zu gross" with
        ' Wert1 = 3.5 becomes "Wert 3.5 zu gross".
        If InStr(Meldung_1, "#1") > 0 Then
            Pos = InStr(Meldung_1, "#1")
            Meldung_1 = Trim(Mid(Meldung_1, 1, Pos - 1) & Wert1.ToString & Mid(Meldung_1, Pos + 2))
        End If

        If InStr(Meldung_1, "#2") > 0 Then
            Pos = InStr(Meldung_1, "#2")
            Meldung_1 = Trim(Mid(Meldung_1, 1, Pos - 1) & Wert2.ToString & Mid(Meldung_1, Pos + 2))
        End If

        ' New messages go in front, so the latest one appears first in Fehlertext.
        Fehlertext = "(" & Nummer.ToString & ") " & Meldung_1 & vbCrLf & Meldung2 & vbCrLf & vbCrLf & Fehlertext
        DRP_Eingabe.Canias_LTEXT = Fehlertext & DRP_Eingabe.Canias_LTEXT
        ' Texts over 60 characters are written as two lines of up to 80 characters each. Anything
        ' after character 160 is dropped, and a text of 61 to 80 characters gets an empty second
        ' line.
        If Len(Meldung_1) > 60 Then
            Error_Memory_Meldungen = Error_Memory_Meldungen & Mid(Meldung_1, 1, 80) & vbCrLf & Mid(Meldung_1, 81, 80) & vbCrLf
        Else
            Error_Memory_Meldungen = Error_Memory_Meldungen & Meldung_1 & vbCrLf
        End If

        If Len(Meldung2) > 60 Then
            Error_Memory_Meldungen = Error_Memory_Meldungen & Mid(Meldung2, 1, 80) & vbCrLf & Mid(Meldung2, 81, 80) & vbCrLf
        Else
            Error_Memory_Meldungen = Error_Memory_Meldungen & Meldung2 & vbCrLf
        End If

        ' The flag is reset, so the FenbeRix table is used only for the one call after it was set.
        Fenberix_fehler = False

    End Sub


    ''' <summary>
    ''' Hide followed by Show brings the message form back to the front; any failure is reported in
    ''' a message box.
    ''' </summary>
    Public Sub Meldungen_Fenster_aktiv_alt()

        fehler_form.Focus()

        Try
            fehler_form.Hide()
            fehler_form.Show()

        Catch
            MsgBox("Error Meldung_fenster_aktiv")
        End Try

    End Sub

    Public Sub Meldungen_Fenster_aktiv()

        Dim wert As Integer

        ' In Canias_Betrieb no dialog appears; the message replaces Canias_LTEXT, with the number
        ' and heading in front.
        If Canias_Betrieb Then
            DRP_Eingabe.Canias_LTEXT = "(" & Str(DRP_Eingabe.Canius_ERRNUM) & ") " & Text_Ueberschrift_Fehlermeldung & vbCrLf & Fehlertext

        Else
            wert = MsgBox(Fehlertext, MsgBoxStyle.OkOnly, Text_Ueberschrift_Fehlermeldung)

        End If

    End Sub

    ''' <summary>
    ''' Clears only the display text and Canias_LTEXT; Error_Memory_Meldungen and Canias_Fehler keep
    ''' their values.
    ''' </summary>
    Public Sub Meldungen_Löschen()

        Fehlertext = ""
        DRP_Eingabe.Canias_LTEXT = ""

    End Sub

    ''' <summary>
    ''' Shows the variables form and starts its timer at one second; any exception here is ignored.
    ''' </summary>
    Public Sub Ausgabe_Variablen()

        Try
            Eingabe_variablen_Form.Show()
            Eingabe_variablen_Form.Timer_Eingabevariablen.Interval = 1000
            Eingabe_variablen_Form.Timer_Eingabevariablen.Enabled = True
        Catch
        End Try
    End Sub

    Public Sub Ausgabe_variablen_schließen()

        Eingabe_variablen_Form.Timer_Eingabevariablen.Enabled = False
        Eingabe_variablen_Form.Timer_Eingabevariablen.Interval = 1

        Dim Ti As Integer

        ' The empty loop only spends time between stopping the timer and hiding the form.
        For Ti = 1 To 10000
        Next


        Eingabe_variablen_Form.Hide()

    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch on each call: current values with their chosen units,
    ''' followed by the reference values in fixed units (°C, bar, mPas, g/cm³, l/h).
    ''' </summary>
    Public Sub ausgabe_aktualisieren()


        Eingabe_variablen_Form.Eingabe_liste.Items.Clear()
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Temp : " & DRP_Eingabe.Temperatur.ToString(Format_Temp_gas) & " " & DRP_Eingabe.Temperatur_Einheit.ToString)
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Temp bezug : " & DRP_Eingabe.Temperatur_Bezug.ToString(Format_Temp_gas) & " °C")
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Druck : " & DRP_Eingabe.Druck.ToString(Format_Druck_gas) & " " & DRP_Eingabe.Druck_Einheit.ToString)
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Druck bezug : " & DRP_Eingabe.Druck_Bezug.ToString(Format_Druck_gas) & " bar ")
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Viskos. : " & DRP_Eingabe.Viskosität.ToString(Format_Viskosität_gas) & " " & DRP_Eingabe.Viskosität_Einheit.ToString)
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Viskos. bezug : " & DRP_Eingabe.Viskosität_bezug.ToString(Format_Viskosität_gas) & " mPas ")
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Dichte : " & DRP_Eingabe.Dichte.ToString(Format_Dichte_gas) & " " & DRP_Eingabe.Dichte_Einheit.ToString)
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Dichte bezug : " & DRP_Eingabe.Dichte_bezug.ToString(Format_Dichte_gas) & " g/cm³ ")
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Dichte i.N.  : " & DRP_Eingabe.Dichte_IN.ToString(Format_Dichte_gas) & " " & DRP_Eingabe.Dichte_Einheit.ToString)

        Eingabe_variablen_Form.Eingabe_liste.Items.Add("Bezuggröße   : " & DRP_Eingabe.Bezugsgrösse_TXT.Trim & " (" & DRP_Eingabe.Bezugs_nr.ToString & ")")
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("DF    : " & DRP_Eingabe.Qmax.ToString(Format_Qmax_gas) & " " & DRP_Eingabe.qmax_Einheit)
        Eingabe_variablen_Form.Eingabe_liste.Items.Add("DF bezug : " & DRP_Eingabe.Qmax_bezug.ToString(Format_Qmax_gas) & " l/h")

    End Sub

    ''' <summary>
    ''' Builds a new string one character at a time, putting Rep_char in place of every SRC_char.
    ''' Because it is Private, calls inside this module use it instead of Strings.Replace.
    ''' </summary>
    Private Function replace(ByVal in_str As String, ByVal SRC_char As Char, ByVal Rep_char As Char) As String

        Dim char_str As Char
        Dim Neu_str As String
        Dim pos, laenge As Integer


        replace = ""

        laenge = Len(in_str)

        For pos = 1 To laenge

            char_str = Mid(in_str, pos, 1)
            If char_str = SRC_char Then
                char_str = Rep_char
            End If
            Neu_str = Neu_str & char_str
        Next
        replace = Neu_str
    End Function

    ''' <summary>
    ''' Turns decimal commas into points, e.g. "3,14" into "3.14".
    ''' </summary>
    Public Function replacep(ByVal in_str As String) As String
        replacep = replace(in_str, ","c, "."c)
    End Function

    ''' <summary>
    ''' Rounds Wert to SIG significant digits. It scales the number to a long digit string and keeps
    ''' the first SIG digits plus one for rounding. It then pads with zeros, scales back, and picks
    ''' a format with enough decimals. A negative SIG applies the same rounding but prints as
    ''' "0.00E00".
    ''' </summary>
    Public Function signifikant(ByVal Wert As Double, ByVal SIG As Integer) As String

        Dim Wert_mt As Double
        Dim Func_str As String
        Dim len_str, Zaehler_1, ZIF_ges, ZIF_nullen, Zaehler_2 As Integer
        Dim ext As Boolean

        If SIG < 0 Then
            ext = True
            SIG = SIG * -1
        Else
            ext = False
        End If

        ' Values that round to zero at 7 decimals return "0". SIG above 9 jumps to the end without
        ' setting a result, so Nothing is returned.
        Wert = Math.Round(Wert, 7)
        If Wert = 0 Then
            signifikant = CStr(0)
            Exit Function
        End If
        If SIG > 9 Then
            GoTo weiter
        End If
        ZIF_ges = 0
        ZIF_nullen = SIG
        ' ZIF_ges counts integer digits and ZIF_nullen the decimals still to show. Example 123.467
        ' with SIG 4: 123 has 3 digits, so 1 decimal remains. Values of 1 or less keep ZIF_ges at
        ' 0 and all SIG places.
        If Math.Abs(Wert) > 1 Then
            Wert_mt = Math.Round(Math.Abs(Wert), 0)
            ZIF_ges = Len(Trim(Str(Wert_mt)))
            ZIF_nullen = SIG - ZIF_ges
            If ZIF_nullen < 0 Then ZIF_nullen = 0
        End If
        ' With enough integer digits the value is rounded to an integer and multiplied by 10.
        ' Otherwise it is scaled by 10^(12 - ZIF_ges); for 123.467 that is 10^9, giving
        ' "123467000000".
        If ZIF_ges >= SIG Then
            Zaehler_2 = 1
            Wert_mt = Math.Round(Wert, 0)
            Func_str = Trim(Str(Wert_mt * (10 ^ Zaehler_2)))
        Else
            Zaehler_2 = 12 - ZIF_ges
            Func_str = Trim(Str(Wert * (10 ^ Zaehler_2)))
        End If
        len_str = Len(Trim(Func_str))
        ' For a negative value the sign is the first character, so SIG+2 characters hold SIG+1
        ' digits, and one fewer zero is appended.
        If Wert < 0 Then
            Wert_mt = Val(Mid(Trim(Func_str), 1, SIG + 2))
            Wert_mt = Math.Round(Wert_mt / 10, 0)
            Func_str = Str(Wert_mt) & Mid("00000000000", 1, len_str - SIG - 1)
        Else
            ' Example: "12346" becomes 1234.6, which rounds to 1235 and is padded with 8 zeros to
            ' 123500000000; the scaling below turns that back into 123.5. Math.Round sends exact
            ' halves to the even neighbour.
            Wert_mt = Val(Mid(Trim(Func_str) & "0", 1, SIG + 1))
            Wert_mt = Math.Round(Wert_mt / 10, 0)
            If len_str <= SIG Then
                Func_str = Str(Wert_mt) & Mid("0000000000000000", 1, 1)
            Else
                Func_str = Str(Wert_mt) & Mid("0000000000000000", 1, len_str - SIG)
            End If
        End If
        Wert_mt = Val(Func_str)
        Wert_mt = Wert_mt * (10 ^ (0 - Zaehler_2))
        ' When no decimals are needed, the '#' pattern prints a whole number. Example: 12345.6
        ' with SIG 3 arrives here as 12300.
        If ZIF_nullen = 0 Then
            If ext Then
                signifikant = Format(Wert_mt, "0.00E00")
            Else
                signifikant = Format(Wert_mt, Mid("###############", ZIF_ges))
            End If
        Else
            ' For values below 1 the loop finds the leading zeros after the point. Zaehler_1
            ' starts at 0 as a fresh local, and setting it to 10 ends the loop. Example: 0.012345
            ' with SIG 3 rounds to 0.0123, and 0.0123*100 is the first product of at least 1. So
            ' ZIF_nullen is 1, and "#0.0000" prints 0.0123.
            If Math.Abs(Wert_mt) < 1 Then
                ZIF_nullen = 0
                For Zaehler_1 = Zaehler_1 To 10
                    If Math.Abs(Wert_mt) * (10 ^ Zaehler_1) >= 1 Then
                        ZIF_nullen = Zaehler_1 - 1
                        Zaehler_1 = 10
                    End If
                Next
                If ext Then
                    signifikant = Format(Wert_mt, "0.00E00")
                Else
                    If ZIF_nullen > 0 Then
                        signifikant = Format(Wert_mt, "#0." & Mid("0000000000", 1, ZIF_nullen + SIG))
                    Else
                        signifikant = Format(Wert_mt, "#0." & Mid("0000000000", 1, SIG))
                    End If
                End If
            Else
                If ext Then
                    signifikant = Format(Wert_mt, "0.00E00")
                Else

                    ' Format uses the current culture, so 123.5 may print as 123,5.
                    signifikant = Format(Wert_mt, "#0." & Mid("0000000000", 1, ZIF_nullen))
                End If
            End If
        End If
weiter:

    End Function


End Module
