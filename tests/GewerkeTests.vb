''' <summary>
''' Checks the main window's five area menu items, each of which sets the window title and the first
''' trade offered in AR. The Fliesen area is also followed down to its tree and to the database file
''' that the linked tables in BELLADEX_PROGEDIT.mdb point at.
''' </summary>
Public Class GewerkeTests
    Inherits Programm

    Public Sub New()
        ProjektOeffnen()
    End Sub

    <Fact>
    Public Sub JederBereichZeigtSeineGewerkeUndSeinenNamen()
        Dim bereiche = {
            (Formulare.BRARAVO.BRARAVOFliesenLadenToolStripMenuItem, "BRARAVO Fliesen", "Fliesenarbeiten"),
            (Formulare.BRARAVO.BRARAVOHolzbauLadenToolStripMenuItem, "BRARAVO Holzbau", "Zimmererarbeiten"),
            (Formulare.BRARAVO.BRARAVOTrockenbauLadenToolStripMenuItem, "BRARAVO Trockenbau", "Trockenbauarbeiten"),
            (Formulare.BRARAVO.BRARAVOAusbauLadenToolStripMenuItem, "BRARAVO Ausbau", "Estricharbeiten"),
            (Formulare.BRARAVO.LadenToolStripMenuItem, "BRARAVO Hochbau", "Betonarbeiten")}
        For Each b In bereiche
            b.Item1.PerformClick()
            ' A space is added to both sides, so the area name must be followed by a space or end
            ' the title; "BRARAVO Holzbau" would therefore not match a title starting "BRARAVO
            ' Holzbauten".
            Assert.StartsWith(b.Item2 & " ", Formulare.BRARAVO.Text & " ")
            Assert.Equal(b.Item3, Formulare.AR.gewerk.Items(0).ToString())
        Next
    End Sub

    <Fact>
    Public Sub FliesenBautDenBaumAusDerFliesenDatei()
        Formulare.BRARAVO.BRARAVOFliesenLadenToolStripMenuItem.PerformClick()
        GruppeWaehlen("Fliesenarbeiten", "Wandfliesen", "Wandbeläge innen", "Bäder")

        Assert.Equal("Bäder", Formulare.AR.TreeViewEx1.Nodes(0).Text)
        Assert.Contains("1.30 m²", Knoten(Formulare.AR.TreeViewEx1.Nodes, "Format bis 30").Text)
        ' Only file names are compared, and case is ignored; backslashes are turned into slashes
        ' so that Path.GetFileName also splits Windows paths when run on Unix.
        Assert.Equal({"BELLADEX_Fliesen.mdb"}, Abfrage("BELLADEX_PROGEDIT.mdb", "select distinct database from MSysObjects where name in ('arbeitszeit_richtwerte', 'Einheiten', 'tmp_suche')").Select(Function(z) IO.Path.GetFileName(z(0).ToString().Replace("\", "/"))).ToArray(), StringComparer.OrdinalIgnoreCase)
    End Sub

    <Fact>
    Public Sub OhneLizenzIstDerHochbauExportAus()
        Formulare.BRARAVO.LadenToolStripMenuItem.PerformClick()
        ' Loading Hochbau leaves the global lizenz at "demo", and with it this export item stays
        ' disabled.
        Assert.Equal("demo", lizenz)
        Assert.False(Formulare.BRARAVO.DatenexpotExcelToolStripMenuItem.Enabled)
    End Sub

End Class
