' Stand-in for the Windows script shell object that CreateObject("Wscript.Shell") returns: Run starts a program
' (or opens a document through the desktop's opener) from CurrentDirectory, optionally waiting for its exit code.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.ComObjects

    <ProgId("Wscript.Shell")>
    Public Class WscriptShell
        Public Property CurrentDirectory As String = Environment.CurrentDirectory

        Public Function Run(ByVal command As String, Optional ByVal windowStyle As Integer = 1, Optional ByVal waitOnReturn As Boolean = False) As Integer
            ' Split off the program (quoted or up to the first blank); the rest are its arguments.
            Dim cmd As String = command.Trim()
            Dim prog As String, args As String = ""
            If cmd.StartsWith("""") Then
                Dim q As Integer = cmd.IndexOf(""""c, 1)
                prog = cmd.Substring(1, If(q < 0, cmd.Length, q) - 1)
                If q >= 0 Then args = cmd.Substring(q + 1).Trim()
            Else
                Dim sp As Integer = cmd.IndexOf(" "c)
                prog = If(sp < 0, cmd, cmd.Substring(0, sp))
                If sp >= 0 Then args = cmd.Substring(sp + 1).Trim()
            End If

            Dim psi As New ProcessStartInfo(prog, args)
            psi.WorkingDirectory = If(Directory.Exists(CurrentDirectory), CurrentDirectory, Environment.CurrentDirectory)
            psi.WindowStyle = If(windowStyle = 0, ProcessWindowStyle.Hidden, If(windowStyle = 2 OrElse windowStyle = 6 OrElse windowStyle = 7, ProcessWindowStyle.Minimized, If(windowStyle = 3, ProcessWindowStyle.Maximized, ProcessWindowStyle.Normal)))
            ' A program is started as such; a document is handed to the desktop's opener.
            Dim ext As String = Path.GetExtension(prog).ToLower()
            If ext = ".exe" OrElse ext = "" Then
                psi.FileName = FindProgram(prog, psi.WorkingDirectory)
                psi.UseShellExecute = False
            ElseIf File.Exists(prog) Then
                psi = New ProcessStartInfo("xdg-open", """" & prog & """") With {.UseShellExecute = False, .WorkingDirectory = psi.WorkingDirectory}
            Else
                Throw New FileNotFoundException("The system cannot find the file specified.", prog)
            End If
            Using p As Process = Process.Start(psi)
                If Not waitOnReturn Then Return 0
                p.WaitForExit()
                Return p.ExitCode
            End Using
        End Function

        ' Full path of a program named bare, looked up in the working folder and then along PATH.
        Private Shared Function FindProgram(ByVal prog As String, ByVal workDir As String) As String
            If Path.IsPathRooted(prog) Then Return prog
            Dim dirs As New List(Of String) From {workDir}
            dirs.AddRange(Environment.GetEnvironmentVariable("PATH").Split(Path.PathSeparator))
            For Each d As String In dirs
                If d <> "" AndAlso File.Exists(Path.Combine(d, prog)) Then Return Path.Combine(d, prog)
            Next
            Return prog
        End Function
    End Class

End Namespace
