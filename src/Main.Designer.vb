<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Polling_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Comm_Status_Label = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Charging_Label = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChargeCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LoadCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Load_Limit_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Float_V_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Const_V_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Const_I_ComboBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton_24v = New System.Windows.Forms.RadioButton()
        Me.RadioButton_12v = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.BV_Label6 = New System.Windows.Forms.Label()
        Me.PV_Label6 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BV_Label5 = New System.Windows.Forms.Label()
        Me.BV_Label4 = New System.Windows.Forms.Label()
        Me.BV_Label3 = New System.Windows.Forms.Label()
        Me.BV_Label2 = New System.Windows.Forms.Label()
        Me.BV_Label1 = New System.Windows.Forms.Label()
        Me.PV_Label2 = New System.Windows.Forms.Label()
        Me.PV_Label3 = New System.Windows.Forms.Label()
        Me.PV_Label4 = New System.Windows.Forms.Label()
        Me.PV_Label1 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PV_Label5 = New System.Windows.Forms.Label()
        Me.BI_Label = New System.Windows.Forms.Label()
        Me.PI_Label = New System.Windows.Forms.Label()
        Me.BV_Label = New System.Windows.Forms.Label()
        Me.PV_Label = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Pan_I_PicBox = New System.Windows.Forms.PictureBox()
        Me.Bat_I_PicBox = New System.Windows.Forms.PictureBox()
        Me.Bat_V_PicBox = New System.Windows.Forms.PictureBox()
        Me.Pan_V_PicBox = New System.Windows.Forms.PictureBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.config_status_label = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.log_interval_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Config_Button = New System.Windows.Forms.Button()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Log_Button = New System.Windows.Forms.Button()
        Me.File_Path_TextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.File_Path_Button = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.SupportText = New System.Windows.Forms.TextBox()
        Me.SourceText = New System.Windows.Forms.TextBox()
        Me.ResourceText = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.COMSettings_Button = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Communication_PicBox = New System.Windows.Forms.PictureBox()
        Me.Bat_UV_PicBox = New System.Windows.Forms.PictureBox()
        Me.Overload_PicBox = New System.Windows.Forms.PictureBox()
        Me.ChargingPicBox = New System.Windows.Forms.PictureBox()
        Me.Detection_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Logging_Timer = New System.Windows.Forms.Timer(Me.components)
        Me.Logo_PicBox = New System.Windows.Forms.PictureBox()
        Me.Title = New System.Windows.Forms.TextBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.Pan_I_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bat_I_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bat_V_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pan_V_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.Communication_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bat_UV_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Overload_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChargingPicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Logo_PicBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        '
        'Polling_Timer
        '
        Me.Polling_Timer.Interval = 1000
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(200, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(134, 16)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Overload/Short Circuit"
        '
        'Comm_Status_Label
        '
        Me.Comm_Status_Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comm_Status_Label.Location = New System.Drawing.Point(117, 609)
        Me.Comm_Status_Label.Name = "Comm_Status_Label"
        Me.Comm_Status_Label.Size = New System.Drawing.Size(402, 17)
        Me.Comm_Status_Label.TabIndex = 2
        Me.Comm_Status_Label.Text = "COM Status"
        Me.Comm_Status_Label.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(392, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(139, 16)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Battery Under Voltage "
        '
        'Charging_Label
        '
        Me.Charging_Label.AutoSize = True
        Me.Charging_Label.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Charging_Label.Location = New System.Drawing.Point(61, 8)
        Me.Charging_Label.Name = "Charging_Label"
        Me.Charging_Label.Size = New System.Drawing.Size(63, 16)
        Me.Charging_Label.TabIndex = 0
        Me.Charging_Label.Text = "Charging "
        Me.Charging_Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(711, 452)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.ChargeCheckBox)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.LoadCheckBox)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Load_Limit_ComboBox)
        Me.TabPage1.Controls.Add(Me.Float_V_ComboBox)
        Me.TabPage1.Controls.Add(Me.Const_V_ComboBox)
        Me.TabPage1.Controls.Add(Me.Const_I_ComboBox)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(703, 424)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Settings"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(34, 310)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(104, 18)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "Commands :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 18)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Boost Voltage ( V ) :"
        '
        'ChargeCheckBox
        '
        Me.ChargeCheckBox.AutoSize = True
        Me.ChargeCheckBox.Location = New System.Drawing.Point(39, 384)
        Me.ChargeCheckBox.Name = "ChargeCheckBox"
        Me.ChargeCheckBox.Size = New System.Drawing.Size(125, 22)
        Me.ChargeCheckBox.TabIndex = 6
        Me.ChargeCheckBox.Text = "Charge Battery"
        Me.ChargeCheckBox.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 215)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 18)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Float Voltage ( V ) :"
        '
        'LoadCheckBox
        '
        Me.LoadCheckBox.AutoSize = True
        Me.LoadCheckBox.Location = New System.Drawing.Point(39, 344)
        Me.LoadCheckBox.Name = "LoadCheckBox"
        Me.LoadCheckBox.Size = New System.Drawing.Size(131, 22)
        Me.LoadCheckBox.TabIndex = 5
        Me.LoadCheckBox.Text = "Load (ON/OFF)"
        Me.LoadCheckBox.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 260)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 18)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Load Current Limit ( A ) :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 18)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Constant Current ( A ) :"
        '
        'Load_Limit_ComboBox
        '
        Me.Load_Limit_ComboBox.FormattingEnabled = True
        Me.Load_Limit_ComboBox.Location = New System.Drawing.Point(211, 260)
        Me.Load_Limit_ComboBox.Name = "Load_Limit_ComboBox"
        Me.Load_Limit_ComboBox.Size = New System.Drawing.Size(64, 26)
        Me.Load_Limit_ComboBox.TabIndex = 5
        '
        'Float_V_ComboBox
        '
        Me.Float_V_ComboBox.FormattingEnabled = True
        Me.Float_V_ComboBox.Location = New System.Drawing.Point(211, 215)
        Me.Float_V_ComboBox.Name = "Float_V_ComboBox"
        Me.Float_V_ComboBox.Size = New System.Drawing.Size(64, 26)
        Me.Float_V_ComboBox.TabIndex = 4
        '
        'Const_V_ComboBox
        '
        Me.Const_V_ComboBox.FormattingEnabled = True
        Me.Const_V_ComboBox.Location = New System.Drawing.Point(211, 167)
        Me.Const_V_ComboBox.Name = "Const_V_ComboBox"
        Me.Const_V_ComboBox.Size = New System.Drawing.Size(64, 26)
        Me.Const_V_ComboBox.TabIndex = 3
        '
        'Const_I_ComboBox
        '
        Me.Const_I_ComboBox.FormattingEnabled = True
        Me.Const_I_ComboBox.Location = New System.Drawing.Point(211, 121)
        Me.Const_I_ComboBox.Name = "Const_I_ComboBox"
        Me.Const_I_ComboBox.Size = New System.Drawing.Size(64, 26)
        Me.Const_I_ComboBox.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton_24v)
        Me.GroupBox1.Controls.Add(Me.RadioButton_12v)
        Me.GroupBox1.Location = New System.Drawing.Point(34, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(136, 85)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System Voltage"
        '
        'RadioButton_24v
        '
        Me.RadioButton_24v.AutoSize = True
        Me.RadioButton_24v.Location = New System.Drawing.Point(20, 56)
        Me.RadioButton_24v.Name = "RadioButton_24v"
        Me.RadioButton_24v.Size = New System.Drawing.Size(55, 22)
        Me.RadioButton_24v.TabIndex = 1
        Me.RadioButton_24v.TabStop = True
        Me.RadioButton_24v.Text = "24 V"
        Me.RadioButton_24v.UseVisualStyleBackColor = True
        '
        'RadioButton_12v
        '
        Me.RadioButton_12v.AutoSize = True
        Me.RadioButton_12v.Location = New System.Drawing.Point(20, 26)
        Me.RadioButton_12v.Name = "RadioButton_12v"
        Me.RadioButton_12v.Size = New System.Drawing.Size(55, 22)
        Me.RadioButton_12v.TabIndex = 0
        Me.RadioButton_12v.TabStop = True
        Me.RadioButton_12v.Text = "12 V"
        Me.RadioButton_12v.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.upodated_PIC
        Me.PictureBox1.Location = New System.Drawing.Point(281, 41)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(416, 343)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.BV_Label6)
        Me.TabPage2.Controls.Add(Me.PV_Label6)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.BV_Label5)
        Me.TabPage2.Controls.Add(Me.BV_Label4)
        Me.TabPage2.Controls.Add(Me.BV_Label3)
        Me.TabPage2.Controls.Add(Me.BV_Label2)
        Me.TabPage2.Controls.Add(Me.BV_Label1)
        Me.TabPage2.Controls.Add(Me.PV_Label2)
        Me.TabPage2.Controls.Add(Me.PV_Label3)
        Me.TabPage2.Controls.Add(Me.PV_Label4)
        Me.TabPage2.Controls.Add(Me.PV_Label1)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.PV_Label5)
        Me.TabPage2.Controls.Add(Me.BI_Label)
        Me.TabPage2.Controls.Add(Me.PI_Label)
        Me.TabPage2.Controls.Add(Me.BV_Label)
        Me.TabPage2.Controls.Add(Me.PV_Label)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Pan_I_PicBox)
        Me.TabPage2.Controls.Add(Me.Bat_I_PicBox)
        Me.TabPage2.Controls.Add(Me.Bat_V_PicBox)
        Me.TabPage2.Controls.Add(Me.Pan_V_PicBox)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(703, 424)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Feedback"
        '
        'BV_Label6
        '
        Me.BV_Label6.AutoSize = True
        Me.BV_Label6.Location = New System.Drawing.Point(381, 63)
        Me.BV_Label6.Name = "BV_Label6"
        Me.BV_Label6.Size = New System.Drawing.Size(45, 15)
        Me.BV_Label6.TabIndex = 39
        Me.BV_Label6.Text = "Label9"
        '
        'PV_Label6
        '
        Me.PV_Label6.AutoSize = True
        Me.PV_Label6.Location = New System.Drawing.Point(38, 63)
        Me.PV_Label6.Name = "PV_Label6"
        Me.PV_Label6.Size = New System.Drawing.Size(45, 15)
        Me.PV_Label6.TabIndex = 38
        Me.PV_Label6.Text = "Label9"
        Me.PV_Label6.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(1, 333)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(47, 15)
        Me.Label27.TabIndex = 37
        Me.Label27.Text = "(Amps)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(347, 137)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(41, 15)
        Me.Label26.TabIndex = 36
        Me.Label26.Text = "(Volts)"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(344, 333)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(47, 15)
        Me.Label25.TabIndex = 35
        Me.Label25.Text = "(Amps)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 137)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "(Volts)"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(381, 397)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(17, 15)
        Me.Label24.TabIndex = 33
        Me.Label24.Text = " 0"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(381, 366)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(17, 15)
        Me.Label23.TabIndex = 32
        Me.Label23.Text = " 5"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(381, 333)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 15)
        Me.Label22.TabIndex = 31
        Me.Label22.Text = "10"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(381, 301)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 15)
        Me.Label16.TabIndex = 30
        Me.Label16.Text = "15"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(38, 270)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 15)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "20"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(38, 301)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 15)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "15"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(38, 333)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 15)
        Me.Label18.TabIndex = 27
        Me.Label18.Text = "10"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(38, 366)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 15)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = " 5"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(38, 397)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 15)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = " 0"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'BV_Label5
        '
        Me.BV_Label5.AutoSize = True
        Me.BV_Label5.Location = New System.Drawing.Point(381, 93)
        Me.BV_Label5.Name = "BV_Label5"
        Me.BV_Label5.Size = New System.Drawing.Size(45, 15)
        Me.BV_Label5.TabIndex = 24
        Me.BV_Label5.Text = "Label9"
        '
        'BV_Label4
        '
        Me.BV_Label4.AutoSize = True
        Me.BV_Label4.Location = New System.Drawing.Point(381, 123)
        Me.BV_Label4.Name = "BV_Label4"
        Me.BV_Label4.Size = New System.Drawing.Size(45, 15)
        Me.BV_Label4.TabIndex = 23
        Me.BV_Label4.Text = "Label9"
        '
        'BV_Label3
        '
        Me.BV_Label3.AutoSize = True
        Me.BV_Label3.Location = New System.Drawing.Point(381, 154)
        Me.BV_Label3.Name = "BV_Label3"
        Me.BV_Label3.Size = New System.Drawing.Size(45, 15)
        Me.BV_Label3.TabIndex = 22
        Me.BV_Label3.Text = "Label9"
        '
        'BV_Label2
        '
        Me.BV_Label2.AutoSize = True
        Me.BV_Label2.Location = New System.Drawing.Point(381, 182)
        Me.BV_Label2.Name = "BV_Label2"
        Me.BV_Label2.Size = New System.Drawing.Size(45, 15)
        Me.BV_Label2.TabIndex = 21
        Me.BV_Label2.Text = "Label9"
        '
        'BV_Label1
        '
        Me.BV_Label1.AutoSize = True
        Me.BV_Label1.Location = New System.Drawing.Point(381, 210)
        Me.BV_Label1.Name = "BV_Label1"
        Me.BV_Label1.Size = New System.Drawing.Size(45, 15)
        Me.BV_Label1.TabIndex = 20
        Me.BV_Label1.Text = "Label9"
        '
        'PV_Label2
        '
        Me.PV_Label2.AutoSize = True
        Me.PV_Label2.Location = New System.Drawing.Point(38, 182)
        Me.PV_Label2.Name = "PV_Label2"
        Me.PV_Label2.Size = New System.Drawing.Size(52, 15)
        Me.PV_Label2.TabIndex = 19
        Me.PV_Label2.Text = "Label22"
        Me.PV_Label2.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PV_Label3
        '
        Me.PV_Label3.AutoSize = True
        Me.PV_Label3.Location = New System.Drawing.Point(38, 154)
        Me.PV_Label3.Name = "PV_Label3"
        Me.PV_Label3.Size = New System.Drawing.Size(52, 15)
        Me.PV_Label3.TabIndex = 18
        Me.PV_Label3.Text = "Label21"
        Me.PV_Label3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PV_Label4
        '
        Me.PV_Label4.AutoSize = True
        Me.PV_Label4.Location = New System.Drawing.Point(38, 123)
        Me.PV_Label4.Name = "PV_Label4"
        Me.PV_Label4.Size = New System.Drawing.Size(52, 15)
        Me.PV_Label4.TabIndex = 17
        Me.PV_Label4.Text = "Label20"
        Me.PV_Label4.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'PV_Label1
        '
        Me.PV_Label1.AutoSize = True
        Me.PV_Label1.Location = New System.Drawing.Point(38, 210)
        Me.PV_Label1.Name = "PV_Label1"
        Me.PV_Label1.Size = New System.Drawing.Size(45, 15)
        Me.PV_Label1.TabIndex = 16
        Me.PV_Label1.Text = "Label7"
        Me.PV_Label1.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(381, 270)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 15)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "20"
        '
        'PV_Label5
        '
        Me.PV_Label5.AutoSize = True
        Me.PV_Label5.Location = New System.Drawing.Point(38, 93)
        Me.PV_Label5.Name = "PV_Label5"
        Me.PV_Label5.Size = New System.Drawing.Size(45, 15)
        Me.PV_Label5.TabIndex = 12
        Me.PV_Label5.Text = "Label9"
        Me.PV_Label5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'BI_Label
        '
        Me.BI_Label.AutoSize = True
        Me.BI_Label.Location = New System.Drawing.Point(584, 241)
        Me.BI_Label.Name = "BI_Label"
        Me.BI_Label.Size = New System.Drawing.Size(14, 15)
        Me.BI_Label.TabIndex = 11
        Me.BI_Label.Text = "0"
        '
        'PI_Label
        '
        Me.PI_Label.AutoSize = True
        Me.PI_Label.Location = New System.Drawing.Point(243, 241)
        Me.PI_Label.Name = "PI_Label"
        Me.PI_Label.Size = New System.Drawing.Size(14, 15)
        Me.PI_Label.TabIndex = 10
        Me.PI_Label.Text = "0"
        '
        'BV_Label
        '
        Me.BV_Label.AutoSize = True
        Me.BV_Label.Location = New System.Drawing.Point(584, 38)
        Me.BV_Label.Name = "BV_Label"
        Me.BV_Label.Size = New System.Drawing.Size(14, 15)
        Me.BV_Label.TabIndex = 9
        Me.BV_Label.Text = "0"
        '
        'PV_Label
        '
        Me.PV_Label.AutoSize = True
        Me.PV_Label.Location = New System.Drawing.Point(231, 38)
        Me.PV_Label.Name = "PV_Label"
        Me.PV_Label.Size = New System.Drawing.Size(14, 15)
        Me.PV_Label.TabIndex = 8
        Me.PV_Label.Text = "0"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(134, 241)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 15)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Panel Current :"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(466, 38)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Battery Voltage :"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(466, 241)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 15)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Battery Current :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(120, 38)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Panel Voltage :"
        '
        'Pan_I_PicBox
        '
        Me.Pan_I_PicBox.Location = New System.Drawing.Point(61, 270)
        Me.Pan_I_PicBox.Name = "Pan_I_PicBox"
        Me.Pan_I_PicBox.Size = New System.Drawing.Size(280, 140)
        Me.Pan_I_PicBox.TabIndex = 3
        Me.Pan_I_PicBox.TabStop = False
        '
        'Bat_I_PicBox
        '
        Me.Bat_I_PicBox.Location = New System.Drawing.Point(408, 270)
        Me.Bat_I_PicBox.Name = "Bat_I_PicBox"
        Me.Bat_I_PicBox.Size = New System.Drawing.Size(280, 140)
        Me.Bat_I_PicBox.TabIndex = 2
        Me.Bat_I_PicBox.TabStop = False
        '
        'Bat_V_PicBox
        '
        Me.Bat_V_PicBox.Location = New System.Drawing.Point(408, 63)
        Me.Bat_V_PicBox.Name = "Bat_V_PicBox"
        Me.Bat_V_PicBox.Size = New System.Drawing.Size(280, 160)
        Me.Bat_V_PicBox.TabIndex = 1
        Me.Bat_V_PicBox.TabStop = False
        '
        'Pan_V_PicBox
        '
        Me.Pan_V_PicBox.Location = New System.Drawing.Point(61, 63)
        Me.Pan_V_PicBox.Name = "Pan_V_PicBox"
        Me.Pan_V_PicBox.Size = New System.Drawing.Size(280, 160)
        Me.Pan_V_PicBox.TabIndex = 0
        Me.Pan_V_PicBox.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.config_status_label)
        Me.TabPage3.Controls.Add(Me.Label29)
        Me.TabPage3.Controls.Add(Me.log_interval_ComboBox)
        Me.TabPage3.Controls.Add(Me.Label28)
        Me.TabPage3.Controls.Add(Me.Config_Button)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Log_Button)
        Me.TabPage3.Controls.Add(Me.File_Path_TextBox)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.File_Path_Button)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(703, 424)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "File Management"
        '
        'config_status_label
        '
        Me.config_status_label.AutoSize = True
        Me.config_status_label.Location = New System.Drawing.Point(243, 401)
        Me.config_status_label.Name = "config_status_label"
        Me.config_status_label.Size = New System.Drawing.Size(127, 15)
        Me.config_status_label.TabIndex = 11
        Me.config_status_label.Text = "Config File Generated"
        Me.config_status_label.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(314, 120)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(63, 15)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "(seconds)"
        '
        'log_interval_ComboBox
        '
        Me.log_interval_ComboBox.FormattingEnabled = True
        Me.log_interval_ComboBox.Location = New System.Drawing.Point(246, 117)
        Me.log_interval_ComboBox.Name = "log_interval_ComboBox"
        Me.log_interval_ComboBox.Size = New System.Drawing.Size(49, 23)
        Me.log_interval_ComboBox.TabIndex = 9
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(90, 120)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(153, 15)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "Select the logging interval :"
        '
        'Config_Button
        '
        Me.Config_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Config_Button.Location = New System.Drawing.Point(221, 306)
        Me.Config_Button.Name = "Config_Button"
        Me.Config_Button.Size = New System.Drawing.Size(167, 64)
        Me.Config_Button.TabIndex = 7
        Me.Config_Button.Text = "Generate Config File"
        Me.Config_Button.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(25, 262)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(146, 17)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "Configuration File :"
        '
        'Log_Button
        '
        Me.Log_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Log_Button.Location = New System.Drawing.Point(221, 179)
        Me.Log_Button.Name = "Log_Button"
        Me.Log_Button.Size = New System.Drawing.Size(167, 56)
        Me.Log_Button.TabIndex = 4
        Me.Log_Button.Text = "Start Logging"
        Me.Log_Button.UseVisualStyleBackColor = True
        '
        'File_Path_TextBox
        '
        Me.File_Path_TextBox.Location = New System.Drawing.Point(168, 60)
        Me.File_Path_TextBox.Name = "File_Path_TextBox"
        Me.File_Path_TextBox.Size = New System.Drawing.Size(241, 21)
        Me.File_Path_TextBox.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(90, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 15)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "File path :"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(25, 18)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(76, 17)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Log File :"
        '
        'File_Path_Button
        '
        Me.File_Path_Button.Location = New System.Drawing.Point(449, 57)
        Me.File_Path_Button.Name = "File_Path_Button"
        Me.File_Path_Button.Size = New System.Drawing.Size(75, 23)
        Me.File_Path_Button.TabIndex = 0
        Me.File_Path_Button.Text = "Change "
        Me.File_Path_Button.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.SupportText)
        Me.TabPage4.Controls.Add(Me.SourceText)
        Me.TabPage4.Controls.Add(Me.ResourceText)
        Me.TabPage4.Controls.Add(Me.PictureBox2)
        Me.TabPage4.Controls.Add(Me.TextBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(703, 424)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "About"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'SupportText
        '
        Me.SupportText.AllowDrop = True
        Me.SupportText.BackColor = System.Drawing.Color.White
        Me.SupportText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SupportText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SupportText.Dock = System.Windows.Forms.DockStyle.Top
        Me.SupportText.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupportText.ForeColor = System.Drawing.Color.Blue
        Me.SupportText.Location = New System.Drawing.Point(3, 69)
        Me.SupportText.Name = "SupportText"
        Me.SupportText.Size = New System.Drawing.Size(697, 22)
        Me.SupportText.TabIndex = 11
        Me.SupportText.Text = "E2E Support Forum"
        '
        'SourceText
        '
        Me.SourceText.AllowDrop = True
        Me.SourceText.BackColor = System.Drawing.Color.White
        Me.SourceText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SourceText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SourceText.Dock = System.Windows.Forms.DockStyle.Top
        Me.SourceText.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SourceText.ForeColor = System.Drawing.Color.Blue
        Me.SourceText.Location = New System.Drawing.Point(3, 47)
        Me.SourceText.Name = "SourceText"
        Me.SourceText.Size = New System.Drawing.Size(697, 22)
        Me.SourceText.TabIndex = 10
        Me.SourceText.Text = "Open Firmware Source Directory"
        '
        'ResourceText
        '
        Me.ResourceText.AllowDrop = True
        Me.ResourceText.BackColor = System.Drawing.Color.White
        Me.ResourceText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ResourceText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ResourceText.Dock = System.Windows.Forms.DockStyle.Top
        Me.ResourceText.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResourceText.ForeColor = System.Drawing.Color.Blue
        Me.ResourceText.Location = New System.Drawing.Point(3, 25)
        Me.ResourceText.Name = "ResourceText"
        Me.ResourceText.Size = New System.Drawing.Size(697, 22)
        Me.ResourceText.TabIndex = 9
        Me.ResourceText.Text = "Open Design Resources"
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.PictureBox2.Image = My.Resources.TI_platform_bar_red
        Me.PictureBox2.Location = New System.Drawing.Point(-63, 351)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(760, 73)
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.AllowDrop = True
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(3, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(697, 22)
        Me.TextBox1.TabIndex = 7
        Me.TextBox1.Text = "Software Version 1.1"
        '
        'COMSettings_Button
        '
        Me.COMSettings_Button.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.COMSettings_Button.Location = New System.Drawing.Point(10, 606)
        Me.COMSettings_Button.Name = "COMSettings_Button"
        Me.COMSettings_Button.Size = New System.Drawing.Size(101, 23)
        Me.COMSettings_Button.TabIndex = 10
        Me.COMSettings_Button.Text = "COM Settings"
        Me.COMSettings_Button.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(35, 62)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label32)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Communication_PicBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Bat_UV_PicBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Overload_PicBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ChargingPicBox)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Charging_Label)
        Me.SplitContainer1.Size = New System.Drawing.Size(720, 538)
        Me.SplitContainer1.SplitterDistance = 458
        Me.SplitContainer1.TabIndex = 7
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(583, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(98, 16)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "Communication"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Communication_PicBox
        '
        Me.Communication_PicBox.Image = CType(resources.GetObject("Communication_PicBox.Image"), System.Drawing.Image)
        Me.Communication_PicBox.Location = New System.Drawing.Point(617, 28)
        Me.Communication_PicBox.Name = "Communication_PicBox"
        Me.Communication_PicBox.Size = New System.Drawing.Size(41, 33)
        Me.Communication_PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Communication_PicBox.TabIndex = 7
        Me.Communication_PicBox.TabStop = False
        '
        'Bat_UV_PicBox
        '
        Me.Bat_UV_PicBox.Image = CType(resources.GetObject("Bat_UV_PicBox.Image"), System.Drawing.Image)
        Me.Bat_UV_PicBox.Location = New System.Drawing.Point(445, 28)
        Me.Bat_UV_PicBox.Name = "Bat_UV_PicBox"
        Me.Bat_UV_PicBox.Size = New System.Drawing.Size(41, 33)
        Me.Bat_UV_PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bat_UV_PicBox.TabIndex = 6
        Me.Bat_UV_PicBox.TabStop = False
        '
        'Overload_PicBox
        '
        Me.Overload_PicBox.Image = CType(resources.GetObject("Overload_PicBox.Image"), System.Drawing.Image)
        Me.Overload_PicBox.Location = New System.Drawing.Point(252, 28)
        Me.Overload_PicBox.Name = "Overload_PicBox"
        Me.Overload_PicBox.Size = New System.Drawing.Size(41, 33)
        Me.Overload_PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Overload_PicBox.TabIndex = 5
        Me.Overload_PicBox.TabStop = False
        '
        'ChargingPicBox
        '
        Me.ChargingPicBox.BackColor = System.Drawing.Color.Transparent
        Me.ChargingPicBox.Image = CType(resources.GetObject("ChargingPicBox.Image"), System.Drawing.Image)
        Me.ChargingPicBox.Location = New System.Drawing.Point(75, 28)
        Me.ChargingPicBox.Name = "ChargingPicBox"
        Me.ChargingPicBox.Size = New System.Drawing.Size(41, 33)
        Me.ChargingPicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ChargingPicBox.TabIndex = 4
        Me.ChargingPicBox.TabStop = False
        '
        'Detection_Timer
        '
        Me.Detection_Timer.Interval = 500
        '
        'Logging_Timer
        '
        '
        'Logo_PicBox
        '
        Me.Logo_PicBox.BackColor = System.Drawing.Color.Transparent
        Me.Logo_PicBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Logo_PicBox.Image = My.Resources.Ti_hz_2c_pos_rgb_png_small
        Me.Logo_PicBox.Location = New System.Drawing.Point(604, 606)
        Me.Logo_PicBox.Name = "Logo_PicBox"
        Me.Logo_PicBox.Size = New System.Drawing.Size(193, 23)
        Me.Logo_PicBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Logo_PicBox.TabIndex = 8
        Me.Logo_PicBox.TabStop = False
        '
        'Title
        '
        Me.Title.AllowDrop = True
        Me.Title.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.Title.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Title.Dock = System.Windows.Forms.DockStyle.Top
        Me.Title.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Title.ForeColor = System.Drawing.Color.White
        Me.Title.Location = New System.Drawing.Point(0, 0)
        Me.Title.Name = "Title"
        Me.Title.Size = New System.Drawing.Size(798, 56)
        Me.Title.TabIndex = 11
        Me.Title.Text = "MIDAFEN-00120 GUI"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(170, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(798, 635)
        Me.Controls.Add(Me.Title)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.COMSettings_Button)
        Me.Controls.Add(Me.Comm_Status_Label)
        Me.Controls.Add(Me.Logo_PicBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.Text = "Contoso MIDAFEN-00120"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.Pan_I_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bat_I_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bat_V_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pan_V_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.Communication_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bat_UV_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Overload_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChargingPicBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Logo_PicBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents Polling_Timer As System.Windows.Forms.Timer
    Friend WithEvents Communication_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Bat_UV_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Overload_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents ChargingPicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Comm_Status_Label As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Charging_Label As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents COMSettings_Button As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ChargeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LoadCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Load_Limit_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Float_V_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Const_V_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Const_I_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_24v As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_12v As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PV_Label5 As System.Windows.Forms.Label
    Friend WithEvents BI_Label As System.Windows.Forms.Label
    Friend WithEvents PI_Label As System.Windows.Forms.Label
    Friend WithEvents BV_Label As System.Windows.Forms.Label
    Friend WithEvents PV_Label As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Pan_I_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Bat_I_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Bat_V_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Pan_V_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Log_Button As System.Windows.Forms.Button
    Friend WithEvents File_Path_TextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents File_Path_Button As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Config_Button As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Detection_Timer As System.Windows.Forms.Timer
    Friend WithEvents PV_Label2 As System.Windows.Forms.Label
    Friend WithEvents PV_Label3 As System.Windows.Forms.Label
    Friend WithEvents PV_Label4 As System.Windows.Forms.Label
    Friend WithEvents PV_Label1 As System.Windows.Forms.Label
    Friend WithEvents BV_Label5 As System.Windows.Forms.Label
    Friend WithEvents BV_Label4 As System.Windows.Forms.Label
    Friend WithEvents BV_Label3 As System.Windows.Forms.Label
    Friend WithEvents BV_Label2 As System.Windows.Forms.Label
    Friend WithEvents BV_Label1 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BV_Label6 As System.Windows.Forms.Label
    Friend WithEvents PV_Label6 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents log_interval_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Logging_Timer As System.Windows.Forms.Timer
    Friend WithEvents config_status_label As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Logo_PicBox As System.Windows.Forms.PictureBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents SupportText As System.Windows.Forms.TextBox
    Friend WithEvents SourceText As System.Windows.Forms.TextBox
    Friend WithEvents ResourceText As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Title As System.Windows.Forms.TextBox

End Class
