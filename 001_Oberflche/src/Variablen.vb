''' <summary>
''' Members of a Module are shared, and callers within the namespace can use them without naming
''' Variablen. Every field here is a single process-wide value, set to its type's default, or to the
''' initializer shown, when the module is first touched.
''' </summary>
Module Variablen
#Region "Globale Variablen"
    '####################################################
    '#####  Deklaration der Variablen ###################
    '####################################################
    'VNr. 1 Fenberix wieder aktiviert
    'VNr. 40 Größe für die Anzahl der Gase für die Rohrkombibatione in Fenberix berechnen
    'VNr. 41 bereich der Überprüfung für Fenberix erweitert auf 1.2
    Structure positions_typ
        ''' <summary>
        ''' Inside a Structure, Dim declares Public members. All four fields are Integer and start
        ''' at 0.
        ''' </summary>
        Dim x As Integer
        Dim y As Integer
        Dim Widht As Integer
        Dim Height As Integer
    End Structure
    ''' <summary>
    ''' Each POS_Tab_ array has upper bound 4, so it holds five positions_typ entries with indices 0
    ''' to 4.
    ''' </summary>
    Public POS_Tab_eingabe(4) As positions_typ
    Public POS_Tab_Ausgabe(4) As positions_typ
    Public POS_Tab_RMASS(4) As positions_typ
    Public POS_Tab_RMAS_info(4) As positions_typ
    Public POS_Tab_Speichern(4) As positions_typ
    Public POS_Tab_Bild(4) As positions_typ


    Public GSMTAnz_RM_Modelle As Integer  'Anzahl der Modelle in der Berechnung
    Public Error_Memory_Meldungen As String   'Meldung zum überlaufspeicher in fenberix
    Public KundeIB As Boolean   'KUNDE IB ACTIVIERT
    Public Lader_ok As Boolean 'Start und lade der Hauptform ist erfolgt
    'Variable für Schnittstelle Canias
    Public Canias_Betrieb As Boolean  'zeigt an ob Canias aufgerufen wurde
    Public Canias_DB_aktiv As Boolean

    Public Canias_run_aktiv As Boolean  'Programmstart aktiv
    ''' <summary>
    ''' Integer range is −2,147,483,648 to 2,147,483,647. A number outside it raises
    ''' OverflowException when converted into this field.
    ''' </summary>
    Public canias_nummer As Integer     'Übergabewert Canias Sachnummer
    Public Meldungen_canias As String 'Übergabewert Canias Meldungen
    Public Canias_Fehler As Integer   'Übergabewerte Canias Meldungen

    Public canias_serverstring As String    'Serverstring canias DB
    Public Canias_SQL_server As String      'Übergabewert Canias SQL Server Name
    Public Canias_SQL_DB As String          'Übergabewert für SQL-Datenbank
    Public Canias_SQL_Table As String       'Übergabewert für SQL-Datenbanktabelle
    Public Canias_Sql_Username As String    'uebergabe Benutzername
    Public Canias_SQl_UserPW As String      'Übergabe Benutzer Passwort
    Public XML_Path As String               ' Übertragungspfad XML Canias
    Public Kalibrierhaus_SQL_Aktiv As Boolean   'Kalibrierhaus DB aktiv
    Public Kalibrierhaus_Serverstring As String 'Kalibrierhaus Serverstring Kalibrierhaus DB
    Public Kalibrierhaus_server As String   'Servername Kalibrierhaus
    Public Kalibrierhaus_DB As String       'Datenbank Kalibrierhaus
    Public Kalibrierhaus_SQL_Table As String 'Tabllenname Kalibrierhaus
    Public Kalibrierhaus_SQl_Username As String 'Benutzername Kalibrierhaus
    Public Kalibrierhaus_SQl_UserPW As String   'Passwort für Kalibrierhaus
    '################# end Variablen Canias ##################
    Public tedecimal As Decimal 'variablen für QMI einlesen

    Public MC_sonder As Boolean ' Messstellen Code Sonderlösung aktiv
    Public excel_tabelle As String 'Ältere Messstellen Code Sonderlösung Canias benötigt aufführung in Exceltabelle
    ''' <summary>
    ''' Being a Const, this value is fixed at build time. It cannot be switched at run time from
    ''' settings or setup data, and changing it needs a rebuild.
    ''' </summary>
    Public Const amerika As Boolean = True 'frühere Selektion USA/Europa jetzt nur noch mit warnung Punkt anzeige in USA (True) Komma in Europa (false)

    Public balkenprozent As Double 'Prozentanzeige in balken fürm Ladeprozess

    Public rubbelfehler As Boolean

    Public Fehlermeldung_aktiv As Boolean 'fehlermeldung einschalten

    Public sort_medium As String  'auswahl sortierung Medium

    Public path_sap As String 'für BDE



    'Protokoll_Temperatur

    Public temp_vorwahl As Boolean 'Variable für Vorbelegung von Temperatur und Druck bei Ventilen

    '##########   Shared Variablen für Berechnung ###########
    Public Q(4) As Double
    ''' <summary>
    ''' Q, design_ and sktf_ each have upper bound 4, giving five Double values with indices 0 to 4,
    ''' all starting at 0.
    ''' </summary>
    Public design_(4) As Double
    Public sktf_(4) As Double

    '############ END Shared Variablen für Berechnung #################

    Public xml_name As String   'name der XML-Datei
    ''' <summary>
    ''' xml_counter and datei_zähler are Long, so they count up to 9,223,372,036,854,775,807 before
    ''' overflowing.
    ''' </summary>
    Public xml_counter As Long  'Zähler für eintrag in Datei
    '#########################################
    Public Position_text As String 'Position vom startbildschirm übernehmen
    Public Laden As Boolean 'Übergabewert
    '##################################################
    Public datei_zähler As Long    'Dateibezogener Dateizähler Eingabe

    ' variable für quell file übergabe
    Public Uebergabe_parameter As Boolean 'kein Übergabewert Start Programm aus Exceldatei
    Public Gerätedaten_Q As String  ' Mengenstring übergabeparameter
    Public Gerätedaten_dQ As String ' basiswert Mengenstring übergabeparameter
    Public Gerätedaten_dp As String ' Druckverlust übergabeparameter
    Public Gerätedaten_pmax As String 'max. Prozessdruck übergabeparameter
    Public Text_Ueberschrift_Fehlermeldung As String
    ''' <summary>
    ''' A Const string is fixed at build time and cannot change while the program runs.
    ''' </summary>
    Public Const Programmversion As String = "Vers. 3.7"
    Public DB_Version As String
    Public DB_Version2 As String
    Public DB_Version3 As String
    Public DB_version5 As String
    Public Titelleiste As String
    Public Fenberix_Auswahl As Boolean 'Variable für Fenberix auswahl form
    ''' <summary>
    ''' Byte holds only 0 to 255. Assigning a value outside that range raises OverflowException.
    ''' </summary>
    Public Fenberix_Vorschlag As Byte  'Variable über die Sprache in Fenberix
    Public Fenberix_fehler As Boolean 'Variable zur aktivierung des Fenberixsymbolaufblinken vom Startbildschirm
    Public Fenberix_incl As Boolean 'Fenberix incl aktivierung ohne Messrohre usw.
    Public Rotameter_incl As Boolean 'Rotameter incl aktivierung ohne Messrohre usw.


    Public Rotameter_Startup_gas As Integer 'vorbelegung Rotameter bei Gasen
    Public Rotameter_Startup_FL As Integer 'vorbelegung Rotameter bei Flüssigkeiten

    'Variablen für fenberix
    Public Fenberix_Auswahl_gerät As Integer

    'beenden als Procedure verfügbar und global
    Public beenden As Boolean


    ' DRP_Program mit ganzheitlicher Oberfläche erstellen
    'also fixiert Groesse 800*600

    'ID scheme

    '1 Messstofftabelle für Dichte und Temperatur
    '2 Bezugszustandstabelle
    '3 Medium trocken, gesättigt
    '4 Formelwahl
    '5 Mediumtabelle für die Dichte (für gesättigt und trocken)
    '6 Übergabewert für XML File
    ' Bezugs Temp 15°C allgemein in Hardware festgehalten auch Druck nun updated 02.08.04


    'Variablen für Fenberix (müssen global sein)
    Public Menue_index_alt As Integer

    Public Fenberix_Dichte_min_FL As Double 'Fenberix Dichtegrenzen erfragen
    Public Fenberix_Dichte_max_FL As Double
    Public Fenberix_Visk_min_FL As Double 'Fenberix Viskositätsgrenzwert
    Public Fenberix_Visk_max_FL As Double
    Public Fenberix_Visk_prüfung_Fl As Double

    Public Fenberix_Dichte_min_G As Double 'Fenberix Dichtegrenzen erfragen
    Public Fenberix_Dichte_max_G As Double
    Public Fenberix_Visk_min_G As Double 'Fenberix Viskositätsgrenzwert
    Public Fenberix_Visk_max_G As Double


    'Fenberix Bildschirm infos beim Start
    Public Fenberix_Modelle(11) As Boolean 'Anzahl der möglichen Meßrohrkombis in Fenberix
    ''' <summary>
    ''' Fenberix_Modelle and Fenberix_Modelle_Merke both have upper bound 11, so each holds 12 flags
    ''' with indices 0 to 11. This matches each dimension of DRP_Fenberix.
    ''' </summary>
    Public Fenberix_Modelle_Merke(11) As Boolean 'Modell Merker

    ''' <summary>
    ''' Fenberix_Anzeige and Fenberix_Anzeige_nr share upper bound 4, so both hold five entries with
    ''' indices 0 to 4 and can be read with the same index.
    ''' </summary>
    Public Fenberix_Anzeige(4) As Boolean 'Fenberix_anzeige variable zum ein/oder ausschalten der Zuordnung der Fenberix Modelle
    ''' <summary>
    ''' Integer, so it starts at 0 before any model number is stored.
    ''' </summary>
    Public Fenberix_Anzeige_nr(4) As Integer    'Fenberix_anzeige-nr Speichervariable der GSMT -Modell-Nr

    ''' <summary>
    ''' Starts at -1 rather than the Integer default of 0.
    ''' </summary>
    Public pageNr As Integer = -1
    ''' <summary>
    ''' Private Const, so only code inside this module can read maxPageNr. It is typed Integer,
    ''' inferred from the literal.
    ''' </summary>
    Private Const maxPageNr = 1
    Public start_aktiv As Boolean
    '##########################################
    Public Auswahl_R_SWK_aktiV As Boolean = False

    ''' <summary>
    ''' Fenberix_typ is a value type. DRP_Fenberix(i, j).QV = x writes into the array element
    ''' itself. Copying an element to a local variable first and changing the local leaves the array
    ''' unchanged.
    ''' </summary>
    Public Structure Fenberix_typ
        Dim Model_nr As Double
        Dim Modell_Name As String
        Dim QV100 As Double
        Dim QV As Double
        Dim Proz As Double
        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim Lambda1 As Double
        Dim Lambda2 As Double
        Dim Lambda As Double
        Dim Qmin_G As Double
        Dim Qmin_fl As Double
        Dim qNom As Double
        Dim Qmax As Double
        Dim vmax As Double
        Dim min_dichte As Double
        Dim max_dichte As Double
        Dim K_flüssigkeit As Double
        Dim K_Wasser As Double
        Dim K_GAS As Double
        Dim K_50mPas As Double
        Dim p2_gas As Double
        Dim P2_Fl As Double
        Dim Re As Double
        Dim di As Double
        Dim v2 As Double
        Dim Nullpunkt As Double
        Dim Genauigk_Dichte As Double
        Dim Fpmg As Double
        Dim Fpmf As Double
        Dim Fpvf As Double
        Dim Famg As Double
        Dim Famf As Double
        Dim Favf As Double
        Dim G_Gas As Double
        Dim G_FL As Double
        Dim G_Anal As Double
        Dim Anzeige As Boolean

    End Structure
    ''' <summary>
    ''' The bounds 11 and 11 give a 12 by 12 grid, which is 144 Fenberix_typ entries with indices 0
    ''' to 11 in each dimension. Every entry starts with numeric fields at 0, Booleans at False and
    ''' Modell_Name as Nothing until it is filled.
    ''' </summary>
    Public DRP_Fenberix(11, 11) As Fenberix_typ 'Struktur - Modellcode Form

    'Typen

    'Umrechnungstypen langsam aufgeben

    Public DataTabelle As New DataTable 'gemeinsame Datentabelle für das Data_Program


    '################## Globale Variablen DRP ################################

    Public Rubbel(36) As Double  'array für Rubbelung Werte aus DRP File
    ''' <summary>
    ''' ALPHAvm through M_wert each have upper bound 42, which is the same as Anz_M_Werte. Each
    ''' therefore holds 43 values with indices 0 to 42. A loop For i = 0 To Anz_M_Werte covers all
    ''' of them, while 1 To Anz_M_Werte skips index 0. If the bound changes, change it in these
    ''' declarations and in Anz_M_Werte together. Rubbel, declared with bound 36, holds 37 values.
    ''' </summary>
    Public ALPHAvm(42) As Double
    Public Qvm(42) As Double
    Public Hvm(42) As Double
    Public ALPHAbm(42) As Double
    Public QBm(42) As Double
    Public QBem(42) As Double
    Public Hbm(42) As Double
    Public M_wert(42) As Double
    ''' <summary>
    ''' These three forms are each created once, when any member of this module is first used. Every
    ''' caller shares the same instance, so anything left on one of them, such as field values or
    ''' control contents, carries over to its next use.
    ''' </summary>
    Public fehler_form As New Fehlermeldung    'Fehlermeldungsform konstant halten ist sonst Ärgerlich
    Public Eingabe_variablen_Form As New Eingabevariablen  'Eingabevariablen-Formular konstant halten sonst Ärgerlich
    Public anzeige As New balken         'Balkendiagrammanzeige konstant haltengrößer wenn weniger erzeugungen
    ''' <summary>
    ''' Start_ok and start_sprache_ok start as True, unlike an unset Boolean. They read as success
    ''' until some code sets them to False.
    ''' </summary>
    Public start_sprache_ok As Boolean = True
    Public Start_ok As Boolean = True
    ''' <summary>
    ''' No As clause, so Anzahl_Buttons and Anzahl_Sonder_Buttons are typed Object holding a boxed
    ''' Integer, and arithmetic on them is late-bound. With the values shown, 9 standard plus 6
    ''' special buttons gives 15 ids, which fits in Button_nr with its 21 slots (0 to 20).
    ''' </summary>
    Public Anzahl_Buttons = 9 'Anzahl der Buttons auf dem Startbildschirm
    Public Anzahl_Sonder_Buttons = 6 'Anzahl Sonder Buttons sichtbar
    ''' <summary>
    ''' Holds 21 ids with indices 0 to 20.
    ''' </summary>
    Public Button_nr(20) As Integer 'identifikationsnummer für die Reihenfolge der Buttonanordnung im Startbildschirm (>9 Sonderbuttons für Sonderanlagen)
    Public Fehlertext As String 'Beschreibung des Fehlers
    ''' <summary>
    ''' No As clause, so gas and fl are typed Object; this compiles only with Option Strict Off.
    ''' Each holds a boxed Boolean, and comparisons against them are late-bound. They are ordinary
    ''' fields, not constants, so an assignment anywhere changes what every later comparison against
    ''' gas or fl sees.
    ''' </summary>
    Public gas = True   'Wahr Variable
    Public fl = False ' Falsch Variable
    Public FehlerSkalierung As Boolean ' STammt aus BERECHN.VB
    Public Intern As Boolean ' True falls IO Variablen belegt werden müssen
    Public pfad_DB As String 'RELEASE_2



    '###################################################################################

    '#### Globale Variablen für die ProzedurAufruf_MR_Skt_drehmoment_Rubbel################
    Public Const Anz_M_Werte = 42 ' Konstante
    ''' <summary>
    ''' Each name here carries its own As clause. Positions and SKT_MAX are Integer, the rest are
    ''' Double, and all start at 0.
    ''' </summary>
    Public RUv As Double, Wv As Double, RUb As Double, Wb As Double, IM_MAX As Double
    Public Pos_Qbemax As Integer, Pos_Qbemin As Integer ' Position der jeweiligen Werte im Feld
    Public SKT_MAX As Integer ' Position Maximum
    'Variablen für DRP


    Public Auswahl_item As String   'Übergabewert von Auswahl_form
    Public Auswahl_ID As Integer  'Kennung der Reihenfolge in der Auswahl_Tabelle

    Public Merker_nennweite As String 'Zuordnung der Anzeigebuttons Nennweite
    Public Merker_Gehäuse As String 'zuordnung der Anzeigebuttons Gehäuse
    Public Merker_Prozessanschluss As String   'Zuordnung der Anzeigebuttons Prozessanschluss
    Public Merker_HiAus As String 'Zuordnung der AnzeigeButtons HiAus
    Public Merker_geräteausf As String 'zuordnung der Anzeigebuttons Geräteausf. 20.03.07
    Public Merker_Anzeigeteil As String ' Zuordnung der Anzeigebuttons Anzeigeteil 20.03.07

