' Pending order rows are read from an ODBC table, each row's process values are loaded into the
' shared DRP_Eingabe record, and its MSCODE is parsed into a model. Rows that are not RC models
' then go through tube, material and rotameter sizing, and a status, message text and error number
' are written back through the same adapter. Canias_RUN drives this chain: canias_Analyse_MSCODE
' sets Modell and Canias_Rmass, SAP_Werte_uebertragen fills and converts the values, and the
' checking and sizing steps read both. Position_text, Dataview_canias and the Canias_DB_aktiv and
' Canias_run_aktiv flags are shared between these methods. A separate focus handler derives the
' gas operating density and relative density from the reference density.
Imports System.Math
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports Oberfläche.standard
Imports raltelor.standard

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Gas"


    ''' <summary>
    ''' Acts only for a hand-entered medium. Both branches refresh all three density boxes from
    ''' DRP_Eingabe, so the boxes always show the values held in the record after the field loses
    ''' focus.
    ''' </summary>
    Private Sub IB_Dichte_IN_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IB_Dichte_IN_gas.LostFocus
        If DRP_Eingabe.Medium_Hand Then
            KundeIB = False
            If SetupVAR.Kalibrierhaus Then
                If IB_Dichte_IN_gas.Text <> "" Then DRP_Eingabe.Dichte_IN = Double.Parse(IB_Dichte_IN_gas.Text)
                If IB_Dichte_gas.Text <> "" Then DRP_Eingabe.Dichte = Double.Parse(IB_Dichte_gas.Text)
                ' The operating density is derived from the reference density only when the
                ' operating box holds 0 or is empty and a reference density is set. A typed non-zero
                ' operating value is kept as entered.
                If (IB_Dichte_gas.Text = "" OrElse CDbl(IB_Dichte_gas.Text) = 0) And DRP_Eingabe.Dichte_IN <> 0 Then
                    ' The operating density is the reference density divided by the factor from
                    ' Umrechnung_Norm_Betrieb. SAP_Werte_uebertragen multiplies by the same factor
                    ' to go the other way.
                    DRP_Eingabe.Dichte = (1 / Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)) * DRP_Eingabe.Dichte_IN
                    ' The relative density scales the reference density by a factor built from the
                    ' fixed arguments 0 and 1.013 and the temperature and pressure looked up for
                    ' Bezug_ID.
                    DRP_Eingabe.Dichte_rel = Umrechnung_Bezug_Betrieb(0, 1.013, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID)) * DRP_Eingabe.Dichte_IN
                    Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)
                    Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                    Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)
                End If
                ' These lines run whether or not the derivation above ran, so typed values are
                ' also rewritten in the Format_sig_Dichte format.
                Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)
                Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)
            Else
                ' Outside the calibration mode the operating and relative densities are always
                ' recomputed from the reference density. If the reference box is empty, the
                ' Dichte_IN value already held is used.
                If IB_Dichte_IN_gas.Text <> "" Then DRP_Eingabe.Dichte_IN = Double.Parse(IB_Dichte_IN_gas.Text)
                DRP_Eingabe.Dichte = (1 / Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug)) * DRP_Eingabe.Dichte_IN
                DRP_Eingabe.Dichte_rel = Umrechnung_Bezug_Betrieb(0, 1.013, Temp_rel_C(DRP_Eingabe.Bezug_ID), Druck_rel_bar(DRP_Eingabe.Bezug_ID)) * DRP_Eingabe.Dichte_IN
                Fülle_textbox_sig(IB_Dichte_gas, DRP_Eingabe.Dichte, Format_sig_Dichte)
                Fülle_textbox_sig(IB_Dichte_IN_gas, DRP_Eingabe.Dichte_IN, Format_sig_Dichte)
                Fülle_textbox_sig(IB_Dichte_rel_gas, DRP_Eingabe.Dichte_rel, Format_sig_Dichte)
            End If

        End If
    End Sub


#End Region
    ''' <summary>
    ''' Counts the true entries among Fenberix_Modelle indices 1 to 9; index 0 is not looked at. For
    ''' example, with only entries 2 and 5 set, the result is 2.
    ''' </summary>
    Public Function RM_AnzahlModelle() As Integer
        Dim Anzahl As Integer
        For i = 1 To 9
            If Fenberix_Modelle(i) Then Anzahl += 1
        Next
        Return (Anzahl)
    End Function

    ''' <summary>
    ''' The tab binding runs before a row is appended, so the new row goes into the freshly bound
    ''' table.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Anbinden_Tab_canias()
        Zeile_Canias_anfügen()
    End Sub

    ''' <summary>
    ''' Canias_DB_aktiv blocks a second start while a run is in progress. Canias_RUN runs
    ''' synchronously here and its Finally block re-enables the button. Indicator state 2 is
    ''' therefore set once the run has returned, or straight away if a run was already active.
    ''' </summary>
    Private Sub Canias_start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Canias_start.Click

        If Not Canias_DB_aktiv Then
            ampel_canias(0)
            Canias_start.Enabled = False
            Canias_DB_aktiv = True
            If Not Canias_run_aktiv Then
                Canias_RUN()
            End If
        End If
        ampel_canias(2)

    End Sub

    ''' <summary>
    ''' Processes at most 20 pending rows per call. For each row it loads the values, analyses them,
    ''' sets the row's STATE to 1 or 2 and saves it, so saved rows no longer match the state=0
    ''' query.
    ''' </summary>
    Public Sub Canias_RUN()
        Dim Anzahl, cmp As Integer
        Canias_run_aktiv = True

        Dim DAText As Odbc.OdbcDataAdapter
        Dim OleDbCommandBuilder1 As Odbc.OdbcCommandBuilder
        Dim Max_auftragsnummer As Long
        Dim Text0 As String
        Dim Nachme As Boolean = True
        ' Inputs and unit defaults are reset before any row is read, so values from manual work on
        ' the form do not leak into the first order.
        Startwerte_eintragen()
        Grundeinstellung_Einheiten(True)


        Dataset_DRP.Tables("Anzeige").Clear()

        ' Only rows with state 0 are fetched, in autokey order. The command builder generates the
        ' UPDATE used by DAText.Update further down, and that needs the selected table to expose a
        ' key column.
        DAText = New Odbc.OdbcDataAdapter("SELECT  * FROM " & Canias_SQL_Table & " where state=0 ORDER by autokey", Dataconnector_drp7)
        OleDbCommandBuilder1 = New Odbc.OdbcCommandBuilder(DAText)

        Try
        ' The first Fill makes sure the "canias" table exists in the dataset so that Clear can
        ' run. Clear drops rows left over from a previous run, and the second Fill loads only the
        ' current pending rows.
        DAText.Fill(Dataset_DRP, "canias")
        Dataset_DRP.Tables("canias").Clear()
        'die Datenbank abfragen
        Anzahl = Dataset_DRP.Tables("canias").Rows.Count
        DAText.Fill(Dataset_DRP, "canias")
        Anzahl = Dataset_DRP.Tables("canias").Rows.Count
        'frage ob was vorhanden ist

        If Anzahl > 0 Then
            canias_send_Info("new data")
            ' The view has no filter or sort and shows current rows, so view position cmp is the
            ' same row as table position cmp. The writes below rely on that.
            Dataview_canias = New DataView(Dataset_DRP.Tables("canias"), "", "", DataViewRowState.CurrentRows)
            Anzahl = Dataview_canias.Count

            ' Caps the batch at 20 rows. For example, with 35 pending rows, 15 stay at state 0 and
            ' are picked up by the next run.
            If Anzahl > 20 Then Anzahl = 20

            For cmp = 0 To Anzahl - 1
                Try

                    Button14.ImageIndex = 3
                    ampel_canias(1)
                    DRP_Eingabe.Canius_ERRNUM = 0
                    Canias_Fehler = 0
                    ' Position_text is set before each risky step so the Catch below can name the
                    ' field or stage that failed.
                    Position_text = "MSCODE"

                    DRP_Eingabe.Canias_MSCODE = "" + Dataview_canias.Item(cmp).Row("MSCODE")

                    Position_text = "id"
                    Dim ID As Long
                    ID = CLng(Dataview_canias.Item(cmp).Row("iD"))
                    Max_auftragsnummer = CLng(Dataview_canias.Item(cmp).Row("autokey"))
                    Position_text = "Salesorder or Transferd by"


                    Text0 = ("ID:" & Max_auftragsnummer.ToString & "DOCNUM:") + Dataview_canias.Item(cmp).Row("SALESORDER") + "  Owner:" + (Dataview_canias.Item(cmp).Row("Transferredby")) + "  Date:" + Dataview_canias.Item(cmp).Row("TRANSFERDATE")
                    canias_send_Info(Text0)

                    DRP_Eingabe.Viskosität = Dataview_canias.Item(cmp).Row("Viscosity")
                    ' The order matters: MSCODE parsing sets Modell and Canias_Rmass, which the
                    ' value transfer, the checks and the sizing steps read.
                    canias_Analyse_MSCODE()
                    Position_text = "SAP_WERTE"
                    SAP_Werte_uebertragen(cmp)

                    Position_text = "SAP_WERTE prüfen"
                    canias_Werte_prüfen(cmp)

                    ' Tube and material selection and the rotameter calculation run only when the
                    ' MSCODE is not an RC code.
                    If Not DRP_Eingabe.Canias_Rmass Then
                        canias_analyse_Rohr_SWK()
                        canias_Rotameter_berechnen()
                        canias_Rotameter_controlle()
                    End If


                    ' A match gives state 1 and a mismatch state 2. The error number picks the
                    ' text prefix and the info indicator (2 with messages, 1 without), and only a
                    ' mismatch with messages also sets the main indicator to 3.
                    If DRP_Eingabe.Canias_Model_Match Then
                        DRP_Eingabe.Canias_Status = 1
                        If DRP_Eingabe.Canius_ERRNUM <> 0 Then
                            DRP_Eingabe.Canias_LTEXT = " mscode ok  (incl.Messages) " + DRP_Eingabe.Canias_LTEXT
                            infoampel_canias(2)
                        Else
                            DRP_Eingabe.Canias_LTEXT = " mscode ok  (no Messages) " + DRP_Eingabe.Canias_LTEXT
                            infoampel_canias(1)
                        End If
                    Else
                        DRP_Eingabe.Canias_Status = 2
                        If DRP_Eingabe.Canius_ERRNUM > 0 Then
                            DRP_Eingabe.Canias_LTEXT = " mscode not match  (incl.Messages) " + DRP_Eingabe.Canias_LTEXT
                            ampel_canias(3)
                            infoampel_canias(2)
                        Else
                            DRP_Eingabe.Canias_LTEXT = " mscode not match  (no Messages) " + DRP_Eingabe.Canias_LTEXT
                            infoampel_canias(1)
                        End If

                    End If
                    Position_text = "Status "

                    ' Mid keeps at most the first 249 characters of the message text. For example,
                    ' a 300-character text is stored as its first 249 characters.
                    Dataset_DRP.Tables("canias").Rows.Item(cmp)("InfoToSAP") = "" + Mid(DRP_Eingabe.Canias_LTEXT, 1, 249)
                    Dataset_DRP.Tables("canias").Rows.Item(cmp)("ERRNUM") = CInt(DRP_Eingabe.Canius_ERRNUM)

                    If DRP_Eingabe.Canias_Rmass Then
                    Else


                        Position_text = "SWK_index and SizingMap"
                        If Not Nachme Then

                            If DRP_Berechnung.SWK_index = "" Then DRP_Berechnung.SWK_index = "X"
                            Dataset_DRP.Tables("canias").Rows.Item(cmp)("SWK_INDEX") = DRP_Berechnung.SWK_index
                            Dim txt As String
                            txt = (Look_TAB_Bez(DRP_Berechnung.Kennlinienfeld_Bez))
                            Dataset_DRP.Tables("canias").Rows.Item(cmp)("SizingMap") = txt

                        End If
                    End If


                    Position_text = "Reference Values / Medium"
                    If DRP_Eingabe.Canias_Model_Match Then

                        If Not Nachme Then

                            Dataset_DRP.Tables("canias").Rows.Item(cmp)("Reference_Temperature") = DRP_Eingabe.Bezug_temp
                            Dataset_DRP.Tables("canias").Rows.Item(cmp)("Reference_Pressure") = DRP_Eingabe.Bezug_druck
                        End If
                        If DRP_Eingabe.Messstoff_Gas Then

                            If Not Nachme Then

                                Dataset_DRP.Tables("canias").Rows.Item(cmp)("Medium0") = "Air"
                                Dataset_DRP.Tables("canias").Rows.Item(cmp)("Density_Ref") = DRP_Eingabe.Dichte_IN
                            End If
                        Else

                            If Not Nachme Then

                                Dataset_DRP.Tables("canias").Rows.Item(cmp)("Reference_Temperature") = 0
                                Dataset_DRP.Tables("canias").Rows.Item(cmp)("Reference_Pressure") = 0
                                Dataset_DRP.Tables("canias").Rows.Item(cmp)("Medium0") = "Water"
                                Dataset_DRP.Tables("canias").Rows.Item(cmp)("Density_Ref") = 0
                            End If
                        End If
                    End If
                Catch
                    ' Any exception in the row is recorded as ERRNUM 77 and state 2. The info text
                    ' has Position_text appended with no space, for example "DATABASE ERROR no
                    ' ValueTemperature".
                    Dataset_DRP.Tables("canias").Rows.Item(cmp)("ERRNUM") = 77
                    Dataset_DRP.Tables("canias").Rows.Item(cmp)("infotosap") = "DATABASE ERROR no Value" + Position_text
                    DRP_Eingabe.Canias_Status = 2

                End Try
                ' STATE is written outside the Try, so every processed row gets 1 or 2. A
                ' successful Update therefore takes it out of the state=0 selection.
                Dataset_DRP.Tables("canias").Rows.Item(cmp)("STATE") = CInt(DRP_Eingabe.Canias_Status)

                If Not Nachme Then

                    Dataset_DRP.Tables("canias").Rows.Item(cmp)("DB_version") = DB_Version + "/" + DB_Version2 + "/" + DB_Version3 + "/" + DB_version5
                End If
                If Not Nachme Then
                    Dataset_DRP.Tables("canias").Rows.Item(cmp)("Prog_Version") = "Vers. 3.7"
                End If

                Try
                    ' Update sends every changed row of the table. If it throws, only the log line
                    ' is sent; the row stays in its changed state and the loop moves on to the
                    ' next row.
                    DAText.Update(Dataset_DRP, "canias")
                    DRP_Eingabe.Canias_LTEXT = ""
                    DRP_Eingabe.Canias_Model_Match = False

                    DRP_Eingabe.Canius_ERRNUM = 0
                    DRP_Eingabe.Canias_Status = 0

                Catch
                    canias_send_Info(Text0)
                End Try
                Button14.ImageIndex = 4
                ampel_canias(0)
                ' The shared result fields are cleared after every row, saved or not, so the next
                ' row starts with no match, no messages and status 0.
                DRP_Eingabe.Canias_LTEXT = ""
                DRP_Eingabe.Canias_Model_Match = False

                DRP_Eingabe.Canius_ERRNUM = 0
                DRP_Eingabe.Canias_Status = 0

            Next
        End If
        Finally
        ' Runs even when Fill or the loop throws, so the adapter is disposed, both run flags are
        ' cleared and the start button is enabled again before the exception reaches the caller.
        DAText.Dispose()
        OleDbCommandBuilder1.Dispose()
        Canias_DB_aktiv = False
        Canias_start.Enabled = True
        Canias_run_aktiv = False
        End Try
    End Sub

    Private Sub Kunde_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub KundeIN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Kunde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub KundeIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Picks the model from the MSCODE prefix. "RA" takes 4 characters and "QKE" takes 3, while
    ''' other "QK" codes take 2 and "QI" takes 6. For "RC" the model is everything before the first
    ''' hyphen and the code is flagged as RC. With any other prefix, or an RC code with no hyphen,
    ''' Modell keeps its earlier value.
    ''' </summary>
    Public Sub canias_Analyse_MSCODE()
        ' Both flags are reset on each call, so an RC row does not carry its RC flag over to the
        ' next row.
        DRP_Eingabe.Canias_Rmass = False
        Fenberix_Auswahl = False
        Dim Model, txt As String
        Dim count As Integer
        Model = Mid(DRP_Eingabe.Canias_MSCODE, 1, 2)

        If Model = "RA" Then
            DRP_Eingabe.Modell = Mid(DRP_Eingabe.Canias_MSCODE, 1, 4)
        Else
            If Model = "QK" Then
                txt = Mid(DRP_Eingabe.Canias_MSCODE, 1, 3)
                If txt = "QKE" Then
                    DRP_Eingabe.Modell = Mid(DRP_Eingabe.Canias_MSCODE, 1, 3)
                Else
                    DRP_Eingabe.Modell = Mid(DRP_Eingabe.Canias_MSCODE, 1, 2)
                End If
            Else
                If Model = "QI" Then
                    DRP_Eingabe.Modell = Mid(DRP_Eingabe.Canias_MSCODE, 1, 6)
                Else

                    If Model = "RC" Then
                        Fenberix_Auswahl = True
                        DRP_Eingabe.Canias_Rmass = True

                        count = InStr(DRP_Eingabe.Canias_MSCODE, "-")
                        If count > 0 Then
                            ' InStr returns the 1-based position of the hyphen. For "RC12-X" it
                            ' returns 5, and Mid(…, 1, 4) gives "RC12".
                            DRP_Eingabe.Modell = Mid(DRP_Eingabe.Canias_MSCODE, 1, count - 1)

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads material and tube codes from fixed MSCODE positions that depend on the model. Mid
    ''' returns an empty string when the start lies beyond the end of the code, so a short code
    ''' gives empty codes instead of an error.
    ''' </summary>
    Public Sub canias_analyse_Rohr_SWK()
        Dim Rohr, cmp_txt As String
        Dim cmp As Integer
        If Not DRP_Eingabe.Canias_Rmass Then

            Select Case DRP_Eingabe.Modell

                Case "RAMC"

                    DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = True
                    ' For RAMC, the material code sits at characters 10 and 11, and a lookup
                    ' result of 2 is stored as 1.
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 10, 2)
                    cmp = canias_suche_Werkstoff(cmp_txt)
                    If cmp = 2 Then cmp = 1

                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = cmp


                Case "RAKD"
                    DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = True
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 2


                Case "RAGG", "RAQN"
                    DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = False
                    ' For these models the material sits at characters 25 and 26, and a lookup
                    ' result of 1 is stored as 2. The tube is "M3" when characters 19 and 20 read
                    ' "M3"; otherwise it is character 19 alone.
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 25, 2)
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = canias_suche_Werkstoff(cmp_txt)
                    If DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 1 Then
                        DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 2
                    End If
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 19, 2)
                    If cmp_txt = "M3" Then
                        Rohr = "M3"
                    Else
                        Rohr = Mid(DRP_Eingabe.Canias_MSCODE, 19, 1)
                    End If
                    canias_suche_rohr(Rohr)


                Case "RAGL", "RAGH"
                    DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = False
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 25, 2)
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = canias_suche_Werkstoff(cmp_txt)
                    If DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 1 Then
                        DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 2
                    End If
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 19, 2)

                    If cmp_txt = "M3" Then
                        Rohr = "M3"
                    Else
                        Rohr = Mid(DRP_Eingabe.Canias_MSCODE, 19, 1)
                    End If
                    canias_suche_rohr(Rohr)


                Case "RAGK"

                    DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = False
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 25, 2)
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = canias_suche_Werkstoff(cmp_txt)
                    If DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 1 Then
                        DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 2
                    End If
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 19, 2)

                    If cmp_txt = "M3" Then
                        Rohr = "M3"
                    Else
                        Rohr = Mid(DRP_Eingabe.Canias_MSCODE, 19, 1)
                    End If
                    canias_suche_rohr(Rohr)


                Case "RAGR"
                    DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = False
                    ' RAGR uses shorter positions: material at 14 and 15, tube at 8 and 9. Both
                    ' "G5" and "G8" map to the combined tube key "G5/G8".
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 14, 2)
                    DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = canias_suche_Werkstoff(cmp_txt)
                    If DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 1 Then
                        DRP_Eingabe.Auswahl_SWK_Werkstoff_Nr = 2
                    End If
                    cmp_txt = Mid(DRP_Eingabe.Canias_MSCODE, 8, 2)

                    If cmp_txt = "G5" Or cmp_txt = "G8" Then
                        Rohr = "G5/G8"
                    Else
                        If cmp_txt = "M3" Then
                            Rohr = "M3"
                        Else
                            Rohr = Mid(DRP_Eingabe.Canias_MSCODE, 8, 1)
                        End If
                    End If
                    canias_suche_rohr(Rohr)

                ' Models with no case here only get tubes shown; the material number keeps its
                ' previous value.
                Case Else
                    DRP_Eingabe.Auswahl_Rohre_nicht_anzeigen = False

            End Select


        End If

    End Sub

    ''' <summary>
    ''' Reads row R_ID of Dataview_canias into DRP_Eingabe, sets Position_text before most reads,
    ''' and then converts the raw values to internal units.
    ''' </summary>
    Public Sub SAP_Werte_uebertragen(ByVal R_ID As Integer)

        'Sprache 
        Position_text = "LANGUAGE"
        DRP_Eingabe.Canias_Sprache = "" + Dataview_canias.Item(R_ID).Row("LANGUAGE")

        Sprache = DRP_Eingabe.Canias_Sprache
        ' The language is switched before anything else is read.
        Sprache_wechseln(Sprache)

        'Gas flüssig 
        Position_text = "GAS"

        ' Gas is set only for the text "true" or "TRUE" after trimming. Any other spelling, such
        ' as "True", counts as liquid.
        DRP_Eingabe.Messstoff_Gas = Trim(CStr(Dataview_canias.Item(R_ID).Row("GAS"))) = "true" Or Trim(CStr(Dataview_canias.Item(R_ID).Row("GAS"))) = "TRUE"


        'Medium

        Position_text = "medium"

        DRP_Eingabe.Canias_Medium = "" + Dataview_canias.Item(R_ID).Row("MEDIUM")
        DRP_Eingabe.Messstoff_TXT = DRP_Eingabe.Canias_Medium
        ' Medium_Hand becomes true when the medium name is not found, and stored medium data is
        ' then not loaded.
        DRP_Eingabe.Medium_Hand = Not Medium_vorhanden(DRP_Eingabe.Messstoff_TXT)
        If Not DRP_Eingabe.Medium_Hand Then
            Medium_Daten_auslesen_neu(DRP_Eingabe.Messstoff_TXT)
        End If

        Position_text = "Temperature"

        DRP_Eingabe.Temperatur = CDbl(Dataview_canias.Item(R_ID).Row("Temperature"))

        Position_text = "Temperature Unit"
        DRP_Eingabe.Temperatur_Einheit = Dataview_canias.Item(R_ID).Row("Temperature_Unit")

        Position_text = "Pessure"
        DRP_Eingabe.Druck = CDbl(Dataview_canias.Item(R_ID).Row("Pressure"))

        Position_text = "Pressure Unit"
        DRP_Eingabe.Druck_Einheit = Dataview_canias.Item(R_ID).Row("Pressure_Unit")

        Position_text = "Pessure Typ"
        DRP_Eingabe.Druck_ÜD = Dataview_canias.Item(R_ID).Row("Pressure_Typ_TXT")

        ' Stored medium data is loaded a second time, now that temperature, pressure and pressure
        ' type hold this row's values.
        If Not (DRP_Eingabe.Medium_Hand) Then
            Medium_Daten_auslesen_neu(DRP_Eingabe.Messstoff_TXT)
        End If


        Position_text = "Density"

        DRP_Eingabe.Dichte = CDbl(Dataview_canias.Item(R_ID).Row("Density"))

        Position_text = "Density Unit"
        DRP_Eingabe.Dichte_Einheit = Dataview_canias.Item(R_ID).Row("Density_Unit")

        Position_text = "Viscosity"
        DRP_Eingabe.Viskosität = CDbl(Dataview_canias.Item(R_ID).Row("Viscosity"))

        Position_text = "Viscosity Unit"
        DRP_Eingabe.Viskosität_Einheit = Dataview_canias.Item(R_ID).Row("Viscosity_Unit")

        Position_text = "Qmax"

        DRP_Eingabe.Qmax = CDbl(Dataview_canias.Item(R_ID).Row("QMAX"))

        Position_text = "Qmax Unit"
        DRP_Eingabe.qmax_Einheit = Trim(Dataview_canias.Item(R_ID).Row("QMAX_Unit"))

        'Bezugsbedingungen

        DRP_Eingabe.Bezug_temp = CDbl(Dataview_canias.Item(R_ID).Row("Reference_temperature"))

        ' The reference temperature and pressure are read without updating Position_text, so a
        ' failure here is reported as "Qmax Unit".
        DRP_Eingabe.Bezug_druck = CDbl(Dataview_canias.Item(R_ID).Row("Reference_pressure"))

        DRP_Eingabe.Qmax_einheit_ID = suche_DF_id(DRP_Eingabe.qmax_Einheit)

        sap_suche_bezug(Dataview_canias.Item(R_ID).Row("Unit_Reference_Conditions"))

        DRP_Eingabe.Canias_Medium = "" + Dataview_canias.Item(R_ID).Row("MEDIUM")

        ' Each row starts with an empty message text and a zero error number before the
        ' conversions and checks run.
        DRP_Eingabe.Canias_LTEXT = ""

        DRP_Eingabe.Canius_ERRNUM = 0

        ' The unit conversions run only after every raw value and unit has been read from the row.
        Temp_umrechnung(DRP_Eingabe.Temperatur, DRP_Eingabe.Temperatur_Einheit)
        Druck_umrechnung()
        Dichte_Umrechnung()

        Viskosität_Umrechnen_WERT_zu_mPAS()

        ' Bis hier alle Werte sind aus DB ausgelesen
        If DRP_Eingabe.Messstoff_Gas Then
            ' For gas, the reference density is the operating density multiplied by the same
            ' factor the focus handler divides by. Liquids get 0.
            DRP_Eingabe.Dichte_IN = Umrechnung_Norm_Betrieb(DRP_Eingabe.Temperatur_Bezug, DRP_Eingabe.Druck_Bezug) * DRP_Eingabe.Dichte
        Else
            DRP_Eingabe.Dichte_IN = 0
        End If
        Qmax_Umrechnung()
    End Sub
End Class
