Imports System.Data.OleDb
Imports System.Threading
Imports Oberfläche.Sherlock
Imports System.Drawing.Printing
Imports System.Drawing
Imports Microsoft.Office.Interop
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Durchflussmessung"

#Region "Konschloss"

#Region "Eingabeverarbeitung Medium"
#Region "Messstoffbezeichnung"
#End Region
#Region "Eingabe Temperatur_fl"
#End Region
#End Region

#Region "Anzeigeformular Flüssigkeit"
#Region "Messstoffdaten Eigensch"
#Region "Bezug"
#End Region
#End Region
#Region "Kontextmenüs"
#End Region
#End Region

#Region "Beschallung Gas"
#Region "Ausgabe des Durchflusses"
#Region "Formular"

#End Region
#End Region
#Region "Messstoffdaten Geo"
#Region "Kontextmenü"
#End Region
#End Region
#Region "Messstoffdaten Eigensch"
#Region "Bezug"
#End Region
#End Region
#End Region
#End Region
#End Region
End Class
