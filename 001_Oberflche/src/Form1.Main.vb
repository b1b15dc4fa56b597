' Runs a new Form1 as the application's main window and releases the form's component container
' when the form is disposed.
Imports Microsoft.Win32
Imports Microsoft.office.Interop
Imports Microsoft.Office.Interop.Excel
Imports VB = Microsoft.Visualbasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Vom Form Designer erzeugter Code "

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        System.Windows.Forms.Application.Run(New Form1())
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' Skips disposal when no components container exists.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs whether or not disposing is set.
        MyBase.Dispose(disposing)
    End Sub

#End Region

End Class
