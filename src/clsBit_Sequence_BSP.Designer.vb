<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsBit_Sequence_BSP
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Me.TabControl_Command_Fields = New System.Windows.Forms.TabControl
        Me.TabPage_Command_Field_1 = New System.Windows.Forms.TabPage
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox_Power_Burst_Timing = New System.Windows.Forms.GroupBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Textbox_Power_Burst_1_Timing = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Textbox_Power_Burst_2_Timing = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CheckBox_CMD1_Cmd1_Expansion = New System.Windows.Forms.CheckBox
        Me.CheckBox_CMD1_Data = New System.Windows.Forms.CheckBox
        Me.CheckBox_CMD1_Power_Burst_1 = New System.Windows.Forms.CheckBox
        Me.CheckBox_CMD1_Power_Burst_2 = New System.Windows.Forms.CheckBox
        Me.TabPage_Command_Field_2 = New System.Windows.Forms.TabPage
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox_Cmd_Field_2_DownlinkTiming = New System.Windows.Forms.ComboBox
        Me.CheckBox_CMD2_Cmd2_Expansion = New System.Windows.Forms.CheckBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.CheckBox_CMD2_Wireless_Sync = New System.Windows.Forms.CheckBox
        Me.TabPage_Command_Field_3 = New System.Windows.Forms.TabPage
        Me.Label32 = New System.Windows.Forms.Label
        Me.ComboBox_Cmd_Field_3_Special_TX_Mode = New System.Windows.Forms.ComboBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.CheckBox_CMD3_Send_t_on_First = New System.Windows.Forms.CheckBox
        Me.GroupBox_Data = New System.Windows.Forms.GroupBox
        Me.TextBox_Expected_RX_Bytes = New System.Windows.Forms.TextBox
        Me.TextBox_Data_Data = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBox_Data_TX_Bits = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_Data_DataLength = New System.Windows.Forms.TextBox
        Me.TabControl_Command_Fields.SuspendLayout()
        Me.TabPage_Command_Field_1.SuspendLayout()
        Me.GroupBox_Power_Burst_Timing.SuspendLayout()
        Me.TabPage_Command_Field_2.SuspendLayout()
        Me.TabPage_Command_Field_3.SuspendLayout()
        Me.GroupBox_Data.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl_Command_Fields
        '
        Me.TabControl_Command_Fields.Controls.Add(Me.TabPage_Command_Field_1)
        Me.TabControl_Command_Fields.Controls.Add(Me.TabPage_Command_Field_2)
        Me.TabControl_Command_Fields.Controls.Add(Me.TabPage_Command_Field_3)
        Me.TabControl_Command_Fields.Location = New System.Drawing.Point(2, 11)
        Me.TabControl_Command_Fields.Name = "TabControl_Command_Fields"
        Me.TabControl_Command_Fields.SelectedIndex = 0
        Me.TabControl_Command_Fields.Size = New System.Drawing.Size(569, 268)
        Me.TabControl_Command_Fields.TabIndex = 37
        '
        'TabPage_Command_Field_1
        '
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label31)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label27)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label10)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label23)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label17)
        Me.TabPage_Command_Field_1.Controls.Add(Me.GroupBox_Power_Burst_Timing)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label22)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label21)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label20)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label19)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label18)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label12)
        Me.TabPage_Command_Field_1.Controls.Add(Me.Label11)
        Me.TabPage_Command_Field_1.Controls.Add(Me.CheckBox_CMD1_Cmd1_Expansion)
        Me.TabPage_Command_Field_1.Controls.Add(Me.CheckBox_CMD1_Data)
        Me.TabPage_Command_Field_1.Controls.Add(Me.CheckBox_CMD1_Power_Burst_1)
        Me.TabPage_Command_Field_1.Controls.Add(Me.CheckBox_CMD1_Power_Burst_2)
        Me.TabPage_Command_Field_1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Command_Field_1.Name = "TabPage_Command_Field_1"
        Me.TabPage_Command_Field_1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Command_Field_1.Size = New System.Drawing.Size(561, 242)
        Me.TabPage_Command_Field_1.TabIndex = 0
        Me.TabPage_Command_Field_1.Text = "Cmd Field 1"
        Me.TabPage_Command_Field_1.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(101, 38)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(108, 13)
        Me.Label31.TabIndex = 88
        Me.Label31.Text = "reserved (always ""0"")"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(101, 61)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(108, 13)
        Me.Label27.TabIndex = 87
        Me.Label27.Text = "reserved (always ""0"")"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(47, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 13)
        Me.Label10.TabIndex = 86
        Me.Label10.Text = "Bit 1"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(102, 129)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(108, 13)
        Me.Label23.TabIndex = 85
        Me.Label23.Text = "reserved (always ""0"")"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(102, 83)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(108, 13)
        Me.Label17.TabIndex = 84
        Me.Label17.Text = "reserved (always ""0"")"
        '
        'GroupBox_Power_Burst_Timing
        '
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label56)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label39)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label37)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label9)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Textbox_Power_Burst_1_Timing)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label7)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Textbox_Power_Burst_2_Timing)
        Me.GroupBox_Power_Burst_Timing.Location = New System.Drawing.Point(319, 46)
        Me.GroupBox_Power_Burst_Timing.Name = "GroupBox_Power_Burst_Timing"
        Me.GroupBox_Power_Burst_Timing.Size = New System.Drawing.Size(164, 174)
        Me.GroupBox_Power_Burst_Timing.TabIndex = 45
        Me.GroupBox_Power_Burst_Timing.TabStop = False
        Me.GroupBox_Power_Burst_Timing.Text = "Power Burst Timings"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(30, 36)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label56.Size = New System.Drawing.Size(71, 13)
        Me.Label56.TabIndex = 44
        Me.Label56.Text = "Power Timing"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(27, 117)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(40, 13)
        Me.Label39.TabIndex = 39
        Me.Label39.Text = "Burst 2"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(27, 65)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(40, 13)
        Me.Label37.TabIndex = 37
        Me.Label37.Text = "Burst 1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(120, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(20, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "ms"
        '
        'Textbox_Power_Burst_1_Timing
        '
        Me.Textbox_Power_Burst_1_Timing.Location = New System.Drawing.Point(73, 62)
        Me.Textbox_Power_Burst_1_Timing.MaxLength = 5
        Me.Textbox_Power_Burst_1_Timing.Name = "Textbox_Power_Burst_1_Timing"
        Me.Textbox_Power_Burst_1_Timing.Size = New System.Drawing.Size(41, 20)
        Me.Textbox_Power_Burst_1_Timing.TabIndex = 20
        Me.Textbox_Power_Burst_1_Timing.Text = "50"
        Me.Textbox_Power_Burst_1_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(120, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "ms"
        '
        'Textbox_Power_Burst_2_Timing
        '
        Me.Textbox_Power_Burst_2_Timing.Location = New System.Drawing.Point(73, 114)
        Me.Textbox_Power_Burst_2_Timing.MaxLength = 5
        Me.Textbox_Power_Burst_2_Timing.Name = "Textbox_Power_Burst_2_Timing"
        Me.Textbox_Power_Burst_2_Timing.Size = New System.Drawing.Size(41, 20)
        Me.Textbox_Power_Burst_2_Timing.TabIndex = 25
        Me.Textbox_Power_Burst_2_Timing.Text = "20"
        Me.Textbox_Power_Burst_2_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label22.Location = New System.Drawing.Point(47, 198)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 13)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Bit 7"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label21.Location = New System.Drawing.Point(47, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "Bit 6"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label20.Location = New System.Drawing.Point(47, 152)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(33, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Bit 5"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label19.Location = New System.Drawing.Point(47, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 13)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Bit 4"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(47, 106)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(33, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Bit 3"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(47, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Bit 2"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(47, 38)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Bit 0"
        '
        'CheckBox_CMD1_Cmd1_Expansion
        '
        Me.CheckBox_CMD1_Cmd1_Expansion.AutoSize = True
        Me.CheckBox_CMD1_Cmd1_Expansion.Checked = True
        Me.CheckBox_CMD1_Cmd1_Expansion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CMD1_Cmd1_Expansion.Enabled = False
        Me.CheckBox_CMD1_Cmd1_Expansion.Location = New System.Drawing.Point(104, 197)
        Me.CheckBox_CMD1_Cmd1_Expansion.Name = "CheckBox_CMD1_Cmd1_Expansion"
        Me.CheckBox_CMD1_Cmd1_Expansion.Size = New System.Drawing.Size(176, 17)
        Me.CheckBox_CMD1_Cmd1_Expansion.TabIndex = 28
        Me.CheckBox_CMD1_Cmd1_Expansion.Text = "Cmd Expansion ( Cmd 2 follows)"
        Me.CheckBox_CMD1_Cmd1_Expansion.UseVisualStyleBackColor = True
        '
        'CheckBox_CMD1_Data
        '
        Me.CheckBox_CMD1_Data.AutoSize = True
        Me.CheckBox_CMD1_Data.Location = New System.Drawing.Point(104, 174)
        Me.CheckBox_CMD1_Data.Name = "CheckBox_CMD1_Data"
        Me.CheckBox_CMD1_Data.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox_CMD1_Data.TabIndex = 27
        Me.CheckBox_CMD1_Data.Text = "Data"
        Me.CheckBox_CMD1_Data.UseVisualStyleBackColor = True
        '
        'CheckBox_CMD1_Power_Burst_1
        '
        Me.CheckBox_CMD1_Power_Burst_1.AutoSize = True
        Me.CheckBox_CMD1_Power_Burst_1.Checked = True
        Me.CheckBox_CMD1_Power_Burst_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CMD1_Power_Burst_1.Location = New System.Drawing.Point(104, 105)
        Me.CheckBox_CMD1_Power_Burst_1.Name = "CheckBox_CMD1_Power_Burst_1"
        Me.CheckBox_CMD1_Power_Burst_1.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox_CMD1_Power_Burst_1.TabIndex = 18
        Me.CheckBox_CMD1_Power_Burst_1.Text = "Power Burst 1"
        Me.CheckBox_CMD1_Power_Burst_1.UseVisualStyleBackColor = True
        '
        'CheckBox_CMD1_Power_Burst_2
        '
        Me.CheckBox_CMD1_Power_Burst_2.AutoSize = True
        Me.CheckBox_CMD1_Power_Burst_2.Location = New System.Drawing.Point(104, 151)
        Me.CheckBox_CMD1_Power_Burst_2.Name = "CheckBox_CMD1_Power_Burst_2"
        Me.CheckBox_CMD1_Power_Burst_2.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox_CMD1_Power_Burst_2.TabIndex = 23
        Me.CheckBox_CMD1_Power_Burst_2.Text = "Power Burst 2"
        Me.CheckBox_CMD1_Power_Burst_2.UseVisualStyleBackColor = True
        '
        'TabPage_Command_Field_2
        '
        Me.TabPage_Command_Field_2.Controls.Add(Me.Label24)
        Me.TabPage_Command_Field_2.Controls.Add(Me.Label8)
        Me.TabPage_Command_Field_2.Controls.Add(Me.Label4)
        Me.TabPage_Command_Field_2.Controls.Add(Me.ComboBox_Cmd_Field_2_DownlinkTiming)
        Me.TabPage_Command_Field_2.Controls.Add(Me.CheckBox_CMD2_Cmd2_Expansion)
        Me.TabPage_Command_Field_2.Controls.Add(Me.Label35)
        Me.TabPage_Command_Field_2.Controls.Add(Me.Label3)
        Me.TabPage_Command_Field_2.Controls.Add(Me.Label30)
        Me.TabPage_Command_Field_2.Controls.Add(Me.Label28)
        Me.TabPage_Command_Field_2.Controls.Add(Me.Label29)
        Me.TabPage_Command_Field_2.Controls.Add(Me.CheckBox_CMD2_Wireless_Sync)
        Me.TabPage_Command_Field_2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Command_Field_2.Name = "TabPage_Command_Field_2"
        Me.TabPage_Command_Field_2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Command_Field_2.Size = New System.Drawing.Size(561, 242)
        Me.TabPage_Command_Field_2.TabIndex = 1
        Me.TabPage_Command_Field_2.Text = "Cmd Field 2"
        Me.TabPage_Command_Field_2.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(101, 83)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(108, 13)
        Me.Label24.TabIndex = 85
        Me.Label24.Text = "reserved (always ""0"")"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(101, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 13)
        Me.Label8.TabIndex = 84
        Me.Label8.Text = "reserved (always ""0"")"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(101, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Downlink Timing"
        '
        'ComboBox_Cmd_Field_2_DownlinkTiming
        '
        Me.ComboBox_Cmd_Field_2_DownlinkTiming.FormattingEnabled = True
        Me.ComboBox_Cmd_Field_2_DownlinkTiming.Location = New System.Drawing.Point(104, 137)
        Me.ComboBox_Cmd_Field_2_DownlinkTiming.Name = "ComboBox_Cmd_Field_2_DownlinkTiming"
        Me.ComboBox_Cmd_Field_2_DownlinkTiming.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Cmd_Field_2_DownlinkTiming.TabIndex = 61
        '
        'CheckBox_CMD2_Cmd2_Expansion
        '
        Me.CheckBox_CMD2_Cmd2_Expansion.AutoSize = True
        Me.CheckBox_CMD2_Cmd2_Expansion.Checked = True
        Me.CheckBox_CMD2_Cmd2_Expansion.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_CMD2_Cmd2_Expansion.Enabled = False
        Me.CheckBox_CMD2_Cmd2_Expansion.Location = New System.Drawing.Point(104, 197)
        Me.CheckBox_CMD2_Cmd2_Expansion.Name = "CheckBox_CMD2_Cmd2_Expansion"
        Me.CheckBox_CMD2_Cmd2_Expansion.Size = New System.Drawing.Size(176, 17)
        Me.CheckBox_CMD2_Cmd2_Expansion.TabIndex = 60
        Me.CheckBox_CMD2_Cmd2_Expansion.Text = "Cmd Expansion ( Cmd 3 follows)"
        Me.CheckBox_CMD2_Cmd2_Expansion.UseVisualStyleBackColor = True
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label35.Location = New System.Drawing.Point(47, 198)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(33, 13)
        Me.Label35.TabIndex = 59
        Me.Label35.Text = "Bit 7"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(48, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 58
        Me.Label3.Text = "Bit 3-6"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label30.Location = New System.Drawing.Point(47, 38)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(33, 13)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "Bit 0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label28.Location = New System.Drawing.Point(47, 83)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(33, 13)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "Bit 2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label29.Location = New System.Drawing.Point(47, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(33, 13)
        Me.Label29.TabIndex = 36
        Me.Label29.Text = "Bit 1"
        '
        'CheckBox_CMD2_Wireless_Sync
        '
        Me.CheckBox_CMD2_Wireless_Sync.AutoSize = True
        Me.CheckBox_CMD2_Wireless_Sync.Location = New System.Drawing.Point(104, 59)
        Me.CheckBox_CMD2_Wireless_Sync.Name = "CheckBox_CMD2_Wireless_Sync"
        Me.CheckBox_CMD2_Wireless_Sync.Size = New System.Drawing.Size(96, 17)
        Me.CheckBox_CMD2_Wireless_Sync.TabIndex = 18
        Me.CheckBox_CMD2_Wireless_Sync.Text = "Wireless_Sync"
        Me.CheckBox_CMD2_Wireless_Sync.UseVisualStyleBackColor = True
        '
        'TabPage_Command_Field_3
        '
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label32)
        Me.TabPage_Command_Field_3.Controls.Add(Me.ComboBox_Cmd_Field_3_Special_TX_Mode)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label26)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label25)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label36)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label86)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label87)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label88)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label89)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label90)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label92)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label95)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label96)
        Me.TabPage_Command_Field_3.Controls.Add(Me.Label97)
        Me.TabPage_Command_Field_3.Controls.Add(Me.CheckBox_CMD3_Send_t_on_First)
        Me.TabPage_Command_Field_3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Command_Field_3.Name = "TabPage_Command_Field_3"
        Me.TabPage_Command_Field_3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Command_Field_3.Size = New System.Drawing.Size(561, 242)
        Me.TabPage_Command_Field_3.TabIndex = 2
        Me.TabPage_Command_Field_3.Text = "Cmd Field 3"
        Me.TabPage_Command_Field_3.UseVisualStyleBackColor = True
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(95, 34)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 13)
        Me.Label32.TabIndex = 92
        Me.Label32.Text = "Special TX Mode"
        '
        'ComboBox_Cmd_Field_3_Special_TX_Mode
        '
        Me.ComboBox_Cmd_Field_3_Special_TX_Mode.FormattingEnabled = True
        Me.ComboBox_Cmd_Field_3_Special_TX_Mode.Location = New System.Drawing.Point(98, 50)
        Me.ComboBox_Cmd_Field_3_Special_TX_Mode.Name = "ComboBox_Cmd_Field_3_Special_TX_Mode"
        Me.ComboBox_Cmd_Field_3_Special_TX_Mode.Size = New System.Drawing.Size(176, 21)
        Me.ComboBox_Cmd_Field_3_Special_TX_Mode.TabIndex = 91
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(104, 106)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(108, 13)
        Me.Label26.TabIndex = 89
        Me.Label26.Text = "reserved (always ""0"")"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(101, 176)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 13)
        Me.Label25.TabIndex = 88
        Me.Label25.Text = "reserved (always ""0"")"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(101, 198)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(108, 13)
        Me.Label36.TabIndex = 87
        Me.Label36.Text = "reserved (always ""0"")"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label86.Location = New System.Drawing.Point(47, 198)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(33, 13)
        Me.Label86.TabIndex = 86
        Me.Label86.Text = "Bit 7"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(101, 152)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(108, 13)
        Me.Label87.TabIndex = 85
        Me.Label87.Text = "reserved (always ""0"")"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label88.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label88.Location = New System.Drawing.Point(47, 152)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(33, 13)
        Me.Label88.TabIndex = 84
        Me.Label88.Text = "Bit 5"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(101, 129)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(108, 13)
        Me.Label89.TabIndex = 83
        Me.Label89.Text = "reserved (always ""0"")"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label90.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label90.Location = New System.Drawing.Point(47, 129)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(33, 13)
        Me.Label90.TabIndex = 82
        Me.Label90.Text = "Bit 4"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label92.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label92.Location = New System.Drawing.Point(47, 106)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(33, 13)
        Me.Label92.TabIndex = 81
        Me.Label92.Text = "Bit 3"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label95.Location = New System.Drawing.Point(47, 176)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(33, 13)
        Me.Label95.TabIndex = 79
        Me.Label95.Text = "Bit 6"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label96.Location = New System.Drawing.Point(47, 83)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(33, 13)
        Me.Label96.TabIndex = 78
        Me.Label96.Text = "Bit 2"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label97.Location = New System.Drawing.Point(48, 53)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(44, 13)
        Me.Label97.TabIndex = 77
        Me.Label97.Text = "Bit 1,0"
        '
        'CheckBox_CMD3_Send_t_on_First
        '
        Me.CheckBox_CMD3_Send_t_on_First.AutoSize = True
        Me.CheckBox_CMD3_Send_t_on_First.Location = New System.Drawing.Point(104, 82)
        Me.CheckBox_CMD3_Send_t_on_First.Name = "CheckBox_CMD3_Send_t_on_First"
        Me.CheckBox_CMD3_Send_t_on_First.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox_CMD3_Send_t_on_First.TabIndex = 75
        Me.CheckBox_CMD3_Send_t_on_First.Text = "Send t_on first"
        Me.CheckBox_CMD3_Send_t_on_First.UseVisualStyleBackColor = True
        '
        'GroupBox_Data
        '
        Me.GroupBox_Data.Controls.Add(Me.TextBox_Expected_RX_Bytes)
        Me.GroupBox_Data.Controls.Add(Me.TextBox_Data_Data)
        Me.GroupBox_Data.Controls.Add(Me.Label16)
        Me.GroupBox_Data.Controls.Add(Me.Label15)
        Me.GroupBox_Data.Controls.Add(Me.Label14)
        Me.GroupBox_Data.Controls.Add(Me.Label13)
        Me.GroupBox_Data.Controls.Add(Me.Label6)
        Me.GroupBox_Data.Controls.Add(Me.Label5)
        Me.GroupBox_Data.Controls.Add(Me.TextBox_Data_TX_Bits)
        Me.GroupBox_Data.Controls.Add(Me.Label2)
        Me.GroupBox_Data.Controls.Add(Me.Label1)
        Me.GroupBox_Data.Controls.Add(Me.TextBox_Data_DataLength)
        Me.GroupBox_Data.Location = New System.Drawing.Point(6, 288)
        Me.GroupBox_Data.Name = "GroupBox_Data"
        Me.GroupBox_Data.Size = New System.Drawing.Size(560, 100)
        Me.GroupBox_Data.TabIndex = 38
        Me.GroupBox_Data.TabStop = False
        Me.GroupBox_Data.Text = " "
        '
        'TextBox_Expected_RX_Bytes
        '
        Me.TextBox_Expected_RX_Bytes.Location = New System.Drawing.Point(434, 33)
        Me.TextBox_Expected_RX_Bytes.Name = "TextBox_Expected_RX_Bytes"
        Me.TextBox_Expected_RX_Bytes.Size = New System.Drawing.Size(39, 20)
        Me.TextBox_Expected_RX_Bytes.TabIndex = 56
        Me.TextBox_Expected_RX_Bytes.Text = "13"
        Me.TextBox_Expected_RX_Bytes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data_Data
        '
        Me.TextBox_Data_Data.Location = New System.Drawing.Point(116, 33)
        Me.TextBox_Data_Data.MaxLength = 40
        Me.TextBox_Data_Data.Name = "TextBox_Data_Data"
        Me.TextBox_Data_Data.Size = New System.Drawing.Size(301, 20)
        Me.TextBox_Data_Data.TabIndex = 55
        Me.TextBox_Data_Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(377, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(41, 13)
        Me.Label16.TabIndex = 54
        Me.Label16.Text = "LSByte"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(115, 56)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 13)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "MSByte"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(431, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "decimal"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(50, 56)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(43, 13)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "decimal"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(431, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Expected RX Bytes"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(50, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "TX Bits"
        '
        'TextBox_Data_TX_Bits
        '
        Me.TextBox_Data_TX_Bits.Location = New System.Drawing.Point(53, 33)
        Me.TextBox_Data_TX_Bits.MaxLength = 36
        Me.TextBox_Data_TX_Bits.Name = "TextBox_Data_TX_Bits"
        Me.TextBox_Data_TX_Bits.Size = New System.Drawing.Size(38, 20)
        Me.TextBox_Data_TX_Bits.TabIndex = 47
        Me.TextBox_Data_TX_Bits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(251, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Data Bytes entered"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(113, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Data (LSBit of LSByte send first)"
        '
        'TextBox_Data_DataLength
        '
        Me.TextBox_Data_DataLength.Location = New System.Drawing.Point(215, 71)
        Me.TextBox_Data_DataLength.Name = "TextBox_Data_DataLength"
        Me.TextBox_Data_DataLength.ReadOnly = True
        Me.TextBox_Data_DataLength.Size = New System.Drawing.Size(30, 20)
        Me.TextBox_Data_DataLength.TabIndex = 1
        Me.TextBox_Data_DataLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'clsBit_Sequence_BSP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox_Data)
        Me.Controls.Add(Me.TabControl_Command_Fields)
        Me.Name = "clsBit_Sequence_BSP"
        Me.Size = New System.Drawing.Size(569, 400)
        Me.TabControl_Command_Fields.ResumeLayout(False)
        Me.TabPage_Command_Field_1.ResumeLayout(False)
        Me.TabPage_Command_Field_1.PerformLayout()
        Me.GroupBox_Power_Burst_Timing.ResumeLayout(False)
        Me.GroupBox_Power_Burst_Timing.PerformLayout()
        Me.TabPage_Command_Field_2.ResumeLayout(False)
        Me.TabPage_Command_Field_2.PerformLayout()
        Me.TabPage_Command_Field_3.ResumeLayout(False)
        Me.TabPage_Command_Field_3.PerformLayout()
        Me.GroupBox_Data.ResumeLayout(False)
        Me.GroupBox_Data.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl_Command_Fields As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_Command_Field_1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_Power_Burst_Timing As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Textbox_Power_Burst_1_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Textbox_Power_Burst_2_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_CMD1_Cmd1_Expansion As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CMD1_Data As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CMD1_Power_Burst_1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_CMD1_Power_Burst_2 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage_Command_Field_2 As System.Windows.Forms.TabPage
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_CMD2_Wireless_Sync As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_Data As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Data_DataLength As System.Windows.Forms.TextBox
    Friend WithEvents TabPage_Command_Field_3 As System.Windows.Forms.TabPage
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_CMD3_Send_t_on_First As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_Cmd_Field_2_DownlinkTiming As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_CMD2_Cmd2_Expansion As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Data_TX_Bits As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Data_Data As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Expected_RX_Bytes As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Cmd_Field_3_Special_TX_Mode As System.Windows.Forms.ComboBox
End Class
