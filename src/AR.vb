' Declares the controls and cleanup of the AR form. The constructor builds the controls through
' InitializeComponent, and Dispose releases the designer's component container. Each WithEvents
' field lets event handlers bind to its control. Option Compare Text makes string comparisons and
' Like in this file ignore letter case, so "Abc" = "abc" is True.
Option Compare Text

Imports System.Data.OleDb
Imports Microsoft.office.Interop

Partial Class AR
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, since each field stays
    ''' Nothing until it is created there.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call; when disposing is False the
        ' call comes from the finalizer and managed objects must not be touched, and the Nothing
        ' check covers a form that never created the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, so the form's own window handle is still freed.
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Unlike the two TreeViewEx fields below, this one lacks WithEvents, so no Handles clause can
    ''' bind to it.
    ''' </summary>
    Private m_ctlTreeViewEx As TreeViewEx


    ''' <summary>
    ''' With WithEvents, assigning a new control to one of these fields moves any Handles-bound
    ''' handlers to that control.
    ''' </summary>
    Friend WithEvents TreeViewEx1 As TreeViewEx
    Friend WithEvents TreeViewEx2 As TreeViewEx
    Friend WithEvents Auswahl As System.Windows.Forms.GroupBox
    Friend WithEvents gruppe1 As System.Windows.Forms.ComboBox
    Friend WithEvents untergruppe As System.Windows.Forms.ComboBox
    Friend WithEvents gruppe As System.Windows.Forms.ComboBox
    Friend WithEvents gewerk1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gewerk As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents untergruppe1 As System.Windows.Forms.ComboBox
    Friend WithEvents Beschreibung As System.Windows.Forms.TextBox
    Friend WithEvents auf As System.Windows.Forms.Button
    Friend WithEvents zu As System.Windows.Forms.Button
    Friend WithEvents arid As System.Windows.Forms.TextBox
    Friend WithEvents t_index As System.Windows.Forms.TextBox
    Friend WithEvents suchtext As System.Windows.Forms.TextBox
    Friend WithEvents suche As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nsuche As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ListAuswahl As System.Windows.Forms.DataGridView
    Friend WithEvents AllgemeineVorbemerkungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HochbauToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents übernehmen As System.Windows.Forms.Button
    Friend WithEvents ende As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents schrift As System.Windows.Forms.ComboBox
    Friend WithEvents Schriftgröße As System.Windows.Forms.Label
    Friend WithEvents wert As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
End Class
