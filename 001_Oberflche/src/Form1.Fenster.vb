' Handles the main window's menu, tray and lifecycle events. In Canias mode, closing the window is
' cancelled unless the exit menu item has set beenden; other menu items show or hide the window,
' choose and store a DPI setting, or ask for the XML export path. A one-shot start-delay timer
' turns on the Canias timer according to Canias_Betrieb, and the Closed handler turns it off
' again. Leaving the gas overpressure box checks the input again and writes it back to the form.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
#Region "Autogenerierter Code"
    Private Sub info4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles info4.Enter

    End Sub

    Private Sub GB_Kunden_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GB_Kunden.Enter

    End Sub

    Private Sub CB_Ueberdruck_gas_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Ueberdruck_gas.LostFocus
        'Form einlesen in Array
        werte_prüfen(DRP_Eingabe.Messstoff_Gas)
        'Array nach DRP Unit versenden
        drp_eingabe_nach_form(DRP_Eingabe.Messstoff_Gas)

    End Sub


    Private Sub Anzeige_Canias_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anzeige_Canias.Click

    End Sub

    Private Sub SAP_startverzögerung_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SAP_startverzögerung.Tick
        ' Canias_Betrieb decides whether polling starts, and disabling this timer right after
        ' makes it fire only once.
        Timer_Canias.Enabled = Canias_Betrieb
        SAP_startverzögerung.Enabled = False

    End Sub

#End Region


    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Without Canias_Betrieb the close goes ahead. With it, a close goes through only after
        ' MenuItem23 has set beenden; otherwise the window stays open, though MenuItem20 can still
        ' hide it.
        If Canias_Betrieb Then
            If beenden = False Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub MenuItem18_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
            Me.Show()
    End Sub

    Private Sub MenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem23.Click
        ' Sets the flag Form1_Closing checks, removes the tray icon and closes the form, which
        ' ends the program.
        beenden = True
        NotifyIcon1.Visible = False
        Me.Close()
    End Sub

    Private Sub MenuItem20_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        Me.Hide()
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Removes the tray icon and stops the Canias polling when the window is gone.
    ''' </summary>
    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        NotifyIcon1.Visible = False
        Timer_Canias.Enabled = False
    End Sub
    Private Sub MenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        ' Each of these three items passes a DPI string to screen_Einstellen and stores its index
        ' (0, 1 or 2) under SCREEN using VB's SaveSetting.
        screen_Einstellen("DPI=800")

        SaveSetting("WELBETOR", "DUREP_V", "SCREEN", "0")

    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        screen_Einstellen("DPI=96")

        SaveSetting("WELBETOR", "DUREP_V", "SCREEN", "1")

    End Sub

    Private Sub MenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem29.Click
        screen_Einstellen("DPI=120")

        SaveSetting("WELBETOR", "DUREP_V", "SCREEN", "2")

    End Sub

    Private Sub MenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem30.Click
        XML_Path = GetSetting("WELBETOR", "DUREP_V", "XMLPath", "")
        ' The stored path is offered as the default. Cancelling the box returns an empty string,
        ' which is then saved.
        XML_Path = InputBox("XML Path ?", "Export", XML_Path)
        SaveSetting("WELBETOR", "DUREP_V", "XMLPath", XML_Path)
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
