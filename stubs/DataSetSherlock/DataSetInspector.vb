' Stand-in for the DataSetSherlock debug viewer (DataSetInspector), an assembly that cannot be had.
' A small modal form that shows the tables of the DataSet it is given, one grid with links to
' every table.
Imports System.Data
Imports System.Windows.Forms

Namespace DataSetSherlock
    Public Class DataSetInspector
        Inherits Form

        Public Sub New(ByVal ds As DataSet)
            Dim Grid As New DataGrid
            Grid.Dock = DockStyle.Fill
            Grid.ReadOnly = True
            Grid.SetDataBinding(ds, "")
            Me.Text = "DataSet " & ds.DataSetName & " (" & ds.Tables.Count & " tables)"
            Me.Size = New System.Drawing.Size(800, 600)
            Me.Controls.Add(Grid)
        End Sub
    End Class
End Namespace
