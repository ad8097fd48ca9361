<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class COM_Setting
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Port_Label = New System.Windows.Forms.Label()
        Me.Port_ComboBox = New System.Windows.Forms.ComboBox()
        Me.Connect_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Port_Label
        '
        Me.Port_Label.AutoSize = True
        Me.Port_Label.Location = New System.Drawing.Point(12, 15)
        Me.Port_Label.Name = "Port_Label"
        Me.Port_Label.Text = "COM Port"
        '
        'Port_ComboBox
        '
        Me.Port_ComboBox.Location = New System.Drawing.Point(80, 12)
        Me.Port_ComboBox.Name = "Port_ComboBox"
        Me.Port_ComboBox.Size = New System.Drawing.Size(160, 21)
        Me.Port_ComboBox.TabIndex = 0
        '
        'Connect_Button
        '
        Me.Connect_Button.Location = New System.Drawing.Point(80, 45)
        Me.Connect_Button.Name = "Connect_Button"
        Me.Connect_Button.Size = New System.Drawing.Size(160, 25)
        Me.Connect_Button.TabIndex = 1
        Me.Connect_Button.Text = "Connect"
        Me.Connect_Button.UseVisualStyleBackColor = True
        '
        'COM_Setting
        '
        Me.AcceptButton = Me.Connect_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 85)
        Me.Controls.Add(Me.Port_Label)
        Me.Controls.Add(Me.Port_ComboBox)
        Me.Controls.Add(Me.Connect_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "COM_Setting"
        Me.Text = "COM Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Port_Label As System.Windows.Forms.Label
    Friend WithEvents Port_ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Connect_Button As System.Windows.Forms.Button
End Class
