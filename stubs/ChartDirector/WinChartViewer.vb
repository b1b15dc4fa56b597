' Stand-in for ChartDirector's WinChartViewer control (netchartdir.dll), which cannot be had.
' The program only places it on a tab page and reads/writes its Image: Chart_erstellen draws
' the chart with System.Drawing into a bitmap and sets it as Image, the print page draws Image.
Namespace ChartDirector
    Public Class WinChartViewer
        Inherits System.Windows.Forms.PictureBox
    End Class
End Namespace