#Region "Tabelleninhalt für die jeweiligen Typen"

    ''' <summary>
    ''' One As String covers the whole list, so all five standard_ names are String.
    ''' </summary>
    Public standard_Nennweite, standard_Prozessanschluss, standard_Anschluss, standard_Armatur, standard_Geräteausf As String
#End Region

    'Screen Auflösung und lag
    Public Const dpi96 = 0
    Public Const dpi100 = 1
    Public Const dpi110 = 2
    Public Const dpi120 = 3
    Public Const dpi130 = 4
    ''' <summary>
    ''' dpi96 through dpi130 number five settings, from 0 to 4. akt_dpi is a plain Integer, so
    ''' nothing in its type limits it to that range. Before it is set, it reads 0, which equals
    ''' dpi96.
    ''' </summary>
    Public akt_dpi As Integer  'Aktuelle Einstellung


    'Variablen für die Setup-datei
    'Globale Variablen
    Public Structure Setup_typ
        ''' <summary>
        ''' Byte, so starttyp holds 0 to 255 and starts at 0.
        ''' </summary>
        Public starttyp As Byte  'Startumgebung
        Public Kalibrierhaus As Boolean   'kalibrierhaus aktiviert
        Public ServerName As String 'Serverzugriffspfad
        Public UserName As String 'Benutzername Server
        Public UserPW As String 'Benutzername Passwort
        Public Fenberix_full As Boolean 'Fenberix Programm Fenberix4 oder Fenberix 5
    End Structure
    ''' <summary>
    ''' Setup_typ is a Structure, so SetupVAR is copied on assignment. Edit SetupVAR's fields in
    ''' place so that other code sees the change.
    ''' </summary>
    Public SetupVAR As Setup_typ
    Public Sprache As Integer 'Interne Vorwahl
    ''' <summary>
    ''' This is a Structure, so it is a value type. Assigning DRP_Eingabe to another variable, or
    ''' passing it ByVal, copies every field. Changes made to that copy do not reach the global. To
    ''' change the shared record, write to DRP_Eingabe.Field directly.
    ''' </summary>
    Public Structure Eingabedatentyp
