' Stand-in for Windows Script Host's "WScript.Shell" COM object (COM can't be had here). It is compiled
' into the program (src/Almox.vbproj links this file) and carries the ProgId, so CreateObject("Wscript.Shell")
' makes it: under Mono, CreateObject looks for a class whose ProgId or full name fits in the calling
' assembly and in the assemblies beside it. Only Run is called: it hands the address or file to the
' machine's opener (xdg-open), as Windows' shell opens it with its default program.
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class WshShell

    ''' <summary>Opens the address with the machine's opener; waits for it and returns its exit code when asked.</summary>
    Public Function Run(Command As String, Optional WindowStyle As Object = Nothing, Optional WaitOnReturn As Boolean = False) As Integer
        Dim inicio As New ProcessStartInfo("xdg-open") With {.UseShellExecute = False}
        inicio.Arguments = """" & Command.Replace("""", "\""") & """"
        Using processo As Process = Process.Start(inicio)
            If Not WaitOnReturn Then Return 0
            processo.WaitForExit()
            Return processo.ExitCode
        End Using
    End Function

End Class
