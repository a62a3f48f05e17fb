Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The vendor server stand-in, started on a free port of 127.0.0.1 with its own copy of the pages.
''' </summary>
Public Class VendorServerProcess
    Implements IDisposable

    ''' <summary>
    ''' The port is found by binding a listener to port 0, reading the port the system gave it, and
    ''' stopping the listener before the server is started on that port.
    ''' </summary>
    Public ReadOnly Port As Integer
    Public ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "br-vendor-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly server As Process

    Public Sub New()
        ' The server works on its own copy of the vendor folder, so tests can change pages without
        ' touching the files beside the program.
        CopyFolder(IO.Path.Combine(Application.StartupPath, "vendor"), Folder)
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' Starts VendorServer.exe under mono with the port and the folder as arguments. The paths
        ' are quoted in case they contain spaces.
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(Application.StartupPath, "VendorServer.exe") & """ " & Port & " """ & Folder & """")
        start.UseShellExecute = False
        server = Process.Start(start)
        ' The constructor returns only once a TCP connection succeeds. A SocketException means the
        ' server is not listening yet, so polling goes on.
        WaitUntil(Function()
                      Try
                          Using client As New TcpClient("127.0.0.1", Port)
                              Return True
                          End Using
                      Catch ex As SocketException
                          Return False
                      End Try
                  End Function)
    End Sub

    ''' <summary>The file behind a page of the given host.</summary>
    Public Function Page(ByVal host As String, ByVal path As String) As String
        ' Pages live at Folder\pages\host\path. The directory is created, so the caller can write
        ' the returned file at once.
        Dim file As String = IO.Path.Combine(Folder, "pages", host, path)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        Return file
    End Function

    ''' <summary>
    ''' Copies files and subfolders recursively. File.Copy without overwrite works here because the
    ''' target folder is new.
    ''' </summary>
    Private Shared Sub CopyFolder(ByVal source As String, ByVal target As String)
        IO.Directory.CreateDirectory(target)
        For Each file As String In IO.Directory.GetFiles(source)
            IO.File.Copy(file, IO.Path.Combine(target, IO.Path.GetFileName(file)))
        Next
        For Each folder As String In IO.Directory.GetDirectories(source)
            CopyFolder(folder, IO.Path.Combine(target, IO.Path.GetFileName(folder)))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The server process is killed before its folder is deleted.
        server.Kill()
        IO.Directory.Delete(Folder, True)
    End Sub
End Class
