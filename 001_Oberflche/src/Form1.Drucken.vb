' Drives the output side of Form1: picking one of four boxes, stepping through the result tabs,
' and printing two one-page sheets. A click on a box or label calls RA_Markiere_auswahl, which
' recolours the boxes, stores the choice and refills the table. The print handlers then draw from
' the form's labels, the DRP_Eingabe fields and the chart image. PrintDocument2, the
' table-and-chart sheet, needs Chart_erstellen to run before each preview or print so that
' WinChartViewer1.Image is current; PrintDocument1, the data sheet, is preceded by
' Druck_daten_eintragen. Both documents share pageNr, which BeginPrint sets, PrintPage advances
' and EndPrint resets to -1.
Option Strict Off
Option Explicit On 
Imports System.Drawing.Printing
Imports netchartdir
Imports System.Windows.Forms
Imports System.io

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Restores the label's black text when the pointer leaves; the L2 to L4 labels below pair the
    ''' same reset with a red MouseMove highlight.
    ''' </summary>
    Private Sub L1_Modell_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles L1_Modell.MouseLeave

        L1_Modell.ForeColor = System.Drawing.Color.Black
    End Sub
    ''' <summary>
    ''' Marks box nummer as chosen and box Vorschlag as suggested, then makes the choice current.
    ''' All four boxes go back to silver first, the suggestion is painted aquamarine, and the choice
    ''' is painted blue last, so a box that is both suggestion and choice ends up blue. A value
    ''' outside 1 to 4 paints no box, but nummer is still stored and still used as the index into
    ''' Fenberix_Anzeige_nr.
    ''' </summary>
    Private Sub RA_Markiere_auswahl(ByVal nummer As Byte, ByVal Vorschlag As Byte)
        Dim ua, ub As Byte
        GB1.BackColor = Color.Silver
        GB2.BackColor = Color.Silver
        GB3.BackColor = Color.Silver
        GB4.BackColor = Color.Silver
        Select Case Vorschlag
            Case 1
                GB1.BackColor = Color.Aquamarine
            Case 2
                GB2.BackColor = Color.Aquamarine
            Case 3
                GB3.BackColor = Color.Aquamarine
            Case 4
                GB4.BackColor = Color.Aquamarine
        End Select

        Select Case nummer
            Case 1
                GB1.BackColor = Color.Blue
            Case 2
                GB2.BackColor = Color.Blue
            Case 3
                GB3.BackColor = Color.Blue
            Case 4
                GB4.BackColor = Color.Blue

        End Select

        ' The choice is stored and the model text set before Fülle_tabelle runs, so the refill
        ' happens after the new choice is in place.
        Fenberix_Auswahl_gerät = nummer
        ' RA_Anzeige_Modell_TEXT is the value PrintDocument2_PrintPage prints beside the model
        ' caption at x 400.
        DRP_Eingabe.RA_Anzeige_Modell_TEXT = DRP_Fenberix(Fenberix_Anzeige_nr(nummer), 1).Modell_Name
        Fülle_tabelle()
        ' Focus moves to Button1, the step that opens tab page 1.
        Button1.Focus()
    End Sub
    Private Sub L2_Modell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles L2_Modell.Click
        ' Each label passes the current Fenberix_Vorschlag so the suggested box stays marked while
        ' another one is chosen.
        RA_Markiere_auswahl(2, Fenberix_Vorschlag)
    End Sub
    Private Sub L3_Modell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles L3_Modell.Click
        RA_Markiere_auswahl(3, Fenberix_Vorschlag)
    End Sub
    Private Sub L4_Modell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles L4_Modell.Click
        RA_Markiere_auswahl(4, Fenberix_Vorschlag)
    End Sub
    ''' <summary>
    ''' Hover highlight: red while the pointer moves over the label, reset to black by the matching
    ''' MouseLeave handler.
    ''' </summary>
    Private Sub L2_Modell_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L2_Modell.MouseMove
        L2_Modell.ForeColor = System.Drawing.Color.Red
    End Sub
    Private Sub L2_Modell_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles L2_Modell.MouseLeave
        L2_Modell.ForeColor = System.Drawing.Color.Black
    End Sub
    Private Sub L3_Modell_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L3_Modell.MouseMove
        L3_Modell.ForeColor = System.Drawing.Color.Red
    End Sub
    Private Sub L3_Modell_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles L3_Modell.MouseLeave
        L3_Modell.ForeColor = System.Drawing.Color.Black
    End Sub
    Private Sub L4_Modell_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles L4_Modell.MouseMove
        L4_Modell.ForeColor = System.Drawing.Color.Red
    End Sub
    Private Sub L4_Modell_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles L4_Modell.MouseLeave
        L4_Modell.ForeColor = System.Drawing.Color.Black
    End Sub
    ''' <summary>
    ''' Each selection change in this list, and in CB_ströhmungsgeschw below, reruns
    ''' RM_allgemeine_umrechnung at once.
    ''' </summary>
    Private Sub CB_Druckverl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Druckverl.SelectedIndexChanged
        RM_allgemeine_umrechnung()
    End Sub
    Private Sub CB_ströhmungsgeschw_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_ströhmungsgeschw.SelectedIndexChanged
        RM_allgemeine_umrechnung()
    End Sub
    Private Sub CB_genauigkeit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_genauigkeit.SelectedIndexChanged
        ' Unlike the two lists above, this one reruns the conversion only while Start_ok is False;
        ' when Start_ok is True the new selection is kept without a recalculation.
        If Start_ok = False Then
            RM_allgemeine_umrechnung()
        End If
    End Sub
    Private Sub TAB_RM1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TAB_RM1.Click
    End Sub
    Private Sub CB_test_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' GB1 takes its click on the box itself, while choices 2 to 4 come from their labels; each
    ''' call passes the same suggestion.
    ''' </summary>
    Private Sub GB1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GB1.Click
        RA_Markiere_auswahl(1, Fenberix_Vorschlag)
    End Sub
    Private Sub Tab_RM2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tab_RM2.Click
    End Sub
    Private Sub Label11_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Prüfbutton_gas_ContextMenuChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Prüfbutton_gas.ContextMenuChanged
    End Sub
    ''' <summary>
    ''' The buttons step through the Tab_Ausgabe_RM pages. Button1 and Button3 go to page 1,
    ''' B_Graph1 and Button7 to page 2, Button4 to page 3, and BZurück_2 to page 0. Each one moves
    ''' focus to the button for the next step.
    ''' </summary>
    Private Sub B_Graph1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles B_Graph1.Click
        Tab_Ausgabe_RM.SelectedIndex = 2
        Button4.Focus()
    End Sub
    Private Sub Button1_Click_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Tab_Ausgabe_RM.SelectedIndex = 1
        B_Graph1.Focus()
    End Sub
    Private Sub Button2_Click_2(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hides the tab control and the info box together, leaving the form beneath visible.
        Tab_Ausgabe_RM.Visible = False
        Info_box.Visible = False
    End Sub
    Private Sub BZurück_2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BZurück_2.Click
        Tab_Ausgabe_RM.SelectedIndex = 0
    End Sub
    Private Sub Button3_Click_3(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        Tab_Ausgabe_RM.SelectedIndex = 1
        BZurück_2.Focus()
    End Sub
    ''' <summary>
    ''' Button5, Button6 and Button8 all leave the result pages through the same zur_Eingabe call.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        zur_Eingabe()
    End Sub
    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        zur_Eingabe()
    End Sub
    Private Sub DR2_Excel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DR2_Excel.Click
        Dim pfad As Integer
        Dim x1, x2 As String
        Dim xlApp As Excel.Application
        Dim xlSheet As Excel.Worksheet
        Dim xlWorkb As Excel.Workbook
        Dim xlAus As Excel.Range

        Try
            Dim myproc As New Process

            ' The path is a plain concatenation with no separator inserted, so Datenbank_pfad must
            ' already end with one for the file to be found.
            myproc.StartInfo.FileName = Datenbank_pfad + excel_tabelle
            myproc.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            myproc.StartInfo.WorkingDirectory = Datenbank_pfad
            myproc.StartInfo.Arguments = ""
            ' Start returns once the process is launched; the form does not wait for it, and any
            ' failure to launch only shows a message box.
            myproc.Start()

        Catch ex As Exception
            MsgBox("Error on starting excel sheet")
        End Try

    End Sub
    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        Tab_Ausgabe_RM.SelectedIndex = 2
        Button3.Focus()
    End Sub
    Private Sub Button4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        Tab_Ausgabe_RM.SelectedIndex = 3
        DR2_Print.Focus()
    End Sub
    Private Sub DR_2_vor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DR_2_vor.Click

        PrintPreviewDialog1.Text = "preview"
        ' The chart is rendered before the document is attached, because PrintDocument2_PrintPage
        ' draws WinChartViewer1.Image as it stands.
        Chart_erstellen()
        PrintPreviewDialog1.Document = PrintDocument2              'Preview definition

        ' Closing the preview with OK sends the same document to the printer; any other result
        ' prints nothing more.
        If PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument2.Print()
        End If

    End Sub
    ''' <summary>
    ''' Draws the whole table-and-chart sheet on one page at fixed coordinates. It prints a header
    ''' band and eleven table rows from the L label grid, the heading and customer block from
    ''' DRP_Eingabe, and WinChartViewer1's image at the bottom. The labels are read at print time,
    ''' so the form must already show the current results.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim MyGraphics As Graphics = e.Graphics()
        Dim myFont As New Font("arial", 16, FontStyle.Bold)
        Dim myFont1 As Font
        Dim myFont2 As Font
        Dim myFont4 As Font
        Dim myPageSetting As PageSettings = e.PageSettings
        Dim kunde_y As Integer
        Dim ComnmaKure_x As Integer
        Dim mymargin_x As Integer
        Dim hpos As Integer
        myFont1 = New Font("arial", 12)
        myFont2 = New Font("arial", 10)
        myFont4 = New Font("Helvetica", 18)
        Dim mystringF As New StringFormat()
        Dim mybounds As Rectangle

        Dim myrectf As RectangleF
        mybounds = e.MarginBounds
        myrectf = mybounds

        ' kunden einträge oben
        kunde_y = 140


        'allgemeine einträge
        ComnmaKure_x = 400

        'messstelle
        mymargin_x = 100

        Dim myp As Pen
        myp = New Pen(Color.Black, 1)

        'Tabellen pos

        Dim Tx(7) As Integer
        ' Tx holds the text x position of each column and Tx_Mitte the matching cell left edge,
        ' with each text 30 units right of its edge (130 − 100). Tx_Mitte(7) marks the right end,
        ' so every frame is Tx_Mitte(7) − Tx_Mitte(1) = 625 wide, from x 100 to 725.
        Tx(1) = 130
        Tx(2) = 190
        Tx(3) = 255
        Tx(4) = 380
        Tx(5) = 505
        Tx(6) = 630
        Tx(7) = 755

        Dim Tx_Mitte(7) As Integer
        Tx_Mitte(1) = 100
        Tx_Mitte(2) = 160
        Tx_Mitte(3) = 225
        Tx_Mitte(4) = 350
        Tx_Mitte(5) = 475
        Tx_Mitte(6) = 600
        Tx_Mitte(7) = 725

        ' Ty(0) to Ty(10) are row tops 20 apart, from 440 to 640. Ty(11) = 420 is the header top,
        ' and Ty(12) = 40 is the header height rather than a y position.
        Dim Ty(12) As Single
        Ty(11) = 420
        Ty(0) = 440
        Ty(1) = 460
        Ty(2) = 480
        Ty(3) = 500
        Ty(4) = 520
        Ty(5) = 540
        Ty(6) = 560
        Ty(7) = 580
        Ty(8) = 600
        Ty(9) = 620
        Ty(10) = 640
        Ty(12) = 40


        'tabelle gestalten

        'überschriften
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(11), Tx_Mitte(7) - Tx_Mitte(1), Ty(12)) ' rahmen
        ' The silver fill covers the band from 420 to 460 before any header text is drawn, so the
        ' text lands on top of it. Row Ty(0), at 440, prints inside the lower half of this band
        ' and has no frame of its own.
        MyGraphics.FillRectangle(Brushes.Silver, Tx_Mitte(1), Ty(11), Tx_Mitte(7) - Tx_Mitte(1), Ty(12)) ' rahmen
        MyGraphics.DrawString(UE_1.Text, myFont2, Brushes.Black, Tx_Mitte(1) + 15, Ty(11))
        MyGraphics.DrawString(UE_3.Text, myFont2, Brushes.Black, Tx_Mitte(3), Ty(11))
        ' UE_4 is cut to its first 12 characters for Sprache 0 and to 9 for Sprache 1 or 2; any
        ' other Sprache value leaves this heading out. Mid returns the whole text when it is
        ' shorter than the limit.
        Select Case Sprache
            Case 0
                MyGraphics.DrawString(Mid(UE_4.Text, 1, 12), myFont2, Brushes.Black, Tx_Mitte(4), Ty(11))
            Case 1, 2
                MyGraphics.DrawString(Mid(UE_4.Text, 1, 9), myFont2, Brushes.Black, Tx_Mitte(4), Ty(11))
        End Select
        MyGraphics.DrawString(UE_5.Text, myFont2, Brushes.Black, Tx_Mitte(5), Ty(11))
        MyGraphics.DrawString(UE_6.Text, myFont2, Brushes.Black, Tx_Mitte(6), Ty(11))

        'längen
        ' 1
        MyGraphics.DrawString(L_01.Text, myFont2, Brushes.Black, Tx(1), Ty(0)) 'länge
        MyGraphics.DrawString(L_02.Text, myFont2, Brushes.Black, Tx(2), Ty(0)) 'länge
        MyGraphics.DrawString(L_03.Text, myFont2, Brushes.Black, Tx(3), Ty(0)) 'länge
        MyGraphics.DrawString(L_04.Text, myFont2, Brushes.Black, Tx(4), Ty(0)) 'länge
        MyGraphics.DrawString(L05.Text, myFont2, Brushes.Black, Tx(5), Ty(0)) 'länge
        MyGraphics.DrawString(L06.Text, myFont2, Brushes.Black, Tx(6), Ty(0)) 'länge

        ' 2
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(1), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L11.Text, myFont2, Brushes.Black, Tx(1), Ty(1)) 'länge
        MyGraphics.DrawString(L12.Text, myFont2, Brushes.Black, Tx(2), Ty(1)) 'länge
        MyGraphics.DrawString(L13.Text, myFont2, Brushes.Black, Tx(3), Ty(1)) 'länge
        MyGraphics.DrawString(L14.Text, myFont2, Brushes.Black, Tx(4), Ty(1)) 'länge
        MyGraphics.DrawString(L15.Text, myFont2, Brushes.Black, Tx(5), Ty(1)) 'länge
        MyGraphics.DrawString(L16.Text, myFont2, Brushes.Black, Tx(6), Ty(1)) 'länge

        ' 3
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(2), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L21.Text, myFont2, Brushes.Black, Tx(1), Ty(2))
        MyGraphics.DrawString(L22.Text, myFont2, Brushes.Black, Tx(2), Ty(2))
        MyGraphics.DrawString(L23.Text, myFont2, Brushes.Black, Tx(3), Ty(2))
        MyGraphics.DrawString(L24.Text, myFont2, Brushes.Black, Tx(4), Ty(2))
        MyGraphics.DrawString(L25.Text, myFont2, Brushes.Black, Tx(5), Ty(2))
        MyGraphics.DrawString(L26.Text, myFont2, Brushes.Black, Tx(6), Ty(2))

        ' 4
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(3), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L31.Text, myFont2, Brushes.Black, Tx(1), Ty(3))
        MyGraphics.DrawString(L32.Text, myFont2, Brushes.Black, Tx(2), Ty(3))
        MyGraphics.DrawString(L33.Text, myFont2, Brushes.Black, Tx(3), Ty(3))
        MyGraphics.DrawString(L34.Text, myFont2, Brushes.Black, Tx(4), Ty(3))
        MyGraphics.DrawString(L35.Text, myFont2, Brushes.Black, Tx(5), Ty(3))
        MyGraphics.DrawString(L36.Text, myFont2, Brushes.Black, Tx(6), Ty(3))

        ' 5
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(4), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L41.Text, myFont2, Brushes.Black, Tx(1), Ty(4))
        MyGraphics.DrawString(L42.Text, myFont2, Brushes.Black, Tx(2), Ty(4))
        MyGraphics.DrawString(L43.Text, myFont2, Brushes.Black, Tx(3), Ty(4))
        MyGraphics.DrawString(L44.Text, myFont2, Brushes.Black, Tx(4), Ty(4))
        MyGraphics.DrawString(L45.Text, myFont2, Brushes.Black, Tx(5), Ty(4))
        MyGraphics.DrawString(L46.Text, myFont2, Brushes.Black, Tx(6), Ty(4))

        ' 6
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(5), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L51.Text, myFont2, Brushes.Black, Tx(1), Ty(5))
        MyGraphics.DrawString(L52.Text, myFont2, Brushes.Black, Tx(2), Ty(5))
        MyGraphics.DrawString(L53.Text, myFont2, Brushes.Black, Tx(3), Ty(5))
        MyGraphics.DrawString(L54.Text, myFont2, Brushes.Black, Tx(4), Ty(5))
        MyGraphics.DrawString(L55.Text, myFont2, Brushes.Black, Tx(5), Ty(5))
        MyGraphics.DrawString(L56.Text, myFont2, Brushes.Black, Tx(6), Ty(5))


        ' 7
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(6), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L61.Text, myFont2, Brushes.Black, Tx(1), Ty(6))
        MyGraphics.DrawString(L62.Text, myFont2, Brushes.Black, Tx(2), Ty(6))
        MyGraphics.DrawString(L63.Text, myFont2, Brushes.Black, Tx(3), Ty(6))
        MyGraphics.DrawString(L64.Text, myFont2, Brushes.Black, Tx(4), Ty(6))
        MyGraphics.DrawString(L65.Text, myFont2, Brushes.Black, Tx(5), Ty(6))
        MyGraphics.DrawString(L66.Text, myFont2, Brushes.Black, Tx(6), Ty(6))

        ' 8
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(7), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L71.Text, myFont2, Brushes.Black, Tx(1), Ty(7))
        MyGraphics.DrawString(L72.Text, myFont2, Brushes.Black, Tx(2), Ty(7))
        MyGraphics.DrawString(L73.Text, myFont2, Brushes.Black, Tx(3), Ty(7))
        MyGraphics.DrawString(L74.Text, myFont2, Brushes.Black, Tx(4), Ty(7))
        MyGraphics.DrawString(L75.Text, myFont2, Brushes.Black, Tx(5), Ty(7))
        MyGraphics.DrawString(L76.Text, myFont2, Brushes.Black, Tx(6), Ty(7))

        ' 9
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(8), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L81.Text, myFont2, Brushes.Black, Tx(1), Ty(8))
        MyGraphics.DrawString(L82.Text, myFont2, Brushes.Black, Tx(2), Ty(8))
        MyGraphics.DrawString(L83.Text, myFont2, Brushes.Black, Tx(3), Ty(8))
        MyGraphics.DrawString(L84.Text, myFont2, Brushes.Black, Tx(4), Ty(8))
        MyGraphics.DrawString(L85.Text, myFont2, Brushes.Black, Tx(5), Ty(8))
        MyGraphics.DrawString(L86.Text, myFont2, Brushes.Black, Tx(6), Ty(8))

        '11
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(9), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L91.Text, myFont2, Brushes.Black, Tx(1), Ty(9))
        MyGraphics.DrawString(L92.Text, myFont2, Brushes.Black, Tx(2), Ty(9))
        MyGraphics.DrawString(L93.Text, myFont2, Brushes.Black, Tx(3), Ty(9))
        MyGraphics.DrawString(L94.Text, myFont2, Brushes.Black, Tx(4), Ty(9))
        MyGraphics.DrawString(L95.Text, myFont2, Brushes.Black, Tx(5), Ty(9))
        MyGraphics.DrawString(L96.Text, myFont2, Brushes.Black, Tx(6), Ty(9))

        '12
        MyGraphics.DrawRectangle(myp, Tx_Mitte(1), Ty(10), Tx_Mitte(7) - Tx_Mitte(1), 20) ' rahmen
        MyGraphics.DrawString(L101.Text, myFont2, Brushes.Black, Tx(1), Ty(10))
        MyGraphics.DrawString(L102.Text, myFont2, Brushes.Black, Tx(2), Ty(10))
        MyGraphics.DrawString(L103.Text, myFont2, Brushes.Black, Tx(3), Ty(10))
        MyGraphics.DrawString(L104.Text, myFont2, Brushes.Black, Tx(4), Ty(10))
        MyGraphics.DrawString(L105.Text, myFont2, Brushes.Black, Tx(5), Ty(10))
        MyGraphics.DrawString(L106.Text, myFont2, Brushes.Black, Tx(6), Ty(10))

        Dim mystring As String
        'datum
        mystringF.Alignment = StringAlignment.Center
        mystringF.LineAlignment = StringAlignment.Center
        mystring = DRP_Eingabe.DBL_Datum
        MyGraphics.DrawString(mystring, myFont1, Brushes.Blue, 550, 120)
        ' This is the date at the moment of printing, printed next to the DBL_Datum caption, not a
        ' date stored with the results.
        mystring = Now.ToShortDateString
        MyGraphics.DrawString(mystring, myFont1, Brushes.Black, 650, 120)

        'überschrift
        If Len(DRP_Eingabe.DBL_Überschrift_RM) > 26 Then
            MyGraphics.DrawString(DRP_Eingabe.DBL_Überschrift_RM, myFont, Brushes.Black, 200, 80)
        Else
            MyGraphics.DrawString(DRP_Eingabe.DBL_Überschrift_RM, myFont, Brushes.Black, 250, 80)
        End If

        'Graphics
        MyGraphics.DrawImage(Rota.Images(0), 100, 60, 64, 50)
        MyGraphics.DrawLine(Pens.Black, 100, 110, 750, 110)

        MyGraphics.DrawLine(Pens.Black, 100, 1035, 750, 1035)
        MyGraphics.DrawString("SAMPLE FLOW – FLOW CENTER OF EXCELLENCE", myFont4, Brushes.DarkGray, 95, 1037)

        MyGraphics.DrawImage(welbetor.Images(0), 590, 75, 165, 30)

        ' Caption/value rows follow, with captions in blue at mymargin_x = 100 and values in black
        ' at ComnmaKure_x = 400. The model row at kunde_y + 10 = 150 uses the bold 16-point font;
        ' the rows below it step 20 down from kunde_y + 60 = 200.
        MyGraphics.DrawString(DRP_Eingabe.DBL_Modell, myFont, Brushes.Black, mymargin_x, kunde_y + 10)
        MyGraphics.DrawString(DRP_Eingabe.RA_Anzeige_Modell_TEXT, myFont, Brushes.Black, ComnmaKure_x, kunde_y + 10)

        MyGraphics.DrawString(DRP_Eingabe.DBL_Programmversion + "  " + DRP_Eingabe.DBE_Version, myFont1, Brushes.Blue, 100, 120)

        ' DBE_Kunde, DBE_tag and DBE_Bemerkung are kept in step with the DR2_ text boxes by their
        ' TextChanged handlers below.
        MyGraphics.DrawString(DRP_Eingabe.DBE_Kunde, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 60)
        MyGraphics.DrawString(DRP_Eingabe.DBL_Kunde, myFont1, Brushes.Blue, mymargin_x, kunde_y + 60)

        MyGraphics.DrawString(DRP_Eingabe.DBL_tag, myFont1, Brushes.Blue, mymargin_x, kunde_y + 80)
        MyGraphics.DrawString(DRP_Eingabe.DBE_tag, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 80)

        MyGraphics.DrawString(DRP_Eingabe.DBL_Bemerkung, myFont1, Brushes.Blue, mymargin_x, kunde_y + 100)
        MyGraphics.DrawString(DRP_Eingabe.DBE_Bemerkung, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 100)


        MyGraphics.DrawString(DRP_Eingabe.DBL_DF_Medium, myFont1, Brushes.Blue, mymargin_x, kunde_y + 120)
        MyGraphics.DrawString(DRP_Eingabe.Messstoff_TXT, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 120)

        MyGraphics.DrawString(DRP_Eingabe.DBL_Temperatur, myFont1, Brushes.Blue, mymargin_x, kunde_y + 140)
        ' The temperature uses the Format_Temp_gas format string, while pressure, viscosity and
        ' density go through standard.signifikant with their own Format_sig_ setting.
        MyGraphics.DrawString(Format(DRP_Eingabe.Temperatur, Format_Temp_gas) + " " + DRP_Eingabe.Temperatur_Einheit, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 140)

        MyGraphics.DrawString(DRP_Eingabe.DBL_Druck, myFont1, Brushes.Blue, mymargin_x, kunde_y + 160)
        MyGraphics.DrawString(standard.signifikant(DRP_Eingabe.Druck, Format_sig_Druck) + " " + DRP_Eingabe.Druck_Einheit + " " + DRP_Eingabe.Druck_ÜD, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 160)

        MyGraphics.DrawString(DRP_Eingabe.DBL_Viskosität, myFont1, Brushes.Blue, mymargin_x, kunde_y + 180)
        MyGraphics.DrawString(standard.signifikant(DRP_Eingabe.Viskosität, Format_sig_Viskosität) + " " + DRP_Eingabe.Viskosität_Einheit, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 180)

        MyGraphics.DrawString(DRP_Eingabe.DBL_Dichte, myFont1, Brushes.Blue, mymargin_x, kunde_y + 200)
        MyGraphics.DrawString(standard.signifikant(DRP_Eingabe.Dichte, Format_sig_Dichte).Trim + " " + DRP_Eingabe.Dichte_Einheit, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 200)
        ' The relative-density row at kunde_y + 220 = 360 prints only when Messstoff_Gas and
        ' Messstoff_Bezugszustand are both true. Otherwise y 360 stays empty, and the row at
        ' kunde_y + 240 keeps its place.
        If DRP_Eingabe.Messstoff_Gas And DRP_Eingabe.Messstoff_Bezugszustand Then
            MyGraphics.DrawString(DRP_Eingabe.DBL_Dichte_rel, myFont1, Brushes.Blue, mymargin_x, kunde_y + 220)
            MyGraphics.DrawString(standard.signifikant(DRP_Eingabe.Dichte_rel, Format_sig_Dichte).Trim + " " + DRP_Eingabe.Dichte_Einheit, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 220)
        End If

        MyGraphics.DrawString(DRP_Eingabe.DBL_Bezugszustand_DF, myFont1, Brushes.Blue, mymargin_x, kunde_y + 240)
        MyGraphics.DrawString(DRP_Eingabe.Bezugsgrösse_TXT, myFont1, Brushes.Black, ComnmaKure_x, kunde_y + 240)

        Dim bild As Image
        Dim rectangle As System.Drawing.Rectangle
        ' WinChartViewer1.Image is whatever Chart_erstellen last rendered; DR_2_vor_Click and
        ' DR2_Print_Click both run it before printing. DrawImage throws on a Nothing image.
        bild = WinChartViewer1.Image

        ' The chart is scaled into 630 × 300 at (100, 700) and ends at y 1000. The white strip
        ' then covers its bottom 15 units (985 to 1000), and a 2-unit silver line is drawn at the
        ' top of that strip.
        rectangle = New Rectangle(100, 700, 630, 300)
        MyGraphics.DrawImage(bild, rectangle)
        MyGraphics.FillRectangle(Brushes.White, 100, 985, 630, 15) ' rahmen
        MyGraphics.FillRectangle(Brushes.Silver, 100, 985, 630, 2) ' rahmen

        ' pageNr advances per page even though a job here has only one page; BeginPrint and
        ' EndPrint reset it around each job.
        pageNr = pageNr + 1
        ' leavesheet starts at 1 and can only be lowered, to ToPage, when a page range is set. It
        ' therefore stays below 2, and every job ends after this page whatever range was entered.
        With myPageSetting.PrinterSettings
            Dim leavesheet As Integer = 1
            If .PrintRange = PrintRange.SomePages Then
                If leavesheet > .ToPage Then
                    leavesheet = .ToPage
                End If
            End If
            If leavesheet < 2 Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If
        End With
    End Sub
    Private Sub DR2_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DR2_Print.Click
        ' The chart is rendered before the dialog so the printed image matches the current
        ' results.
        Chart_erstellen()
        ' Allowing page ranges lets the user enter From/To pages, which PrintDocument2_BeginPrint
        ' reads into pageNr; printing a selection is switched off.
        PrintDialog1.AllowSomePages = True
        PrintDialog1.AllowSelection = False
        PrintDialog1.Document = PrintDocument2
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' Mono's preview leaves its own controller on the document; this one prints to the printer.
            PrintDocument2.PrintController = New StandardPrintController
            PrintDocument2.Print()
        End If

    End Sub
    Private Sub PrintDocument2_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument2.EndPrint
        'Zeiger Zurücksetzen
        pageNr = -1
    End Sub
    ''' <summary>
    ''' Sets pageNr to the first page of the chosen range, or to 1 when no range was entered, before
    ''' any PrintPage runs.
    ''' </summary>
    Private Sub PrintDocument2_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument2.BeginPrint
        Dim pss As PrinterSettings
        pss = PrintDocument2.PrinterSettings
        If pss.PrintRange = PrintRange.SomePages Then
            pageNr = pss.FromPage
        Else
            pageNr = 1
        End If
        ' Clears only the local reference; the document keeps its printer settings.
        pss = Nothing
    End Sub
    ''' <summary>
    ''' Prints the data sheet through the same PrintDialog1 that DR2_Print_Click uses, after
    ''' Druck_daten_eintragen has run.
    ''' </summary>
    Private Sub BT_Druck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Druck.Click
        Druck_daten_eintragen()
        ' The Fenberix print re-points the shared dialog to PrintDocument2, so it is set back here.
        PrintDialog1.AllowSomePages = True
        PrintDialog1.AllowSelection = False
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' As for PrintDocument2: after a preview Mono leaves its own controller on the document.
            PrintDocument1.PrintController = New StandardPrintController
            PrintDocument1.Print()
        End If
    End Sub
    ''' <summary>
    ''' Follows the same preview-then-print pattern as DR_2_vor_Click, but for PrintDocument1 and
    ''' after Druck_daten_eintragen.
    ''' </summary>
    Private Sub BT_Preview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Preview.Click
        Druck_daten_eintragen()
        PrintPreviewDialog1.Text = "preview"
        PrintPreviewDialog1.Document = PrintDocument1              'Preview definition
        If PrintPreviewDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrintController = New StandardPrintController
            PrintDocument1.Print()
        End If
    End Sub
    ''' <summary>
    ''' Page setup is attached to PrintDocument1 only. PrintDocument1_PrintPage draws at fixed
    ''' coordinates and does not read the margins.
    ''' </summary>
    Private Sub BT_Seite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Seite.Click
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.ShowDialog()
    End Sub
    Private Sub PrintPreviewDialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewDialog1.Load
    End Sub
    ''' <summary>
    ''' Unlike PrintDocument2_BeginPrint, this handler ignores any page range and always starts
    ''' pageNr at 1.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageNr = 1
    End Sub
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.EndPrint
        'Zeiger Zurücksetzen
        pageNr = -1
    End Sub
    ''' <summary>
    ''' Draws the rotameter data sheet on one page: heading, logos and date as on the Fenberix
    ''' sheet, then the caption/value lines that send_to_clipboard assembles (caption blue at x 100,
    ''' value black at x 400; lines without a caption, such as the model code, in bold).
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim MyGraphics As Graphics = e.Graphics()
        Dim myFont As New Font("arial", 16, FontStyle.Bold)
        Dim myFont1 As New Font("arial", 12)
        Dim myFont3 As New Font("arial", 12, FontStyle.Bold)
        Dim myFont4 As New Font("Helvetica", 18)
        Dim Zeilen() As String
        Dim Teile() As String
        Dim i As Integer
        Dim y As Integer = 150

        MyGraphics.DrawImage(Rota.Images(0), 100, 60, 64, 50)
        MyGraphics.DrawImage(welbetor.Images(0), 590, 75, 165, 30)
        MyGraphics.DrawString(DRP_Eingabe.DBL_Überschrift, myFont, Brushes.Black, 200, 80)
        MyGraphics.DrawLine(Pens.Black, 100, 110, 750, 110)
        MyGraphics.DrawString(DRP_Eingabe.DBL_Datum, myFont1, Brushes.Blue, 550, 120)
        MyGraphics.DrawString(Now.ToShortDateString, myFont1, Brushes.Black, 650, 120)
        MyGraphics.DrawString(DRP_Eingabe.DBL_Programmversion + "  " + DRP_Eingabe.DBE_Version, myFont1, Brushes.Blue, 100, 120)

        ' send_to_clipboard runs on every page render, so the preview and the print each read
        ' Textclip as it stands at that moment.
        send_to_clipboard()
        ' The first two lines (version, date) are drawn above.
        Zeilen = Textclip.Text.Replace(vbCr, "").Split(vbLf)
        ' Removing CR before splitting on LF turns CRLF line ends, as add_Text_CR writes them,
        ' into clean lines. A trailing line end leaves a final empty entry, which is drawn as an
        ' empty bold line.
        For i = 2 To Zeilen.Length - 1
            Teile = Zeilen(i).Split(vbTab)
            ' A line that contains a tab prints its first two tab parts as caption and value, and
            ' parts after the second are not drawn. A line without a tab prints whole in bold at x
            ' 100.
            If Teile.Length > 1 Then
                MyGraphics.DrawString(Teile(0), myFont1, Brushes.Blue, 100, y)
                MyGraphics.DrawString(Teile(1), myFont1, Brushes.Black, 400, y)
            Else
                MyGraphics.DrawString(Zeilen(i), myFont3, Brushes.Black, 100, y)
            End If
            ' Each line takes 20 units starting from y 150, so the n-th drawn line lands at 150 +
            ' 20(n − 1): the 44th at 1010 and the 45th at 1030, just above the footer rule at
            ' 1035. No second page follows, because HasMorePages is set to False below.
            y = y + 20
        Next

        MyGraphics.DrawLine(Pens.Black, 100, 1035, 750, 1035)
        MyGraphics.DrawString("SAMPLE FLOW – FLOW CENTER OF EXCELLENCE", myFont4, Brushes.DarkGray, 95, 1037)
        pageNr = pageNr + 1
        e.HasMorePages = False
    End Sub
    ''' <summary>
    ''' Copies each edit into DRP_Eingabe at once, so the next preview or print of PrintDocument2
    ''' shows it without any other step.
    ''' </summary>
    Private Sub DR2_Kunde_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DR2_Kunde.TextChanged
        DRP_Eingabe.DBE_Kunde = DR2_Kunde.Text
    End Sub
    Private Sub DR2_Tag_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DR2_Tag.TextChanged
        DRP_Eingabe.DBE_tag = DR2_Tag.Text
    End Sub
    Private Sub DR2_Bemerkung_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DR2_Bemerkung.TextChanged
        DRP_Eingabe.DBE_Bemerkung = DR2_Bemerkung.Text
    End Sub
    ''' <summary>
    ''' Enter moves focus along the chain DR2_Kunde → DR2_Tag → DR2_Bemerkung → DR2_Print; other
    ''' keys are left to the text box.
    ''' </summary>
    Private Sub DR2_Kunde_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DR2_Kunde.KeyPress
        If e.KeyChar = ChrW(13) Then
            DR2_Tag.Focus()
        End If
    End Sub
    Private Sub TB_DBL_Bearbeiter_SystemColorsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TB_DBL_Bearbeiter.SystemColorsChanged

    End Sub
    Private Sub DR2_Tag_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DR2_Tag.KeyPress
        If e.KeyChar = ChrW(13) Then
            DR2_Bemerkung.Focus()
        End If
    End Sub
    Private Sub DR2_Bemerkung_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DR2_Bemerkung.KeyPress
        If e.KeyChar = ChrW(13) Then
            DR2_Print.Focus()
        End If

    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click

    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        zur_Eingabe()
    End Sub
    ''' <summary>
    ''' Appends t followed by CR LF, ending a line in Textclip. A caption added with add_Text
    ''' followed by a value added here forms one "caption TAB value" line, the shape
    ''' PrintDocument1_PrintPage splits on the tab.
    ''' </summary>
    Private Sub add_Text_CR(ByVal t As String)
        Textclip.Text = Textclip.Text & t & Chr(13) & Chr(10)
    End Sub
    ''' <summary>
    ''' Appends t followed by a tab and leaves the line open. If nothing follows before the line
    ''' ends, the line splits into a caption and an empty value.
    ''' </summary>
    Private Sub add_Text(ByVal t As String)
        Textclip.Text = Textclip.Text & t & Chr(9)
    End Sub

End Class
