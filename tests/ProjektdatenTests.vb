''' <summary>
''' Checks how AR writes catalog entries into [Projekt Arbeitszeit_Richtwerte] of PROJDATA.mdb, and
''' how the grids of AR and projekt edit, delete and sum those rows. Each test first opens the
''' sample project and the default group Mauerarbeiten/Mauerwerk/Wände/Innenwände. The sample
''' project starts with two rows: parid 1 for Mauerarbeiten (menge 10, soll 8) and one for
''' Betonarbeiten (menge 5, soll 3). Results are read straight from the database, and Eintraege
''' returns the rows of one arid in project 1.
''' </summary>
Public Class ProjektdatenTests
    Inherits Programm

    Public Sub New()
        ProjektOeffnen()
        GruppeWaehlen()
    End Sub

    Private Shared Function Eintraege(ByVal arid As Integer) As List(Of Object())
        Return Abfrage("PROJDATA.mdb", "select beschreibung, wert, einheit, typ, gewerk from [Projekt Arbeitszeit_Richtwerte] where arid = ? and projektid = 1", arid)
    End Function

    <Fact>
    Public Sub UebernehmenSchreibtDenEintragUndFragtBeimZweitenMal()
        Waehlen("Höhe über")
        Formulare.AR.übernehmen.PerformClick()

        Dim zeile = Eintraege(151).Single()
        Assert.Contains("Dünnbettmörtel \Steinformat 2DF \Höhe über 2,50 m", zeile(0).ToString())
        Assert.Equal({1.2, 1L, "I", "Mauerarbeiten"}, {zeile(1), zeile(2), zeile(3), zeile(4)})
        Assert.Equal(2, Formulare.AR.ListAuswahl.Rows.Count)

        ' Taking over the same entry a second time asks first, and answering No keeps the single
        ' row.
        Dim frage = Beantworten(Sub() Formulare.AR.übernehmen.PerformClick(), DialogResult.No)
        Assert.Contains("existiert bereits", frage)
        Assert.Single(Eintraege(151))
    End Sub

    <Fact>
    Public Sub EinDoppelklickUebernimmtDenEintrag()
        Waehlen("Steinformat 3DF")
        Dim ereignis = GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' A double-click on the tree takes over the selected entry, just like übernehmen.
        ereignis.Invoke(Formulare.AR.TreeViewEx1, {EventArgs.Empty})

        Assert.Single(Eintraege(141))
    End Sub

    <Fact>
    Public Sub OhneEinheitOderOhneAuswahlWirdNichtsUebernommen()
        ' With nothing selected, both take-over buttons do nothing, and an entry without a unit is
        ' refused, so only the two seeded rows remain.
        Formulare.AR.übernehmen.PerformClick()
        Formulare.AR.Button3.PerformClick()

        Waehlen("ohne Aussparungen")
        Dim meldung = Beantworten(Sub() Formulare.AR.übernehmen.PerformClick())

        Assert.Contains("kann nicht übernommen werden", meldung)
        Assert.Equal(2, Abfrage("PROJDATA.mdb", "select * from [Projekt Arbeitszeit_Richtwerte]").Count)
    End Sub

    <Fact>
    Public Sub BetrieblicherWertWirdGespeichertGezeigtUndUebernommen()
        Waehlen("Höhe über")
        ' Button3 takes over the company value and refuses while none is stored.
        Dim meldung = Beantworten(Sub() Formulare.AR.Button3.PerformClick())
        Assert.Contains("kann nicht übernommen werden", meldung)

        ' The wert button asks through an input box. The value 2.5 is stored under typ Hochbau and
        ' shown as "2.50 m²" on the node, and arid still names the entry.
        Beantworten(Sub() Formulare.AR.wert.PerformClick(), eingabe:="2.5")
        Assert.Equal(2.5, Abfrage("PROJDATA.mdb", "select wert from Arbeitszeit_Richtwerte_Kunde where arid = 151 and typ = 'Hochbau'").Single()(0))
        Assert.Contains("2.50 m²", Knoten(Formulare.AR.TreeViewEx1.Nodes, "Höhe über").Text)
        Assert.Equal("151", Formulare.AR.arid.Text)

        Formulare.AR.Button3.PerformClick()
        ' Button3 now writes the company value 2.5 instead of the catalog's 1.2.
        Assert.Equal(2.5, Eintraege(151).Single()(1))

        ' An empty input deletes the stored company value again.
        Beantworten(Sub() Formulare.AR.wert.PerformClick(), eingabe:="")
        Assert.Empty(Abfrage("PROJDATA.mdb", "select * from Arbeitszeit_Richtwerte_Kunde"))
    End Sub

    <Fact>
    Public Sub EineMengeSpeichertMengeUndSoll()
        Waehlen("Höhe über")
        Formulare.AR.übernehmen.PerformClick()
        Dim liste = Formulare.AR.ListAuswahl
        Eintippen(liste, 0, 6, "4")

        Dim zeile = Abfrage("PROJDATA.mdb", "select menge, soll from [Projekt Arbeitszeit_Richtwerte] where parid = 1").Single()
        ' soll follows menge × wert of that row: 4 × 0.8 = 3.2. Rounding to six places absorbs
        ' floating-point error, and the grid's first row, holding 1 in its first cell, shows the
        ' same numbers.
        Assert.Equal({4.0, 3.2}, {CDbl(zeile(0)), Math.Round(CDbl(zeile(1)), 6)})
        Assert.Equal({1.0, 3.2}, {CDbl(liste.Rows(0).Cells(0).Value), Math.Round(CDbl(liste.Rows(0).Cells(7).Value), 6)})
        Assert.Equal(2, liste.Rows.Count)
    End Sub

    <Fact>
    Public Sub EinTextAlsMengeWirdAbgewiesenUndEineGeleerteZaehltAlsNull()
        ' Mono's grid refuses such input itself; Windows' hands it on as text, or DBNull when emptied.
        Dim liste = Formulare.AR.ListAuswahl
        Dim mengeUndSoll = Function() Abfrage("PROJDATA.mdb", "select menge, soll from [Projekt Arbeitszeit_Richtwerte] where parid = 1").Single().Select(Function(w) CDbl(w)).ToArray()
        liste.CurrentCell = liste.Rows(0).Cells(6)
        ' Setting the cell value directly skips the grid's own input check; the program must
        ' refuse the text and keep menge 10 and soll 8.
        Dim meldung = Beantworten(Sub() liste.CurrentCell.Value = "viel")
        Assert.Contains("nicht zulässig", meldung)
        Assert.Equal({10.0, 8.0}, mengeUndSoll())

        liste.CurrentCell = liste.Rows(0).Cells(6)
        ' An emptied cell, handed on as DBNull, counts as 0 for menge and so gives soll 0.
        liste.CurrentCell.Value = DBNull.Value
        Assert.Equal({0.0, 0.0}, mengeUndSoll())
    End Sub

    <Fact>
    Public Sub SchlaegtDasEinfuegenFehlBleibenDieEintraegeUnveraendert()
        ' The trigger aborts every insert into the project table only. Storing the company value
        ' therefore still works, while both take-over paths must report failure; whole rows are
        ' compared before and after.
        Abfrage("PROJDATA.mdb", "create trigger voll before insert on [Projekt Arbeitszeit_Richtwerte] begin select raise(abort, 'Datenträger voll'); end")
        Dim eintraege = Function() Abfrage("PROJDATA.mdb", "select parid, einheit, wert from [Projekt Arbeitszeit_Richtwerte] order by parid")
        Dim vorher = eintraege()
        Waehlen("Höhe über")
        Assert.Contains("kann nicht übernommen werden", Beantworten(Sub() Formulare.AR.übernehmen.PerformClick()))

        Beantworten(Sub() Formulare.AR.wert.PerformClick(), eingabe:="2.5")
        Assert.Contains("kann nicht übernommen werden", Beantworten(Sub() Formulare.AR.Button3.PerformClick()))
        Assert.Equal(vorher, eintraege())
    End Sub

    <Fact>
    Public Sub LoeschenEntferntDieZeileNachRueckfrage()
        Dim liste = Formulare.AR.ListAuswahl
        liste.CurrentCell = liste.Rows(0).Cells(2)
        ' CellClick is raised for the chosen cell as a user's click would raise it, before
        ' loeschen asks. No keeps the row, and Yes deletes it and empties AR's grid.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(liste, {New DataGridViewCellEventArgs(2, 0)})
        Dim frage = Beantworten(Sub() Formulare.AR.loeschen.PerformClick(), DialogResult.No)
        Assert.Contains("wirklich löschen", frage)
        Assert.Single(Eintraege(120))

        Beantworten(Sub() Formulare.AR.loeschen.PerformClick(), DialogResult.Yes)
        Assert.Empty(Eintraege(120))
        Assert.Equal(0, liste.Rows.Count)
    End Sub

    <Fact>
    Public Sub DasProjektformularZeigtFiltertUndSummiert()
        Formulare.AR.Button1.PerformClick()
        Dim liste = Formulare.projekt.ListAuswahl
        Dim zeilen = Function() liste.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value & "|" & r.Cells(6).Value & "|" & r.Cells(7).Value).ToArray()
        ' Each grid row reads trade|menge|soll. After the data come an empty row and a sum row
        ' whose soll cell holds 3 + 8 = 11.
        Assert.Equal({"Betonarbeiten|5|3", "Mauerarbeiten|10|8", "||", "|Summe |11"}, zeilen())

        Formulare.projekt.gewerk.SelectedItem = "Betonarbeiten"
        Assert.Equal({"Betonarbeiten|5|3", "||", "|Summe |3"}, zeilen())

        Eintippen(liste, 0, 6, "10")
        ' menge 10 gives soll 10 × 0.6 = 6, where 5 × 0.6 gave 3 before, and the sum row is
        ' recomputed to match.
        Assert.Equal({"Betonarbeiten|10|6", "||", "|Summe |6"}, zeilen())
        liste.CurrentCell = liste.Rows(0).Cells(6)
        liste.CurrentCell.Value = DBNull.Value
        Assert.Equal({"Betonarbeiten|0|0", "||", "|Summe |0"}, zeilen())

        Formulare.BRARAVO.FormularschliessenToolStripMenuItem.PerformClick()
        Assert.False(Formulare.projekt.Visible)
    End Sub

    <Fact>
    Public Sub NachDemProjektformularZeigtARDieGruppeDesNeuestenEintrags()
        Dim ar = Formulare.AR
        ar.Button1.PerformClick()
        Formulare.projekt.ende.PerformClick()
        ' Ending projekt returns AR to the group of the newest entry, not to the default group
        ' picked in the constructor.
        Assert.Equal({"Betonarbeiten", "Beton", "Ortbeton", "Decken"}, {ar.gewerk.Text, ar.gruppe.Text, ar.untergruppe.Text, ar.untergruppe2.Text})

        Formulare.BRARAVO.FormularschliessenToolStripMenuItem.PerformClick()
        ' Here the same menu item leaves AR disposed, not merely hidden.
        Assert.True(ar.IsDisposed)
    End Sub

End Class
