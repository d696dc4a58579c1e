<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests
    <Fact>
    Public Sub StartZeigtDieWebcamliste()
        Dim f As New Form1()
        f.Show()
        Assert.Equal(0, f.ComboBox2.SelectedIndex)
        Assert.Equal(4, f.ListView1.Items.Count)
        Assert.Equal("Alpen", f.ListView1.Items(0).SubItems(1).Text)
        Assert.Equal("Auswahl: (4)", f.Label4.Text)
        f.Close()
    End Sub
End Class
