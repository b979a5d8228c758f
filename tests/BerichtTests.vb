''' <summary>
''' Checks that the printed Leistungsschein lists only the rows of the opened project. A second
''' project with its own Mauerarbeiten row is inserted first, and the sample project's parid 2 is
''' changed to menge 6 and soll 0.6 × 6 = 3.6. The report opens as a modal dialog, so its grid,
''' header and sum are read inside the ImDialog callback. That callback must also close the dialog
''' with ende, or PerformClick would never return. The expected rows show the grid's formatted
''' values with two decimals, and the sum is 3.60 + 8.00 = 11.60.
''' </summary>
Public Class BerichtTests
    Inherits Programm

    <Fact>
    Public Sub DerLeistungsscheinZeigtNurDasOffeneProjekt()
        Abfrage("PROJDATA.mdb", "insert into Projekthead (Interne_Nr, Projektname) values (2, 'Anderes Projekt')")
        Abfrage("PROJDATA.mdb", "insert into [Projekt Arbeitszeit_Richtwerte] (arid, wert, menge, beschreibung, projektid, gewerk, einheit, soll, typ) values (111, 1.5, 2, 'fremd', 2, 'Mauerarbeiten', 1, 3, 'I')")
        Abfrage("PROJDATA.mdb", "update [Projekt Arbeitszeit_Richtwerte] set menge = 6, soll = ? where parid = 2", 0.6 * 6)
        Formulare.eingang.projekte_lesen()
        ProjektOeffnen()

        Dim zeilen As String() = Nothing
        Dim kopf As String = Nothing
        Dim summe As String = Nothing
        ImDialog(Sub() Formulare.BRARAVO.LeistungsscheinDruckenToolStripMenuItem.PerformClick(),
                 Sub(f)
                     zeilen = Formulare.bericht.ListAuswahl.Rows.Cast(Of DataGridViewRow)().Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.FormattedValue)))).ToArray()
                     kopf = Formulare.bericht.kopf.Text
                     summe = Formulare.bericht.summe.Text
                     Formulare.bericht.ende.PerformClick()
                 End Sub)

        Assert.Equal({"Betonarbeiten|Decken \ Deckenplatte C20/25 |0.60|m³|6.00|3.60",
                      "Mauerarbeiten|Innenwände \ Mauerwerk aus Kalksandstein \ Wanddicke 11,5 cm |0.80|m²|10.00|8.00"}, zeilen)
        Assert.Contains("Musterhaus Lindenstraße", kopf)
        Assert.Contains("LS-2026-001", kopf)
        Assert.Contains("Lindenstraße 12, Musterstadt", kopf)
        Assert.Equal("Summe Soll: 11.60", summe)
    End Sub

End Class