#Region "DRP_Eingabedaten"
#Region "Medium"
        Public Anzahl_mögliche_Rohrkombinationen As Integer


        Public Medium_Such_Dichte As Double  'Suchdichte Korrigiert für das entsprechende Berechnungsgerät
        Public Medium_Such_Dichte_IN As Double 'Gesuchte Dichte im IN Zustand allgemein in g/cm³ (aktueller Modellbereich vom Benutzer gewünschte Einheit)
        Public Medium_such_Visk As Double 'nur vorgabewerte
        Public Auswahl_Gerät_TXT As String   'Ausgewähltes Gerät, Luft Referenzkurve und Wasser Referenzkurve
        Public Auswahl_Gerät_Nr As Integer 'ausgewähltes Gerät Stellung im Feld
        Public Messstoff_TXT As String 'Beschriftung geht in die Datei rein
        Public Messstoff_Fomel As String 'Formel für Berechnung
        ''' <summary>
        ''' True means gas and False means liquid. A fresh Eingabedatentyp therefore starts out as
        ''' liquid.
        ''' </summary>
        Public Messstoff_Gas As Boolean 'Messstoffart gleich true ist Gas false ist flüssigkeit
        Public Messstoff_Bezugszustand As Boolean
        Public Messstoff_Vorgabe_Temp As Double
        Public Messstoff_Vorgabe_Druck As Double
        ''' <summary>
        ''' 0 means the check found no error. A fresh record reads 0 before any check has run.
        ''' </summary>
        Public Messstoff_Fehler_nr As Integer 'Fehlernummer bei Überprüfung 0 alles ok
        Public Medium_Temp_max As Double 'Temperaturgrenzwerte des Materials (DB)
        Public Medium_Temp_min As Double
        Public Medium_Hand As Boolean
        Public Medium_Sat_Dampfdruck As Double 'für gesättigte Dämpfe und Wasser
        Public Medium_Krit_Temp As Double 'für Wasser
        Public Temperatur As Double 'in der Einheit vom Benutzer bestimmt
        Public Temperatur_Bezug As Double  'Temperatur im Bezugszustand
        Public Temperatur_Einheit As String
        Public Temperatur_ID As Integer
        Public Druck As Double 'in der Einheit vom Benutzer bestimmt
        Public Druck_Bezug As Double 'Druck im Bezugszustand
        Public Druck_Einheit As String
        ''' <summary>
        ''' The unit factors are Double and start at 0 until a unit is chosen. For Double, dividing
        ''' by 0 yields Infinity or NaN instead of raising an error, so an unset factor passes
        ''' silently into results.
        ''' </summary>
        Public Druck_Einheit_F As Double
        Public Druck_Einheit_id As Integer
        Public Druck_ÜD As String   'überdruckeinheit wird im Hintergrund errechnet
        Public Druck_ÜD_ID As Integer   ' überdruck Einheiten
        Public Druck_DV_Rmass As Boolean 'Druckverlust darf zur Fenberixberechnung ntrigger sein
        Public Dichte As Double
        Public Dichte_IN As Double
        Public Dichte_rel As Double
        Public Dichte_bezug As Double
        ''' <summary>
        ''' Boolean, so it starts as False in every new or reset Eingabedatentyp value.
        ''' </summary>
        Public on_scale As Boolean
        Public Dichte_Einheit As String
        Public Dichte_Einheit_F As Double
        Public Dichte_Einheit_ID As Integer
        Public Viskosität As Double
        Public Viskosität_bezug As Double
        Public Viskosität_Einheit As String
        Public Viskosität_Einheit_F As Double
        Public Viskosität_Einheit_Dynamisch As Boolean
        Public Viskosität_Einheit_ID As Integer
        Public Qmax As Double
        Public Qmax_bezug As Double
        Public qmax_Einheit As String
        Public qmax_Einheit_Nr As Integer
        Public Qmax_Einheit_f As Double
        'Nr_MC_Auslegung
        Public Qmax_Einheit_Verwendung_MC As Integer
        Public Qmax_einheit_ID As Integer
        Public Bezugsgrösse_TXT As String 'Internationale Nr 20 nach ISO, 15°
        Public Bezug_ID As Integer 'ID
        Public Bezugs_nr As Integer  'fortlaufende Nummer wird als default benötigt bei änderung der Messstoffe über int
        Public Bezugs_nr_ID As Integer ' Nummer im Feld
        ''' <summary>
        ''' Worked example for the reference temperature: 68 °F is (68 − 32) × 5/9 = 20 °C, which is
        ''' 293.15 K.
        ''' </summary>
        Public Bezug_temp As Double ' 20°C oder 15°C, 68°F als °C oder K
        ''' <summary>
        ''' The reference pressure 1 bar equals 1000 mbar, so the stored number depends on the unit
        ''' identified by Bezug_Nr_einheit.
        ''' </summary>
        Public Bezug_druck As Double 'Normdruck 1bar = 1000mbar
        Public Bezug_Nr_einheit As Integer 'Identifikation der Druckeinheit
        Public Modell As String
        Public Modell_Nr As Integer
        Public Modell_Image_index As Integer
        Public Modell_ToolTippText As String 'Anzeige und überprüfung Temperatur und Druckdaten interne Nummer aus DB

        Public Modell_min_Temp As Double
        Public Modell_max_Temp As Double
        Public Modell_pmax As Double ''''''''''''''''''''' falsch raus
        Public Modell_sonder As Boolean
        Public Modell_max_druck As Double
        Public Grenz_temp As Double ' Temperaturgrenze aussen beim AD82 Modell 350°CZeichen -> abfrage ob besser auf Beginn setzen
        Public Modell_Grenzwertschalter As Boolean 'Grenzwertschalter aktiv

