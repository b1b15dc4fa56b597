' Sizing (J7): calculate, rank and pick a rotameter.
Public Class SizingTests
    <Fact>
    Public Sub Probe()
        Console.WriteLine(Start("SizingTests.ProbeRun"))
    End Sub

    Public Shared Sub ProbeRun(ByVal f As Oberfläche.Form1)
        Console.WriteLine("MODELL " & Oberfläche.Variablen.DRP_Eingabe.Modell)
        For Each b As ToolBarButton In f.ToolBar2.Buttons
            Console.WriteLine("BTN " & b.ToolTipText & " " & b.ImageIndex & " " & b.Enabled)
        Next
        Dim m = GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        m.Invoke(f.ToolBar2, New Object() {New ToolBarButtonClickEventArgs(f.ToolBar2.Buttons(7))})
        Console.WriteLine("MODELL " & Oberfläche.Variablen.DRP_Eingabe.Modell & " Q " & f.IB_Qmax_gas.Text & " " & f.CB_DF_Einheit_gas.Text)
        f.Prüfbutton_gas.PerformClick()
        Console.WriteLine("TAB1 " & f.TAB1.Enabled & " " & f.TabAusgabe.Visible)
        f.BT_Berechnen.PerformClick()
        For Each it As ListViewItem In f.LIST_Auswahl.Items
            Console.WriteLine("ITEM " & it.Text)
        Next
    End Sub
End Class
