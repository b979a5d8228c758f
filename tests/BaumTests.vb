''' <summary>
''' xUnit tests of the two trees on the AR form, run through the base class Programm. xUnit builds a
''' new instance for each Fact, so the constructor's ProjektOeffnen and GruppeWaehlen run before
''' every test. The tests read the text tree TreeViewEx1 and the id tree TreeViewEx2, select
''' entries, and change the catalogue before showing the group again. They draw the tree to a bitmap
''' to check what is painted, and feed a raw window message to a TreeViewEx subclass.
''' </summary>
Public Class BaumTests
    Inherits Programm

    Public Sub New()
        ProjektOeffnen()
        GruppeWaehlen()
    End Sub

    ''' <summary>
    ''' Gives the first 12 characters of each direct child's text, trimmed, so padded entry texts
    ''' compare by their start, such as "Mauerwerk au". A child text shorter than 12 characters
    ''' makes Substring throw.
    ''' </summary>
    Private Shared Function Texte(ByVal k As TreeNode) As String()
        Return k.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text.Substring(0, 12).Trim()).ToArray()
    End Function

    <Fact>
    Public Sub DerBaumZeigtJedenEintragUnterSeinemVorgaenger()
        Dim baum = Formulare.AR.TreeViewEx1
        Assert.Single(baum.Nodes)
        Assert.Equal("Innenwände", baum.Nodes(0).Text)
        ' Both children of Innenwände share their first 12 characters, so this checks their count
        ' and prefix, not which entry is which.
        Assert.Equal({"Mauerwerk au", "Mauerwerk au"}, Texte(baum.Nodes(0)))
        Assert.Equal({"Höhe bis 2,5", "Höhe über 2,"}, Texte(Knoten(baum.Nodes, "Steinformat 2DF")))
        Assert.Equal({"mit Aussparu", "ohne Ausspar"}, Texte(Knoten(baum.Nodes, "Höhe bis")))
        Assert.Equal({"mit Arbeitsg"}, Texte(Knoten(baum.Nodes, "Höhe über")))
        Assert.Equal({"Aussparung b", "Aussparung ü"}, Texte(Knoten(baum.Nodes, "mit Aussparungen")))
        Assert.Empty(Knoten(baum.Nodes, "Steinformat 3DF").Nodes)
        ' The id tree has the same shape.
        Assert.Equal("171", Formulare.AR.TreeViewEx2.Nodes(0).Nodes(0).Nodes(1).Nodes(0).Nodes(0).Nodes(0).Nodes(0).Nodes(1).Text)
    End Sub

    <Fact>
    Public Sub EinEintragZeigtFettenTeilWertUndEinheit()
        Dim k = CType(Knoten(Formulare.AR.TreeViewEx1.Nodes, "Steinformat 2DF"), TreeNodeEx)
        ' BoldTextInitialPosition and BoldTextLength cut the bold part out of the shown text; for
        ' this entry that part is 2DF.
        Assert.Equal("2DF", k.Text.Substring(k.BoldTextInitialPosition, k.BoldTextLength))
        ' Value and unit stand at the end of the node text, with a point as decimal sign.
        Assert.EndsWith("0.95 m²", k.Text)
        ' -1 marks a node whose text has no bold part, as the 3DF entry here.
        Assert.Equal(-1, CType(Knoten(Formulare.AR.TreeViewEx1.Nodes, "Steinformat 3DF"), TreeNodeEx).BoldTextInitialPosition)
    End Sub

    <Fact>
    Public Sub EinKlickWaehltDenEintrag()
        ' 171 is also the id that the first test finds in the id tree at this entry's position.
        Waehlen("Aussparung über")
        Assert.Equal("171", Formulare.AR.arid.Text)
        Assert.Equal("Aussparung über 0,5 m²", Formulare.AR.Beschreibung.Text)

        Waehlen("Mauerwerk aus Kalksandstein")
        Assert.Equal("110", Formulare.AR.arid.Text)
        Assert.True(Formulare.AR.kpdf.Enabled)
    End Sub

    ''' <summary>Changes the catalogue and shows the group again, so that its tree is read anew.</summary>
    Private Shared Sub KatalogAendern(ByVal sql As String)
        Abfrage("BELLADEX_Hochbau.mdb", sql)
        GruppeWaehlen("Betonarbeiten", "Beton", "Ortbeton", "Decken")
        GruppeWaehlen()
    End Sub

    <Fact>
    Public Sub OhneSeinenVorgaengerBleibtEinEintragWeg()
        ' After row 111 gets lkz = 1 and the tree is read anew, Mauerwerk aus Kalksandstein keeps
        ' only its Wanddicke 11 and 17 children, and Knoten finds no node beginning with Wanddicke
        ' 24.
        KatalogAendern("update arbeitszeit_richtwerte set lkz = 1 where arid = 111")

        Dim baum = Formulare.AR.TreeViewEx1
        Assert.Equal({"Wanddicke 11", "Wanddicke 17"}, Texte(Knoten(baum.Nodes, "Mauerwerk aus Kalksandstein")))
        Assert.Null(Knoten(baum.Nodes, "Wanddicke 24"))
    End Sub

    <Fact>
    Public Sub EinFetterAnfangOhneEndeWirdGezeichnet()
        ' The description gets an opening <b> with no closing tag. The test only requires that
        ' such a node still draws, so it expands the tree, scrolls the node into view and counts
        ' pixels darker than half brightness inside its bounds.
        KatalogAendern("update arbeitszeit_richtwerte set beschreibung = 'Steinformat <b>3DF' where arid = 141")
        Dim baum = Formulare.AR.TreeViewEx1
        baum.ExpandAll()
        Dim k = Knoten(baum.Nodes, "Steinformat 3DF")
        k.EnsureVisible()
        baum.Refresh()

        Using bild As New Bitmap(baum.Width, baum.Height)
            baum.DrawToBitmap(bild, New Rectangle(0, 0, baum.Width, baum.Height))
            Dim schrift = 0
            For x = k.Bounds.Left To k.Bounds.Right - 1
                For y = k.Bounds.Top To k.Bounds.Bottom - 1
                    If bild.GetPixel(x, y).GetBrightness() < 0.5 Then schrift += 1
                Next
            Next
            Assert.True(schrift > 0)
        End Using
    End Sub

    Private Class Baum
        Inherits TreeViewEx
        ''' <summary>
        ''' Set when message 8270 reaches DefWndProc, that is, when TreeViewEx's WndProc passes it
        ''' on instead of handling it itself.
        ''' </summary>
        Public Weitergereicht As Boolean
        ''' <summary>
        ''' Gives the test a way into the protected WndProc.
        ''' </summary>
        Public Sub Senden(ByVal m As Message)
            WndProc(m)
        End Sub
        Protected Overrides Sub DefWndProc(ByRef m As Message)
            If m.Msg = 8270 Then Weitergereicht = True
            MyBase.DefWndProc(m)
        End Sub
    End Class

    <Fact>
    Public Sub EineAndereMeldungAlsCustomDrawGehtAnDenTreeView()
        Using baum As New Baum
            ' The header of a reflected WM_NOTIFY: hwndFrom, idFrom and the code TVN_SELCHANGED.
            Dim kopf = Runtime.InteropServices.Marshal.AllocHGlobal(IntPtr.Size * 3)
            Runtime.InteropServices.Marshal.WriteIntPtr(kopf, baum.Handle)
            Runtime.InteropServices.Marshal.WriteIntPtr(kopf, IntPtr.Size, baum.Handle)
            Runtime.InteropServices.Marshal.WriteInt32(kopf, IntPtr.Size * 2, -451)
            baum.Senden(Message.Create(baum.Handle, 8270, baum.Handle, kopf))
            ' Freed as soon as Senden returns, so WndProc must have finished reading the header by
            ' then.
            Runtime.InteropServices.Marshal.FreeHGlobal(kopf)
            Assert.True(baum.Weitergereicht)
        End Using
    End Sub

    Private Shared Function GruenePunkte() As Integer
        Dim baum = Formulare.AR.TreeViewEx1
        Using bild As New Bitmap(baum.Width, baum.Height)
            baum.DrawToBitmap(bild, New Rectangle(0, 0, baum.Width, baum.Height))
            Dim n = 0
            For x = 0 To bild.Width - 1
                For y = 0 To bild.Height - 1
                    ' Only an exact ARGB match with Color.Green counts; nearby shades do not.
                    If bild.GetPixel(x, y).ToArgb() = Color.Green.ToArgb() Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

    <Fact>
    Public Sub DieSucheFaerbtDieTrefferUndEndet()
        Formulare.AR.auf.PerformClick()
        Formulare.AR.suchtext.Text = "Höhe"
        Formulare.AR.suche.PerformClick()
        ' A search for Höhe sets stat_suche to 1 and leaves green pixels. Searching again with an
        ' empty text sets it to 0 and leaves no green.
        Assert.Equal(1, stat_suche)
        Assert.True(GruenePunkte() > 0)

        Formulare.AR.suchtext.Text = ""
        Formulare.AR.suche.PerformClick()
        Assert.Equal(0, stat_suche)
        Assert.Equal(0, GruenePunkte())
    End Sub

End Class
