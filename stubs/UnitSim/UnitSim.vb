' Stand-in for the units on the program's serial line (the maker's indicators), which cannot be had
' here. A small TCP server on 127.0.0.1 that answers STDComm's frames (shared/PROTOCOL.md, no BCC)
' for units at addresses 0, 1, ...: each holds its product number (new model 1820, old model 19017)
' and one 16-bit word per item of DadrJIR.dat, starting from the table's initial values; a new unit
' knows the items by the table's new codes, an old one by its old codes.
' Tests use it as a library; as a program it serves for trying by hand:
'   UnitSim <port, 0 = any> <path of DadrJIR.dat> new|old ...
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Namespace UnitSim

    Public Class UnitLine
        Implements IDisposable

        ' Items the old model does not have (the program's skip list for it): it answers their codes with NAK "2".
        Private Shared ReadOnly OldLacks As Integer() = {8, 12, 13, 17, 21, 25, 26, 27, 28, 29, 31, 36, 37, 38, 39, 40, 43, 44, 47}

        Public Class Unit
            Public IsNew As Boolean
            Public Words(50) As Short
            ' "4" (auto-tuning) or "5" (key operation): writes are answered with this NAK.
            Public Busy As Char
            ' Command and item code of every request, e.g. "P0009".
            Public ReadOnly Requests As New List(Of String)
        End Class

        Public ReadOnly Units As New List(Of Unit)
        Private ReadOnly codes(50), oldCodes(50) As String, sbt(50), min(50), max(50) As Integer
        Private ReadOnly listener As TcpListener

        Public Sub New(datPath As String, port As Integer, ParamArray newModel As Boolean())
            Dim rows = File.ReadAllLines(datPath).Select(Function(r) r.Split(","c)).ToArray()
            For i = 0 To 50
                codes(i) = rows(i)(2) : oldCodes(i) = rows(i)(1) : sbt(i) = Convert.ToInt32(rows(i)(3), 16) : min(i) = CInt(rows(i)(5)) : max(i) = CInt(rows(i)(6))
            Next
            For Each isNew In newModel
                Dim u As New Unit With {.IsNew = isNew}
                For i = 1 To 50 : u.Words(i) = CShort(rows(i)(7)) : Next
                u.Words(0) = If(isNew, 1820S, 19017S)
                Units.Add(u)
            Next
            listener = New TcpListener(IPAddress.Loopback, port)
            listener.Start()
            Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
            t.Start()
        End Sub

        Public ReadOnly Property Port As Integer
            Get
                Return CType(listener.LocalEndpoint, IPEndPoint).Port
            End Get
        End Property

        Public Function GetWord(unit As Integer, item As Integer) As Short
            SyncLock Me
                Return Units(unit).Words(item)
            End SyncLock
        End Function

        Public Sub SetWord(unit As Integer, item As Integer, value As Short)
            SyncLock Me
                Units(unit).Words(item) = value
            End SyncLock
        End Sub

        ' A setting changed at the unit's keys: the item takes the value, item 45 names it, STATUS1 bit 15 is set.
        Public Sub ChangeAtKeys(unit As Integer, item As Integer, value As Short)
            SyncLock Me
                Dim w = Units(unit).Words
                w(item) = value
                w(45) = Convert.ToInt16(CodesOf(Units(unit))(item), 16)
                w(46) = w(46) Or &H8000S
            End SyncLock
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Stop()
        End Sub

        Private Sub AcceptLoop()
            Try
                Do
                    Dim client = listener.AcceptTcpClient()
                    Dim t As New Thread(Sub() Serve(client)) With {.IsBackground = True}
                    t.Start()
                Loop
            Catch ex As Exception ' the listener was stopped
            End Try
        End Sub

        Private Sub Serve(client As TcpClient)
            Using client
                Dim s = client.GetStream()
                Dim frame As New StringBuilder
                Try
                    Do
                        Dim b = s.ReadByte()
                        If b < 0 Then Exit Do
                        If b = 2 Then frame.Clear()
                        frame.Append(ChrW(b))
                        If b = 3 AndAlso frame(0) = ChrW(2) Then
                            Dim reply = Encoding.ASCII.GetBytes(Answer(frame.ToString()))
                            s.Write(reply, 0, reply.Length)
                            frame.Clear()
                        End If
                    Loop
                Catch ex As Exception ' the client went away, or a garbled frame
                End Try
            End Using
        End Sub

        ' STX ADR SUB CMD ITEM(4) payload ETX  ->  ACK ADR data ETX | NAK ADR digit ETX | "" (no such unit)
        Private Function Answer(f As String) As String
            Dim n = AscW(f(1)) - &H20
            If f.Length < 9 OrElse n < 0 OrElse n >= Units.Count Then Return ""
            Dim adr = f(1), cmd = f(3), payload = f.Substring(8, f.Length - 9)
            Dim nak = Function(d As Char) ChrW(21) & adr & d & ChrW(3)
            SyncLock Me
                Dim u = Units(n)
                u.Requests.Add(cmd & f.Substring(4, 4))
                If " P$T".IndexOf(cmd) < 0 Then Return nak("1"c)
                Dim start = ItemOf(u, f.Substring(4, 4))
                If start < 0 Then Return nak("2"c)
                If cmd = " " Then Return ChrW(6) & adr & Read(u, start) & ChrW(3)
                Dim cnt = If(cmd = "P", 1, Convert.ToInt32(payload.Substring(0, 4), 16))
                Dim first = Convert.ToInt32(CodesOf(u)(start), 16)
                Dim items = Enumerable.Range(first, cnt).Select(Function(c) ItemOf(u, c.ToString("X4"))).ToArray()
                If cmd = "$" Then Return ChrW(6) & adr & String.Concat(items.Select(Function(i) Read(u, i))) & ChrW(3)
                ' "P" DATA(4) | "T" CNT(4) BYTES(2) DATA(4*CNT)
                Dim data = If(cmd = "P", payload, payload.Substring(6))
                Dim values = Enumerable.Range(0, cnt).Select(Function(k) Convert.ToInt16(data.Substring(4 * k, 4), 16)).ToArray()
                If u.Busy <> Nothing Then Return nak(u.Busy)
                For k = 0 To cnt - 1
                    Dim i = items(k)
                    If i >= 0 AndAlso (sbt(i) And &HF8) = 0 AndAlso (values(k) < min(i) OrElse values(k) > max(i)) Then Return nak("3"c)
                Next
                For k = 0 To cnt - 1
                    If items(k) >= 0 Then u.Words(items(k)) = values(k)
                Next
                Return ChrW(6) & adr & ChrW(3)
            End SyncLock
        End Function

        Private Function ItemOf(u As Unit, code As String) As Integer
            Dim i = Array.IndexOf(CodesOf(u), code)
            If i >= 0 AndAlso Not u.IsNew AndAlso OldLacks.Contains(i) Then Return -1
            Return i
        End Function

        Private Function CodesOf(u As Unit) As String()
            Return If(u.IsNew, codes, oldCodes)
        End Function

        ' One word as 4 hex digits (0000 for a code the unit lacks); reading item 45 clears STATUS1 bit 15.
        Private Function Read(u As Unit, i As Integer) As String
            If i < 0 Then Return "0000"
            If i = 45 Then u.Words(46) = u.Words(46) And &H7FFFS
            Return u.Words(i).ToString("X4")
        End Function
    End Class

    Module Program
        Sub Main(args As String())
            If args.Length < 3 Then
                Console.WriteLine("UnitSim <port, 0 = any> <path of DadrJIR.dat> new|old ...")
                Return
            End If
            Using line As New UnitLine(args(1), CInt(args(0)), args.Skip(2).Select(Function(a) a = "new").ToArray())
                Console.WriteLine("Units on 127.0.0.1:" & line.Port & " (the program's Port). Type ""unit item value"" to set a word" &
                                  " (items 1-39 as changed at the unit's keys), an empty line to end.")
                Do
                    Dim p = (If(Console.ReadLine(), "")).Split(" "c)
                    If p.Length < 3 Then Exit Do
                    If CInt(p(1)) >= 1 AndAlso CInt(p(1)) <= 39 Then
                        line.ChangeAtKeys(CInt(p(0)), CInt(p(1)), CShort(p(2)))
                    Else
                        line.SetWord(CInt(p(0)), CInt(p(1)), CShort(p(2)))
                    End If
                Loop
            End Using
        End Sub
    End Module

End Namespace