#End Region

#Region "Rohre"
        Public Anzeige_druck_txt As String 'Überdruck als Text
        Public Anzeige_Maxdruck_eff As String 'Ausgelegter Maximaldruck Text
        Public Auswahl_Rohr_TXT As String 'Messrohr_text
        Public Auswahl_Rohr_nr As Integer 'SK_Nr_MR Skt_8A10
        Public Auswahl_SWK_Werkstoff_Text As String
        Public Auswahl_SWK_Werkstoff_Nr As Integer
        Public Auswahl_Grenzwert As Boolean 'Grenzwerte abfrage false anzeige true keine 14.03.2007
        Public Auswahl_Rohre_nicht_anzeigen As Boolean ' steuert ob das Rohr in der Aulistung erscheinen soll. oder nicht

        Public Auswahl_MR_typ_id As Integer 'Internes Ident. Zeichen für die Kennzeichnung der Messrohr und Verdrehkörpertype
        Public Auswahl_MR_SWK_ID As Integer 'Messrohr Nummer
        Public Auswahl_MR_SWK_CODE As String 'Codierung 1A03
        Public Auswahl_Modell_TAB1 As Integer '1 Mess und Regeltechnik 2 Konduktometer 3 Getränkemessung
        Public Auswahl_Modell_TAB2 As Integer '1 Mess und Regeltechnik 2 Konduktometer 3 Getränkemessung
        Public Auswahl_Modell_TABName1 As String ' Reihenfolge der Tabellen für Anzeige und vergleich 
        Public Auswahl_Modell_TABName2 As String ' Reihenfolge der Tabellen für Anzeige und vergleich 
#End Region

