Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports Xunit

''' <summary>Runs ./serve on a port of this project's own for the tests of the served pages.</summary>
Public Class Serve
    Implements IDisposable

    Public Const Port As Integer = 18090
    Public Shared ReadOnly Url As String = "http://localhost:" & Port & "/"
    Private ReadOnly process As Process

    Public Sub New()
        Dim root As String = AppDomain.CurrentDomain.BaseDirectory
        ' Climbs the parent folders from the test binaries' folder until one holds a file named
        ' serve.
        While Not File.Exists(Path.Combine(root, "serve"))
            root = Path.GetDirectoryName(root)
        End While
        process = Process.Start(New ProcessStartInfo(Path.Combine(root, "serve"), Port.ToString()) With {.UseShellExecute = False})
        ' Tries up to 201 connections, 300 ms apart, until the port accepts one; if none does, the
        ' constructor still returns and the first request fails.
        For tries As Integer = 0 To 200
            Try
                Call New TcpClient("127.0.0.1", Port).Close()
                Exit For
            Catch ex As SocketException
                Thread.Sleep(300)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kills the server by its process id and waits for it to exit, so the port is free for the
        ' next run.
        Process.Start("kill", process.Id.ToString()).WaitForExit()
        process.WaitForExit()
    End Sub
End Class

<CollectionDefinition("serve")>
Public Class ServeCollection
    Implements ICollectionFixture(Of Serve)
End Class
