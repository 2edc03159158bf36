' Stand-in for the PARIS vendor's client library, which can't be had here. It speaks to the
' stand-in PARIS server of stubs/ParisServer over TCP: the command, the path and the bytes go out
' as length-prefixed fields, and the server answers "OK" or an error text.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets

Namespace PARISClient

    Public Class PARISClient

        Private ipEndPoint As IPEndPoint
        Private iTimeout As Integer

        Public Sub New(ByVal ipEndPoint As IPEndPoint, ByVal iTimeout As Integer)
            Me.ipEndPoint = ipEndPoint
            Me.iTimeout = iTimeout
        End Sub

        ''' <summary>
        ''' Sends one command and waits for the answer. An error answer, a refused connection or no
        ''' answer within the timeout throws.
        ''' </summary>
        Public Sub ExecuteCommand(ByVal sCommand As String, ByVal sPath As String, ByVal bytData As Byte())

            Using tcpClient As New TcpClient
                Dim arConnect As IAsyncResult = tcpClient.BeginConnect(ipEndPoint.Address, ipEndPoint.Port, Nothing, Nothing)
                If arConnect.AsyncWaitHandle.WaitOne(iTimeout) = False Then
                    Throw New TimeoutException("PARIS-Server " & ipEndPoint.ToString & " antwortet nicht.")
                End If
                tcpClient.EndConnect(arConnect)
                tcpClient.ReceiveTimeout = iTimeout

                Dim bwOut As New BinaryWriter(tcpClient.GetStream())
                bwOut.Write(sCommand)
                bwOut.Write(sPath)
                bwOut.Write(bytData.Length)
                bwOut.Write(bytData)
                bwOut.Flush()

                Dim sAnswer As String = New BinaryReader(tcpClient.GetStream()).ReadString()
                If sAnswer <> "OK" Then Throw New IOException("PARIS-Server: " & sAnswer)
            End Using

        End Sub

    End Class

End Namespace
