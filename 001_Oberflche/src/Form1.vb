Imports DataSetSherlock
Imports ChartDirector
Imports System.IO.Ports
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports office = Microsoft.Office.Core
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Erforderlich für den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

End Class
