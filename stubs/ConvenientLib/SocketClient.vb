' Stand-in for ConvenientLib.MessageSocket: a TCP text-message client (one message per line, UTF-8) to a local helper program.
Imports System.IO
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace Global.ConvenientLib.MessageSocket

    Public Class SocketClient

        Private ReadOnly _host As String
        Private ReadOnly _port As Integer
        Private ReadOnly _lock As New Object
        Private _client As TcpClient
        Private _writer As StreamWriter

        ''' <summary>메시지 한 줄을 받을 때 (수신 스레드에서 불린다)</summary>
        Public Property ReceiveMessage As Action(Of String)
        ''' <summary>연결이 끊겼을 때</summary>
        Public Property OnSocketClosed As Action

        Public Sub New(ByVal host As String, ByVal port As Integer)
            _host = host
            _port = port
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                SyncLock _lock
                    Return _client IsNot Nothing AndAlso _client.Connected
                End SyncLock
            End Get
        End Property

        ''' <summary>서버(host:port)에 연결한다. 연결하지 못하면 끊긴 상태로 남는다 (호출측이 다시 시도한다).</summary>
        Public Sub CreateSocket()
            SyncLock _lock
                CloseSocket()
                Dim c As New TcpClient()
                Try
                    c.Connect(_host, _port)
                Catch ex As SocketException
                    c.Close()
                    Return
                End Try
                _client = c
                _writer = New StreamWriter(c.GetStream(), New UTF8Encoding(False)) With {.AutoFlush = True}
            End SyncLock
        End Sub

        ''' <summary>수신을 시작한다 (백그라운드 스레드).</summary>
        Public Sub Start()
            Dim c As TcpClient
            SyncLock _lock
                c = _client
            End SyncLock
            If c Is Nothing Then Return
            Dim t As New Thread(Sub() ReceiveLoop(c)) With {.IsBackground = True, .Name = "MessageSocket " & _port}
            t.Start()
        End Sub

        Private Sub ReceiveLoop(ByVal c As TcpClient)
            Try
                Using reader As New StreamReader(c.GetStream(), Encoding.UTF8)
                    Do
                        Dim line As String = reader.ReadLine()
                        If line Is Nothing Then Exit Do
                        ReceiveMessage?.Invoke(line)
                    Loop
                End Using
            Catch
            End Try
            SyncLock _lock
                If _client Is c Then CloseSocket()
            End SyncLock
            OnSocketClosed?.Invoke()
        End Sub

        ''' <summary>메시지 한 줄을 보낸다. 연결이 없으면 False.</summary>
        Public Function Send(ByVal message As String) As Boolean
            SyncLock _lock
                If _writer Is Nothing Then Return False
                Try
                    _writer.WriteLine(message)
                    Return True
                Catch
                    CloseSocket()
                    Return False
                End Try
            End SyncLock
        End Function

        Private Sub CloseSocket()
            Try
                _client?.Close()
            Catch
            End Try
            _client = Nothing
            _writer = Nothing
        End Sub

    End Class

End Namespace
