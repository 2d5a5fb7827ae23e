' Plain stand-in for the Windows Script Host shell object that CreateObject("wscript.shell") makes
' (Programming_uC.vb, T_ISOLYNX_CMD.vb): the Visual Basic runtime finds this class by its ProgId.
' Run starts the file, waits for it when asked, and returns its exit code.
Imports System.Runtime.InteropServices

Namespace WScript

    <ProgId("wscript.shell")>
    Public Class Shell
        Public Function Run(ByVal command As String, ByVal windowStyle As Integer, ByVal waitOnReturn As Boolean) As Integer
            Dim process As Process = Process.Start(New ProcessStartInfo(command) With {.UseShellExecute = False})
            If Not waitOnReturn Then Return 0
            process.WaitForExit()
            Return process.ExitCode
        End Function
    End Class

End Namespace