#Region "Gehäuse"
        Public Auswahl_Nennweite_TXT As String 'Auswahl_Kombination_txt of tab_Rohrkombi
        Public Auswahl_Nennweite_ID As Integer  'Auswahl_Kombi_id of tab_rohrkombi
        Public Auswahl_Nennweite_Code As String  'Auswahl_Kombi_code von Tab_Rohrkombi für Modellcodebildung
        Public Auswahl_Prozessanschluss_ID As Integer
        Public Auswahl_Prozessanschluss_txt As String
        Public Auswahl_Prozessanschluss_Code As String
        Public Auswahl_prozessanschluss_Druck As Double
        ''' <summary>
        ''' Double, so it starts at 0 until a process connection is chosen.
        ''' </summary>
        Public Auswahl_Prozessanschluss_Dämpfung As Double 'Untersuchung nur Aussendurchmesser des Gehäuses ohne Wandstärke
        'Defaul ID = 1 und Meldung = 1
        Public Auswahl_Prozessanschluss_Meldung_Dämpfung As Integer
        Public Auswahl_Anzeigeteil_ID As Integer
        Public Auswahl_Anzeigeteil_Code As String
        Public Auswahl_Anzeigeteil_TXT As String
        Public Auswahl_Gehäuse_ID As Integer
        Public Auswahl_Gehäuse_code As String
        Public Auswahl_Gehäuse_txt As String
        Public Auswahl_HIAUS_ID As Integer
        Public Auswahl_HIAUS_Code As String
        Public Auswahl_HIAUS_txt As String
        Public Auswahl_STYLE_Code As String
#End Region


#Region "Armatur"


        'Daten zuweisung bleibt
        Public Auswahl_Anschluss_ID As Integer
        Public Auswahl_Anschluss_Code As String
        Public Auswahl_Anschluss_txt As String
        Public Auswahl_Armatur_ID As Integer
        Public Auswahl_Armatur_Code As String
        Public Auswahl_Armatur_txt As String
        'Skalenausführung
        Public Auswahl_Skalenausf_ID As Integer
        Public Auswahl_Skalenausf_Code As String
        Public Auswahl_Skalenausf_txt As String
        Public Auswahl_swk_ID As Integer
        Public Auswahl_SWK_Code As String
        Public Auswahl_SWK_Index As String
        Public Auswahl_SWK_txt As String
        Public Auswahl_MR_ID As Integer
        Public Auswahl_MR_Code As String
        Public Auswahl_MR_txt As String
        'Geräteausführung
        Public Auswahl_Geräteausf_ID As Integer
        Public Auswahl_Geräteausf_Code As String
        Public Auswahl_Geräteausf_txt As String
        Public Auswahl_Geräteausf_Meld_Regler As Integer 'Übergabevariable der Geräteausführung für Eignung mit Regler
        Public Auswahl_Geräteausf_Mit_Regler As Boolean    'Auswahl des DR als Ausführung
        Public Auswahl_Anzeigestring As String
        Public Auswahl_Geräteausf_Option_Regler As Boolean 'Reglerausführung möglich
        Public Auswahl_Geräteausf_mit_regler_möglich As Boolean 'Geräteausführung verstanden als Option Regler ist verfügbar
        Public Auswahl_Vordruckregler As Boolean    'IVordruckregler möglich
        Public Auswahl_Gegendruckregler As Boolean 'Gegendruckregler möglich
        Public Auswahl_Regler_Text_ As String
        Public Auswahl_Opt_Regler_Code As String
        Public Auswahl_Opt_Regler_Bezeichnungung As String
        Public Auswahl_Opt_Regler_MAX_temp As Double
        Public Auswahl_Opt_Regler_Max_druck As Double
        ''''''''''''''''''''''''''''''''''''''''''''


        'Ausgaben ins Datenblatt und Eingabe Canias Forms
        Public Auswahl_Zeichnungsnummer As String 'Zeichnungs-nummer für das Datenblatt aus Raute anlegen
        Public Modell_code As String 'Errechneter Modellcode
        Public Auswahl_Modellcode_Fehler As Boolean 'Abbruch mit Fehleranzeige
#End Region

#Region "Datenblatterstellung"
        '''''''''''''''Passen in Datenblatt variable und Canias Variable
        Public DBL_Überschrift As String
        Public DBL_Überschrift_RM As String
        Public DBL_Programmversion As String
        Public DBL_Datum As String
        Public DBL_Bearbeiter As String
        Public DBL_Datenblatt As String
        Public DBL_Pos As String
        Public DBL_Stück As String
        Public DBL_Modell As String
        Public DBL_DF_Medium As String
        Public DBL_Temperatur As String
        Public DBL_Viskosität As String
        Public DBL_Druck As String
        Public DBL_Dichte As String
        Public DBL_Dichte_iN As String
        Public DBL_Dichte_rel As String
        Public DBL_MB_anfang As String
        Public DBL_MB_ende As String
        Public DBL_MB_SKT As String
        Public DBL_Druckverlust As String
        Public DBL_Max_Druck As String
        Public DBL_Optionen As String
        Public DBL_OPT_BG As String
        Public DBL_OPT_B0B1 As String
        Public DBL_Sonder As String
        Public DBL_Z_Nummer As String
        Public DBL_Bemerkung As String
        Public DBL_20mA As String
        Public DBL_Kunde As String
        Public DBL_tag As String
        Public DBL_Bezugszustand_DF As String
#End Region

        'Ergebnisseiten für Canias Forms und datenblatt
#Region "Ergebniseingabe"
        '''''''''''''''''''''Variablen Canias''''''''''''''''''''''
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Public DBE_Version As String
        Public DBE_ModellCode As String
        Public DBE_Messstoff_txt As String
        Public DBE_Temperatur As String
        Public DBE_Viskosität As String
        Public DBE_Dichte As String
        Public DBE_Dichte_in As String
        Public DBE_Dichte_rel As String
        Public DBE_DRuck As String
        Public DBE_SKAW As String
        Public DBE_SKEW As String
        Public DBE_Teiler As String
        Public DBE_Druckverlust As String
        Public DBE_Maximaldruck As String
        Public DBE_ist_gas As Boolean
        Public DBE_Bearbeiter As String
        Public DBE_Datenblatt As String
        Public DBE_Pos As String
        Public DBE_Stück As String
        Public DBE_Optionen As String
        Public DBE_OPT_BG As String
        Public DBE_OPT_B0B1 As String
        Public DBE_Z_Nummer As String
        Public DBE_Bemerkung As String
        Public DBE_20mA As String
        Public DBE_20mA_Einheit As String
        Public DBE_20mA_visible As Boolean
        ''' <summary>
        ''' Double rather than Boolean, so it can hold more than two states.
        ''' </summary>
        Public DBE_Grenzwert As Double 'Richtung der Grenzwertanzeige Pfeilanzeige im Datenblatt
        Public DBE_Grenzwert2 As Double
        Public DBE_Kunde As String
        Public DBE_tag As String

#End Region

        '###############################################################
        'Variablen für die Hintergrund Berechnung der Fenberix Informationsseite
        '1. im Datenblatt für Fenberix noch Variablen einkalkulieren

#Region "Fenberix_Errechnung"
        Public RA_Anz_Modelle As Integer    'Anzahl der Modelle in der Berechnung
        Public RA_ANz_Modelle_merke As Integer ' Anzahl der Modelle in der Berechnung gemerkt
        Public RA_Anzeige_Genauigkeit As Integer 'Anzeigegenauigkeit mit Punkte vor dem Komma ab 4 stellen vor dem Komma
        'Das soll nur in der Anzeige weiterhin wird in anderen Variablen mit maximal 1 stelle vor dem Komma und 5 Stellen nach dem Komma gerechnet
        Public RA_Umrechnung_p2_Faktor As Double
        Public RA_Umrechnung_p2_Einheit As String
        Public RA_Umrechnung_v2_Faktor As Double
        Public RA_Umrechnung_v2_Einheit As String
        Public RA_Umrechnung_Genauigkeit_Bezeichnung As String
        Public RA_Umrechnung_Genauigkeit_Nr As Integer
        'Anzeigemodell variable
        Public RA_Anzeige_Modell_TEXT As String
        'Temperaturgrenzwerte nach unten
        Public RA_MIN_Temp As Double
        Public RA_MAX_Temp As Double 'Temperaturgrenzwerte und Empfehlung für die Temperaturgrenzwerte nach Oben
        Public RA_Untere_Stand_Temp As Double
        Public RA_Obere_Stand_Temp As Double
        'Maximale Temperatur in der Berechnung bei Fenberix ermitteln
        Public RA_max_HT_Temp As Double 'Maximaltemperatur aus der durchschnittlichen Höhe die Fenberix aus den einzelnen Meß- und Regelmodellen ermittelt hat
        Public RA_max_Druck As Double ' Maximaldruck aus der durchschnittshöhe die Fenberix aus den einzelnen üMeß- und Regelmodellen ermittelt hat
        Public RA_RMass_Druckverlust_TXT As String
        Public RA_RMass_Imp_Freq_TXT As String
        Public RA_RMass_Geschwindigkeit_TXT As String 'RA_Fenberix empfehlung 
        'Info Variablen für Canias, INterne Features (übergabe aus dem Bewertungsprogramm immer mit string)
        Public Canias_Sprache As Integer
        Public Canias_MSCODE As String
        Public Canias_Medium As String
        Public Canias_LTEXT As String
        Public Canias_Status As Integer
        Public Canius_ERRNUM As Integer
        Public Canias_Rmass As Boolean

        Public Canias_Modell As String
        Public Canias_Rohr As String
        Public Canias_SK As String
        Public Canias_Model_Match As Boolean
#End Region
#Region "Kalibrierhaus"
        'NEU!!!
        '' '' Kalibriehaus Eingabe Daten

        Public KH_kom As String
        Public KH_suche As String
        Public KH_pos As String
        Public KH_upos As String
        Public KH_TAGNr As String
        Public KH_HartTagNr As String
        Public KH_ItemNr As String
        Public KH_Serial As String
        Public KH_MSCODE1 As String
        Public KH_MSCODE2 As String
        Public KH_Bemerkung As String
#End Region

    End Structure 'Eingabedaten.DRP_Eingabe.?????
#End Region
    '###############################################################
    Public DRP_Eingabe As Eingabedatentyp

    ''' <summary>
    ''' All Double fields here start at 0, and both String fields start as Nothing.
    ''' </summary>
    Public Structure Berechnungs_typ
