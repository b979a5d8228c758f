''' <summary>
''' Checks AR's PDF buttons. Button4 to Button7 list the PDFs linked to Gewerk, Gruppe, Untergruppe
''' and 2. Untergruppe of the default group, and kpdf lists those of the chosen entry, all in the
''' modal dialog PDFAuswahl. Liste reads that dialog's lists after cancelling it. The last test puts
''' a script named xdg-open first on PATH to see which file is handed to the viewer.
''' </summary>
Public Class PdfTests
    Inherits Programm

    Public Sub New()
        ProjektOeffnen()
        GruppeWaehlen()
    End Sub

    ''' <summary>
    ''' The dialog is cancelled first. Then the names in PDF are paired with the ids in PDF1 by
    ''' position, as "id name"; Zip stops at the shorter list.
    ''' </summary>
    Private Shared Function Liste(ByVal knopf As Button) As String()
        Beantworten(Sub() Klicken(knopf), DialogResult.Cancel)
        Return Formulare.PDFAuswahl.PDF.Items.Cast(Of Object)().Zip(Formulare.PDFAuswahl.PDF1.Items.Cast(Of Object)(), Function(n, i) CStr(i & " " & n)).ToArray()
    End Function

    <Fact>
    Public Sub JederKnopfZeigtDiePdfsSeinerEbene()
        Assert.Equal({"1 Vorbemerkungen Mauerarbeiten.pdf"}, Liste(Formulare.AR.Button4))
        Assert.Equal({"2 Vorbemerkungen Mauerwerk.pdf"}, Liste(Formulare.AR.Button5))
        Assert.Equal({"3 Vorbemerkungen Waende.pdf"}, Liste(Formulare.AR.Button6))
        Assert.Equal({"4 Vorbemerkungen Innenwaende.pdf"}, Liste(Formulare.AR.Button7))
        ' kpdf is hidden in the form's design; its Click still lists the entry's PDFs.
        Waehlen("Mauerwerk aus Kalksandstein")
        Assert.Equal({"5 Erlaeuterungen Kalksandstein.pdf"}, Liste(Formulare.AR.kpdf))
    End Sub

    <Fact>
    Public Sub OhneLesbarePdfTabellenBleibenDieKnoepfeAus()
        ' With both link tables dropped, choosing a group and an entry must leave every PDF button
        ' off.
        Abfrage("BELLADEX_Hochbau.mdb", "drop table PDF_zu_ar")
        Abfrage("BELLADEX_Hochbau.mdb", "drop table PDF_zu_GEWERK")
        GruppeWaehlen("Betonarbeiten", "Beton", "Ortbeton", "Decken")
        Waehlen("Deckenplatte C25")

        Assert.False(Formulare.AR.Button4.Enabled)
        Assert.False(Formulare.AR.Button5.Enabled)
        Assert.False(Formulare.AR.Button6.Enabled)
        Assert.False(Formulare.AR.Button7.Enabled)
        Assert.False(Formulare.AR.kpdf.Enabled)
    End Sub

    <Fact>
    Public Sub OhnePdfsBleibenDieKnoepfeAus()
        ' Steinformat 3DF has no PDF, and the Decken group has none at any of its four levels.
        Waehlen("Steinformat 3DF")
        Assert.False(Formulare.AR.kpdf.Enabled)

        GruppeWaehlen("Betonarbeiten", "Beton", "Ortbeton", "Decken")
        Assert.False(Formulare.AR.Button4.Enabled)
        Assert.False(Formulare.AR.Button5.Enabled)
        Assert.False(Formulare.AR.Button6.Enabled)
        Assert.False(Formulare.AR.Button7.Enabled)
    End Sub

    <Fact>
    Public Sub PdfOeffnenGibtDieDateiDemBetrachter()
        ' A viewer that writes down what it is given.
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), "braravo-betrachter")
        IO.Directory.CreateDirectory(ordner)
        ' The script writes its first argument into geoeffnet. chmod makes the script executable
        ' and waits until that is done, and PATH then puts its folder first.
        IO.File.WriteAllText(IO.Path.Combine(ordner, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" > """ & ordner & "/geoeffnet""" & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & IO.Path.Combine(ordner, "xdg-open") & """").WaitForExit()
        ' Any output from an earlier run is cleared first, so the read below sees only what this
        ' run wrote.
        IO.File.Delete(IO.Path.Combine(ordner, "geoeffnet"))
        Environment.SetEnvironmentVariable("PATH", ordner & ":" & Environment.GetEnvironmentVariable("PATH"))

        Beantworten(Sub() Formulare.AR.Button7.PerformClick(), DialogResult.Cancel)
        ' Chosen with the keys, so without a click in the list.
        Formulare.PDFAuswahl.PDF.SelectedIndex = 0
        Klicken(Formulare.PDFAuswahl.Button1)
        ' The viewer runs as its own process, so it gets half a second to write its file.
        Threading.Thread.Sleep(500)
        Dim erwartet = IO.Path.Combine(Application.StartupPath, "PDF", "Vorbemerkungen Innenwaende.pdf")
        Assert.Equal(erwartet, IO.File.ReadAllText(IO.Path.Combine(ordner, "geoeffnet")).Trim())

        ' A folder right below the drive, and a double-click in the list.
        IO.File.Delete(IO.Path.Combine(ordner, "geoeffnet"))
        ' A path right below the drive must still yield the PDF folder under the program folder,
        ' so the expected path is unchanged; the list keeps index 0 for the double-click.
        Abfrage("BELLADEX_Hochbau.mdb", "update PDF_zu_ar set pfad = 'C:\PDF\' where pdfid = 4")
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Formulare.PDFAuswahl.PDF, {EventArgs.Empty})
        Threading.Thread.Sleep(500)
        Assert.Equal(erwartet, IO.File.ReadAllText(IO.Path.Combine(ordner, "geoeffnet")).Trim())
    End Sub

End Class
