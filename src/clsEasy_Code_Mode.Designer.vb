<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsEasy_Code_Mode
    Inherits UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.GroupBox_Command_Mode = New System.Windows.Forms.GroupBox
        Me.RadioButton_Mode_ContLine = New System.Windows.Forms.RadioButton
        Me.RadioButton_Mode_NormalCont = New System.Windows.Forms.RadioButton
        Me.RadioButton_Mode_Single = New System.Windows.Forms.RadioButton
        Me.GroupBox_Command_and_Parameter = New System.Windows.Forms.GroupBox
        Me.Help_Param5 = New System.Windows.Forms.Label
        Me.TextBox_Param5 = New System.Windows.Forms.TextBox
        Me.Help_Param4 = New System.Windows.Forms.Label
        Me.TextBox_Param4 = New System.Windows.Forms.TextBox
        Me.Help_Param3 = New System.Windows.Forms.Label
        Me.TextBox_Param3 = New System.Windows.Forms.TextBox
        Me.Help_Param2 = New System.Windows.Forms.Label
        Me.TextBox_Param2 = New System.Windows.Forms.TextBox
        Me.Help_Param1 = New System.Windows.Forms.Label
        Me.TextBox_Param1 = New System.Windows.Forms.TextBox
        Me.ComboBox_Command = New System.Windows.Forms.ComboBox
        Me.GroupBox_Device_Selection = New System.Windows.Forms.GroupBox
        Me.ComboBox_Device = New System.Windows.Forms.ComboBox
        Me.GroupBox_Command_Mode.SuspendLayout()
        Me.GroupBox_Command_and_Parameter.SuspendLayout()
        Me.GroupBox_Device_Selection.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Command_Mode
        '
        Me.GroupBox_Command_Mode.Controls.Add(Me.RadioButton_Mode_ContLine)
        Me.GroupBox_Command_Mode.Controls.Add(Me.RadioButton_Mode_NormalCont)
        Me.GroupBox_Command_Mode.Controls.Add(Me.RadioButton_Mode_Single)
        Me.GroupBox_Command_Mode.Location = New System.Drawing.Point(407, 109)
        Me.GroupBox_Command_Mode.Name = "GroupBox_Command_Mode"
        Me.GroupBox_Command_Mode.Size = New System.Drawing.Size(159, 235)
        Me.GroupBox_Command_Mode.TabIndex = 106
        Me.GroupBox_Command_Mode.TabStop = False
        Me.GroupBox_Command_Mode.Text = "Command Mode"
        '
        'RadioButton_Mode_ContLine
        '
        Me.RadioButton_Mode_ContLine.AutoSize = True
        Me.RadioButton_Mode_ContLine.Location = New System.Drawing.Point(26, 137)
        Me.RadioButton_Mode_ContLine.Name = "RadioButton_Mode_ContLine"
        Me.RadioButton_Mode_ContLine.Size = New System.Drawing.Size(101, 17)
        Me.RadioButton_Mode_ContLine.TabIndex = 2
        Me.RadioButton_Mode_ContLine.Text = "Continuous Line"
        Me.RadioButton_Mode_ContLine.UseVisualStyleBackColor = True
        '
        'RadioButton_Mode_NormalCont
        '
        Me.RadioButton_Mode_NormalCont.AutoSize = True
        Me.RadioButton_Mode_NormalCont.Location = New System.Drawing.Point(26, 114)
        Me.RadioButton_Mode_NormalCont.Name = "RadioButton_Mode_NormalCont"
        Me.RadioButton_Mode_NormalCont.Size = New System.Drawing.Size(114, 17)
        Me.RadioButton_Mode_NormalCont.TabIndex = 1
        Me.RadioButton_Mode_NormalCont.Text = "Continuous Normal"
        Me.RadioButton_Mode_NormalCont.UseVisualStyleBackColor = True
        '
        'RadioButton_Mode_Single
        '
        Me.RadioButton_Mode_Single.AutoSize = True
        Me.RadioButton_Mode_Single.Checked = True
        Me.RadioButton_Mode_Single.Location = New System.Drawing.Point(26, 91)
        Me.RadioButton_Mode_Single.Name = "RadioButton_Mode_Single"
        Me.RadioButton_Mode_Single.Size = New System.Drawing.Size(54, 17)
        Me.RadioButton_Mode_Single.TabIndex = 0
        Me.RadioButton_Mode_Single.TabStop = True
        Me.RadioButton_Mode_Single.Text = "Single"
        Me.RadioButton_Mode_Single.UseVisualStyleBackColor = True
        '
        'GroupBox_Command_and_Parameter
        '
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.Help_Param5)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.TextBox_Param5)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.Help_Param4)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.TextBox_Param4)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.Help_Param3)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.TextBox_Param3)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.Help_Param2)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.TextBox_Param2)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.Help_Param1)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.TextBox_Param1)
        Me.GroupBox_Command_and_Parameter.Controls.Add(Me.ComboBox_Command)
        Me.GroupBox_Command_and_Parameter.Location = New System.Drawing.Point(0, 109)
        Me.GroupBox_Command_and_Parameter.Name = "GroupBox_Command_and_Parameter"
        Me.GroupBox_Command_and_Parameter.Size = New System.Drawing.Size(384, 235)
        Me.GroupBox_Command_and_Parameter.TabIndex = 105
        Me.GroupBox_Command_and_Parameter.TabStop = False
        Me.GroupBox_Command_and_Parameter.Text = "Command and Parameter"
        '
        'Help_Param5
        '
        Me.Help_Param5.AutoSize = True
        Me.Help_Param5.Location = New System.Drawing.Point(211, 192)
        Me.Help_Param5.Name = "Help_Param5"
        Me.Help_Param5.Size = New System.Drawing.Size(45, 13)
        Me.Help_Param5.TabIndex = 97
        Me.Help_Param5.Text = "Label23"
        '
        'TextBox_Param5
        '
        Me.TextBox_Param5.Location = New System.Drawing.Point(58, 189)
        Me.TextBox_Param5.Name = "TextBox_Param5"
        Me.TextBox_Param5.Size = New System.Drawing.Size(147, 20)
        Me.TextBox_Param5.TabIndex = 96
        Me.TextBox_Param5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Help_Param4
        '
        Me.Help_Param4.AutoSize = True
        Me.Help_Param4.Location = New System.Drawing.Point(211, 166)
        Me.Help_Param4.Name = "Help_Param4"
        Me.Help_Param4.Size = New System.Drawing.Size(45, 13)
        Me.Help_Param4.TabIndex = 95
        Me.Help_Param4.Text = "Label23"
        '
        'TextBox_Param4
        '
        Me.TextBox_Param4.Location = New System.Drawing.Point(58, 163)
        Me.TextBox_Param4.Name = "TextBox_Param4"
        Me.TextBox_Param4.Size = New System.Drawing.Size(147, 20)
        Me.TextBox_Param4.TabIndex = 94
        Me.TextBox_Param4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Help_Param3
        '
        Me.Help_Param3.AutoSize = True
        Me.Help_Param3.Location = New System.Drawing.Point(211, 140)
        Me.Help_Param3.Name = "Help_Param3"
        Me.Help_Param3.Size = New System.Drawing.Size(45, 13)
        Me.Help_Param3.TabIndex = 93
        Me.Help_Param3.Text = "Label23"
        '
        'TextBox_Param3
        '
        Me.TextBox_Param3.Location = New System.Drawing.Point(58, 137)
        Me.TextBox_Param3.Name = "TextBox_Param3"
        Me.TextBox_Param3.Size = New System.Drawing.Size(147, 20)
        Me.TextBox_Param3.TabIndex = 92
        Me.TextBox_Param3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Help_Param2
        '
        Me.Help_Param2.AutoSize = True
        Me.Help_Param2.Location = New System.Drawing.Point(211, 114)
        Me.Help_Param2.Name = "Help_Param2"
        Me.Help_Param2.Size = New System.Drawing.Size(45, 13)
        Me.Help_Param2.TabIndex = 91
        Me.Help_Param2.Text = "Label23"
        '
        'TextBox_Param2
        '
        Me.TextBox_Param2.Location = New System.Drawing.Point(58, 111)
        Me.TextBox_Param2.Name = "TextBox_Param2"
        Me.TextBox_Param2.Size = New System.Drawing.Size(147, 20)
        Me.TextBox_Param2.TabIndex = 90
        Me.TextBox_Param2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Help_Param1
        '
        Me.Help_Param1.AutoSize = True
        Me.Help_Param1.Location = New System.Drawing.Point(211, 88)
        Me.Help_Param1.Name = "Help_Param1"
        Me.Help_Param1.Size = New System.Drawing.Size(45, 13)
        Me.Help_Param1.TabIndex = 89
        Me.Help_Param1.Text = "Label23"
        '
        'TextBox_Param1
        '
        Me.TextBox_Param1.Location = New System.Drawing.Point(58, 85)
        Me.TextBox_Param1.Name = "TextBox_Param1"
        Me.TextBox_Param1.Size = New System.Drawing.Size(147, 20)
        Me.TextBox_Param1.TabIndex = 88
        Me.TextBox_Param1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox_Command
        '
        Me.ComboBox_Command.FormattingEnabled = True
        Me.ComboBox_Command.Location = New System.Drawing.Point(58, 43)
        Me.ComboBox_Command.MaxDropDownItems = 20
        Me.ComboBox_Command.Name = "ComboBox_Command"
        Me.ComboBox_Command.Size = New System.Drawing.Size(249, 21)
        Me.ComboBox_Command.TabIndex = 87
        '
        'GroupBox_Device_Selection
        '
        Me.GroupBox_Device_Selection.Controls.Add(Me.ComboBox_Device)
        Me.GroupBox_Device_Selection.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox_Device_Selection.Name = "GroupBox_Device_Selection"
        Me.GroupBox_Device_Selection.Size = New System.Drawing.Size(384, 103)
        Me.GroupBox_Device_Selection.TabIndex = 104
        Me.GroupBox_Device_Selection.TabStop = False
        Me.GroupBox_Device_Selection.Text = "Device Selection"
        '
        'ComboBox_Device
        '
        Me.ComboBox_Device.FormattingEnabled = True
        Me.ComboBox_Device.Location = New System.Drawing.Point(58, 44)
        Me.ComboBox_Device.Name = "ComboBox_Device"
        Me.ComboBox_Device.Size = New System.Drawing.Size(249, 21)
        Me.ComboBox_Device.TabIndex = 99
        '
        'clsEasy_Code_Mode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox_Command_Mode)
        Me.Controls.Add(Me.GroupBox_Command_and_Parameter)
        Me.Controls.Add(Me.GroupBox_Device_Selection)
        Me.Name = "clsEasy_Code_Mode"
        Me.Size = New System.Drawing.Size(569, 348)
        Me.GroupBox_Command_Mode.ResumeLayout(False)
        Me.GroupBox_Command_Mode.PerformLayout()
        Me.GroupBox_Command_and_Parameter.ResumeLayout(False)
        Me.GroupBox_Command_and_Parameter.PerformLayout()
        Me.GroupBox_Device_Selection.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox_Command_Mode As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Mode_ContLine As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Mode_NormalCont As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Mode_Single As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_Command_and_Parameter As System.Windows.Forms.GroupBox
    Friend WithEvents Help_Param5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Param5 As System.Windows.Forms.TextBox
    Friend WithEvents Help_Param4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Param4 As System.Windows.Forms.TextBox
    Friend WithEvents Help_Param3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Param3 As System.Windows.Forms.TextBox
    Friend WithEvents Help_Param2 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Param2 As System.Windows.Forms.TextBox
    Friend WithEvents Help_Param1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Param1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox_Command As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Device_Selection As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_Device As System.Windows.Forms.ComboBox
End Class
