Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports System.Runtime.Remoting
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.math
Imports System.io
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports DBSherlock.dataset

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Form1 methods with Handles clauses receive its events, and
    ''' Friend so that code elsewhere in the assembly can reach it.
    ''' </summary>
    Friend WithEvents CB2 As System.Windows.Forms.CheckBox
End Class
