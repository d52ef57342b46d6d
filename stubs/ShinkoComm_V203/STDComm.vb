' SKELETON - to be replaced by the real stand-in.
Namespace ShinkoComm_V203
    Public Class STDComm
        Public Property Port As String
        Public Property BaudRate As String
        Public Property Parity As System.IO.Ports.Parity
        Public Property DataBit As String
        Public Property StopBit As System.IO.Ports.StopBits
        Public Property Sendwait As Integer
        Public Property TimeOut As Integer
        Public Property ComMsgCheck As Boolean
        Public Property EventsCheck As Boolean
        Public ReadOnly Property SelectProtocol As Integer
        Public Function PortOpen() As Boolean
            Return False
        End Function
        Public Sub PortClose()
        End Sub
        Public Sub RecvBufClear()
        End Sub
        Public Sub SendBufClear()
        End Sub
        Public Function RWcomm(adr As String, [sub] As String, cmd As String, item As String, data As String, retry As Short, datanum As String, bytenum As String) As String
            Return ""
        End Function
        Public Function GetNData(reply As String, n As Integer) As String
            Return ""
        End Function
    End Class
End Namespace
