' Stand-in for System.Diagnostics.Process, with only the two members HomeStuff calls. Compiled
' into HomeStuff, it takes the place of Mono's Process there: Mono 6.8's shell execute never hands
' a file or an address on to the desktop, and Mono names every program it runs but the current one
' "mono", so the count of running HomeStuff copies was always one.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq

Namespace Global.System.Diagnostics

    Friend NotInheritable Class Process

        ''' <summary>The framework's own Process: the name Process means this class here.</summary>
        Private Shared ReadOnly Framework As Type = GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process")

        Private Sub New()
        End Sub

        ''' <summary>Opens a file or an address with the desktop's program for it (xdg-open).</summary>
        Public Shared Sub Start(ByVal fileName As String)
            Dim info As New ProcessStartInfo("xdg-open", """" & fileName.Replace("\", "/") & """") With {.UseShellExecute = False}
            Framework.GetMethod("Start", New Type() {GetType(ProcessStartInfo)}).Invoke(Nothing, New Object() {info})
        End Sub

        ''' <summary>
        ''' One entry for each running copy of the program of that name, run on its own or as
        ''' "mono name.exe" (read from /proc/id/cmdline), the current one included.
        ''' </summary>
        Public Shared Function GetProcessesByName(ByVal processName As String) As Process()
            Dim found As New List(Of Process)
            For Each dir As String In Directory.GetDirectories("/proc")
                If Not IsNumeric(Path.GetFileName(dir)) Then Continue For ' self, thread-self: repeats
                Dim args() As String
                Try
                    args = File.ReadAllText(Path.Combine(dir, "cmdline")).Split(ChrW(0))
                Catch ex As IOException
                    Continue For ' ended, or not a process
                Catch ex As UnauthorizedAccessException
                    Continue For
                End Try
                Dim program As String = args(0)
                If Path.GetFileNameWithoutExtension(program) Like "mono*" Then program = args.Skip(1).FirstOrDefault(Function(a) Not a.StartsWith("-"))
                If program <> "" AndAlso String.Equals(Path.GetFileNameWithoutExtension(program), processName, StringComparison.OrdinalIgnoreCase) Then found.Add(New Process)
            Next
            Return found.ToArray()
        End Function

    End Class

End Namespace
