Imports System.IO.Ports
Imports System.Timers


Partial Public Class DCBL_Gui
    Inherits System.Windows.Forms.Form

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    '
    
    '
    ' this is slow, but it shows what is going on.
    ' A simple polling algorithm is used on both RX & TX with timerA.  
    ' A fast processor could do everything in the main loop. 
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

    Private WithEvents COMPort As New SerialPort

    'Required by the Windows Form Designer

    '''''''''''''''''''' the TX buffer for the Commands
    Dim CommandByte(7) As Byte

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    ' digital controller Command Strings
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    ' ALL commands INCLUDE  the X..X number of bytes and ALWAYS END with the FF ' 
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''        'Command Command Comman Comman Comman Comman Comman Comman End
    '                byte1   byte 2  byte 3  byte 4  byte 5  byte 6  byte 7   byte 8   byte 9
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''    '
    ' The byte0 array index is implied

    Dim CommSpin() As Byte = {&H80, 0, 0, 0, &HFF} 'xx rpm low irpm0 hi rpm hi ~irpm0

    ''' <summary>
    ''' Each template is the command byte, then zeroed payload slots to fill in, then the closing
    ''' FF. The templates differ only in how many slots they carry: Angle has nine, Config eight,
    ''' Stop, ClrError and StatusOnOff two.
    ''' </summary>
    Dim CommAngle() As Byte = {&H81, 0, 0, 0, 0, 0, 0, 0, 0, 0, &HFF} 'angle  htyp mtyp ltth lth  htl   mtl   ltl   ~lth comth ltth~ FF
    Dim CommStop() As Byte = {&H83, 0, 0, &HFF} ' 13 stop non vm      ~13
    Dim CommClrError() As Byte = {&H84, 0, 0, &HFF} '14 clr error
    Dim CommStatusOnOff() As Byte = {&H86, 0, 0, &HFF} '16 report status on/off
    Dim CommConfig() As Byte = {&H90, 0, 0, 0, 0, 0, 0, 0, 0, &HFF} '20 config      ~20
    ''' <summary>
    ''' Unlike the other templates, NOP carries a fixed 7 in its second payload byte rather than
    ''' zero.
    ''' </summary>
    Dim CommNOP() As Byte = {&H87, 0, 7, &HFF}
    ' NOP    reset  ~reset ~NOP

    '''''''''''''''''''' 8bytes, byte0 weight is 0
    '''''''''''''''''''  byte6 LSB
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''   
    ' The receive 1 byte at a time buffer and additional variables defined
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''    
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' 
    '''''''''''''''''''''Task control flags'''''''''''''''''''''''''''''''''''''''''''''''    
    Private IsReceiving As Boolean = False
    Private configMode As Boolean = False 'default off until user turns it on
    Private haveNewCommand As Boolean = False
    Private haveConfig As Boolean = False
    Dim commEstablished As Boolean = False
    Dim commError As Boolean = False
    Private silentTicks As Integer = 0
    Private countConfigMess As Integer = 0
    Private strStatus As String = ""
    Private statusChanged As Boolean = False
    Private configChanged As Boolean = False
    Private auto_index As Integer = 0
    Dim logFile As String = ""
    Dim isLogging As Boolean = False
    Dim logString As String = ""
    Dim logLineCounter As Integer = 0
    Dim units As String = "mm"
    Dim Pitch As Single = 4.0
    Dim motorSpeed As Single = 0.0
    Private Angle As Single = 0.0
    Private Current As Single = 0.0

    Private encoderOk As Byte = 0
    Private positionReached As Byte = 0
    Private brakeOn As Byte = 0
    Private L1 As Byte = 0
    Private L2 As Byte = 0
    Private WhipLash As Byte = 0
    Private statusByte As Byte = 0
    Private ErrorByte As Integer = 0

    ''' <summary>
    ''' These limits and settings start at -2, a value they hold until something assigns them.
    ''' </summary>
    Dim maxAngle As Single = -2
    Dim userMax As Integer = 692874
    Dim minAngle As Single = -2
    Dim userMin As Integer = 0
    Dim lowAngle As Integer = -2
    Dim lowAngleUnits As Single = -2.0
    Dim lowSpeed As Integer = -2
    Dim deadBand As Integer = -2
    Dim talkInterval As Integer = -2
    Dim stroke As Integer = 692874

    ''' <summary>
    ''' VB gives the upper bound here, so RXArray holds 17 bytes (0 to 16). RXCnt must stay within
    ''' that range while a reply is collected one byte at a time.
    ''' </summary>
    Private RXArray(16) As Byte
    Private RXCnt As Integer = 0

    ''' <summary>
    ''' InitializeComponent must run first, because the designer-created controls do not exist until
    ''' it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when the designer added no components, so it is checked before
        ' disposing.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
