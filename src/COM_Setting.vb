Imports System.IO.Ports
''' <summary>
''' Asks for the board's serial port and reports it to Main, whose Detection_Timer_Tick connects or
''' shows the failure.
''' </summary>
Public Class COM_Setting
    Private Sub COM_Setting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Port_ComboBox.Items.AddRange(SerialPort.GetPortNames())
    End Sub

    ''' <summary>
    ''' Checks the named port by opening and closing it. An empty or unknown name counts as not
    ''' detected.
    ''' </summary>
    Private Sub Connect_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Connect_Button.Click
        Dim is_Opened As Boolean = False
        Try
            Using Port As New SerialPort(Port_ComboBox.Text)
                Port.Open()
                is_Opened = True
                Port.Close()
            End Using
        Catch ex As Exception
        End Try
        Main.Detected_Port = Port_ComboBox.Text
        Main.is_Port_Detected = is_Opened
        Main.is_port_checking_done = True
        ' Detection_Timer stops itself after reporting a failure, so it is started again for this
        ' report.
        Main.Detection_Timer.Start()
        Close()
    End Sub
End Class
