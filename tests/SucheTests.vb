''' <summary>
''' Checks the search dialog dialog1, which the main menu opens modally, and how a chosen hit is
''' then shown in AR. All work on the dialog happens inside ImDialog's callback, which must close
''' the dialog for PerformClick to return.
''' </summary>
Public Class SucheTests
    Inherits Programm

    Public Sub New()
        ProjektOeffnen()
    End Sub

    <Fact>
    Public Sub DieSucheListetNurDieTreffer()
        Dim treffer As Object() = Nothing
        Dim meldung As String = Nothing
        ImDialog(Sub() Formulare.BRARAVO.SucheToolStripMenuItem.PerformClick(),
                 Sub(f)
                     ' Searching with no text gives a message asking for a Suchbegriff. The nested
                     ' Beantworten picks up that message box as the new modal form, because
                     ' dialog1 is already in its list of open forms.
                     meldung = Beantworten(Sub() Formulare.dialog1.suchen.PerformClick())
                     Formulare.dialog1.suchtext.Text = "aussparung"
                     Formulare.dialog1.suchen.PerformClick()
                     treffer = Formulare.dialog1.treffer1.Items.Cast(Of Object)().ToArray()
                     Formulare.dialog1.Cancel_Button.PerformClick()
                 End Sub)

        Assert.Contains("Suchbegriff", meldung)
        ' treffer1 holds the arids of the hits, and the lowercase term must match exactly these
        ' four entries.
        Assert.Equal({160, 161, 170, 171}, treffer.Select(Function(t) CInt(t)))
    End Sub

    <Fact>
    Public Sub EinTrefferZeigtSeineGruppeInARMitDerSuche()
        ImDialog(Sub() Formulare.BRARAVO.SucheToolStripMenuItem.PerformClick(),
                 Sub(f)
                     Formulare.dialog1.suchtext.Text = "Arbeitsgerüst"
                     Formulare.dialog1.suchen.PerformClick()
                     Formulare.dialog1.treffer.SelectedIndex = 0
                     Formulare.dialog1.OK_Button.PerformClick()
                 End Sub)

        Assert.Equal({"Mauerarbeiten", "Mauerwerk", "Wände", "Innenwände"}, {Formulare.AR.gewerk.Text, Formulare.AR.gruppe.Text, Formulare.AR.untergruppe.Text, Formulare.AR.untergruppe2.Text})
        Assert.Equal("Innenwände", Formulare.AR.TreeViewEx1.Nodes(0).Text)
        ' AR loads the hit's group, scrolls its node into view and copies the term into AR's
        ' suchtext; stat_suche is set to 1 after Programm's constructor reset it to 0.
        Assert.True(Knoten(Formulare.AR.TreeViewEx1.Nodes, "mit Arbeitsgerüst").IsVisible)
        Assert.Equal("Arbeitsgerüst", Formulare.AR.suchtext.Text)
        Assert.Equal(1, stat_suche)
        Assert.False(Formulare.dialog1.Visible)
    End Sub

End Class
