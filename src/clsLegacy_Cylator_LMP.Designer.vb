<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsLegacy_Cylator_LMP
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl_TX_CommandMode_Command_Fields = New System.Windows.Forms.TabControl
        Me.TabPage_TX_CommandMode_Command_Field_1 = New System.Windows.Forms.TabPage
        Me.GroupBox_Power_Burst_Timing = New System.Windows.Forms.GroupBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion = New System.Windows.Forms.CheckBox
        Me.CheckBox_TX_CommandMode_CMD1_Data = New System.Windows.Forms.CheckBox
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1 = New System.Windows.Forms.CheckBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CheckBox_TX_CommandMode_CMD1_FBCC = New System.Windows.Forms.CheckBox
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration = New System.Windows.Forms.CheckBox
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd = New System.Windows.Forms.ComboBox
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2 = New System.Windows.Forms.CheckBox
        Me.TabPage_TX_CommandMode_Command_Field_2 = New System.Windows.Forms.TabPage
        Me.GroupBox_Special_Write_Timing = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Textbox_TX_CommandMode_Power_tonLow_Timing = New System.Windows.Forms.TextBox
        Me.Textbox_TX_CommandMode_Power_toffHigh_Timing = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Textbox_TX_CommandMode_Power_toffLow_Timing = New System.Windows.Forms.TextBox
        Me.Textbox_TX_CommandMode_Power_tonHigh_Timing = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing = New System.Windows.Forms.CheckBox
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync = New System.Windows.Forms.CheckBox
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation = New System.Windows.Forms.CheckBox
        Me.GroupBox_Data = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_Data_Data = New System.Windows.Forms.TextBox
        Me.TextBox_Data_DataLength = New System.Windows.Forms.TextBox
        Me.TabControl_TX_CommandMode_Command_Fields.SuspendLayout()
        Me.TabPage_TX_CommandMode_Command_Field_1.SuspendLayout()
        Me.GroupBox_Power_Burst_Timing.SuspendLayout()
        Me.TabPage_TX_CommandMode_Command_Field_2.SuspendLayout()
        Me.GroupBox_Special_Write_Timing.SuspendLayout()
        Me.GroupBox_Data.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl_TX_CommandMode_Command_Fields
        '
        Me.TabControl_TX_CommandMode_Command_Fields.Controls.Add(Me.TabPage_TX_CommandMode_Command_Field_1)
        Me.TabControl_TX_CommandMode_Command_Fields.Controls.Add(Me.TabPage_TX_CommandMode_Command_Field_2)
        Me.TabControl_TX_CommandMode_Command_Fields.Location = New System.Drawing.Point(3, 14)
        Me.TabControl_TX_CommandMode_Command_Fields.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabControl_TX_CommandMode_Command_Fields.Name = "TabControl_TX_CommandMode_Command_Fields"
        Me.TabControl_TX_CommandMode_Command_Fields.SelectedIndex = 0
        Me.TabControl_TX_CommandMode_Command_Fields.Size = New System.Drawing.Size(759, 330)
        Me.TabControl_TX_CommandMode_Command_Fields.TabIndex = 37
        '
        'TabPage_TX_CommandMode_Command_Field_1
        '
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.GroupBox_Power_Burst_Timing)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.Label22)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.Label21)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.Label20)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.Label19)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.Label18)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.Label12)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.Label11)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.CheckBox_TX_CommandMode_CMD1_Data)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.Label10)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.CheckBox_TX_CommandMode_CMD1_FBCC)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd)
        Me.TabPage_TX_CommandMode_Command_Field_1.Controls.Add(Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2)
        Me.TabPage_TX_CommandMode_Command_Field_1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_TX_CommandMode_Command_Field_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage_TX_CommandMode_Command_Field_1.Name = "TabPage_TX_CommandMode_Command_Field_1"
        Me.TabPage_TX_CommandMode_Command_Field_1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage_TX_CommandMode_Command_Field_1.Size = New System.Drawing.Size(751, 301)
        Me.TabPage_TX_CommandMode_Command_Field_1.TabIndex = 0
        Me.TabPage_TX_CommandMode_Command_Field_1.Text = "Cmd Field 1"
        Me.TabPage_TX_CommandMode_Command_Field_1.UseVisualStyleBackColor = True
        '
        'GroupBox_Power_Burst_Timing
        '
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label56)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label39)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label38)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label37)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label9)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Textbox_TX_CommandMode_Power_Burst_1_Timing)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label8)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Label7)
        Me.GroupBox_Power_Burst_Timing.Controls.Add(Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing)
        Me.GroupBox_Power_Burst_Timing.Location = New System.Drawing.Point(425, 57)
        Me.GroupBox_Power_Burst_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox_Power_Burst_Timing.Name = "GroupBox_Power_Burst_Timing"
        Me.GroupBox_Power_Burst_Timing.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox_Power_Burst_Timing.Size = New System.Drawing.Size(219, 214)
        Me.GroupBox_Power_Burst_Timing.TabIndex = 45
        Me.GroupBox_Power_Burst_Timing.TabStop = False
        Me.GroupBox_Power_Burst_Timing.Text = "Power Burst Timings"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(40, 44)
        Me.Label56.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label56.Size = New System.Drawing.Size(93, 17)
        Me.Label56.TabIndex = 44
        Me.Label56.Text = "Power Timing"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(36, 144)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(53, 17)
        Me.Label39.TabIndex = 39
        Me.Label39.Text = "Burst 2"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(36, 112)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(48, 17)
        Me.Label38.TabIndex = 38
        Me.Label38.Text = "Pause"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(36, 80)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(53, 17)
        Me.Label37.TabIndex = 37
        Me.Label37.Text = "Burst 1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(149, 144)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 17)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "ms"
        '
        'Textbox_TX_CommandMode_Power_Burst_1_Timing
        '
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing.Location = New System.Drawing.Point(97, 76)
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing.MaxLength = 3
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing.Name = "Textbox_TX_CommandMode_Power_Burst_1_Timing"
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing.Size = New System.Drawing.Size(43, 22)
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing.TabIndex = 20
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing.Text = "50"
        Me.Textbox_TX_CommandMode_Power_Burst_1_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(149, 112)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 17)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "ms"
        '
        'Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing
        '
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Location = New System.Drawing.Point(97, 108)
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.MaxLength = 3
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Name = "Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing"
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Size = New System.Drawing.Size(43, 22)
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.TabIndex = 21
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.Text = "100"
        Me.Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(149, 80)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 17)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "ms"
        '
        'Textbox_TX_CommandMode_Power_Power_Burst_2_Timing
        '
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Location = New System.Drawing.Point(97, 140)
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.MaxLength = 3
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Name = "Textbox_TX_CommandMode_Power_Power_Burst_2_Timing"
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Size = New System.Drawing.Size(43, 22)
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.TabIndex = 25
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.Text = "20"
        Me.Textbox_TX_CommandMode_Power_Power_Burst_2_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label22.Location = New System.Drawing.Point(63, 244)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(41, 17)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "Bit 7"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label21.Location = New System.Drawing.Point(63, 217)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(41, 17)
        Me.Label21.TabIndex = 34
        Me.Label21.Text = "Bit 6"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label20.Location = New System.Drawing.Point(63, 187)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 17)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Bit 5"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label19.Location = New System.Drawing.Point(63, 159)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 17)
        Me.Label19.TabIndex = 32
        Me.Label19.Text = "Bit 4"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(63, 130)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 17)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Bit 3"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(63, 102)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 17)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Bit 2"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(63, 57)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 17)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "Bit 1,0"
        '
        'CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion
        '
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Location = New System.Drawing.Point(139, 242)
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Name = "CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion"
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Size = New System.Drawing.Size(231, 21)
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.TabIndex = 28
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.Text = "Cmd Expansion ( Cmd 2 follows)"
        Me.CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion.UseVisualStyleBackColor = True
        '
        'CheckBox_TX_CommandMode_CMD1_Data
        '
        Me.CheckBox_TX_CommandMode_CMD1_Data.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD1_Data.Location = New System.Drawing.Point(139, 214)
        Me.CheckBox_TX_CommandMode_CMD1_Data.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD1_Data.Name = "CheckBox_TX_CommandMode_CMD1_Data"
        Me.CheckBox_TX_CommandMode_CMD1_Data.Size = New System.Drawing.Size(60, 21)
        Me.CheckBox_TX_CommandMode_CMD1_Data.TabIndex = 27
        Me.CheckBox_TX_CommandMode_CMD1_Data.Text = "Data"
        Me.CheckBox_TX_CommandMode_CMD1_Data.UseVisualStyleBackColor = True
        '
        'CheckBox_TX_CommandMode_CMD1_Power_Burst_1
        '
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1.Location = New System.Drawing.Point(139, 129)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1.Name = "CheckBox_TX_CommandMode_CMD1_Power_Burst_1"
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1.Size = New System.Drawing.Size(118, 21)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1.TabIndex = 18
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1.Text = "Power Burst 1"
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(136, 33)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(128, 17)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "Reader Mode/CMD"
        '
        'CheckBox_TX_CommandMode_CMD1_FBCC
        '
        Me.CheckBox_TX_CommandMode_CMD1_FBCC.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD1_FBCC.Location = New System.Drawing.Point(139, 101)
        Me.CheckBox_TX_CommandMode_CMD1_FBCC.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD1_FBCC.Name = "CheckBox_TX_CommandMode_CMD1_FBCC"
        Me.CheckBox_TX_CommandMode_CMD1_FBCC.Size = New System.Drawing.Size(98, 21)
        Me.CheckBox_TX_CommandMode_CMD1_FBCC.TabIndex = 16
        Me.CheckBox_TX_CommandMode_CMD1_FBCC.Text = "FBCC calc."
        Me.CheckBox_TX_CommandMode_CMD1_FBCC.UseVisualStyleBackColor = True
        '
        'CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration
        '
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.Location = New System.Drawing.Point(139, 158)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.Name = "CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration"
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.Size = New System.Drawing.Size(171, 21)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.TabIndex = 19
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.Text = "Power Pause Duration"
        Me.CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration.UseVisualStyleBackColor = True
        '
        'ComboBox_TX_CommandMode_CMD1_Mode_Cmd
        '
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd.FormattingEnabled = True
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd.Items.AddRange(New Object() {"Single", "Cont. Normal Mode", "Cont. Line Mode", "Send SW version"})
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd.Location = New System.Drawing.Point(139, 53)
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd.MaxDropDownItems = 15
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd.Name = "ComboBox_TX_CommandMode_CMD1_Mode_Cmd"
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd.Size = New System.Drawing.Size(160, 24)
        Me.ComboBox_TX_CommandMode_CMD1_Mode_Cmd.TabIndex = 17
        '
        'CheckBox_TX_CommandMode_CMD1_Power_Burst_2
        '
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2.Location = New System.Drawing.Point(139, 186)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2.Name = "CheckBox_TX_CommandMode_CMD1_Power_Burst_2"
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2.Size = New System.Drawing.Size(118, 21)
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2.TabIndex = 23
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2.Text = "Power Burst 2"
        Me.CheckBox_TX_CommandMode_CMD1_Power_Burst_2.UseVisualStyleBackColor = True
        '
        'TabPage_TX_CommandMode_Command_Field_2
        '
        Me.TabPage_TX_CommandMode_Command_Field_2.Controls.Add(Me.GroupBox_Special_Write_Timing)
        Me.TabPage_TX_CommandMode_Command_Field_2.Controls.Add(Me.Label33)
        Me.TabPage_TX_CommandMode_Command_Field_2.Controls.Add(Me.Label30)
        Me.TabPage_TX_CommandMode_Command_Field_2.Controls.Add(Me.Label28)
        Me.TabPage_TX_CommandMode_Command_Field_2.Controls.Add(Me.Label29)
        Me.TabPage_TX_CommandMode_Command_Field_2.Controls.Add(Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing)
        Me.TabPage_TX_CommandMode_Command_Field_2.Controls.Add(Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync)
        Me.TabPage_TX_CommandMode_Command_Field_2.Controls.Add(Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation)
        Me.TabPage_TX_CommandMode_Command_Field_2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_TX_CommandMode_Command_Field_2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage_TX_CommandMode_Command_Field_2.Name = "TabPage_TX_CommandMode_Command_Field_2"
        Me.TabPage_TX_CommandMode_Command_Field_2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TabPage_TX_CommandMode_Command_Field_2.Size = New System.Drawing.Size(751, 301)
        Me.TabPage_TX_CommandMode_Command_Field_2.TabIndex = 1
        Me.TabPage_TX_CommandMode_Command_Field_2.Text = "Cmd Field 2"
        Me.TabPage_TX_CommandMode_Command_Field_2.UseVisualStyleBackColor = True
        '
        'GroupBox_Special_Write_Timing
        '
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Label55)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Label54)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Label53)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Label52)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Label17)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Textbox_TX_CommandMode_Power_tonLow_Timing)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Textbox_TX_CommandMode_Power_toffHigh_Timing)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Label16)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Textbox_TX_CommandMode_Power_toffLow_Timing)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Textbox_TX_CommandMode_Power_tonHigh_Timing)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Label15)
        Me.GroupBox_Special_Write_Timing.Controls.Add(Me.Label14)
        Me.GroupBox_Special_Write_Timing.Location = New System.Drawing.Point(437, 26)
        Me.GroupBox_Special_Write_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox_Special_Write_Timing.Name = "GroupBox_Special_Write_Timing"
        Me.GroupBox_Special_Write_Timing.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox_Special_Write_Timing.Size = New System.Drawing.Size(241, 244)
        Me.GroupBox_Special_Write_Timing.TabIndex = 56
        Me.GroupBox_Special_Write_Timing.TabStop = False
        Me.GroupBox_Special_Write_Timing.Text = "Special Write Timings"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(180, 165)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(23, 17)
        Me.Label55.TabIndex = 43
        Me.Label55.Text = "µs"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(180, 133)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(23, 17)
        Me.Label54.TabIndex = 42
        Me.Label54.Text = "µs"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(180, 101)
        Me.Label53.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(23, 17)
        Me.Label53.TabIndex = 41
        Me.Label53.Text = "µs"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(180, 69)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(23, 17)
        Me.Label52.TabIndex = 40
        Me.Label52.Text = "µs"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(53, 165)
        Me.Label17.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 17)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "tonHigh"
        '
        'Textbox_TX_CommandMode_Power_tonLow_Timing
        '
        Me.Textbox_TX_CommandMode_Power_tonLow_Timing.Location = New System.Drawing.Point(120, 97)
        Me.Textbox_TX_CommandMode_Power_tonLow_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Textbox_TX_CommandMode_Power_tonLow_Timing.Name = "Textbox_TX_CommandMode_Power_tonLow_Timing"
        Me.Textbox_TX_CommandMode_Power_tonLow_Timing.Size = New System.Drawing.Size(51, 22)
        Me.Textbox_TX_CommandMode_Power_tonLow_Timing.TabIndex = 30
        Me.Textbox_TX_CommandMode_Power_tonLow_Timing.Text = "1700"
        Me.Textbox_TX_CommandMode_Power_tonLow_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Textbox_TX_CommandMode_Power_toffHigh_Timing
        '
        Me.Textbox_TX_CommandMode_Power_toffHigh_Timing.Location = New System.Drawing.Point(120, 129)
        Me.Textbox_TX_CommandMode_Power_toffHigh_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Textbox_TX_CommandMode_Power_toffHigh_Timing.Name = "Textbox_TX_CommandMode_Power_toffHigh_Timing"
        Me.Textbox_TX_CommandMode_Power_toffHigh_Timing.Size = New System.Drawing.Size(51, 22)
        Me.Textbox_TX_CommandMode_Power_toffHigh_Timing.TabIndex = 31
        Me.Textbox_TX_CommandMode_Power_toffHigh_Timing.Text = "1000"
        Me.Textbox_TX_CommandMode_Power_toffHigh_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(53, 133)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(57, 17)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "toffHigh"
        '
        'Textbox_TX_CommandMode_Power_toffLow_Timing
        '
        Me.Textbox_TX_CommandMode_Power_toffLow_Timing.Location = New System.Drawing.Point(120, 65)
        Me.Textbox_TX_CommandMode_Power_toffLow_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Textbox_TX_CommandMode_Power_toffLow_Timing.Name = "Textbox_TX_CommandMode_Power_toffLow_Timing"
        Me.Textbox_TX_CommandMode_Power_toffLow_Timing.Size = New System.Drawing.Size(51, 22)
        Me.Textbox_TX_CommandMode_Power_toffLow_Timing.TabIndex = 29
        Me.Textbox_TX_CommandMode_Power_toffLow_Timing.Text = "300"
        Me.Textbox_TX_CommandMode_Power_toffLow_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Textbox_TX_CommandMode_Power_tonHigh_Timing
        '
        Me.Textbox_TX_CommandMode_Power_tonHigh_Timing.Location = New System.Drawing.Point(120, 161)
        Me.Textbox_TX_CommandMode_Power_tonHigh_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Textbox_TX_CommandMode_Power_tonHigh_Timing.Name = "Textbox_TX_CommandMode_Power_tonHigh_Timing"
        Me.Textbox_TX_CommandMode_Power_tonHigh_Timing.Size = New System.Drawing.Size(51, 22)
        Me.Textbox_TX_CommandMode_Power_tonHigh_Timing.TabIndex = 32
        Me.Textbox_TX_CommandMode_Power_tonHigh_Timing.Text = "1000"
        Me.Textbox_TX_CommandMode_Power_tonHigh_Timing.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(53, 101)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 17)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "tonLow"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(53, 69)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 17)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "toffLow"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label33.Location = New System.Drawing.Point(64, 172)
        Me.Label33.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(97, 17)
        Me.Label33.TabIndex = 52
        Me.Label33.Text = "Bit 3-7    ""0"""
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label30.Location = New System.Drawing.Point(63, 46)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(41, 17)
        Me.Label30.TabIndex = 43
        Me.Label30.Text = "Bit 0"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label28.Location = New System.Drawing.Point(63, 102)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(41, 17)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "Bit 2"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label29.Location = New System.Drawing.Point(64, 75)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 17)
        Me.Label29.TabIndex = 36
        Me.Label29.Text = "Bit 1"
        '
        'CheckBox_TX_CommandMode_CMD2_Special_Write_Timing
        '
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.Location = New System.Drawing.Point(139, 44)
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.Name = "CheckBox_TX_CommandMode_CMD2_Special_Write_Timing"
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.Size = New System.Drawing.Size(212, 26)
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.TabIndex = 16
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.Text = "Special Write Timing"
        Me.CheckBox_TX_CommandMode_CMD2_Special_Write_Timing.UseVisualStyleBackColor = True
        '
        'CheckBox_TX_CommandMode_CMD2_Wireless_Sync
        '
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync.Location = New System.Drawing.Point(139, 73)
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync.Name = "CheckBox_TX_CommandMode_CMD2_Wireless_Sync"
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync.Size = New System.Drawing.Size(164, 26)
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync.TabIndex = 18
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync.Text = "Wireless_Sync"
        Me.CheckBox_TX_CommandMode_CMD2_Wireless_Sync.UseVisualStyleBackColor = True
        '
        'CheckBox_TX_CommandMode_CMD2_DBCC_Calculation
        '
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.AutoSize = True
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.Location = New System.Drawing.Point(139, 101)
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.Name = "CheckBox_TX_CommandMode_CMD2_DBCC_Calculation"
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.Size = New System.Drawing.Size(133, 26)
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.TabIndex = 19
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.Text = "DBCC calc."
        Me.CheckBox_TX_CommandMode_CMD2_DBCC_Calculation.UseVisualStyleBackColor = True
        '
        'GroupBox_Data
        '
        Me.GroupBox_Data.Controls.Add(Me.Label2)
        Me.GroupBox_Data.Controls.Add(Me.Label1)
        Me.GroupBox_Data.Controls.Add(Me.TextBox_Data_Data)
        Me.GroupBox_Data.Controls.Add(Me.TextBox_Data_DataLength)
        Me.GroupBox_Data.Location = New System.Drawing.Point(8, 351)
        Me.GroupBox_Data.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox_Data.Name = "GroupBox_Data"
        Me.GroupBox_Data.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox_Data.Size = New System.Drawing.Size(747, 126)
        Me.GroupBox_Data.TabIndex = 38
        Me.GroupBox_Data.TabStop = False
        Me.GroupBox_Data.Text = "Data"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(152, 39)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 17)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Datalength"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(260, 39)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 17)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Data"
        '
        'TextBox_Data_Data
        '
        Me.TextBox_Data_Data.Location = New System.Drawing.Point(264, 59)
        Me.TextBox_Data_Data.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox_Data_Data.MaxLength = 36
        Me.TextBox_Data_Data.Name = "TextBox_Data_Data"
        Me.TextBox_Data_Data.Size = New System.Drawing.Size(324, 22)
        Me.TextBox_Data_Data.TabIndex = 2
        Me.TextBox_Data_Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data_DataLength
        '
        Me.TextBox_Data_DataLength.Location = New System.Drawing.Point(156, 59)
        Me.TextBox_Data_DataLength.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox_Data_DataLength.Name = "TextBox_Data_DataLength"
        Me.TextBox_Data_DataLength.ReadOnly = True
        Me.TextBox_Data_DataLength.Size = New System.Drawing.Size(39, 22)
        Me.TextBox_Data_DataLength.TabIndex = 1
        Me.TextBox_Data_DataLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'clsLegacy_Cylator_LMP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox_Data)
        Me.Controls.Add(Me.TabControl_TX_CommandMode_Command_Fields)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "clsLegacy_Cylator_LMP"
        Me.Size = New System.Drawing.Size(759, 492)
        Me.TabControl_TX_CommandMode_Command_Fields.ResumeLayout(False)
        Me.TabPage_TX_CommandMode_Command_Field_1.ResumeLayout(False)
        Me.TabPage_TX_CommandMode_Command_Field_1.PerformLayout()
        Me.GroupBox_Power_Burst_Timing.ResumeLayout(False)
        Me.GroupBox_Power_Burst_Timing.PerformLayout()
        Me.TabPage_TX_CommandMode_Command_Field_2.ResumeLayout(False)
        Me.TabPage_TX_CommandMode_Command_Field_2.PerformLayout()
        Me.GroupBox_Special_Write_Timing.ResumeLayout(False)
        Me.GroupBox_Special_Write_Timing.PerformLayout()
        Me.GroupBox_Data.ResumeLayout(False)
        Me.GroupBox_Data.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl_TX_CommandMode_Command_Fields As System.Windows.Forms.TabControl
    Friend WithEvents TabPage_TX_CommandMode_Command_Field_1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_Power_Burst_Timing As System.Windows.Forms.GroupBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Textbox_TX_CommandMode_Power_Burst_1_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Textbox_TX_CommandMode_Power_Power_Pause_Duration_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Textbox_TX_CommandMode_Power_Power_Burst_2_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_TX_CommandMode_CMD1_Cmd1_Expansion As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TX_CommandMode_CMD1_Data As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TX_CommandMode_CMD1_Power_Burst_1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_TX_CommandMode_CMD1_FBCC As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TX_CommandMode_CMD1_Power_Pause_Duration As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox_TX_CommandMode_CMD1_Mode_Cmd As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox_TX_CommandMode_CMD1_Power_Burst_2 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage_TX_CommandMode_Command_Field_2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox_Special_Write_Timing As System.Windows.Forms.GroupBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Textbox_TX_CommandMode_Power_tonLow_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Textbox_TX_CommandMode_Power_toffHigh_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Textbox_TX_CommandMode_Power_toffLow_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Textbox_TX_CommandMode_Power_tonHigh_Timing As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CheckBox_TX_CommandMode_CMD2_Special_Write_Timing As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TX_CommandMode_CMD2_Wireless_Sync As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TX_CommandMode_CMD2_DBCC_Calculation As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox_Data As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Data_Data As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data_DataLength As System.Windows.Forms.TextBox

End Class
