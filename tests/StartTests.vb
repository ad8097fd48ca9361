''' <summary>
''' The start and the Settings tab's system-voltage switch, through the program's own Main.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly Form As galdanor.Main = galdanor.My.MyProject.Forms.Main

    Public Sub New()
        Form.Show()
        ' Pending messages from showing the form are handled before any test asserts.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
    End Sub

    <Fact>
    Public Sub Load_ShowsDisconnectedDefaultsAndStartsDetectionBlink()
        Assert.Equal("Hardware Not Connected", Form.Comm_Status_Label.Text)
        Assert.Equal({"5", "10", "15", "20"}, Texts(Form.Const_I_ComboBox))
        Assert.Equal({"3", "6", "9", "12"}, Texts(Form.Load_Limit_ComboBox))
        Assert.Equal({"1", "5", "10", "30"}, Texts(Form.log_interval_ComboBox))
        ' Nine voltage items are the 12 V list, 13.6 to 14.4 in 0.1 steps.
        Assert.Equal(9, Form.Const_V_ComboBox.Items.Count)
        Assert.Equal({"5", "14.2", "14.0", "9", "1"}, {Form.Const_I_ComboBox.Text, Form.Const_V_ComboBox.Text,
                     Form.Float_V_ComboBox.Text, Form.Load_Limit_ComboBox.Text, Form.log_interval_ComboBox.Text})
        Assert.Equal(Application.StartupPath, Form.File_Path_TextBox.Text)
        Assert.True(Form.Detection_Timer.Enabled)
    End Sub

    <Fact>
    Public Sub SystemVoltageSwitch_FillsVoltageListsAndAxisLabels()
        Form.RadioButton_24v.Checked = True
        ' Thirteen items step by 0.1 from 27.2 to 28.4. The "0.0" format keeps a trailing zero, as
        ' in "28.0".
        Dim Volts24 = Enumerable.Range(0, 13).Select(Function(i) (27.2 + i / 10).ToString("0.0")).ToArray()
        Assert.Equal(Volts24, Texts(Form.Const_V_ComboBox))
        Assert.Equal(Volts24, Texts(Form.Float_V_ComboBox))
        ' Axis end labels are checked for the panel and battery voltage plots, with the padding
        ' space of " 0" included.
        Assert.Equal({" 0", "50", " 0", "25"}, {Form.PV_Label1.Text, Form.PV_Label6.Text, Form.BV_Label1.Text, Form.BV_Label6.Text})
        ' Switching back must replace the lists, not add to them, since whole arrays are compared.
        Form.RadioButton_12v.Checked = True
        Dim Volts12 = Enumerable.Range(0, 9).Select(Function(i) (13.6 + i / 10).ToString("0.0")).ToArray()
        Assert.Equal(Volts12, Texts(Form.Const_V_ComboBox))
        Assert.Equal(Volts12, Texts(Form.Float_V_ComboBox))
        Assert.Equal({" 0", "25", " 0", "15"}, {Form.PV_Label1.Text, Form.PV_Label6.Text, Form.BV_Label1.Text, Form.BV_Label6.Text})
    End Sub

    ''' <summary>
    ''' Items are turned into strings so whole lists can be compared with string arrays.
    ''' </summary>
    Private Shared Function Texts(ByVal Box As ComboBox) As String()
        Return Box.Items.Cast(Of Object)().Select(Function(o) o.ToString()).ToArray()
    End Function
End Class