#Region "Berechnung"
        '##################Variablen Berechnung#############
        Public Tv As Double 'Temperatur in C
        Public Pv As Double ' Eingabedruck in bar
        Public ROHv As Double 'Eingabedichte Bezuggroesse
        Public ETAv As Double 'Viskositäteingabe
        Public Nr_MR As Integer ' Messrohrnummer von Eingabeparameter
        Public Nr_SWK As Integer  'Nummer Staurhrwerkstoff von Eingabeparameter
        'Sollte überflüssig Gemacht werden und ersetzt gegen Qv1 = Volumenstromausgabe Medium Minimum bzw. Qv2 = Medium Und Berechnung mit Mittelwert
        Public Qve1 As Double 'Übergabewert Volumenstrom
        Public Qve2 As Double
        Public Druckverlust As Double 'Berechneter Druckverlust im Messrohr bei Mittlerem Druck und mittlerere Höhe Alpha.
        Public Nr_SWK_Werkst As Integer 'WerkstoffNR von Stauurhr STw = Gestängewerkstoff bei D = Alpha mal 1000
        Public Ds As Double 'Berechnungsstaudruck
        Public Ms As Double 'Berechnungsmasse
        Public ROHs As Double 'Dichte für den Staukörper Berechnung
        Public Aswk As Double 'Kreisfläche Staukörper cm²
        Public Kennlinienfeld_Bez As String
        Public SWK_index As String
        Public Nr_R_Werkst As Integer ' Werkstoffnummer des Rohrs
        Public Hmin As Double 'Untererhöhung für Temperatur 0
        Public Hmax As Double 'Obere Höhen-differenz für Temperatur 0
        Public Arohr As Double 'Nettorohrquerschnitt cm²
        Public Maximaldruck As Double 'Überdruckgrenzwert nach DIN und TÜV 
        Public Visko_Grenz As Double 'Viskositäts-Grenzwert für Rohrrreibung hinwiesen auf geringere Genauigkeit
        Public Druck_max As Double
        Public ABW As Double ' Anzeige bereichs Wert 
        Public SKAW As Double 'Skalenanfangswert
        Public SKEW As Double 'Skalenendwert
        Public Teiler As Double
