' Stand-in for System.IO.Ports.SerialPort, compiled in off Windows only: Mono's port never
' raises DataReceived and cannot open a pseudo-terminal, and there is no actuator here.
' It carries only the members the form calls. What is written goes to the actuator stand-in
' (Actuator.vb); its replies wait in a queue, and DataReceived is raised from one background
' thread while bytes wait, as the real port does.
Imports System.Collections.Concurrent
Imports WindowsApplication1

Namespace Global.System.IO.Ports

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs
    End Class

    Public Class SerialPort

        Private ReadOnly received As New ConcurrentQueue(Of Byte)
        Private portOpen As Boolean
        Private unit As Actuator

        Public Event DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)

        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property Handshake As Handshake = Handshake.None
        Public Property DataBits As Integer = 8
        Public Property Parity As Parity = Parity.None
        Public Property DiscardNull As Boolean
        Public Property RtsEnable As Boolean
        Public Property DtrEnable As Boolean

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return portOpen
            End Get
        End Property

        Public ReadOnly Property BytesToRead As Integer
            Get
                Return received.Count
            End Get
        End Property

        Public Sub Open()
            If portOpen Then Throw New InvalidOperationException("The port is already open.")
            If Not My.Computer.Ports.SerialPortNames.Contains(PortName) Then
                Throw New IOException("The port '" & PortName & "' does not exist.")
            End If
            portOpen = True
            unit = Actuator.Connect(Me)
            Dim eventThread As New Threading.Thread(AddressOf RaiseDataReceived)
            eventThread.IsBackground = True
            eventThread.Start(unit)
        End Sub

        Public Sub Close()
            If Not portOpen Then Return
            portOpen = False
            unit.Disconnect()
        End Sub

        Public Sub DiscardInBuffer()
            Dim discarded As Byte
            While received.TryDequeue(discarded)
            End While
        End Sub

        Public Sub DiscardOutBuffer()
            ' Written bytes reach the actuator at once, so nothing waits to go out.
        End Sub

        Public Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
            If Not portOpen Then Throw New InvalidOperationException("The port is closed.")
            Dim sent(count - 1) As Byte
            Array.Copy(buffer, offset, sent, 0, count)
            unit.Receive(sent)
        End Sub

        Public Function ReadByte() As Integer
            Dim value As Byte
            While Not received.TryDequeue(value)
                If Not portOpen Then Throw New InvalidOperationException("The port is closed.")
                Threading.Thread.Sleep(1)
            End While
            Return value
        End Function

        ' Called by the actuator with each frame it sends back.
        Friend Sub Deliver(ByVal frame() As Byte)
            For Each frameByte As Byte In frame
                received.Enqueue(frameByte)
            Next
        End Sub

        Private Sub RaiseDataReceived(ByVal connected As Object)
            While portOpen AndAlso unit Is connected
                If received.Count > 0 Then
                    RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs())
                Else
                    Threading.Thread.Sleep(2)
                End If
            End While
        End Sub

    End Class

End Namespace
