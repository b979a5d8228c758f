' Stand-in for the Windows shell, which opens a document with its viewer when Process.Start is
' given the document's path (PDFAuswahl and the main menu's Hilfe). Mono here does not hand a
' document on to the desktop, so this hands it to xdg-open, with the path in this system's form.
Option Strict On

Friend NotInheritable Class Process

    Public Shared Function Start(ByVal fileName As String) As Global.System.Diagnostics.Process
        Dim info As New Global.System.Diagnostics.ProcessStartInfo("xdg-open", """" & fileName.Replace("\"c, "/"c) & """")
        info.UseShellExecute = False
        Return Global.System.Diagnostics.Process.Start(info)
    End Function

End Class
