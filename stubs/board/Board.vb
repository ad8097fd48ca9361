' Stand-in for the MIDAFEN-00120 charge controller board, which this machine lacks. It sits on the
' board's end of the serial line (one end of a socat pseudo-terminal pair, opened with
' stubs/ptyshim.so preloaded) and answers each settings frame from the front end at once, in one
' write, with a measurement frame whose values follow from the settings received. It prints each
' frame it gets and sends. Run: mono board.exe <port>
Imports System.IO.Ports

Public Module Board
    Sub Main(ByVal Args() As String)
        Dim Port As New SerialPort(Args(0), 9600, Parity.None, 8, StopBits.One)
        Port.Open()
        ' Frames queued while no board listened are stale.
        Port.DiscardInBuffer()
        Dim Frame(14) As Byte
        Do
            Dim Count As Integer = 0
            Do While Count < 15
                Dim Got As Integer = Port.Read(Frame, Count, 15 - Count)
                ' Nothing read: the line is closed.
                If Got = 0 Then Return
                Count += Got
            Loop
            Console.WriteLine("got  " & BitConverter.ToString(Frame))
            Dim Reply As Byte() = Answer(Frame)
            If Reply IsNot Nothing Then
                Port.Write(Reply, 0, 15)
                Console.WriteLine("sent " & BitConverter.ToString(Reply))
            End If
        Loop
    End Sub

    ''' <summary>
    ''' The measurement frame that answers a settings frame, or Nothing when the settings frame's
    ''' start, end or CRC is wrong.
    ''' </summary>
    Public Function Answer(ByVal Settings As Byte()) As Byte()
        Dim Check As Byte() = Crc(Settings)
        If Settings(0) <> &H42 OrElse Settings(14) <> &H35 OrElse Check(0) <> 0 OrElse Check(1) <> 0 Then
            Return Nothing
        End If
        Dim Charging As Boolean = (Settings(11) And &HF0) <> 0
        Dim Load_On As Boolean = (Settings(11) And &HF) <> 0
        Dim Battery_Voltage As Integer = If(Charging, Word(Settings, 4), Word(Settings, 6))
        Dim Battery_Current As Integer = If(Charging, Word(Settings, 2), 0)
        Dim Reply(14) As Byte
        Reply(0) = &H2A
        Reply(1) = 1
        Put(Reply, 2, Battery_Voltage + 65)
        ' The same amps on the front end's two scales: 18 counts per amp for the panel, 19.5 for
        ' the battery.
        Put(Reply, 4, CInt(Battery_Current * 18 / 19.5))
        Put(Reply, 6, Battery_Voltage)
        Put(Reply, 8, Battery_Current)
        ' The stand-in's load draws 4 A, so only the 3 A limit (index 0) is exceeded.
        Reply(10) = If(Load_On AndAlso Word(Settings, 8) = 0, &HFF, 0)
        Reply(11) = If(Load_On AndAlso Not Charging, &HFF, 0)
        Reply(14) = &H23
        Dim Sum As Byte() = Crc(Reply)
        Reply(12) = Sum(0)
        Reply(13) = Sum(1)
        Return Reply
    End Function

    ''' <summary>
    ''' The front end's CRC: frame bytes 1 to 13 taken as one big-endian register and divided bit
    ''' by bit over the 11 payload bytes. With zeros in bytes 12 and 13 it gives the CRC bytes;
    ''' with the CRC in place it gives zeros.
    ''' </summary>
    Public Function Crc(ByVal Frame As Byte()) As Byte()
        Dim Register(12) As Byte
        Array.Copy(Frame, 1, Register, 0, 13)
        For Bit = 1 To 88
            If (Register(0) And &H80) <> 0 Then
                Register(0) = Register(0) Xor &H80
                Register(1) = Register(1) Xor &H21
            End If
            For Index = 0 To 12
                Register(Index) = (Register(Index) << 1) Or If(Index < 12, Register(Index + 1) >> 7, 0)
            Next
        Next
        Return {Register(0), Register(1)}
    End Function

    Private Function Word(ByVal Frame As Byte(), ByVal Index As Integer) As Integer
        Return Frame(Index) * 256 + Frame(Index + 1)
    End Function

    Private Sub Put(ByVal Frame As Byte(), ByVal Index As Integer, ByVal Value As Integer)
        Frame(Index) = Value >> 8
        Frame(Index + 1) = Value And &HFF
    End Sub
End Module
