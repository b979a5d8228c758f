
''' <summary>
''' Drives the start form eingang, which Programm's constructor reaches by clicking the main window.
''' The tests check the effects in Projekthead and which forms end up shown. Opening a project hands
''' over to AR and hides eingang, while a missing name or a missing selection stops with a message.
''' </summary>
Public Class EingangTests
    Inherits Programm

    <Fact>
    Public Sub NeuesProjektWirdGespeichertUndGewaehlt()
        Formulare.eingang.projektname.Text = "Anbau Garage"
        Formulare.eingang.neu.PerformClick()

        Dim zeilen = Abfrage("PROJDATA.mdb", "select Interne_Nr from Projekthead where Projektname = ?", "Anbau Garage")
        Assert.Single(zeilen)
        Assert.Equal("Anbau Garage", Formulare.eingang.projekte.Text)
        ' projekte1 must show the new project's Interne_Nr exactly as read from the single
        ' matching row.
        Assert.Equal(zeilen(0)(0).ToString(), Formulare.eingang.projekte1.Text)
    End Sub

    <Fact>
    Public Sub LeererProjektnameWirdAbgewiesen()
        Formulare.eingang.projektname.Text = "  "
        ' A name made of spaces only counts as empty, and Projekthead keeps just its one seeded
        ' project.
        Dim meldung = Beantworten(Sub() Formulare.eingang.neu.PerformClick())

        Assert.Contains("Projektnamen", meldung)
        Assert.Single(Abfrage("PROJDATA.mdb", "select * from Projekthead"))
    End Sub

    <Fact>
    Public Sub ProjektOeffnenFuelltDieGewerkeInAR()
        ProjektOeffnen()

        Assert.True(Formulare.AR.Visible)
        Assert.Equal({"Betonarbeiten", "Mauerarbeiten"}, Formulare.AR.gewerk.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
        Assert.True(Formulare.BRARAVO.LeistungsscheinDruckenToolStripMenuItem.Enabled)
        Assert.False(Formulare.eingang.Visible)
    End Sub

    <Fact>
    Public Sub NachEingangUeberARZeigtProjektOeffnenARGrossUndEinBereichLaedt()
        ProjektOeffnen()
        ' Clicking the main window brings eingang back, as in Programm's constructor; the area
        ' switched to Fliesen in between must be what AR loads when the project is reopened.
        Klicken(Formulare.BRARAVO)
        Formulare.BRARAVO.BRARAVOFliesenLadenToolStripMenuItem.PerformClick()
        ProjektOeffnen()

        Assert.Equal(FormWindowState.Maximized, Formulare.AR.WindowState)
        Assert.Equal("Fliesenarbeiten", Formulare.AR.gewerk.Items(0).ToString())
        Assert.Equal("ar", aktform)
    End Sub

    <Fact>
    Public Sub DerStartRaeumtAlteKopienImVirtualStoreAuf()
        Dim ordner = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "VirtualStore", "program files (x86)", "braravo")
        IO.Directory.CreateDirectory(ordner)
        IO.File.WriteAllText(IO.Path.Combine(ordner, "PROJDATA.mdb"), "")
        ' OnLoad is called through reflection to run the start code again without a second Show;
        ' Timer1 is then stopped, as after Show in Programm's constructor.
        GetType(Form).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Formulare.BRARAVO, {EventArgs.Empty})
        Formulare.BRARAVO.Timer1.Stop()

        ' The whole folder must be gone, not only the file inside it.
        Assert.False(IO.Directory.Exists(ordner))
    End Sub

    <Fact>
    Public Sub OhneProjektOeffnetNichts()
        Dim meldung = Beantworten(Sub() Formulare.eingang.oeffnen.PerformClick())

        Assert.Contains("Projekt", meldung)
        Assert.False(Formulare.AR.Visible)
    End Sub

End Class
