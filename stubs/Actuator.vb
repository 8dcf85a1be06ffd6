' Stand-in for the linear actuator and its DC brushless motor controller, at the far end of
' the serial port stand-in (SerialPort.vb), compiled in off Windows only. It answers the
' form's commands from its own state, as the protocol in the README says: it checks each
' command up to 255 and sets error bits instead of acting on a bad one, keeps settings 0 to 8,
' moves and spins the position at a pace from the duty, and reports status on its own every
' talk-back interval outside configuration mode.
Imports System.IO.Ports

Public Class Actuator

    ' Counts moved in one 10 ms step for each unit of duty.
    Private Const Pace As Integer = 40

    Private Shared lineUnit As Actuator

    Private ReadOnly port As SerialPort
    Private ReadOnly ticker As Threading.Timer
    Private ReadOnly gate As New Object
    Private ReadOnly pending As New List(Of Byte)
    Private talkCount As Integer
    Private moving As Boolean
    Private spinning As Boolean
    Private reached As Boolean

    ' Pitch (1/1000 mm), talk back (10 ms), dead band, deceleration min duty, deceleration space,
    ' minimum, maximum, stroke (counts) and units (0 mm).
    Public ReadOnly Settings() As Integer = {4000, 10, 5, 20, 20000, 0, 692874, 692874, 0}
    Public ReadOnly Commands As New List(Of Byte())
    Public Property Position As Integer
    Public Property Target As Integer
    Public Property Speed As Integer
    Public Property Errors As Integer
    Public Property ConfigMode As Boolean

    ' The actuator behind the port opened last.
    Public Shared ReadOnly Property OnLine As Actuator
        Get
            Return lineUnit
        End Get
    End Property

    Private Sub New(ByVal linePort As SerialPort)
        port = linePort
        ticker = New Threading.Timer(AddressOf Tick, Nothing, 10, 10)
    End Sub

    Friend Shared Function Connect(ByVal linePort As SerialPort) As Actuator
        lineUnit = New Actuator(linePort)
        Return lineUnit
    End Function

    Friend Sub Disconnect()
        ticker.Dispose()
    End Sub

    Friend Sub Receive(ByVal bytes() As Byte)
        SyncLock gate
            For Each lineByte As Byte In bytes
                If lineByte = 255 Then
                    If pending.Count > 0 Then Execute(pending.ToArray())
                    pending.Clear()
                ElseIf lineByte >= 128 Then
                    If pending.Count > 0 Then Errors = Errors Or (1 << 3)
                    pending.Clear()
                    pending.Add(lineByte)
                ElseIf pending.Count >= 16 Then
                    Errors = Errors Or (1 << 2)
                    pending.Clear()
                ElseIf pending.Count > 0 Then
                    pending.Add(lineByte)
                End If
            Next
        End SyncLock
    End Sub

    Private Shared Function CommandLength(ByVal commandCode As Byte) As Integer
        Select Case commandCode
            Case 128
                Return 4
            Case 129
                Return 10
            Case 131, 132, 134, 135
                Return 3
            Case 144
                Return 9
        End Select
        Return 0
    End Function

    Private Shared Function CheckByte(ByVal frame() As Byte, ByVal count As Integer) As Byte
        Dim check As Byte = 0
        For index As Integer = 0 To count - 1
            check = check Xor frame(index)
        Next
        Return check And &H7F
    End Function

    Private Shared Function ReadGroups(ByVal command() As Byte, ByVal first As Integer) As Long
        Dim value As Long = 0
        For group As Integer = 4 To 0 Step -1
            value = value * 128 + command(first + group)
        Next
        Return value
    End Function

    Private Shared Sub PutGroups(ByVal frame() As Byte, ByVal first As Integer, ByVal value As Integer)
        For group As Integer = 0 To 4
            frame(first + group) = CByte((value >> (7 * group)) And &H7F)
        Next
    End Sub

    ' command holds everything before the 255 that ended it.
    Private Sub Execute(ByVal command() As Byte)
        Commands.Add(command)
        Dim length As Integer = CommandLength(command(0))
        If length = 0 Then
            Errors = Errors Or (1 << 1)
        ElseIf command.Length <> length Then
            Errors = Errors Or (1 << 9)
        ElseIf command(length - 1) <> CheckByte(command, length - 1) Then
            Errors = Errors Or (1 << 4)
        ElseIf command(0) = 144 Then
            ExecuteSetting(command)
            Return
        Else
            Select Case command(0)
                Case 128
                    Speed = If(command(2) = 1, 1, -1) * command(1) * Pace
                    spinning = Speed <> 0
                    moving = False
                    reached = False
                Case 129
                    Dim distance As Long = ReadGroups(command, 3)
                    If command(2) = 0 Then distance = -distance
                    If command(1) = 1 Then Target = CInt(distance) Else Target = CInt(Position + distance)
                    Target = Math.Min(Math.Max(Target, Settings(5)), Settings(6))
                    Speed = If(Target >= Position, 1, -1) * command(8) * Pace
                    moving = Speed <> 0
                    spinning = False
                    reached = False
                Case 131
                    StopMotor()
                Case 132
                    Errors = 0
                Case 134
                    ConfigMode = (command(1) = 1)
            End Select
        End If
        port.Deliver(StatusFrame())
    End Sub

    Private Sub ExecuteSetting(ByVal command() As Byte)
        Dim id As Integer = command(1)
        ConfigMode = True
        If id > 8 Then
            Errors = Errors Or (1 << 10)
            port.Deliver(StatusFrame())
            Return
        End If
        If command(2) = 1 Then
            Dim value As Long = ReadGroups(command, 3)
            Dim inBounds As Boolean
            Select Case id
                Case 1 To 3
                    inBounds = value <= 127
                Case 5
                    inBounds = value < Settings(6)
                Case 6
                    inBounds = value > Settings(5) AndAlso value <= Settings(7)
                Case 8
                    inBounds = value <= 1
                Case Else
                    inBounds = value <= Integer.MaxValue
            End Select
            If Not inBounds Then
                Errors = Errors Or (1 << 8)
                port.Deliver(StatusFrame())
                Return
            End If
            Settings(id) = CInt(value)
        End If
        Dim frame(16) As Byte
        frame(0) = 144
        frame(1) = CByte(id)
        PutGroups(frame, 4, Settings(id))
        frame(13) = CByte(Errors And &H7F)
        frame(14) = CByte((Errors >> 7) And &H7F)
        frame(15) = CheckByte(frame, 15)
        frame(16) = 255
        port.Deliver(frame)
    End Sub

    Private Sub StopMotor()
        Speed = 0
        moving = False
        spinning = False
    End Sub

    Private Function StatusFrame() As Byte()
        Dim frame(16) As Byte
        Dim magnitude As Integer = Math.Abs(Speed)
        frame(0) = 135
        frame(1) = If(Speed < 0, 0, 1)
        frame(2) = CByte(magnitude And &H7F)
        frame(3) = CByte((magnitude >> 7) And &H7F)
        frame(4) = If(Position < 0, 0, 1)
        PutGroups(frame, 5, Math.Abs(Position))
        ' 102 is 0 A and 82 is one amp; full duty draws 3 A.
        Dim current As Integer = 102 + 246 * magnitude \ (127 * Pace)
        frame(10) = CByte(current And &H7F)
        frame(11) = CByte(current >> 7)
        Dim flags As Integer = 1 << 2
        If moving Or spinning Then flags = flags Or 1
        If reached Then flags = flags Or (1 << 1)
        If Position <= Settings(5) Then flags = flags Or (1 << 5)
        If Position >= Settings(6) Then flags = flags Or (1 << 6)
        frame(12) = CByte(flags)
        frame(13) = CByte(Errors And &H7F)
        frame(14) = CByte((Errors >> 7) And &H7F)
        frame(15) = CheckByte(frame, 15)
        frame(16) = 255
        Return frame
    End Function

    ' Every 10 ms: one step of motion, then status when the talk-back interval is up.
    Private Sub Tick(ByVal state As Object)
        SyncLock gate
            If moving Then
                If Math.Abs(Target - Position) <= Math.Abs(Speed) Then
                    Position = Target
                    StopMotor()
                    reached = True
                Else
                    Position += Speed
                End If
            ElseIf spinning Then
                Position = Math.Min(Math.Max(Position + Speed, Settings(5)), Settings(6))
                If Position = Settings(5) Or Position = Settings(6) Then StopMotor()
            End If
            talkCount += 1
            If Not ConfigMode AndAlso Settings(1) > 0 AndAlso talkCount >= Settings(1) Then
                talkCount = 0
                port.Deliver(StatusFrame())
            End If
        End SyncLock
    End Sub

End Class
