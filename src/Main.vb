' Runs a serial link to a board once is_port_checking_done and is_Port_Detected are set from
' outside the form: it opens the port, then every second sends a 15-byte settings frame and reads
' a 15-byte measurement reply. CreateFrame turns the Settings controls into encoded values and
' SendFrame writes them. GetFrame checks the reply and feeds the four readings into scrolling
' plots and status lamps. Both frame directions use CRC_buffer and CRC_Calculate for their two
' check bytes. Logging_Timer writes the last accepted readings to a text file at a chosen
' interval, and Config_Button writes the same encoded settings out as C source.
Imports System.IO
Imports System.IO.Ports
Public Class Main
    ''' <summary>
    ''' Public so they can be set from outside this form. Detection_Timer_Tick polls them.
    ''' </summary>
    Public is_port_checking_done As Boolean = False
    ''' <summary>
    ''' Port name that ConfigurePort opens; it must be set before detection is reported, because
    ''' Detection_Timer_Tick opens the port on its next tick.
    ''' </summary>
    Public Detected_Port As String
    Public is_Port_Detected As Boolean = False
    ''' <summary>
    ''' Off-screen plot images, one per trace. Their heights, 160 and 140, are the baselines the
    ''' Plot_ subs subtract from, so changing a size means changing the matching constants in that
    ''' Plot_ sub.
    ''' </summary>
    Dim bmPV As New System.Drawing.Bitmap(280, 160)
    Dim bmPI As New System.Drawing.Bitmap(280, 140)
    Dim bmBV As New System.Drawing.Bitmap(280, 160)
    Dim bmBI As New System.Drawing.Bitmap(280, 140)
    Dim File_Writer As StreamWriter
    ''' <summary>
    ''' Raw 16-bit readings from the last accepted reply. The Plot_ subs and Logging_Timer_Tick
    ''' scale them: voltages times 0.046, panel current over 18, battery current over 19.5. They
    ''' keep their old values while replies are rejected, so the log repeats the last good reading.
    ''' </summary>
    Dim Panel_Voltage As UInt16
    Dim Panel_Current As UInt16
    Dim Battery_Voltage As UInt16
    Dim Battery_Current As UInt16
    Dim Battery_Under_Voltage_Flag As Boolean = False 'If its true then battery is under voltage
    Dim Overload_Flag As Boolean = False
    ''' <summary>
    ''' Encoded setting codes as sent to the board, not the amps and volts shown. CreateFrame looks
    ''' them up from the combo box text, so "10" A becomes 210.
    ''' </summary>
    Dim Bat_Const_I As UInt16
    Dim Bat_Const_V As UInt16
    Dim Float_V As UInt16
    ''' <summary>
    ''' Holds the list index, not the amps: CreateFrame copies SelectedIndex, so "3" sends 0 and
    ''' "12" sends 3.
    ''' </summary>
    Dim Load_I_Limit As UInt16
    ''' <summary>
    ''' Either 15 or 240, chosen by the voltage radio buttons; sent as a single byte.
    ''' </summary>
    Dim System_Voltage As UInt16
    ''' <summary>
    ''' The low nibble is &amp;HF when the load is on and the high nibble is &amp;HF0 when charging
    ''' is on. CreateFrame rewrites each nibble on every call, so both on gives &amp;HFF and only
    ''' the load gives &amp;H0F.
    ''' </summary>
    Dim GUI_Commands As UInt16
    Dim is_LOAD_ON As Boolean = False
    Dim is_Battery_Charge As Boolean = False
    ''' <summary>
    ''' Set by ConfigurePort and cleared after three failed polls, so Detection_Timer_Tick reopens
    ''' the port only when it is not already configured.
    ''' </summary>
    Dim isPortConfigured As Boolean = False
    ''' <summary>
    ''' Both frame buffers hold 15 bytes (indices 0 to 14) and are reused on every poll.
    ''' </summary>
    Dim ReceivedFrame(14) As Byte
    Dim Frame_To_Send(14) As Byte
    ''' <summary>
    ''' 13-byte work area for CRC_Calculate. The calculation overwrites it, so callers load it fresh
    ''' from frame bytes 1 to 13 each time.
    ''' </summary>
    Dim CRC_buffer(12) As Byte
    ''' <summary>
    ''' Treats CRC_buffer as one 13-byte big-endian register, which the caller loads with frame
    ''' bytes 1 to 13. The two-byte result is left in CRC_buffer(0) and CRC_buffer(1).
    ''' </summary>
    Public Sub CRC_Calculate()
        Dim I, j As Int16
        Dim polynomial() As Byte = New Byte(1) {&H80, &H21} '0001000000100001'
        ' Each pass first folds the two-byte pattern into bytes 0 and 1 when the top bit of byte 0
        ' is set, then shifts all 104 bits left by one. 88 passes is 11 bytes' worth. The bits
        ' that started in bytes 11 and 12 (frame bytes 12 and 13, the check bytes) therefore end
        ' up in bytes 0 and 1, after every earlier bit has passed through the fold.
        For I = 0 To 87
            If (CRC_buffer(0) And &H80) = &H80 Then 'if MSb is '1
                CRC_buffer(0) = CRC_buffer(0) Xor polynomial(0)
                CRC_buffer(1) = CRC_buffer(1) Xor polynomial(1)
            End If
            ' Each byte shifts left, and a Byte shift simply drops the bit pushed out. It then
            ' takes the top bit of the next byte as its new low bit. Bytes go in rising index
            ' order, so byte j+1 is read before it is shifted. Byte 12 has no next byte, so a zero
            ' enters there.
            For j = 0 To 12 'shifting Frame_buffer to left by 1
                CRC_buffer(j) = CRC_buffer(j) << 1 'shifting 1 place to left
                If Not (j = 12) Then
                    If (CRC_buffer(j + 1) And &H80) = &H80 Then
                        CRC_buffer(j) = CRC_buffer(j) Or &H0001 'forming LSb
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' PortName cannot be changed while the port is open, hence the close first. Settings are 9600
    ''' baud, 8 data bits, no parity, one stop bit. Reads and writes give up after 3 s with a
    ''' TimeoutException, which Polling_Timer_Tick counts.
    ''' </summary>
    Public Sub ConfigurePort()
        If SerialPort1.IsOpen = True Then
            SerialPort1.Close()
        End If
        SerialPort1.PortName = Detected_Port
        SerialPort1.BaudRate = 9600
        SerialPort1.Parity = Parity.None
        SerialPort1.StopBits = StopBits.One
        SerialPort1.DataBits = 8
        SerialPort1.WriteTimeout = 3000
        SerialPort1.ReadTimeout = 3000
        SerialPort1.Open()
        isPortConfigured = True
    End Sub
    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Raises RadioButton_12v_CheckedChanged if the button was not already checked, which fills
        ' the two voltage lists and the scale labels for 12 V.
        RadioButton_12v.Checked = True
        Const_I_ComboBox.Items.Add(5)
        Const_I_ComboBox.Items.Add(10)
        Const_I_ComboBox.Items.Add(15)
        Const_I_ComboBox.Items.Add(20)
        ' Set before any poll so that CreateFrame's text lookup finds the 5 A entry (code 100) for
        ' the first frame.
        Const_I_ComboBox.Text = 5 'initial value
        Load_Limit_ComboBox.Items.Add(3)
        Load_Limit_ComboBox.Items.Add(6)
        Load_Limit_ComboBox.Items.Add(9)
        Load_Limit_ComboBox.Items.Add(12)
        ' CreateFrame reads this list by SelectedIndex, not Text. While no item is selected,
        ' Load_I_Limit keeps its last value, which is 0 at start.
        Load_Limit_ComboBox.Text = 9 'initial value
        Pan_V_PicBox.BackColor = Color.Black
        Pan_I_PicBox.BackColor = Color.Black
        Bat_V_PicBox.BackColor = Color.Black
        Bat_I_PicBox.BackColor = Color.Black

        ' Default folder for the log. Log_Button_Click appends a fixed file name to whatever this
        ' box holds when logging starts.
        File_Path_TextBox.Text = Application.StartupPath
        log_interval_ComboBox.Items.Add(1)
        log_interval_ComboBox.Items.Add(5)
        log_interval_ComboBox.Items.Add(10)
        log_interval_ComboBox.Items.Add(30)
        ' Log_Button_Click maps only the texts "1", "5", "10" and "30", to intervals of 1, 5, 10
        ' and 30 s.
        log_interval_ComboBox.Text = 1
        Logging_Timer.Enabled = False
        Comm_Status_Label.Text = "Hardware Not Connected"
        is_Port_Detected = False
        ' Starts the 500 ms detection blink. Detection_Timer_Tick hands over to Polling_Timer once
        ' detection is done.
        Detection_Timer.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads one 15-byte reply, in as many reads as it arrives in, and accepts it only if byte 0
    ''' is &amp;H2A, byte 14 is &amp;H23 and byte 1 is 1. A rejected frame is dropped quietly:
    ''' nothing is updated and it is not counted as a failure.
    ''' </summary>
    Private Sub GetFrame()
        Dim Is_Good_Frame As Boolean = True
        Dim Received As Integer = 0
        ' Read returns as soon as any bytes are there, so the loop keeps asking for the rest. Each
        ' call can wait up to ReadTimeout (3 s) and then throws TimeoutException, which leaves
        ' this sub and is counted by Polling_Timer_Tick.
        Do While Received < 15
            Received += SerialPort1.Read(ReceivedFrame, Received, 15 - Received)
        Loop
        ' UBound is 14, so bytes 1 to 13 go into CRC_buffer 0 to 12. The start and end markers
        ' stay outside the check, while the reply's own check bytes 12 and 13 are included.
        For i = 1 To UBound(ReceivedFrame) - 1
            CRC_buffer(i - 1) = ReceivedFrame(i)
        Next
        CRC_Calculate()
        ' With the check bytes included, the calculation must leave both result bytes at zero for
        ' the reply to pass.
        If Not (CRC_buffer(0) = 0 And CRC_buffer(1) = 0) Then
            Is_Good_Frame = False
        End If
        If Not ReceivedFrame(0) = &H2A Then
            Is_Good_Frame = False
        End If
        If Not ReceivedFrame(14) = &H23 Then
            Is_Good_Frame = False
        End If
        If Not ReceivedFrame(1) = 1 Then
            Is_Good_Frame = False
        End If
        If Is_Good_Frame Then
            ' Big-endian 16-bit values: bytes &H01 and &H2C give 1*256 + 44 = 300.
            Panel_Voltage = ReceivedFrame(2) * 256 + ReceivedFrame(3)
            Panel_Current = ReceivedFrame(4) * 256 + ReceivedFrame(5)
            Battery_Voltage = ReceivedFrame(6) * 256 + ReceivedFrame(7)
            Battery_Current = ReceivedFrame(8) * 256 + ReceivedFrame(9)
            ' Only exactly &HFF sets a flag; any other value clears it.
            If ReceivedFrame(10) = &HFF Then
                Overload_Flag = True
            Else
                Overload_Flag = False
            End If
            If ReceivedFrame(11) = &HFF Then
                Battery_Under_Voltage_Flag = True
            Else
                Battery_Under_Voltage_Flag = False
            End If
            ' Each accepted reply advances all four plots by one 2-pixel step and toggles the link
            ' lamp, so the lamp blinks only while good frames arrive.
            Plot_PV(Panel_Voltage)
            Plot_PI(Panel_Current)
            Plot_BV(Battery_Voltage)
            Plot_BI(Battery_Current)
            Communication_LED_Blink()
            Overload_LED_Update()
            Battery_Under_Voltage_LED_Update()
        End If
    End Sub
    Private Sub Overload_LED_Update()
        If Overload_Flag Then
            Overload_PicBox.Image = My.Resources.redImg
        Else
            Overload_PicBox.Image = My.Resources.greenImg
        End If
    End Sub

    Private Sub Battery_Under_Voltage_LED_Update()
        If Battery_Under_Voltage_Flag Then
            Bat_UV_PicBox.Image = My.Resources.redImg
        Else
            Bat_UV_PicBox.Image = My.Resources.greenImg
        End If
    End Sub
    ''' <summary>
    ''' Builds the outgoing frame from the Settings controls and stores the decoded codes in fields
    ''' that Config_Button_Click also reads. Byte 0 is the start &amp;H42 and byte 1 is 10. Bytes 2
    ''' to 9 are four big-endian 16-bit settings, byte 10 is the system voltage and byte 11 the
    ''' command bits. Bytes 12 and 13 hold the check value and byte 14 is the end marker &amp;H35.
    ''' </summary>
    Private Sub CreateFrame()
        ' Each code array runs parallel to its text array: the index of the matching text picks
        ' the code. The pairs must therefore keep the same length and order, 9 entries for 12 V
        ' and 13 for 24 V.
        Dim Bat_Const_Voltages As Array = {291, 293, 295, 297, 300, 302, 304, 306, 308} '12 V
        Dim Bat_V_for_Settings As Array = {"13.6", "13.7", "13.8", "13.9", "14.0", "14.1", "14.2", "14.3", "14.4"} '12 V
        Dim Bat_Const_Voltages_24 As Array = {592, 594, 596, 598, 600, 602, 604, 605, 609, 611, 613, 616, 618} '24 V
        Dim Bat_V_for_Settings_24 As Array = {"27.2", "27.3", "27.4", "27.5", "27.6", "27.7", "27.8", "27.9", "28.0", "28.1", "28.2", "28.3", "28.4"} '24 V
        Dim Bat_Const_Currents As Array = {100, 210, 300, 350} 'values sent in frame for each current setting
        Dim Bat_I_for_Settings As Array = {5, 10, 15, 20} 'current items shown in comboBox
        Dim index As Integer
        If (is_LOAD_ON = True) Then
            GUI_Commands = GUI_Commands Or &HF
        Else
            GUI_Commands = GUI_Commands And &HF0
        End If
        If Load_Limit_ComboBox.SelectedIndex >= 0 Then Load_I_Limit = Load_Limit_ComboBox.SelectedIndex
        If (is_Battery_Charge = True) Then
            GUI_Commands = GUI_Commands Or &HF0
        Else
            GUI_Commands = GUI_Commands And &HF
        End If
        ' If the text matches no entry, such as one still being typed, index ends one past the end
        ' and the value already set is kept; so is the limit while no list item is selected.
        For index = 0 To UBound(Bat_I_for_Settings)
            If Bat_I_for_Settings(index).ToString = Const_I_ComboBox.Text Then
                Exit For
            End If
        Next
        If index <= UBound(Bat_I_for_Settings) Then Bat_Const_I = Bat_Const_Currents(index)
        ' For example, 12 V with "14.2" selected finds index 6 and sends 304, bytes &H01 &H30; a
        ' float of "14.0" finds index 4 and sends 300.
        If (RadioButton_12v.Checked = True) Then
            System_Voltage = 15
            For index = 0 To UBound(Bat_V_for_Settings)
                If Bat_V_for_Settings(index).ToString = Const_V_ComboBox.Text Then
                    Exit For
                End If
            Next
            If index <= UBound(Bat_V_for_Settings) Then Bat_Const_V = Bat_Const_Voltages(index)
            For index = 0 To UBound(Bat_V_for_Settings)
                If Bat_V_for_Settings(index).ToString = Float_V_ComboBox.Text Then
                    Exit For
                End If
            Next
            If index <= UBound(Bat_V_for_Settings) Then Float_V = Bat_Const_Voltages(index)

        Else '24 V
            ' The 24 V texts are matched against their own tables in the same way.
            System_Voltage = 240
            For index = 0 To UBound(Bat_V_for_Settings_24)
                If Bat_V_for_Settings_24(index).ToString = Const_V_ComboBox.Text Then
                    Exit For
                End If
            Next
            If index <= UBound(Bat_V_for_Settings_24) Then Bat_Const_V = Bat_Const_Voltages_24(index)
            For index = 0 To UBound(Bat_V_for_Settings_24)
                If Bat_V_for_Settings_24(index).ToString = Float_V_ComboBox.Text Then
                    Exit For
                End If
            Next
            If index <= UBound(Bat_V_for_Settings_24) Then Float_V = Bat_Const_Voltages_24(index)
        End If
        Frame_To_Send(0) = &H42
        Frame_To_Send(1) = 10
        ' High byte first, matching how GetFrame reads replies; Bat_Const_I 210 gives &H00 then
        ' &HD2.
        Frame_To_Send(2) = ((Bat_Const_I >> 8) And &HFF)
        Frame_To_Send(3) = (Bat_Const_I And &HFF)
        Frame_To_Send(4) = ((Bat_Const_V >> 8) And &HFF)
        Frame_To_Send(5) = (Bat_Const_V And &HFF)
        Frame_To_Send(6) = ((Float_V >> 8) And &HFF)
        Frame_To_Send(7) = (Float_V And &HFF)
        Frame_To_Send(8) = ((Load_I_Limit >> 8) And &HFF)
        Frame_To_Send(9) = (Load_I_Limit And &HFF)
        ' Only the low byte is sent. Both possible system voltages, 15 and 240, fit, and
        ' GUI_Commands never exceeds &HFF.
        Frame_To_Send(10) = (System_Voltage And &HFF)
        Frame_To_Send(11) = (GUI_Commands And &HFF)
        ' The check bytes are zeroed before the copy below, so the calculation runs over zeros in
        ' their place; its result then replaces them.
        Frame_To_Send(12) = 0
        Frame_To_Send(13) = 0
        Frame_To_Send(14) = &H35
        For index = 1 To UBound(Frame_To_Send) - 1
            CRC_buffer(index - 1) = Frame_To_Send(index)
        Next
        CRC_Calculate()
        Frame_To_Send(12) = CRC_buffer(0)
        Frame_To_Send(13) = CRC_buffer(1)
    End Sub

    Private Sub SendFrame()
        ' Drops any unsent bytes left from an earlier write, so part of an old frame never goes
        ' out ahead of the new one.
        SerialPort1.DiscardOutBuffer()
        SerialPort1.Write(Frame_To_Send, 0, 15)
    End Sub

    ''' <summary>
    ''' Runs every 1000 ms once Detection_Timer hands over: send settings, wait, read the reply.
    ''' </summary>
    Private Sub Polling_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Polling_Timer.Tick
        ' Static, so it counts failures across ticks. A reply read without error clears it, so the
        ' third failure in a row stops polling.
        Static count As UInt16
        ' The charging lamp blinks once per tick while charging is enabled in the form, whether or
        ' not the board replies; otherwise it shows red.
        If is_Battery_Charge Then
            Charging_LED_Blink()
        Else
            ChargingPicBox.Image = My.Resources.redImg
        End If
        Try
            CreateFrame()
            SendFrame()
            ' Blocks the UI thread for 200 ms to give the board time to reply. Each read after it
            ' can block up to 3 s more.
            System.Threading.Thread.Sleep(200)
            GetFrame()
            ' Reached whenever GetFrame returns without throwing, including when it rejected the
            ' frame.
            count = 0
        Catch ex As TimeoutException
            count = count + 1
        Catch ex As IOException
            count = count + 1
        End Try
        ' The timer is stopped before the modal message box, so no further ticks run while the box
        ' is open.
        If count = 3 Then
            count = 0
            Polling_Timer.Stop()
            Comm_Status_Label.Text = "Failed"
            MsgBox("Connection Failed !" & vbCrLf & "Please check the connection and Retry ", MsgBoxStyle.OkCancel)
            COMSettings_Button.Enabled = True
            ' Clearing these sends Detection_Timer_Tick back to blinking until detection is reported
            ' again, and makes it reopen the port.
            is_port_checking_done = False
            is_Port_Detected = False
            isPortConfigured = False
            Detection_Timer.Start()

        End If
    End Sub

    ''' <summary>
    ''' CreateFrame reads the flag on the next poll, so a change reaches the board within one tick.
    ''' </summary>
    Private Sub LoadCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadCheckBox.CheckedChanged
        If LoadCheckBox.Checked Then
            is_LOAD_ON = True
        Else
            is_LOAD_ON = False
        End If
    End Sub

    ''' <summary>
    ''' Also drives the charging lamp in Polling_Timer_Tick as well as the command bits.
    ''' </summary>
    Private Sub ChargeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeCheckBox.CheckedChanged
        If ChargeCheckBox.Checked Then
            is_Battery_Charge = True
        Else
            is_Battery_Charge = False
        End If
    End Sub

    Private Sub RadioButton_12v_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_12v.CheckedChanged
        Dim Bat_V_for_Settings As Array = {"13.6", "13.7", "13.8", "13.9", "14.0", "14.1", "14.2", "14.3", "14.4"} '12 V
        ' Switching buttons raises both handlers; only the one whose button became checked does
        ' any work.
        If RadioButton_12v.Checked = True Then
            Const_V_ComboBox.Text = "14.2" 'Initial display
            Float_V_ComboBox.Text = "14.0"
            Const_V_ComboBox.Items.Clear()
            Float_V_ComboBox.Items.Clear()
            For index = 0 To Bat_V_for_Settings.Length - 1
                Const_V_ComboBox.Items.Add(Bat_V_for_Settings(index))
                Float_V_ComboBox.Items.Add(Bat_V_for_Settings(index))
            Next
            ' The scale labels match the pixel factors in Plot_PV and Plot_BV. At 12 V the panel
            ' plot uses 6.4 px per volt, so 25 V reaches 160 px, the top of the image. The battery
            ' plot uses 10.67, so 15 V is about 160 px.
            PV_Label1.Text = " 0"
            PV_Label2.Text = " 5"
            PV_Label3.Text = "10"
            PV_Label4.Text = "15"
            PV_Label5.Text = "20"
            PV_Label6.Text = "25"
            BV_Label1.Text = " 0"
            BV_Label2.Text = " 3"
            BV_Label3.Text = " 6"
            BV_Label4.Text = " 9"
            BV_Label5.Text = "12"
            BV_Label6.Text = "15"
        End If
    End Sub

    Private Sub RadioButton_24v_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_24v.CheckedChanged
        Dim Bat_V_for_Settings_24 As Array = {"27.2", "27.3", "27.4", "27.5", "27.6", "27.7", "27.8", "27.9", "28.0", "28.1", "28.2", "28.3", "28.4"} '24 V
        If RadioButton_24v.Checked = True Then
            ' The numeric literal becomes the text "27.2", the first 24 V entry (code 592), for
            ' both lists.
            Const_V_ComboBox.Text = 27.2 'Initial display
            Float_V_ComboBox.Text = 27.2
            Const_V_ComboBox.Items.Clear()
            Float_V_ComboBox.Items.Clear()
            For index = 0 To Bat_V_for_Settings_24.Length - 1
                Const_V_ComboBox.Items.Add(Bat_V_for_Settings_24(index))
                Float_V_ComboBox.Items.Add(Bat_V_for_Settings_24(index))
            Next
            ' At 24 V the panel plot uses 3.2 px per volt (50 V is 160 px) and the battery plot
            ' 6.4 (25 V is 160 px).
            PV_Label1.Text = " 0"
            PV_Label2.Text = "10"
            PV_Label3.Text = "20"
            PV_Label4.Text = "30"
            PV_Label5.Text = "40"
            PV_Label6.Text = "50"
            BV_Label1.Text = " 0"
            BV_Label2.Text = " 5"
            BV_Label3.Text = "10"
            BV_Label4.Text = "15"
            BV_Label5.Text = "20"
            BV_Label6.Text = "25"

        End If
    End Sub

    Private Sub File_Path_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles File_Path_Button.Click
        Using Browser As New FolderBrowserDialog
            If Browser.ShowDialog = Windows.Forms.DialogResult.OK Then
                File_Path_TextBox.Text = Browser.SelectedPath
            End If
        End Using
    End Sub

    Private Sub Log_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Log_Button.Click
        ' Static keeps the on/off state across clicks, so the same button starts and stops
        ' logging.
        Static is_Log_Start As Boolean = False
        If Not is_Log_Start Then
            is_Log_Start = True
            Log_Button.Text = "Stop Logging"
            Dim Log_Path As String = File_Path_TextBox.Text & "\MIDAFEN-00120 Log File"
            ' A StreamWriter built from a path replaces an existing file, so each start overwrites
            ' the previous log in that folder.
            File_Writer = New StreamWriter(Log_Path & ".txt")
            File_Writer.AutoFlush = True
            File_Writer.Write("Date :  " & DateValue(Now).ToShortDateString & _
                               vbTab & "Time :  " & TimeValue(Now).ToLongTimeString & vbNewLine)
            File_Writer.Write("Time" & vbTab & vbTab & "Panel_Voltage" & vbTab & "Panel_Current" & vbTab & _
                               "Battery_Voltage" & vbTab & "Battery_Current" & vbNewLine)
            ' Any other text leaves Interval at its previous value.
            If (log_interval_ComboBox.Text = "1") Then
                Logging_Timer.Interval = 1000
            ElseIf log_interval_ComboBox.Text = "5" Then
                Logging_Timer.Interval = 5000
            ElseIf log_interval_ComboBox.Text = "10" Then
                Logging_Timer.Interval = 10000
            ElseIf (log_interval_ComboBox.Text = "30") Then
                Logging_Timer.Interval = 30000
            End If
            Logging_Timer.Enabled = True
        Else
            Log_Button.Text = "Start Logging"
            is_Log_Start = False
            Logging_Timer.Enabled = False
            Logging_Timer.Stop()
            ' AutoFlush has put each line on the disk as it was written, so closing the window
            ' while logging loses none.
            File_Writer.Close()
        End If

    End Sub
    ''' <summary>
    ''' Alternates between two images on each call; called once per accepted reply.
    ''' </summary>
    Private Sub Communication_LED_Blink()
        Static is_on As Boolean = False
        If is_on Then
            Communication_PicBox.Image = My.Resources.lightgreenImg
            is_on = False
        Else
            Communication_PicBox.Image = My.Resources.greenImg
            is_on = True
        End If
    End Sub
    Private Sub Charging_LED_Blink()
        Static is_on As Boolean = False
        If is_on Then
            ChargingPicBox.Image = My.Resources.lightgreenImg
            is_on = False
        Else
            ChargingPicBox.Image = My.Resources.greenImg
            is_on = True
        End If
    End Sub
    ''' <summary>
    ''' Draws one 2-pixel segment of the panel-voltage trace per call. x moves right by 2 until it
    ''' reaches 260, which takes 130 calls, about 130 s at one poll per second. After that, each
    ''' call copies the old image 2 pixels left into a new bitmap and draws the new segment from x
    ''' 260 to 262.
    ''' </summary>
    Private Sub Plot_PV(ByVal ADC_Val As UInt16)
        Dim GUI_PV As UInt16
        Dim gr_Pan_V As Graphics = Graphics.FromImage(bmPV)
        Static x As UInt16 = 0
        Static is_refresh As Boolean = False
        ' pre_point starts at 0, so the first segment rises from the bottom edge.
        Static pre_point As UInt16 = 0
        ' For example, raw 300 gives 13.8 V. At 12 V that is 13.8 * 6.4 = 88.32, rounded to 88 px
        ' and drawn at y 160 - 88 = 72.
        Dim Voltage_value As Decimal = ADC_Val * 0.046 'scaled value
        If RadioButton_12v.Checked Then
            GUI_PV = Math.Round(Voltage_value * 6.4)
        ElseIf RadioButton_24v.Checked Then
            GUI_PV = Math.Round(Voltage_value * 3.2)
        End If

        ' Truncates to four characters rather than rounding: 13.846 shows as "13.8". Shorter
        ' texts are shown whole.
        If Voltage_value.ToString.Length > 4 Then
            PV_Label.Text = Voltage_value.ToString.Substring(0, 4)
        Else
            PV_Label.Text = Voltage_value.ToString
        End If
        If x = 260 Then
            is_refresh = True
        Else
            x = x + 2
        End If
        If is_refresh Then
            gr_Pan_V.Dispose()
            bmPV = New System.Drawing.Bitmap(280, 160)
            gr_Pan_V = Graphics.FromImage(bmPV)
            ' Offsetting by -2 drops the leftmost two columns and leaves the last two free for the
            ' new segment. The old image is disposed only after it has been copied.
            gr_Pan_V.DrawImageUnscaled(Pan_V_PicBox.Image, -2, 0)
            Pan_V_PicBox.Image.Dispose()
        End If
        ' Subtracting from 160 puts 0 at the bottom. The result is an Integer, so a value above
        ' the top gives a negative y, which the bitmap clips.
        gr_Pan_V.DrawLine(System.Drawing.Pens.Red, x, 160 - pre_point, x + 2, 160 - GUI_PV)
        pre_point = GUI_PV
        Pan_V_PicBox.Image = bmPV
        Pan_V_PicBox.Refresh()
        gr_Pan_V.Dispose()
    End Sub
    Private Sub Plot_PI(ByVal ADC_Val As UInt16)
        Dim Current_value As Decimal
        Dim GUI_PI As UInt16
        Dim gr_Pan_I As Graphics = Graphics.FromImage(bmPI)
        Static x As UInt16 = 0
        Static is_refresh As Boolean = False
        Static pre_point As UInt16 = 0
        ' For example, raw 90 gives 5 A and 35 px, drawn at y 105. Raw 300 gives 16.666..., which
        ' the label shows as "16.6".
        Current_value = ADC_Val / 18 'scaled value
        GUI_PI = Convert.ToUInt16(Current_value * 7)
        If Current_value.ToString.Length > 4 Then
            PI_Label.Text = Current_value.ToString.Substring(0, 4)
        Else
            PI_Label.Text = Current_value.ToString
        End If
        If x = 260 Then
            is_refresh = True
        Else
            x = x + 2
        End If
        If is_refresh Then
            gr_Pan_I.Dispose()
            bmPI = New System.Drawing.Bitmap(280, 140)
            gr_Pan_I = Graphics.FromImage(bmPI)
            gr_Pan_I.DrawImageUnscaled(Pan_I_PicBox.Image, -2, 0)
            Pan_I_PicBox.Image.Dispose()
        End If
        gr_Pan_I.DrawLine(System.Drawing.Pens.Red, x, 140 - pre_point, x + 2, 140 - GUI_PI)
        pre_point = GUI_PI
        Pan_I_PicBox.Image = bmPI
        Pan_I_PicBox.Refresh()
        gr_Pan_I.Dispose()
    End Sub
    Private Sub Plot_BV(ByVal ADC_Val As UInt16)
        Dim GUI_BV As UInt16
        Dim gr_Bat_V As Graphics = Graphics.FromImage(bmBV)
        Static x As UInt16 = 0
        Static is_refresh As Boolean = False
        Static pre_point As UInt16 = 0
        ' Same scaling as the panel voltage, but 12 V uses 10.67 px per volt: raw 300 gives 13.8
        ' V, 147 px, y 13.
        Dim Voltage_value As Decimal = ADC_Val * 0.046 'scaled value
        If RadioButton_12v.Checked Then
            GUI_BV = Math.Round(Voltage_value * 10.67)
        ElseIf RadioButton_24v.Checked Then
            GUI_BV = Math.Round(Voltage_value * 6.4)
        End If
        If Voltage_value.ToString.Length > 4 Then
            BV_Label.Text = Voltage_value.ToString.Substring(0, 4)
        Else
            BV_Label.Text = Voltage_value.ToString
        End If
        If x = 260 Then
            is_refresh = True
        Else
            x = x + 2
        End If
        If is_refresh Then
            gr_Bat_V.Dispose()
            bmBV = New System.Drawing.Bitmap(280, 160)
            gr_Bat_V = Graphics.FromImage(bmBV)
            gr_Bat_V.DrawImageUnscaled(Bat_V_PicBox.Image, -2, 0)
            Bat_V_PicBox.Image.Dispose()
        End If
        gr_Bat_V.DrawLine(System.Drawing.Pens.Red, x, 160 - pre_point, x + 2, 160 - GUI_BV)
        pre_point = GUI_BV
        Bat_V_PicBox.Image = bmBV
        Bat_V_PicBox.Refresh()
        gr_Bat_V.Dispose()
    End Sub
    Private Sub Plot_BI(ByVal ADC_Val As UInt16)
        Dim GUI_BI As UInt16
        Dim gr_Bat_I As Graphics = Graphics.FromImage(bmBI)
        Static x As UInt16 = 0
        Static is_refresh As Boolean = False
        Static pre_point As UInt16 = 0
        Dim Current_value As Decimal
        ' For example, raw 195 gives 10 A and 70 px, drawn at y 70 on the 140-pixel image.
        Current_value = ADC_Val / 19.5 'scaled value
        GUI_BI = Convert.ToUInt16(Current_value * 7)
        If Current_value.ToString.Length > 4 Then
            BI_Label.Text = Current_value.ToString.Substring(0, 4)
        Else
            BI_Label.Text = Current_value.ToString
        End If
        If x = 260 Then
            is_refresh = True
        Else
            x = x + 2
        End If
        If is_refresh Then
            gr_Bat_I.Dispose()
            bmBI = New System.Drawing.Bitmap(280, 140)
            gr_Bat_I = Graphics.FromImage(bmBI)
            gr_Bat_I.DrawImageUnscaled(Bat_I_PicBox.Image, -2, 0)
            Bat_I_PicBox.Image.Dispose()
        End If
        gr_Bat_I.DrawLine(System.Drawing.Pens.Red, x, 140 - pre_point, x + 2, 140 - GUI_BI)
        pre_point = GUI_BI
        Bat_I_PicBox.Image = bmBI
        Bat_I_PicBox.Refresh()
        gr_Bat_I.Dispose()
    End Sub

    Private Sub COMSettings_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles COMSettings_Button.Click
        ' COMSettings_Button is disabled while a port is connected and re-enabled after a failure.
        COM_Setting.Show()
    End Sub

    ''' <summary>
    ''' Writes Config.c as the Config_Template resource followed by an Init_GUI_Parameters function
    ''' built from the Settings tab's values, which CreateFrame computes first.
    ''' </summary>
    Private Sub Config_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Config_Button.Click
        Dim Config_Path As String = String.Empty
        Dim Const_Config_Text = My.Resources.Config_Template
        ' Called for its side effect of refreshing Bat_Const_I, Bat_Const_V, Float_V and
        ' Load_I_Limit from the controls. The file therefore gets the same codes the board is
        ' sent; 10 A writes CC_LIMIT = 210.
        CreateFrame()
        Dim Init_GUI_Parameters As String = "void Init_GUI_Parameters() " & vbNewLine & _
                               "{ " & vbNewLine & _
                               "   CC_LIMIT =  " & Bat_Const_I & ";" & vbNewLine & _
                               "   CC_TO_CV_LIMIT = " & Bat_Const_V & ";" & vbNewLine & _
                               "   FLOAT_VOLTAGE =  " & Float_V & ";" & vbNewLine & _
                               "   GUI_Battery_Charge_Current_State = 1; " & vbNewLine & _
                               "   Is_Cal_Load_Management =1;" & vbNewLine & _
                               "   Load_I_Limit = " & Load_I_Limit & ";" & vbNewLine & _
                               "} " & vbNewLine & _
                               " #endif"
        Dim Writer As StreamWriter
        Dim Option_Ok As MsgBoxResult
        Dim Is_prv_configfile_exist As Boolean = False
        ' Cancelling the folder dialog leaves without writing. A folder without Config.c ends the
        ' loop at once. An existing file with OK is deleted and ends the loop, and an existing
        ' file with Cancel asks for a folder again.
        Do
            Is_prv_configfile_exist = False
            Using Browser As New FolderBrowserDialog
                If Browser.ShowDialog = Windows.Forms.DialogResult.OK Then
                    Config_Path = Browser.SelectedPath
                Else
                    Exit Sub
                End If
            End Using
            Config_Path = Config_Path & "\Config"
            If File.Exists(Config_Path & ".c") Then
                Is_prv_configfile_exist = True
                Option_Ok = MsgBox("There is one file named Config in this folder" & vbNewLine & "Do you want to replace ?", MsgBoxStyle.OkCancel, "Warning !")
            End If
            If (Option_Ok = MsgBoxResult.Ok) And Is_prv_configfile_exist Then
                File.Delete(Config_Path & ".c")
                Exit Do
            End If
        Loop While (Option_Ok = MsgBoxResult.Cancel) And Is_prv_configfile_exist
        config_status_label.Visible = True
        ' AppendText creates the file, which the loop has ensured is absent, so the result holds
        ' only the template followed by the generated function ending in #endif.
        Writer = File.AppendText(Config_Path & ".c")
        Writer.Write(Const_Config_Text)
        Writer.Write(Init_GUI_Parameters)
        Writer.Close()
    End Sub

    ''' <summary>
    ''' Blinks red/green every 500 ms until is_port_checking_done. It then either opens the port
    ''' once and starts Polling_Timer, or reports failure; both branches stop Detection_Timer.
    ''' </summary>
    Private Sub Detection_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detection_Timer.Tick
        ' A separate blink state from the one in Communication_LED_Blink, although both set the
        ' same image.
        Static is_on As Boolean = False
        If is_port_checking_done Then
            If (is_Port_Detected) Then
                COMSettings_Button.Enabled = False
                Comm_Status_Label.Text = "Hardware Connected"
                ' Skips reopening when the port is still configured from an earlier detection.
                If Not isPortConfigured Then
                    ConfigurePort()
                End If
                Polling_Timer.Enabled = True
                Polling_Timer.Start()
                Detection_Timer.Stop()
                Communication_PicBox.Image = My.Resources.greenImg
            Else
                Comm_Status_Label.Text = "Failed"
                COMSettings_Button.Enabled = True
                Communication_PicBox.Image = My.Resources.redImg
                Detection_Timer.Stop()
                MsgBox("Connection Failed !" & vbCrLf & "Please check the connection and Retry ", MsgBoxStyle.OkCancel)
            End If
        Else
            If is_on Then
                Communication_PicBox.Image = My.Resources.redImg
                is_on = False
            Else
                Communication_PicBox.Image = My.Resources.greenImg
                is_on = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes the readings from the last accepted reply, not a fresh read, using the same factors
    ''' and four-character cut as the plot labels. The columns after the time are separated by two
    ''' tabs. Each flag adds a banner on every tick while it stays set.
    ''' </summary>
    Private Sub Logging_Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Logging_Timer.Tick
        Dim Read As String = String.Empty
        Dim voltage As Double
        If Overload_Flag Then
            File_Writer.Write(vbNewLine & "---------------------------------------------------------------------------" & vbNewLine & "Overload detected !" & vbNewLine)
        End If
        If Battery_Under_Voltage_Flag Then
            File_Writer.Write(vbNewLine & "---------------------------------------------------------------------------" & vbNewLine & "Battery Under Voltage detected !" & vbNewLine)
        End If
        Read = TimeValue(Now).ToLongTimeString & vbTab
        voltage = Panel_Voltage * 0.046
        If voltage.ToString.Length > 4 Then
            Read = Read & voltage.ToString.Substring(0, 4) & vbTab
        Else
            Read = Read & voltage.ToString & vbTab
        End If
        Dim PI_Val As Double
        PI_Val = Panel_Current / 18
        If PI_Val.ToString.Length > 4 Then
            Read = Read & vbTab & PI_Val.ToString.Substring(0, 4) & vbTab
        Else
            Read = Read & vbTab & PI_Val.ToString & vbTab
        End If
        Dim BV_Val As Double
        BV_Val = Battery_Voltage * 0.046
        If BV_Val.ToString.Length > 4 Then
            Read = Read & vbTab & BV_Val.ToString.Substring(0, 4) & vbTab
        Else
            Read = Read & vbTab & BV_Val.ToString & vbTab
        End If
        Dim BI_Val As Double
        BI_Val = Battery_Current / 19.5
        If BI_Val.ToString.Length > 4 Then
            Read = Read & vbTab & BI_Val.ToString.Substring(0, 4) & vbNewLine
        Else
            Read = Read & vbTab & BI_Val.ToString & vbNewLine
        End If
        File_Writer.Write(Read)
    End Sub

    Private Sub Load_Limit_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Load_Limit_ComboBox.SelectedIndexChanged
        ' Moves focus off the list once a choice is made, so later keys and wheel turns go to the
        ' tab control instead of changing the setting.
        TabControl1.Focus()
    End Sub

    Private Sub Const_I_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Const_I_ComboBox.SelectedIndexChanged
        TabControl1.Focus()
    End Sub

    Private Sub Const_V_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Const_V_ComboBox.SelectedIndexChanged
        TabControl1.Focus()
    End Sub

    Private Sub Float_V_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Float_V_ComboBox.SelectedIndexChanged
        TabControl1.Focus()
    End Sub

    Private Sub SupportText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupportText.Click
        ' Opens the address with the system's default handler for links.
        Process.Start("https://forum.example/support/applications/designs/")
    End Sub

    Private Sub ResourceText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResourceText.Click
        Process.Start("http://www.vendor.example/tool/MIDAFEN-00120")
    End Sub

    Private Sub SourceText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SourceText.Click
        ' Built from the current directory, which can differ from the Application.StartupPath used
        ' for the log folder. The quotes keep a path with spaces as one argument to Explorer.
        Dim Firmware_Folder As String = Environment.CurrentDirectory() & "\MIDAFEN-00120_Firmware"
        Process.Start("explorer.exe", """" & Firmware_Folder & """")

    End Sub
End Class
