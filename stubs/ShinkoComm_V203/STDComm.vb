' Stand-in for the maker's communication library ShinkoComm_V203 (class STDComm), which cannot be
' had here. It holds only the members the program calls and does their work as the callers expect
' (see shared/PROTOCOL.md): one request frame out, one reply frame back, without a BCC.
' Port "COMn" (or any serial port name) is opened as a serial port; "host:port" is reached over TCP,
' which is how the units' stand-in (stubs/UnitSim) is reached on a machine without serial ports.
Imports System.Collections.Generic
Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace ShinkoComm_V203
    Public Class STDComm
        Private Const STX As Char = ChrW(2), ETX As Char = ChrW(3), ACK As Char = ChrW(6), NAK As Char = ChrW(21)

        Public Property Port As String
        Public Property BaudRate As String = "9600"
        Public Property Parity As Parity = Parity.Even
        Public Property DataBit As String = "7"
        Public Property StopBit As StopBits = StopBits.One
        Public Property Sendwait As Integer
        Public Property TimeOut As Integer = 300
        Public Property ComMsgCheck As Boolean = True
        Public Property EventsCheck As Boolean
        Public ReadOnly Property SelectProtocol As Integer = 0

        Private serial As SerialPort
        Private tcp As Socket
        Private lastReply As String = ""

        Private ReadOnly Property IsOpen As Boolean
            Get
                Return (serial IsNot Nothing AndAlso serial.IsOpen) OrElse (tcp IsNot Nothing AndAlso tcp.Connected)
            End Get
        End Property

        Public Function PortOpen() As Boolean
            If IsOpen Then Return True
            Try
                Dim colon As Integer = If(Port, "").LastIndexOf(":"c)
                If colon > 0 Then
                    tcp = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
                    tcp.NoDelay = True
                    tcp.Connect(Port.Substring(0, colon), CInt(Port.Substring(colon + 1)))
                Else
                    serial = New SerialPort(Port, CInt(BaudRate), Parity, CInt(DataBit), StopBit)
                    serial.Open()
                End If
                Return True
            Catch ex As Exception
                PortClose()
                Return False
            End Try
        End Function

        Public Sub PortClose()
            If serial IsNot Nothing Then serial.Close() : serial = Nothing
            If tcp IsNot Nothing Then tcp.Close() : tcp = Nothing
        End Sub

        Public Sub RecvBufClear()
            If Not IsOpen Then Return
            If serial IsNot Nothing Then
                serial.DiscardInBuffer()
            Else
                Dim buf(1023) As Byte
                While tcp.Available > 0
                    tcp.Receive(buf)
                End While
            End If
        End Sub

        Public Sub SendBufClear()
            If serial IsNot Nothing AndAlso serial.IsOpen Then serial.DiscardOutBuffer()
        End Sub

        ' One exchange: the request is sent up to Max(1, retry) times until a complete reply frame
        ' arrives within TimeOut ms. A NAK is an answer and is returned at once.
        Public Function RWcomm(adr As String, [sub] As String, cmd As String, item As String, data As String, retry As Short, datanum As String, bytenum As String) As String
            If Not IsOpen Then Throw New InvalidOperationException("The port is not open.")
            Dim payload As String
            Select Case cmd
                Case "$" : payload = datanum & bytenum
                Case "T" : payload = datanum & bytenum & data
                Case Else : payload = data
            End Select
            Dim frame As Byte() = Encoding.ASCII.GetBytes(STX & adr & [sub] & cmd & item & payload & ETX)
            lastReply = ""
            For attempt As Integer = 1 To Math.Max(1, CInt(retry))
                RecvBufClear()
                If Sendwait > 0 Then Thread.Sleep(Sendwait)
                If serial IsNot Nothing Then serial.Write(frame, 0, frame.Length) Else tcp.Send(frame)
                Dim reply As String = ReadReply()
                If reply <> "" AndAlso (Not ComMsgCheck OrElse IsValid(reply, adr)) Then
                    lastReply = reply
                    Exit For
                End If
            Next
            Return lastReply
        End Function

        ' Collects bytes from the first ACK/NAK through ETX; "" when TimeOut passes first.
        Private Function ReadReply() As String
            Dim sb As New StringBuilder
            Dim buf(255) As Byte
            Dim deadline As DateTime = DateTime.Now.AddMilliseconds(TimeOut)
            While DateTime.Now < deadline
                Dim n As Integer = 0
                If serial IsNot Nothing Then
                    n = If(serial.BytesToRead > 0, serial.Read(buf, 0, buf.Length), 0)
                ElseIf tcp.Poll(1000, SelectMode.SelectRead) Then
                    n = tcp.Receive(buf)
                    If n = 0 Then Return ""  ' the other end closed
                End If
                If n = 0 Then Thread.Sleep(1) : Continue While
                For i As Integer = 0 To n - 1
                    Dim c As Char = ChrW(buf(i) And &H7F)
                    If sb.Length = 0 AndAlso c <> ACK AndAlso c <> NAK Then Continue For
                    sb.Append(c)
                    If c = ETX Then Return sb.ToString()
                Next
            End While
            Return ""
        End Function

        Private Shared Function IsValid(reply As String, adr As String) As Boolean
            If reply.Length < 3 OrElse reply(1) <> adr Then Return False
            If reply(0) = NAK Then Return reply.Length = 4 AndAlso reply(2) >= "1"c AndAlso reply(2) <= "5"c
            Return (reply.Length - 3) Mod 4 = 0
        End Function

        ' Field n (from 1) of an ACK reply's data, 4 hex digits; "" when there is no such field.
        Public Function GetNData(reply As String, n As Integer) As String
            If reply Is Nothing Then reply = lastReply
            Dim etxAt As Integer = reply.IndexOf(ETX)
            If n < 1 OrElse reply.Length < 2 OrElse reply(0) <> ACK OrElse 2 + 4 * n > etxAt Then Return ""
            Return reply.Substring(2 + 4 * (n - 1), 4)
        End Function
    End Class
End Namespace
