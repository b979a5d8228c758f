''' <summary>
''' Checks the Excel export of the Fliesen area. Each stored customer value and its unit are
''' appended to the matching line of the template braravo2.txt. The result is written, tab
''' separated, to BELLADEX_FLIESEN.xls in the program folder.
''' </summary>
Public Class ExportTests
    Inherits Programm

    <Fact>
    Public Sub DerExportSchreibtWertUndEinheitInDieZeileVonRf()
        ProjektOeffnen()
        Formulare.BRARAVO.BRARAVOFliesenLadenToolStripMenuItem.PerformClick()
        ' The Hochbau row must not reach the Fliesen export. The other two rows land on the third
        ' and fourth lines, and the second and fifth lines stay exactly as in the template.
        Abfrage("PROJDATA.mdb", "insert into Arbeitszeit_Richtwerte_Kunde (arid, wert, typ) values (1011, 2.5, 'Fliesen'), (1020, 1.75, 'Fliesen'), (1010, 9, 'Hochbau')")

        Formulare.BRARAVO.DatenexportExcelToolStripMenuItem.PerformClick()
        Dim meldung = Beantworten(Sub() Formulare.Dialog2.Button1.PerformClick())

        Dim datei = IO.Path.Combine(Application.StartupPath, "BELLADEX_FLIESEN.xls")
        Assert.Contains("BELLADEX_FLIESEN.xls", meldung)
        Dim vorlage = IO.File.ReadAllLines(IO.Path.Combine(Application.StartupPath, "braravo2.txt"))
        Dim zeilen = IO.File.ReadAllLines(datei)
        Assert.Equal(vorlage(0) & vbTab & "Wert1" & vbTab & "Einheit1", zeilen(0))
        Assert.Equal(vorlage(1), zeilen(1))
        Assert.Equal(vorlage(2) & vbTab & "2.5" & vbTab & "m²", zeilen(2))
        Assert.Equal(vorlage(3) & vbTab & "1.75" & vbTab & "m²", zeilen(3))
        Assert.Equal(vorlage(4), zeilen(4))
        Assert.Equal(5, zeilen.Length)
    End Sub

End Class