#End Region
    End Structure 'end Structure Berechnung
    ''' <summary>
    ''' Berechnungs_typ is a Structure, so DRP_Berechnung behaves like DRP_Eingabe. A local copy, or
    ''' a ByVal parameter, does not write back to this global.
    ''' </summary>
    Public DRP_Berechnung As Berechnungs_typ

    Public sk_A As Integer
    Public SK_A2 As Integer
    Public SK_A3 As Integer

    'Pfadvariablen
    Public Datenbank_pfad As String
    Public Einheiten_pfad As String
    Public Messstoffe_Pfad As String
    Public Fenberix_Pfad As String
    Public Rotameter_Pfad As String
    Public User_Pfad As String
    Public Canias_Pfad As String
    Public INTERN_Pfad As String
    Public selind As Integer  'variable für Nummer in Tabelle Einheiten/Defaultwerte
    'variable für Datenbankanbindung
    Public Startverzeichnis As String   'Startverzeichnis
    ''' <summary>
    ''' In VB.NET the single As String applies to all three names, so t1, t2 and t3 are all String
    ''' and all start as Nothing.
    ''' </summary>
    Public t1, t2, t3 As String ' alte Verbindungsstrings auch für nachladende kleinere Datenbanken
    Public Verbindungsstring As String 'Verbindungsstringdatenbank
    ''' <summary>
    ''' None of the connections, adapters, command builders or DataViews declared here are created
    ''' in this module. Each stays Nothing until it is assigned elsewhere, so using one before that
    ''' assignment raises NullReferenceException.
    ''' </summary>
    Public Dataconnector_drp As Odbc.OdbcConnection 'Datenbankanbindung
    Public Dataconnector_drp2 As Odbc.OdbcConnection 'Echte Anbindung für Tabellen
    Public Dataconnector_drp3 As Odbc.OdbcConnection 'Echte Anbindung für Tabellen
    Public Dataconnector_drp4 As Odbc.OdbcConnection 'Echte Anbindung für Tabellen
    Public Dataconnector_drp5 As Odbc.OdbcConnection 'Echte Anbindung für Tabellen
    Public Dataconnector_drp6 As Odbc.OdbcConnection

    Public Dataconnector_drp7 As Odbc.OdbcConnection
    Public Dataconnector_drp8 As Odbc.OdbcConnection
    Public DataAdapter_drp As Odbc.OdbcDataAdapter
    'Darabankstringname für Updatefunktion
    'Für die Datenbankleitungen in Global
    '#################################################################
    Public DBN_MR_SWK As String
    Public DBN_messrohre As String
    Public DBN_SWK As String
    Public DBN_Werkstoff As String
    Public DBN_Modell_MC_TAB1 As String
    Public DBN_Modell_KD_TAB1 As String
    Public DBN_Modell_GM_TAB1 As String
    Public DBN_Modell_GR As String
    Public DBN_Modell_MC_TAB2 As String
    Public DBN_messr_typ As String
    '#################################################################

    Public Dataview_Setup As DataView
    Public CB_DRP As Odbc.OdbcCommandBuilder
    Public CB_DRP2 As Odbc.OdbcCommandBuilder

    Public Dataview_canias As DataView  'Sachnummer canias übergabe view
    Public Dataview_Uebergabe_V As DataView 'Übergabeview für die Daten, wird gespieichert und nach beenden an die Hauotform übergeben
    'DRP Eingabevariablen.
    Public DataView_Tab_Berechnung As DataView 'Berechnungsdataview
    Public DataView_Tab_Berechnung2 As DataView 'zur Berechnung

    Public Dataview_Uebergabe_von_V As DataView 'Übergabeview von der Hauptform

    'Datasets
    Public Dataset_DRP As New DataSet 'Dataset für die DRP eingabe Tabellen
    Public Dataset_IO As New DataSet ' Für die I/O-Tabellen der Datenerfassung

    'Dataviews
    '#############################################################
    Public Dataview_XML_Eingabe As DataView 'Xml Uebergabe für kalibrierhaus
    ' DataView-Table_screen
    Public DataTable_Anzeige As DataTable
    Public Datarow_Anzeige As DataRow 'Screenanzeige
    ' wenn es läuft nummer 2 loeschen
    Public DataTable_Screen As DataTable
    Public DataView_Screen As DataView
    'Nennweites code, text und id
    Public DataTable_TAB_Nennweite As DataTable
    Public Datarow_TAB_Nennweite As DataRow
    Public DataView_TAB_Nennweite As DataView
    Public DataView_TAB_Nennweite2 As DataView
    'Tabelle Prozessanschluss
    Public DataTable_TAB_Prozessanschluss As DataTable
    Public Datarow_TAB_Prozessanschluss As DataRow
    Public DataView_TAB_Prozessanschluss As DataView
    Public DataView_TAB_Prozessanschluss2 As DataView
    'Anzeigeteil
    Public DataTable_TAB_Anzeigeteil As DataTable
    Public Datarow_TAB_Anzeigeteil As DataRow
    Public DataView_TAB_Anzeigeteil As DataView
    Public DataView_TAB_Anzeigeteil2 As DataView
    'Gehäuse
    Public DataTable_TAB_Gehäuse As DataTable
    Public Datarow_TAB_Gehäuse As DataRow
    Public DataView_TAB_Gehäuse As DataView
    Public DataView_TAB_Gehäuse2 As DataView
    'Hiaus
    Public DataTable_TAB_HiAus As DataTable
    Public Datarow_TAB_HiAus As DataRow
    Public DataView_TAB_HiAus As DataView
    Public DataView_TAB_HiAus2 As DataView

    'Geräteausführung
    Public Datatable_Tab_Geräteausf As DataTable
    Public Datarow_Tab_Geräteausf As DataRow
    Public DataView_Tab_Geräteausf As DataView
    Public DataView_Tab_Geräteausf2 As DataView

    'Anschluss Armatur Skt-Anschluss
    Public Datatable_Tab_Anschluss As DataTable
    Public Datarow_tab_Anschluss As DataRow
    Public DataView_Tab_Anschluss As DataView
    Public DataView_Tab_Anschluss2 As DataView

    ' Tabelle Armatur
    Public Datatable_Tab_Armatur As DataTable
    Public Datarow_tab_Armatur As DataRow
    Public DataView_Tab_Armatur As DataView
    Public DataView_Tab_Armatur2 As DataView

    'Rohr
    Public DataTable_TAB_Rohr As DataTable
    Public Datarow_TAB_Rohr As DataRow
    Public DataView_TAB_Rohr As DataView
    Public DataView_TAB_Rohr2 As DataView

    'Skalenausführung
    Public DataTable_TAB_Skalenausf As DataTable
    Public Datarow_TAB_Skalenausf As DataRow
    Public DataView_TAB_Skalenausf As DataView
    Public DataView_TAB_Skalenausf2 As DataView


    ' 2. Tabelle Bezeichnung, Einheit und Defaultwerte
    Public Dataview_TAB_BEZ As DataView
    ' 3. Tabelle Meßstoff 
    Public Dataview_TAB_BEZ_Mess As DataView
    Public Dataview_Tab_Bez_Einh As DataView
    Public Dataview_DF As DataView 'Druck und Temperaturabgleich
    Public Dataview_DF_FL As DataView '
    Public Dataview_DF_temp As DataView
    Public Dataview_Temp As DataView '
    Public Dataview_Temp_such As DataView
    Public Dataview_Druck As DataView
    Public Dataview_druck_Temp As DataView
    Public Dataview_Ueberdruck As DataView
    Public Dataview_Ueberdruck_temp As DataView


    Public Dataview_Dichte As DataView
    Public Dataview_Dichte_Temp As DataView

    Public Dataview_Bezug As DataView
    Public Dataview_Bezug_rel As DataView

    Public Dataview_Bezug_FL As DataView
    Public Dataview_Bezug_temp As DataView
    Public Dataview_Bezug_suche As DataView ' Suche loeschen beim release
    'Anzeige
    Public dataview_opt_Regler As DataView
    Public dataview_opt_Regler2 As DataView
    Public Dataview_Viskosität As DataView
    Public Dataview_Viskosität_temp As DataView

    Public Dataview_Medium As DataView 'Medium auswahl form dataview
    Public Dataview_Medium_FL As DataView
    Public Dataview_Medium_Temp As DataView

    Public Dataview_Formel As DataView

    'Messtoffabelle
    Public Dataview_Messstoff As DataView


    Public Dataview_Medium_Kenndaten As DataView
    Public Dataview_Meldungen As DataView

    'Modell Dataview
    Public Dataview_Modelle As DataView

    'Grenzwert daview für Socawerte
    Public Dataview_Grenzwerte As DataView

    'Messstoff wähle Einheiten definieren
    Public Dataview_EINH_Mess_Umf As DataView


    'Grenzwerte
    Public Dataview_Messr_typ As DataView  'Messrohrtyp mit den Grenzwerten
    Public Dataview_Werkstoff As DataView
    Public Dataview_Werkstoff2 As DataView

    'DRP-Berechnung Saveview zum sichern
    Public Dataview_Ausw_gas As DataView
    Public Dataview_Ausw_fl As DataView 'Auswertung Flüssigkeiten für die Grenzwerte
    Public Dataview_Ausw_gas1 As DataView
    Public Dataview_Ausw_fl1 As DataView

    'View um die richtige rohres zu finden
    Public Dataview_MR_SWK_Komb As DataView
    Public Dataview_Grenzwert As DataView ' Dataview für Rubbelung

    'Rohrkombiview für die Rohrkombinationen
    Public Dataview_Rohrkombi As DataView

    'Kennfeldkoeffizientenview
    Public Dataview_Kennfeld As DataView 'Koeffizenten in Kennfeld

    'Modellcodeview suche
    Public Dataview_MB_Messstoff As DataView 'Messstoff Dataview für MC

    'Skalenbereich
    Public Dataview_Skalenbereich As DataView ' Skalenbereich ist das Selektionsfeld für die Skalenausführung

    Public Dataview_Anzeige As DataView 'Anzeige Dataview für Anzeigedatentabelle
    Public dataview_Anzeige2 As DataView
    Public Dataview_Nennweite As DataView 'Nennweitenview
    Public Dataview_Prozessanschluss As DataView ' Prozessanschlussview
    Public Dataview_ModellCode As DataView  'Modell Code View

    Public Dataview_Anzeigeteil As DataView 'Anzeigeteilview
    Public Dataview_Gehäuse As DataView ' Gehäusefilter Dataview
    Public Dataview_Geräteausf As DataView

    Public Dataview_HiAuS As DataView 'Hiausview
    Public Dataview_Sprache As DataView 'Sprachview
    Public Dataview_Skalenausf As DataView 'Skalenausführungsview
    Public Dataview_Skalenausf2 As DataView 'Skalenausführungsview

    Public Dataview_Tab_Vorgabewerte As DataView 'Vorgabewerte für die Neuaufnahme von Modellen in die Datenbank, welche nicht bekannt sind.
    Public Dataview_Tab_Canias As DataView

    'FENBERIX
    Public Dataview_FENBERIX_TAB_Bez As DataView 'Fenberix Grenzwerte Flüssigkeiten
    Public Dataview_FENBERIX_Modelle As DataView 'Fenberix Modelle
    Public Dataview_FENBERIX_Modelle_Werkstoff As DataView 'Fenberix Modelle bei Berücksichtigung der Flanschart und Werkstoff
    Public Dataview_FENBERIX_Grenzwerte As DataView 'Fenberix Grenzwerte Berechnung und Druckverlust
    Public Dataview_FenbeRix_Meldungen As DataView 'Fenberix Fehler und Meldungen
    Public Dataview_Fenberix_Druckverlust As DataView 'Fenberix Druckverlust Berechnungen
    Public Dataview_Fenberix_Ströhmungsgeschw As DataView
    Public Dataview_Fenberix_Ströhmungsgeschw_temp As DataView
    Public Dataview_Fenberix_Genauigkeit As DataView
    Public Dataview_Fenberix_Genauigkeit_temp As DataView
    Public Dataview_aenderung As DataView 'Dataview für aenderte Rohre

    '##############Variablen##############################

    '##############Variablen-deklaration end###############


    '### Globaler Variablen specifikationen
    'ABdeckung Erweiterung von der Temperatur um ca. 10% bei Medientemperaturen >= 100 °C
    ' Abdeckungserweiterung bei leichtflüssigen Gasen um 25% bei leichtflüssigen Medien
    '                         schwerflüssigen Gasen um 50& und schwerflüssigen Medien


    'Grenzwerte

    ' konstante Art nicht hübsch aber flexibler
    'Screen Lösung
    'Zugriffsmöglichkeit für mehrere Sprachen

    ' Variable für die Fehlerauswertung
    Public FehlerSichern As Integer   'Sichernsicherung für Datei bei Fehlern Nr. 1 Druck, 2 Temp...


    ' Variable für Format Strings Return values und update

    Public Format_Temp_gas As String = "#,##0.0"
    ''' <summary>
    ''' In a .NET custom numeric format, "," turns on group separators and "." marks the decimal
    ''' point. Both are replaced by the current culture's symbols. Each "#" after the point is an
    ''' optional digit, so trailing zeros are dropped. Example with 1234.5678901 and 6 optional
    ''' places: "1,234.56789" with a point culture, "1.234,56789" with a comma culture.
    ''' </summary>
    Public Format_Druck_gas As String = "#,##0.######" ' Standardstring for Pressure format
    Public Format_Viskosität_gas As String = "#,##0.######" 'Standardstring for Viscosity
    Public Format_Dichte_gas As String = "#,##0.######" ' Standardstring for Density

    Public Format_Qmax_gas As String = "#,##0.0" 'überdruck...

    ''' <summary>
    ''' "0.0" forces exactly one decimal with rounding. Example: 21.46 shows as "21.5" and 1234
    ''' shows as "1,234.0" with a point culture.
    ''' </summary>
    Public Format_Temp_fl As String = "#,##0.0"
    Public Format_Druck_fl As String = "#,##0.######"
    ''' <summary>
    ''' This format allows seven optional decimals. Example: 0.0012345678 becomes "0.0012346" and
    ''' 0.5 becomes "0.5".
    ''' </summary>
    Public Format_Viskosität_fl As String = "#,##0.#######"
    Public Format_Dichte_fl As String = "#,##0.######" 'überdruck...
    Public Format_Qmax_fl As String = "#,##0.0"

    'Standard Stellenzahl bei Druck, Dichte und Viskosität
    'Druck allgemein
    Public Format_sig_Druck As Integer = 4 'wird angezeigt
    ' Viskosität
    Public Format_sig_Viskosität As Integer = 4 'aus Viskosität dynamisch kommend
    'Dichte
    Public Format_sig_Dichte As Integer = 4
    ' immer sollte diese Zahl maximal erreicht werden, sie kann kleiner sein als die der signifikanz


    Public Format_Max_Stellenzahl_Druck As Integer = 6 ' Maximale Stellenzahl wird nur von xx7 und xx8 genutzt
    'datenreduktion evtl. immer auf 6 runter


    Public Format_Max_Stellenzahl_Viskosität As Integer = 6 'immer sollte diese Zahl maximal erreicht werden, sie kann kleiner sein als die der signifikanz
    ''' <summary>
    ''' The format strings above are fields, not constants. Changing any Format_ value at run time
    ''' changes the output of every caller that formats with it afterwards.
    ''' </summary>
    Public Format_Max_Stellenzahl_Dichte As Integer = 6

    'Override für die Verwendung der SKT_Regel bei Zustandsänderung im Ventilauslegungsprogramm (Damit wird für Überschallwerte erreicht )
    'dass bis Überschall vergrößert wird
    'Variable für die Erweiterung von Übergabemöglichkeit an andere Programme
    'hartcodierte variable
    Public Temp_rel_C() As Double = {0, 15.56, 20} 'Variable für die Relativ höheren Temp im Zustand 1
    ''' <summary>
    ''' Temp_rel_C and Druck_rel_bar hold the three states of CB_Bezug_gas_rel (Bezugsgroessen ID 3 to
    ''' 5): 0 °C / 1.013 bar, 60 °F / 14.7 psi, 20 °C / 1.013 bar.
    ''' </summary>
    Public Druck_rel_bar() As Double = {1.013, 1.01325, 1.013}
#End Region

End Module
