' Stand-in for the Windows help viewer that opens .chm files. Under Mono, Help.ShowHelp starts the
' program named by MONO_HELP_VIEWER with the help file's path as its argument; this program turns
' that path into a file path and opens it in xchm.
Module HelpViewer

    Sub Main(ByVal args As String())
        If args.Length = 0 Then Return
        Dim file As String = args(0).Replace("\"c, "/"c)
        Process.Start(New ProcessStartInfo("xchm", """" & file & """") With {.UseShellExecute = False})
    End Sub

End Module
