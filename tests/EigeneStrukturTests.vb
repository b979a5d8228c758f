''' <summary>
''' Tests the editor K_AR for a user's own structure, which opens from AR's Button8 while the
''' Sonderleistungen subgroup is chosen. The constructor opens the sample project and picks that
''' subgroup before every test, since xUnit builds a fresh instance for each test. Entries are added
''' through Hinzufuegen as children of an existing node. The results are read back from the trees of
''' K_AR and AR and from arbeitszeit_richtwerte in PROJDATA.mdb.
''' </summary>
Public Class EigeneStrukturTests
    Inherits Programm

    Public Sub New()
        ProjektOeffnen()
        GruppeWaehlen(untergruppe2:="Sonderleistungen")
    End Sub

    ''' <summary>
    ''' The parent is the first node, depth first, whose text starts with unter, so parent texts
    ''' must be unique prefixes; every entry added here gets the unit m².
    ''' </summary>
    Private Shared Sub Hinzufuegen(ByVal unter As String, ByVal text As String, ByVal wert As String)
        Waehlen(unter, Formulare.K_AR.TreeViewEx1)
        Formulare.K_AR.beschreibung.Text = text
        Formulare.K_AR.wert.Text = wert
        Formulare.K_AR.einheit.SelectedItem = "m²"
        Formulare.K_AR.hinzufuegen.PerformClick()
    End Sub

    <Fact>
    Public Sub EigeneStrukturErfassenKopiertDieGruppeEinmal()
        Assert.False(Formulare.AR.übernehmen.Enabled)
        ' Opening K_AR, closing it and opening it again must copy the group only once, leaving a
        ' single table row and a single root node.
        Formulare.AR.Button8.PerformClick()
        Assert.True(Formulare.K_AR.Visible)
        Formulare.K_AR.ende.PerformClick()
        Formulare.AR.Button8.PerformClick()

        Dim zeilen = Abfrage("PROJDATA.mdb", "select beschreibung, izb_arid, typ from arbeitszeit_richtwerte")
        Assert.Equal({"Sonderleistungen", 103L, "Hochbau"}, zeilen.Single())
        Assert.Equal("Sonderleistungen", Formulare.K_AR.TreeViewEx1.Nodes.Cast(Of TreeNode)().Single().Text)
    End Sub

    <Fact>
    Public Sub EintraegeWerdenHinzugefuegtUndEntfernt()
        Formulare.AR.Button8.PerformClick()
        Hinzufuegen("Sonderleistungen", "Mauerwerk ausbessern", "2")
        ' The tree becomes Sonderleistungen > Mauerwerk ausbessern > {Fugen erneuern > Kalkmörtel,
        ' Steine ersetzen}, so Mauerwerk ausbessern has two children, and 0.7 shows as "0.70 m²".
        Hinzufuegen("Mauerwerk ausbessern", "Fugen erneuern", "0.5")
        Hinzufuegen("Fugen erneuern", "Kalkmörtel", "0.7")
        Hinzufuegen("Mauerwerk ausbessern", "Steine ersetzen", "1.5")

        Dim baum = Formulare.K_AR.TreeViewEx1
        Assert.Equal(2, Knoten(baum.Nodes, "Mauerwerk ausbessern").Nodes.Count)
        Assert.Contains("0.70 m²", Knoten(baum.Nodes, "Fugen erneuern").Nodes(0).Text)

        Waehlen("Fugen erneuern", baum)
        ' Removing asks first. Yes drops the node with its subtree (Kalkmörtel) but not its
        ' sibling, and the removed row stays in the table with a non-zero lkz.
        Dim frage = Beantworten(Sub() Formulare.K_AR.entfernen.PerformClick(), DialogResult.Yes)
        Assert.Contains("löschen", frage)
        Assert.Null(Knoten(baum.Nodes, "Fugen erneuern"))
        Assert.Null(Knoten(baum.Nodes, "Kalkmörtel"))
        Assert.NotNull(Knoten(baum.Nodes, "Steine ersetzen"))
        Assert.Single(Abfrage("PROJDATA.mdb", "select * from arbeitszeit_richtwerte where lkz <> 0 and beschreibung = 'Fugen erneuern'"))
    End Sub

    <Fact>
    Public Sub EinEintragOhneSeinenVorgaengerBleibtWeg()
        Formulare.AR.Button8.PerformClick()
        Hinzufuegen("Sonderleistungen", "Mauerwerk ausbessern", "2")
        Hinzufuegen("Mauerwerk ausbessern", "Fugen erneuern", "0.5")
        Hinzufuegen("Sonderleistungen", "Steine ersetzen", "1.5")
        ' The parent is flagged directly in the table, then K_AR is closed so that AR rebuilds its
        ' tree: the child of the flagged entry is left out, while the entry hanging directly under
        ' Sonderleistungen stays.
        Abfrage("PROJDATA.mdb", "update arbeitszeit_richtwerte set lkz = 1 where beschreibung = 'Mauerwerk ausbessern'")
        Formulare.K_AR.ende.PerformClick()

        Assert.NotNull(Knoten(Formulare.AR.TreeViewEx1.Nodes, "Steine ersetzen"))
        Assert.Null(Knoten(Formulare.AR.TreeViewEx1.Nodes, "Fugen erneuern"))
    End Sub

    <Fact>
    Public Sub EinKlickNachEinemEintragDesKatalogsFindetDenNeuenEintrag()
        Formulare.AR.Button8.PerformClick()
        Formulare.K_AR.ende.PerformClick()
        ' An entry of another group is chosen first and sets arid; after returning to
        ' Sonderleistungen, the new own entry must be found, so arid shows "1" instead of the
        ' earlier value.
        GruppeWaehlen()
        Waehlen("Höhe über")
        GruppeWaehlen(untergruppe2:="Sonderleistungen")
        Klicken(Formulare.AR.TreeViewEx1)

        Waehlen("Sonderleistungen")
        Assert.Equal("1", Formulare.AR.arid.Text)
    End Sub

    <Fact>
    Public Sub OhneLesbaresExternBleibtDieEigeneStrukturAus()
        ' With extern emptied for arid 102, the default group offers no own structure, but normal
        ' takeover and the catalog tree remain.
        Abfrage("BELLADEX_Hochbau.mdb", "update arbeitszeit_richtwerte set extern = null where arid = 102")
        GruppeWaehlen()

        Assert.False(Formulare.AR.Button8.Enabled)
        Assert.True(Formulare.AR.übernehmen.Enabled)
        Assert.NotNull(Knoten(Formulare.AR.TreeViewEx1.Nodes, "Steinformat 2DF"))
    End Sub

    <Fact>
    Public Sub ARZeigtDieEigeneStrukturUndUebernimmtMitTypE()
        Formulare.AR.Button8.PerformClick()
        Hinzufuegen("Sonderleistungen", "Mauerwerk ausbessern", "2")
        Hinzufuegen("Mauerwerk ausbessern", "Fugen erneuern", "0.5")
        Formulare.K_AR.ende.PerformClick()

        Assert.Contains("0.50 m²", Knoten(Formulare.AR.TreeViewEx1.Nodes, "Fugen erneuern").Text)
        Waehlen("Fugen erneuern")
        Formulare.AR.Button3.PerformClick()

        ' Button3 takes over the own entry with typ 'E'; einheit compares as 1L because SQLite
        ' hands integers back as Int64.
        Dim zeile = Abfrage("PROJDATA.mdb", "select beschreibung, wert, einheit, typ from [Projekt Arbeitszeit_Richtwerte] where typ = 'E'").Single()
        Assert.Contains("Fugen erneuern", zeile(0).ToString())
        Assert.Equal({0.5, 1L, "E"}, {zeile(1), zeile(2), zeile(3)})
    End Sub

End Class
