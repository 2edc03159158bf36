' Stand-in for the PARIS server, which can't be had here. Started as "ParisServer <port>", it
' listens on 127.0.0.1 at that port and takes PUT_FILE from the stand-in client of stubs/: it
' writes the bytes to the path named (backslashes read as folder separators) and answers OK, or
' an error text for a command it doesn't know or a write that fails.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Module ParisServer

    Sub Main(ByVal args() As String)

        Dim tcpListener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        tcpListener.Start()
        Console.WriteLine("PARIS-Server auf 127.0.0.1:" & args(0))

        Do
            Using tcpClient As TcpClient = tcpListener.AcceptTcpClient()
                Dim brIn As New BinaryReader(tcpClient.GetStream())
                Dim bwOut As New BinaryWriter(tcpClient.GetStream())
                Try
                    Dim sCommand As String = brIn.ReadString()
                    Dim sPath As String = brIn.ReadString().Replace("\", "/")
                    Dim bytData As Byte() = brIn.ReadBytes(brIn.ReadInt32())
                    If sCommand <> "PUT_FILE" Then Throw New NotSupportedException("Unbekannter Befehl " & sCommand)
                    File.WriteAllBytes(sPath, bytData)
                    Console.WriteLine("Gespeichert: " & sPath)
                    bwOut.Write("OK")
                Catch ex As Exception
                    Console.WriteLine("Fehler: " & ex.Message)
                    bwOut.Write("ERROR " & ex.Message)
                End Try
            End Using
        Loop

    End Sub

End Module
