' Start-up (J1) and the data load of the main program against the seeded MariaDB server.
Public Class StartupTests
    <Fact>
    Public Sub StartShowsGasTabWithDefaultMedium()
        Pass("StartupTests.GasTabWithDefaultMedium")
    End Sub

    Public Shared Sub GasTabWithDefaultMedium(ByVal f As Oberfläche.Form1)
        Assert.Equal(0, f.TabControl1.SelectedIndex)
        Assert.Equal("Luft", f.CB_Medium_gas.Text)
        Assert.NotEqual("", f.IB_Temp_gas.Text)
        Assert.NotEqual("", f.IB_Druck_gas.Text)
    End Sub
End Class
