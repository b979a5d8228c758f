
' The tests share the program's files and globals: one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts the program as a user does: fresh databases, the main window shown and
''' clicked, so that eingang opens; dialogs that the program opens are answered by Beantworten.
''' </summary>
Public MustInherit Class Programm
    Implements IDisposable

    ''' <summary>The program's forms, as the program reaches them by their class names.</summary>
    Friend Shared ReadOnly Property Formulare As Global.BRARAVO.My.MyProject.MyForms
        Get
            Return Global.BRARAVO.My.MyProject.Forms
        End Get
    End Property

    Protected Sub New()
        For Each con In {con_mdb, pro_mdb, tmp_mdb}
            If con IsNot Nothing Then con.Close()
        Next
        For Each datei In IO.Directory.GetFiles(IO.Path.Combine(Application.StartupPath, "Vorlage"))
            IO.File.Copy(datei, IO.Path.Combine(Application.StartupPath, IO.Path.GetFileName(datei)), True)
        Next
        akt_g = 0
        stat_suche = 0
        Formulare.BRARAVO.Show()
        Formulare.BRARAVO.Timer1.Stop()
        Klicken(Formulare.BRARAVO)
    End Sub

    ''' <summary>Every form of the program is closed and disposed after each test.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Formulare.PDFAuswahl = Nothing
        Formulare.dialog1 = Nothing
        Formulare.Dialog2 = Nothing
        Formulare.bericht = Nothing
        Formulare.K_AR = Nothing
        Formulare.projekt = Nothing
        Formulare.AR = Nothing
        Formulare.eingang = Nothing
        Formulare.BRARAVO = Nothing
    End Sub

    ''' <summary>Clicks a control as the user does (its Click event), also where it is hidden.</summary>
    Protected Shared Sub Klicken(ByVal f As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    ''' <summary>Opens the sample project from eingang.</summary>
    Protected Shared Sub ProjektOeffnen(Optional ByVal name As String = "Musterhaus Lindenstraße")
        Formulare.eingang.projekte.SelectedItem = name
        Formulare.eingang.oeffnen.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Picks Gewerk, Gruppe, Untergruppe and 2. Untergruppe in AR as the user does.</summary>
    Protected Shared Sub GruppeWaehlen(Optional ByVal gewerk As String = "Mauerarbeiten", Optional ByVal gruppe As String = "Mauerwerk", Optional ByVal untergruppe As String = "Wände", Optional ByVal untergruppe2 As String = "Innenwände")
        Formulare.AR.gewerk.SelectedItem = gewerk
        Formulare.AR.gruppe.SelectedItem = gruppe
        Formulare.AR.untergruppe.SelectedItem = untergruppe
        Formulare.AR.untergruppe2.SelectedItem = untergruppe2
    End Sub

    ''' <summary>The first node of the tree (depth first) whose text starts with anfang.</summary>
    Protected Shared Function Knoten(ByVal liste As TreeNodeCollection, ByVal anfang As String) As TreeNode
        For Each k As TreeNode In liste
            If k.Text.StartsWith(anfang) Then Return k
            Dim gefunden = Knoten(k.Nodes, anfang)
            If gefunden IsNot Nothing Then Return gefunden
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks a node of a tree (AR's unless named): it is selected and painted.</summary>
    Protected Shared Sub Waehlen(ByVal anfang As String, Optional ByVal baum As TreeView = Nothing)
        baum = If(baum, Formulare.AR.TreeViewEx1)
        baum.ExpandAll()
        Dim k = Knoten(baum.Nodes, anfang)
        k.EnsureVisible()
        baum.SelectedNode = k
        baum.Refresh()
        Application.DoEvents()
    End Sub

    ''' <summary>Types a value into a cell of a grid as the user does, and ends it with Enter.</summary>
    Protected Shared Sub Eintippen(ByVal liste As DataGridView, ByVal zeile As Integer, ByVal spalte As Integer, ByVal wert As String)
        liste.CurrentCell = liste.Rows(zeile).Cells(spalte)
        liste.BeginEdit(True)
        liste.EditingControl.Text = wert
        GetType(DataGridView).GetMethod("ProcessDialogKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(liste, {Keys.Enter})
        Application.DoEvents()
    End Sub

    ''' <summary>Runs aktion and, in the first modal dialog that it opens, imDialog.</summary>
    Protected Shared Sub ImDialog(ByVal aktion As Action, ByVal imDialog As Action(Of Form))
        Dim offen = Application.OpenForms.Cast(Of Form)().ToList()
        Dim uhr As New Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) Not offen.Contains(x) AndAlso x.Modal)
                                 If f IsNot Nothing Then
                                     uhr.Stop()
                                     imDialog(f)
                                 End If
                             End Sub
        uhr.Start()
        aktion()
        uhr.Stop()
    End Sub

    ''' <summary>
    ''' Runs aktion and answers the first message or input box it opens, with the button antwort
    ''' and, for an input box, the text eingabe. Returns the box's text, Nothing when none opened.
    ''' </summary>
    Protected Shared Function Beantworten(ByVal aktion As Action, Optional ByVal antwort As DialogResult = DialogResult.OK, Optional ByVal eingabe As String = Nothing) As String
        Dim text As String = Nothing
        ImDialog(aktion, Sub(f)
                             Dim felder = Alle(f).ToList()
                             ' Mono's message box draws its text itself and keeps it in a field of its own.
                             Dim eigene = f.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
                             text = String.Join(" ", felder.OfType(Of Label)().Select(Function(l) l.Text).Concat(eigene.Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f)))))
                             If eingabe IsNot Nothing Then felder.OfType(Of TextBox)().First().Text = eingabe
                             f.DialogResult = antwort
                         End Sub)
        Return text
    End Function

    Private Shared Iterator Function Alle(ByVal c As Control) As IEnumerable(Of Control)
        For Each k As Control In c.Controls
            Yield k
            For Each u In Alle(k)
                Yield u
            Next
        Next
    End Function

    ''' <summary>The rows of a query on a database in the program folder, read with SQLite.</summary>
    Protected Shared Function Abfrage(ByVal datei As String, ByVal sql As String, ByVal ParamArray werte() As Object) As List(Of Object())
        Dim zeilen As New List(Of Object())
        Using con As New SqliteConnection("Data Source=" & IO.Path.Combine(Application.StartupPath, datei))
            con.Open()
            Dim cmd As New SqliteCommand(sql, con)
            For Each w In werte
                cmd.Parameters.Add(New SqliteParameter With {.Value = w})
            Next
            Using rdr = cmd.ExecuteReader()
                While rdr.Read()
                    Dim zeile(rdr.FieldCount - 1) As Object
                    rdr.GetValues(zeile)
                    zeilen.Add(zeile)
                End While
            End Using
        End Using
        Return zeilen
    End Function

End Class
