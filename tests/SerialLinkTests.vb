Imports System.Drawing

''' <summary>
''' Connecting, polling and losing the board, with the test on the board's end of the line.
''' </summary>
Public Class SerialLinkTests
    Implements IDisposable

    Private ReadOnly Line As New SerialLine()
    Private ReadOnly Form As galdanor.Main = galdanor.My.MyProject.Forms.Main
    Private Shared ReadOnly Red As Integer = Color.Red.ToArgb(), Green As Integer = Color.Green.ToArgb()
    Private Shared ReadOnly LightGreen As Integer = Color.LightGreen.ToArgb()

    Public Sub New()
        Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Line.Dispose()
    End Sub

    Private Sub Connect()
        Report(Form, Line.Program_Port)
        Pump(Function() Form.Comm_Status_Label.Text = "Hardware Connected")
    End Sub

    ''' <summary>
    ''' Pumps until the program has sent the next frame and its tick has ended; returns the frame.
    ''' </summary>
    Private Function Poll() As Byte()
        Dim Target = Line.Frames.Count + 1
        Pump(Function() Line.Frames.Count >= Target)
        Return Line.Frames.Last()
    End Function

    Private Function Values() As String()
        Return {Form.PV_Label.Text, Form.PI_Label.Text, Form.BV_Label.Text, Form.BI_Label.Text}
    End Function

    ''' <summary>Charging, overload, under-voltage and communication LEDs.</summary>
    Private Function Leds() As Integer()
        Return {Form.ChargingPicBox, Form.Overload_PicBox, Form.Bat_UV_PicBox, Form.Communication_PicBox}.
            Select(Function(Box) CType(Box.Image, Bitmap).GetPixel(0, 0).ToArgb()).ToArray()
    End Function

    <Fact>
    Public Sub Connect_PollsWithDefaultSettingsAndShowsReply()
        Connect()
        Dim Frame = Poll()
        Assert.Equal("42-0A-00-64-01-30-01-2C-00-02-0F-00-D5-0E-35", BitConverter.ToString(Frame))
        Assert.Equal({"16.7", "0", "13.8", "0"}, Values())
        Assert.Equal({Red, Green, Green, Green}, Leds())
        Assert.Equal("Hardware Connected", Form.Comm_Status_Label.Text)
        Assert.False(Form.COMSettings_Button.Enabled)
        ' A reply that arrives in two parts, here for charging on, is read whole.
        Line.Split = 7
        Form.ChargeCheckBox.Checked = True
        Poll()
        Assert.Equal({"16.9", "5.11", "13.9", "5.12"}, Values())
    End Sub

    <Fact>
    Public Sub SettingsChanges_ShowInNextFrameAndReply()
        Connect()
        Form.RadioButton_24v.Checked = True
        Form.Const_I_ComboBox.Text = "10"
        Form.LoadCheckBox.Checked = True
        Form.ChargeCheckBox.Checked = True
        Assert.Equal("42-0A-00-D2-02-50-02-50-00-02-F0-FF", BitConverter.ToString(Poll(), 0, 12))
        Assert.Equal({"30.2", "10.7", "27.2", "10.7"}, Values())
        Assert.Equal({Green, Green, Green, Green}, Leds())
        ' Charging off with the load on its 3 A limit: the stand-in reports overload and
        ' under-voltage, and no current, which is shown as "0".
        Form.ChargeCheckBox.Checked = False
        Form.Load_Limit_ComboBox.SelectedIndex = 0
        Assert.Equal("F0-0F", BitConverter.ToString(Poll(), 10, 2))
        Assert.Equal({"30.2", "0", "27.2", "0"}, Values())
        Assert.Equal({Red, Red, Red, LightGreen}, Leds())
        ' Texts typed that match no list item keep the values last sent. Typing also clears the
        ' list selection.
        Dim Sent = BitConverter.ToString(Line.Frames.Last(), 2, 8)
        Form.Const_I_ComboBox.Text = "1"
        Form.Const_V_ComboBox.Text = "27"
        Form.Float_V_ComboBox.Text = "28.5"
        Form.Load_Limit_ComboBox.SelectedIndex = -1
        Form.Load_Limit_ComboBox.Text = "7"
        Assert.Equal(Sent, BitConverter.ToString(Poll(), 2, 8))
    End Sub

    <Fact>
    Public Sub Plots_ReleaseEachOldImageOnceScrolling()
        Connect()
        ' Polls faster; an interval shorter than a tick's 200 ms would keep DoEvents from returning.
        Form.Polling_Timer.Interval = 250
        Pump(Function() Line.Frames.Count >= 131, 90)
        Dim Old = {Form.Pan_V_PicBox, Form.Pan_I_PicBox, Form.Bat_V_PicBox, Form.Bat_I_PicBox}.Select(Function(Box) Box.Image).ToArray()
        Poll()
        ' A disposed image throws on Width.
        For Each Image In Old
            Assert.Throws(Of ArgumentException)(Function() Image.Width)
        Next
    End Sub

    ''' <summary>
    ''' A reply with other values (battery voltage 25.5) that is spoiled in one byte: byte 1 before
    ''' its CRC is computed, byte 12 (the CRC) or 14 (the end) after.
    ''' </summary>
    Private Shared Function Spoiled(ByVal Settings As Byte(), ByVal Index As Integer) As Byte()
        Dim Reply = Board.Answer(Settings)
        Reply(6) = 2
        If Index = 1 Then Reply(1) = 2
        Reply(12) = 0
        Reply(13) = 0
        Dim Sum = Board.Crc(Reply)
        Reply(12) = Sum(0)
        Reply(13) = Sum(1)
        If Index <> 1 Then Reply(Index) = Reply(Index) Xor &HFF
        Return Reply
    End Function

    <Theory>
    <InlineData(1)>
    <InlineData(12)>
    <InlineData(14)>
    Public Sub BadReply_ChangesNothing(ByVal Index As Integer)
        Connect()
        Poll()
        Line.Responder = Function(Settings) Spoiled(Settings, Index)
        Poll()
        Assert.Equal({"16.7", "0", "13.8", "0"}, Values())
        Assert.Equal("Hardware Connected", Form.Comm_Status_Label.Text)
    End Sub

    <Fact>
    Public Sub LosingBoard_FailsOnThirdMissedReplyInARow_ThenReconnects()
        ' Frames 1 to 5: no reply, a reply, then no replies.
        Line.Responder = Function(Settings) If(Line.Frames.Count = 1, Board.Answer(Settings), Nothing)
        Dim Answered = AnswerDialogs(Dismiss)
        Connect()
        Pump(Function() Form.Comm_Status_Label.Text = "Failed", 30)
        Assert.Equal(5, Line.Frames.Count)
        Assert.Equal(1, Answered())
        Assert.True(Form.COMSettings_Button.Enabled)
        Assert.True(Form.Detection_Timer.Enabled)
        Assert.False(Form.Polling_Timer.Enabled)
        Line.Responder = AddressOf Board.Answer
        Form.ChargeCheckBox.Checked = True
        Connect()
        Poll()
        Assert.Equal("13.9", Form.BV_Label.Text)
    End Sub

    <Fact>
    Public Sub EmptyPortName_Fails()
        Dim Answered = AnswerDialogs(Dismiss)
        Report(Form, "")
        Pump(Function() Form.Comm_Status_Label.Text = "Failed")
        Pump(Function() Answered() = 1)
        Assert.True(Form.COMSettings_Button.Enabled)
    End Sub
End Class
