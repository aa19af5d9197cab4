Partial Class Cylator
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cylator))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.COMPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReaderSimulatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseCOMPortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControl_Main = New System.Windows.Forms.TabControl
        Me.TabPage_TX_Protocol = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button_Determine_C_Trim_Value = New System.Windows.Forms.Button
        Me.TextBox_Determined_C_Trim_Value = New System.Windows.Forms.TextBox
        Me.GroupBox_Low_Bit_Frequency = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CheckBox_Get_Lowbit_Frequency = New System.Windows.Forms.CheckBox
        Me.TextBox_Low_Bit_Frequency = New System.Windows.Forms.TextBox
        Me.GroupBox_LMR_Response_Decode = New System.Windows.Forms.GroupBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.TB_Tab_RX_Data_reversed = New System.Windows.Forms.TextBox
        Me.TB_Tab_RX_Start = New System.Windows.Forms.TextBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.TB_Tab_RX_RX = New System.Windows.Forms.TextBox
        Me.TB_Tab_RX_Statustext = New System.Windows.Forms.TextBox
        Me.TB_Tab_RX_Length = New System.Windows.Forms.TextBox
        Me.CheckBox_Tab_RX_FBCC_OK = New System.Windows.Forms.CheckBox
        Me.TB_Tab_RX_Status = New System.Windows.Forms.TextBox
        Me.CheckBox_Tab_RX_DBCC_OK = New System.Windows.Forms.CheckBox
        Me.TB_Tab_RX_Data = New System.Windows.Forms.TextBox
        Me.CheckBox_Tab_RX_Startbyte = New System.Windows.Forms.CheckBox
        Me.TB_Tab_RX_BCC = New System.Windows.Forms.TextBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.TabControl_TX_Protocol_Selection = New System.Windows.Forms.TabControl
        Me.TabPage_TX_Protocol_LegacyCylator = New System.Windows.Forms.TabPage
        Me.Legacy_Cylator_LMP1 = New clsLegacy_Cylator_LMP
        Me.TabPage_TX_Protocol_BitSequence = New System.Windows.Forms.TabPage
        Me.Bit_Sequence_BSP1 = New clsBit_Sequence_BSP
        Me.TabPage_TX_Protocol_EasyCodeMode = New System.Windows.Forms.TabPage
        Me.Easy_Code_Mode1 = New clsEasy_Code_Mode
        Me.TabPage_TX_Protocol_SetupMode = New System.Windows.Forms.TabPage
        Me.Setup_Mode1 = New clsSetup_Mode
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button_Xon = New System.Windows.Forms.Button
        Me.Button_Xoff = New System.Windows.Forms.Button
        Me.Button_Send = New System.Windows.Forms.Button
        Me.TB_MR_RX_Data = New System.Windows.Forms.TextBox
        Me.TB_MR_TX_Data = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabPage_Reader_Debug = New System.Windows.Forms.TabPage
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Button_Reader_Xon = New System.Windows.Forms.Button
        Me.Button_Reader_Xoff = New System.Windows.Forms.Button
        Me.Button_Reader_Clear = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CB_Reader_AddBCC = New System.Windows.Forms.CheckBox
        Me.CB_Reader_Calc_Length = New System.Windows.Forms.CheckBox
        Me.TB_Reader_RX = New System.Windows.Forms.TextBox
        Me.TB_Reader_TX = New System.Windows.Forms.TextBox
        Me.TB_Reader_Command = New System.Windows.Forms.TextBox
        Me.Button_Reader_Send = New System.Windows.Forms.Button
        Me.TabPage_Script = New System.Windows.Forms.TabPage
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.Button_TabPage_Script_Save_File = New System.Windows.Forms.Button
        Me.Button_TabPage_Script_Open_File = New System.Windows.Forms.Button
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.Button_TabPage_Script_Execute = New System.Windows.Forms.Button
        Me.Button_TabPage_Script_Step = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me.Button_TabPage_Script_Clear_In = New System.Windows.Forms.Button
        Me.Button_TabPage_Script_Clear_Out = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.TB_Script_Out = New System.Windows.Forms.TextBox
        Me.TB_Script_In = New System.Windows.Forms.TextBox
        Me.TabPage_Reader_Status = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Button_Read_Reader_Status_from_XML = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button_Restore_Reader_Status_to_XML = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Button_Write_Reader_Status_to_XML = New System.Windows.Forms.Button
        Me.Button_Get_Reader_Status = New System.Windows.Forms.Button
        Me.TB_Reader_Config = New System.Windows.Forms.TextBox
        Me.TabPage1_EMV = New System.Windows.Forms.TabPage
        Me.Label17 = New System.Windows.Forms.Label
        Me.ComboBox_EMV_SelectCommand = New System.Windows.Forms.ComboBox
        Me.CheckBox_EMV_FirstResponseReference = New System.Windows.Forms.CheckBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.CB_EMV_Reader_StopOnError = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TB_EMV_LoopCount = New System.Windows.Forms.TextBox
        Me.TB_EMV_ErrorCount = New System.Windows.Forms.TextBox
        Me.CB_EMV_Reader_Continuous = New System.Windows.Forms.CheckBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TB_EMV_Reader_RX_Reference = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.TB_EMV_Reader_RX = New System.Windows.Forms.TextBox
        Me.TB_EMV_Reader_Command = New System.Windows.Forms.TextBox
        Me.Button_EMV_Reader_Send = New System.Windows.Forms.Button
        Me.TabPage_DSTAES = New System.Windows.Forms.TabPage
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button_DSTAES_SetupSOF = New System.Windows.Forms.Button
        Me.Button_DSTAES_Send = New System.Windows.Forms.Button
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.TB_DSTAES_Reader_Cmd = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_Reader_Cmd = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.TB_DSTAES_ReadStatusDescription = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_StartByte = New System.Windows.Forms.Label
        Me.TB_DSTAES_StartByte = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_KeyNr = New System.Windows.Forms.Label
        Me.TB_DSTAES_KeyNr = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_ReadData = New System.Windows.Forms.Label
        Me.TB_DSTAES_ReadData = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_ReadFrameBCC = New System.Windows.Forms.Label
        Me.TB_DSTAES_ReadFrameBCC = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_ReadAddressExt = New System.Windows.Forms.Label
        Me.TB_DSTAES_ReadAddressExt = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_ReadAddress = New System.Windows.Forms.Label
        Me.TB_DSTAES_ReadAddress = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TB_DSTAES_Transponder_Uplink = New System.Windows.Forms.TextBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TB_DSTAES_CRC = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_BCC = New System.Windows.Forms.Label
        Me.TB_DSTAES_WriteAddress = New System.Windows.Forms.TextBox
        Me.TB_DSTAES_WriteAddressExt = New System.Windows.Forms.TextBox
        Me.TB_DSTAES_Transponder_Data = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_Transponder_Downlink = New System.Windows.Forms.Label
        Me.Label_DSTAES_Write_Address = New System.Windows.Forms.Label
        Me.Label_DSTAES_WriteAddressExt = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TB_DSTAES_Param2 = New System.Windows.Forms.TextBox
        Me.CB_DSTAES_Command = New System.Windows.Forms.ComboBox
        Me.TB_DSTAES_Param1 = New System.Windows.Forms.TextBox
        Me.TB_DSTAES_Param3 = New System.Windows.Forms.TextBox
        Me.TB_DSTAES_Param4 = New System.Windows.Forms.TextBox
        Me.Label_DSTAES_Param1 = New System.Windows.Forms.Label
        Me.Label_DSTAES_Param2 = New System.Windows.Forms.Label
        Me.Label_DSTAES_Param3 = New System.Windows.Forms.Label
        Me.Label_DSTAES_Param4 = New System.Windows.Forms.Label
        Me.Label_DSTAES_Cmd = New System.Windows.Forms.Label
        Me.TabPage_DSTAES_Memory = New System.Windows.Forms.TabPage
        Me.TabControl_DSTAES_Mem = New System.Windows.Forms.TabControl
        Me.TabPage_DSTAES_Mem_Bank3 = New System.Windows.Forms.TabPage
        Me.DataGridView_DSTAES_Bank3 = New System.Windows.Forms.DataGridView
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.CheckBox_DSTAES_Bank3_Lock_Bit2 = New System.Windows.Forms.CheckBox
        Me.CheckBox_DSTAES_Bank3_Lock_Bit1 = New System.Windows.Forms.CheckBox
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0 = New System.Windows.Forms.CheckBox
        Me.Button_DSTAES_Memory_Lock_Bank3 = New System.Windows.Forms.Button
        Me.Button_DSTAES_Memory_Write_Bank3 = New System.Windows.Forms.Button
        Me.Button_DSTAES_Memory_Read_Bank3 = New System.Windows.Forms.Button
        Me.TabPage_DSTAES_Mem_Bank7 = New System.Windows.Forms.TabPage
        Me.DataGridView_DSTAES_Bank7 = New System.Windows.Forms.DataGridView
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.CheckBox_DSTAES_Bank7_Lock_Bit2 = New System.Windows.Forms.CheckBox
        Me.CheckBox_DSTAES_Bank7_Lock_Bit1 = New System.Windows.Forms.CheckBox
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0 = New System.Windows.Forms.CheckBox
        Me.Button_DSTAES_Memory_Lock_Bank7 = New System.Windows.Forms.Button
        Me.Button_DSTAES_Memory_Write_Bank7 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button_DSTAES_Memory_Read_Bank7 = New System.Windows.Forms.Button
        Me.TabPage_ESR = New System.Windows.Forms.TabPage
        Me.Label38 = New System.Windows.Forms.Label
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TB_ESR_DataIn_0xE3 = New System.Windows.Forms.TextBox
        Me.TB_ESR_DataOut_0xE3 = New System.Windows.Forms.TextBox
        Me.Button_ESR_SendCmd_0xE3 = New System.Windows.Forms.Button
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TB_ESR_DataIn_0xE2 = New System.Windows.Forms.TextBox
        Me.Button_ESR_SendCmd_0xE2 = New System.Windows.Forms.Button
        Me.GroupBox23 = New System.Windows.Forms.GroupBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.TB_ESR_DataIn_0xE1 = New System.Windows.Forms.TextBox
        Me.TB_ESR_DataOut_0xE1 = New System.Windows.Forms.TextBox
        Me.Button_ESR_SendCmd_0xE1 = New System.Windows.Forms.Button
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.RadioButton_ESR_WithClock = New System.Windows.Forms.RadioButton
        Me.RadioButton_ESR_NoClock = New System.Windows.Forms.RadioButton
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.RadioButton_ESR_Length_16 = New System.Windows.Forms.RadioButton
        Me.RadioButton_ESR_Length_8 = New System.Windows.Forms.RadioButton
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.TB_ESR_CommandByte = New System.Windows.Forms.TextBox
        Me.Button_ESR_SendCommand = New System.Windows.Forms.Button
        Me.TB_ESR_LCD_Text = New System.Windows.Forms.TextBox
        Me.Button_ESR_SendText = New System.Windows.Forms.Button
        Me.Button_ESR_ClearDisplay = New System.Windows.Forms.Button
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TB_ESR_RX_Data = New System.Windows.Forms.TextBox
        Me.TB_ESR_TX_Data = New System.Windows.Forms.TextBox
        Me.TabPage_ISO18000 = New System.Windows.Forms.TabPage
        Me.ClsLegacy_Cylator_LMP1 = New clsLegacy_Cylator_LMP
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.RadioButton_ISO18_DM64 = New System.Windows.Forms.RadioButton
        Me.RadioButton_ISO18_DM80 = New System.Windows.Forms.RadioButton
        Me.GroupBox31 = New System.Windows.Forms.GroupBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.CheckBox_ISO18_DispLowBitFreq = New System.Windows.Forms.CheckBox
        Me.TextBox_ISO18_LowBitFreq = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label_ISO18_ReadCRC_Help = New System.Windows.Forms.Label
        Me.Label_ISO18_ReadData_Help = New System.Windows.Forms.Label
        Me.Label_ISO18_ReadCRC = New System.Windows.Forms.Label
        Me.TextBox_ISO18_ReadCRC = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.TextBox_ISO18_ReadData = New System.Windows.Forms.TextBox
        Me.Button_ISO18_Read = New System.Windows.Forms.Button
        Me.GroupBox30 = New System.Windows.Forms.GroupBox
        Me.TextBox_ISO18_ProgStatus = New System.Windows.Forms.TextBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label_ISO18_ProgCRC_Help = New System.Windows.Forms.Label
        Me.Label_ISO18_Prog_Data_Help = New System.Windows.Forms.Label
        Me.Label_ISO18_ProgCRC = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.TextBox_ISO18_ProgCRC = New System.Windows.Forms.TextBox
        Me.TextBox_ISO18_ProgData = New System.Windows.Forms.TextBox
        Me.Button_ISO18_Prog = New System.Windows.Forms.Button
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.TextBox_ISO18_ConfigStatus = New System.Windows.Forms.TextBox
        Me.RadioButton_ISO18_IS18native = New System.Windows.Forms.RadioButton
        Me.RadioButton_ISO18_IS18notRW = New System.Windows.Forms.RadioButton
        Me.RadioButton_ISO18_RW = New System.Windows.Forms.RadioButton
        Me.RadioButton_ISO18_RO = New System.Windows.Forms.RadioButton
        Me.Button_ISO18_ConfigISO18000 = New System.Windows.Forms.Button
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.CheckBox_ISO18_Discharge = New System.Windows.Forms.CheckBox
        Me.TB_ISO18_TrpType = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Button_ISO18_CheckType = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.TB_ISO18_TrpLC = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl_Main.SuspendLayout()
        Me.TabPage_TX_Protocol.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox_Low_Bit_Frequency.SuspendLayout()
        Me.GroupBox_LMR_Response_Decode.SuspendLayout()
        Me.TabControl_TX_Protocol_Selection.SuspendLayout()
        Me.TabPage_TX_Protocol_LegacyCylator.SuspendLayout()
        Me.TabPage_TX_Protocol_BitSequence.SuspendLayout()
        Me.TabPage_TX_Protocol_EasyCodeMode.SuspendLayout()
        Me.TabPage_TX_Protocol_SetupMode.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage_Reader_Debug.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_Script.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.TabPage_Reader_Status.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage1_EMV.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage_DSTAES.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage_DSTAES_Memory.SuspendLayout()
        Me.TabControl_DSTAES_Mem.SuspendLayout()
        Me.TabPage_DSTAES_Mem_Bank3.SuspendLayout()
        CType(Me.DataGridView_DSTAES_Bank3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.TabPage_DSTAES_Mem_Bank7.SuspendLayout()
        CType(Me.DataGridView_DSTAES_Bank7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.TabPage_ESR.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.TabPage_ISO18000.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1016, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(46, 20)
        Me.ToolStripMenuItem1.Text = "Datei"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.COMPortToolStripMenuItem, Me.ReaderSimulatorToolStripMenuItem, Me.CloseCOMPortToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(72, 20)
        Me.ToolStripMenuItem2.Text = "Configure"
        '
        'COMPortToolStripMenuItem
        '
        Me.COMPortToolStripMenuItem.Name = "COMPortToolStripMenuItem"
        Me.COMPortToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.COMPortToolStripMenuItem.Text = "COM Port"
        '
        'ReaderSimulatorToolStripMenuItem
        '
        Me.ReaderSimulatorToolStripMenuItem.Enabled = False
        Me.ReaderSimulatorToolStripMenuItem.Name = "ReaderSimulatorToolStripMenuItem"
        Me.ReaderSimulatorToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ReaderSimulatorToolStripMenuItem.Text = "Debug"
        '
        'CloseCOMPortToolStripMenuItem
        '
        Me.CloseCOMPortToolStripMenuItem.Name = "CloseCOMPortToolStripMenuItem"
        Me.CloseCOMPortToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CloseCOMPortToolStripMenuItem.Text = "Close COM Port"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'TabControl_Main
        '
        Me.TabControl_Main.Controls.Add(Me.TabPage_TX_Protocol)
        Me.TabControl_Main.Controls.Add(Me.TabPage_Reader_Debug)
        Me.TabControl_Main.Controls.Add(Me.TabPage_Script)
        Me.TabControl_Main.Controls.Add(Me.TabPage_Reader_Status)
        Me.TabControl_Main.Controls.Add(Me.TabPage1_EMV)
        Me.TabControl_Main.Controls.Add(Me.TabPage_DSTAES)
        Me.TabControl_Main.Controls.Add(Me.TabPage_DSTAES_Memory)
        Me.TabControl_Main.Controls.Add(Me.TabPage_ESR)
        Me.TabControl_Main.Controls.Add(Me.TabPage_ISO18000)
        Me.TabControl_Main.Location = New System.Drawing.Point(0, 27)
        Me.TabControl_Main.Name = "TabControl_Main"
        Me.TabControl_Main.SelectedIndex = 0
        Me.TabControl_Main.Size = New System.Drawing.Size(1016, 741)
        Me.TabControl_Main.TabIndex = 2
        '
        'TabPage_TX_Protocol
        '
        Me.TabPage_TX_Protocol.Controls.Add(Me.GroupBox2)
        Me.TabPage_TX_Protocol.Controls.Add(Me.GroupBox_Low_Bit_Frequency)
        Me.TabPage_TX_Protocol.Controls.Add(Me.GroupBox_LMR_Response_Decode)
        Me.TabPage_TX_Protocol.Controls.Add(Me.TabControl_TX_Protocol_Selection)
        Me.TabPage_TX_Protocol.Controls.Add(Me.GroupBox1)
        Me.TabPage_TX_Protocol.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_TX_Protocol.Name = "TabPage_TX_Protocol"
        Me.TabPage_TX_Protocol.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_TX_Protocol.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage_TX_Protocol.TabIndex = 0
        Me.TabPage_TX_Protocol.Text = "TX Protocol"
        Me.TabPage_TX_Protocol.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button_Determine_C_Trim_Value)
        Me.GroupBox2.Controls.Add(Me.TextBox_Determined_C_Trim_Value)
        Me.GroupBox2.Location = New System.Drawing.Point(635, 162)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(362, 82)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "C-Trim Value TMS37190"
        '
        'Button_Determine_C_Trim_Value
        '
        Me.Button_Determine_C_Trim_Value.Location = New System.Drawing.Point(27, 34)
        Me.Button_Determine_C_Trim_Value.Name = "Button_Determine_C_Trim_Value"
        Me.Button_Determine_C_Trim_Value.Size = New System.Drawing.Size(177, 23)
        Me.Button_Determine_C_Trim_Value.TabIndex = 4
        Me.Button_Determine_C_Trim_Value.Text = "Determine current C-Trim Value"
        Me.Button_Determine_C_Trim_Value.UseVisualStyleBackColor = True
        '
        'TextBox_Determined_C_Trim_Value
        '
        Me.TextBox_Determined_C_Trim_Value.Location = New System.Drawing.Point(230, 36)
        Me.TextBox_Determined_C_Trim_Value.Name = "TextBox_Determined_C_Trim_Value"
        Me.TextBox_Determined_C_Trim_Value.ReadOnly = True
        Me.TextBox_Determined_C_Trim_Value.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Determined_C_Trim_Value.TabIndex = 3
        Me.TextBox_Determined_C_Trim_Value.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox_Low_Bit_Frequency
        '
        Me.GroupBox_Low_Bit_Frequency.Controls.Add(Me.Label3)
        Me.GroupBox_Low_Bit_Frequency.Controls.Add(Me.CheckBox_Get_Lowbit_Frequency)
        Me.GroupBox_Low_Bit_Frequency.Controls.Add(Me.TextBox_Low_Bit_Frequency)
        Me.GroupBox_Low_Bit_Frequency.Location = New System.Drawing.Point(634, 28)
        Me.GroupBox_Low_Bit_Frequency.Name = "GroupBox_Low_Bit_Frequency"
        Me.GroupBox_Low_Bit_Frequency.Size = New System.Drawing.Size(364, 106)
        Me.GroupBox_Low_Bit_Frequency.TabIndex = 43
        Me.GroupBox_Low_Bit_Frequency.TabStop = False
        Me.GroupBox_Low_Bit_Frequency.Text = "Low Bit Frequency"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(202, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Hz"
        '
        'CheckBox_Get_Lowbit_Frequency
        '
        Me.CheckBox_Get_Lowbit_Frequency.AutoSize = True
        Me.CheckBox_Get_Lowbit_Frequency.Location = New System.Drawing.Point(57, 72)
        Me.CheckBox_Get_Lowbit_Frequency.Name = "CheckBox_Get_Lowbit_Frequency"
        Me.CheckBox_Get_Lowbit_Frequency.Size = New System.Drawing.Size(235, 17)
        Me.CheckBox_Get_Lowbit_Frequency.TabIndex = 1
        Me.CheckBox_Get_Lowbit_Frequency.Text = "Get Low Bit Frequency after each Command"
        Me.CheckBox_Get_Lowbit_Frequency.UseVisualStyleBackColor = True
        '
        'TextBox_Low_Bit_Frequency
        '
        Me.TextBox_Low_Bit_Frequency.Location = New System.Drawing.Point(126, 34)
        Me.TextBox_Low_Bit_Frequency.Name = "TextBox_Low_Bit_Frequency"
        Me.TextBox_Low_Bit_Frequency.ReadOnly = True
        Me.TextBox_Low_Bit_Frequency.Size = New System.Drawing.Size(70, 20)
        Me.TextBox_Low_Bit_Frequency.TabIndex = 0
        Me.TextBox_Low_Bit_Frequency.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox_LMR_Response_Decode
        '
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.Label27)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.TB_Tab_RX_Data_reversed)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.TB_Tab_RX_Start)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.Label84)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.TB_Tab_RX_RX)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.TB_Tab_RX_Statustext)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.TB_Tab_RX_Length)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.CheckBox_Tab_RX_FBCC_OK)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.TB_Tab_RX_Status)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.CheckBox_Tab_RX_DBCC_OK)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.TB_Tab_RX_Data)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.CheckBox_Tab_RX_Startbyte)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.TB_Tab_RX_BCC)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.Label83)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.Label78)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.Label82)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.Label79)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.Label81)
        Me.GroupBox_LMR_Response_Decode.Controls.Add(Me.Label80)
        Me.GroupBox_LMR_Response_Decode.Location = New System.Drawing.Point(8, 459)
        Me.GroupBox_LMR_Response_Decode.Name = "GroupBox_LMR_Response_Decode"
        Me.GroupBox_LMR_Response_Decode.Size = New System.Drawing.Size(990, 250)
        Me.GroupBox_LMR_Response_Decode.TabIndex = 42
        Me.GroupBox_LMR_Response_Decode.TabStop = False
        Me.GroupBox_LMR_Response_Decode.Text = "LPM Response Decode"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(425, 183)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "reversed --->"
        '
        'TB_Tab_RX_Data_reversed
        '
        Me.TB_Tab_RX_Data_reversed.Location = New System.Drawing.Point(510, 180)
        Me.TB_Tab_RX_Data_reversed.Name = "TB_Tab_RX_Data_reversed"
        Me.TB_Tab_RX_Data_reversed.Size = New System.Drawing.Size(254, 20)
        Me.TB_Tab_RX_Data_reversed.TabIndex = 20
        '
        'TB_Tab_RX_Start
        '
        Me.TB_Tab_RX_Start.Location = New System.Drawing.Point(155, 102)
        Me.TB_Tab_RX_Start.Name = "TB_Tab_RX_Start"
        Me.TB_Tab_RX_Start.Size = New System.Drawing.Size(48, 20)
        Me.TB_Tab_RX_Start.TabIndex = 1
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.Location = New System.Drawing.Point(226, 158)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(26, 13)
        Me.Label84.TabIndex = 19
        Me.Label84.Text = "--->"
        '
        'TB_Tab_RX_RX
        '
        Me.TB_Tab_RX_RX.Location = New System.Drawing.Point(155, 38)
        Me.TB_Tab_RX_RX.Name = "TB_Tab_RX_RX"
        Me.TB_Tab_RX_RX.Size = New System.Drawing.Size(254, 20)
        Me.TB_Tab_RX_RX.TabIndex = 0
        '
        'TB_Tab_RX_Statustext
        '
        Me.TB_Tab_RX_Statustext.Location = New System.Drawing.Point(254, 154)
        Me.TB_Tab_RX_Statustext.Name = "TB_Tab_RX_Statustext"
        Me.TB_Tab_RX_Statustext.Size = New System.Drawing.Size(155, 20)
        Me.TB_Tab_RX_Statustext.TabIndex = 18
        '
        'TB_Tab_RX_Length
        '
        Me.TB_Tab_RX_Length.Location = New System.Drawing.Point(155, 128)
        Me.TB_Tab_RX_Length.Name = "TB_Tab_RX_Length"
        Me.TB_Tab_RX_Length.Size = New System.Drawing.Size(48, 20)
        Me.TB_Tab_RX_Length.TabIndex = 2
        '
        'CheckBox_Tab_RX_FBCC_OK
        '
        Me.CheckBox_Tab_RX_FBCC_OK.AutoSize = True
        Me.CheckBox_Tab_RX_FBCC_OK.Location = New System.Drawing.Point(642, 157)
        Me.CheckBox_Tab_RX_FBCC_OK.Name = "CheckBox_Tab_RX_FBCC_OK"
        Me.CheckBox_Tab_RX_FBCC_OK.Size = New System.Drawing.Size(68, 17)
        Me.CheckBox_Tab_RX_FBCC_OK.TabIndex = 17
        Me.CheckBox_Tab_RX_FBCC_OK.Text = "FBCC ok"
        Me.CheckBox_Tab_RX_FBCC_OK.UseVisualStyleBackColor = True
        '
        'TB_Tab_RX_Status
        '
        Me.TB_Tab_RX_Status.Location = New System.Drawing.Point(155, 154)
        Me.TB_Tab_RX_Status.Name = "TB_Tab_RX_Status"
        Me.TB_Tab_RX_Status.Size = New System.Drawing.Size(48, 20)
        Me.TB_Tab_RX_Status.TabIndex = 3
        '
        'CheckBox_Tab_RX_DBCC_OK
        '
        Me.CheckBox_Tab_RX_DBCC_OK.AutoSize = True
        Me.CheckBox_Tab_RX_DBCC_OK.Location = New System.Drawing.Point(556, 156)
        Me.CheckBox_Tab_RX_DBCC_OK.Name = "CheckBox_Tab_RX_DBCC_OK"
        Me.CheckBox_Tab_RX_DBCC_OK.Size = New System.Drawing.Size(70, 17)
        Me.CheckBox_Tab_RX_DBCC_OK.TabIndex = 16
        Me.CheckBox_Tab_RX_DBCC_OK.Text = "DBCC ok"
        Me.CheckBox_Tab_RX_DBCC_OK.UseVisualStyleBackColor = True
        '
        'TB_Tab_RX_Data
        '
        Me.TB_Tab_RX_Data.Location = New System.Drawing.Point(155, 180)
        Me.TB_Tab_RX_Data.Name = "TB_Tab_RX_Data"
        Me.TB_Tab_RX_Data.Size = New System.Drawing.Size(254, 20)
        Me.TB_Tab_RX_Data.TabIndex = 4
        '
        'CheckBox_Tab_RX_Startbyte
        '
        Me.CheckBox_Tab_RX_Startbyte.AutoSize = True
        Me.CheckBox_Tab_RX_Startbyte.Location = New System.Drawing.Point(428, 156)
        Me.CheckBox_Tab_RX_Startbyte.Name = "CheckBox_Tab_RX_Startbyte"
        Me.CheckBox_Tab_RX_Startbyte.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox_Tab_RX_Startbyte.TabIndex = 15
        Me.CheckBox_Tab_RX_Startbyte.Text = "Startbyte detected"
        Me.CheckBox_Tab_RX_Startbyte.UseVisualStyleBackColor = True
        '
        'TB_Tab_RX_BCC
        '
        Me.TB_Tab_RX_BCC.Location = New System.Drawing.Point(155, 206)
        Me.TB_Tab_RX_BCC.Name = "TB_Tab_RX_BCC"
        Me.TB_Tab_RX_BCC.Size = New System.Drawing.Size(48, 20)
        Me.TB_Tab_RX_BCC.TabIndex = 5
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(79, 209)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(28, 13)
        Me.Label83.TabIndex = 14
        Me.Label83.Text = "BCC"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(79, 105)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(49, 13)
        Me.Label78.TabIndex = 9
        Me.Label78.Text = "Startbyte"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(79, 183)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(30, 13)
        Me.Label82.TabIndex = 13
        Me.Label82.Text = "Data"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(79, 41)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(72, 13)
        Me.Label79.TabIndex = 10
        Me.Label79.Text = "RX from COM"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(79, 157)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(37, 13)
        Me.Label81.TabIndex = 12
        Me.Label81.Text = "Status"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(79, 131)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(40, 13)
        Me.Label80.TabIndex = 11
        Me.Label80.Text = "Length"
        '
        'TabControl_TX_Protocol_Selection
        '
        Me.TabControl_TX_Protocol_Selection.Controls.Add(Me.TabPage_TX_Protocol_LegacyCylator)
        Me.TabControl_TX_Protocol_Selection.Controls.Add(Me.TabPage_TX_Protocol_BitSequence)
        Me.TabControl_TX_Protocol_Selection.Controls.Add(Me.TabPage_TX_Protocol_EasyCodeMode)
        Me.TabControl_TX_Protocol_Selection.Controls.Add(Me.TabPage_TX_Protocol_SetupMode)
        Me.TabControl_TX_Protocol_Selection.Location = New System.Drawing.Point(8, 13)
        Me.TabControl_TX_Protocol_Selection.Name = "TabControl_TX_Protocol_Selection"
        Me.TabControl_TX_Protocol_Selection.SelectedIndex = 0
        Me.TabControl_TX_Protocol_Selection.Size = New System.Drawing.Size(620, 440)
        Me.TabControl_TX_Protocol_Selection.TabIndex = 41
        '
        'TabPage_TX_Protocol_LegacyCylator
        '
        Me.TabPage_TX_Protocol_LegacyCylator.Controls.Add(Me.Legacy_Cylator_LMP1)
        Me.TabPage_TX_Protocol_LegacyCylator.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_TX_Protocol_LegacyCylator.Name = "TabPage_TX_Protocol_LegacyCylator"
        Me.TabPage_TX_Protocol_LegacyCylator.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_TX_Protocol_LegacyCylator.Size = New System.Drawing.Size(612, 414)
        Me.TabPage_TX_Protocol_LegacyCylator.TabIndex = 3
        Me.TabPage_TX_Protocol_LegacyCylator.Text = "Legacy Cylator LMP"
        Me.TabPage_TX_Protocol_LegacyCylator.UseVisualStyleBackColor = True
        '
        'Legacy_Cylator_LMP1
        '
        Me.Legacy_Cylator_LMP1.Location = New System.Drawing.Point(24, 13)
        Me.Legacy_Cylator_LMP1.Margin = New System.Windows.Forms.Padding(4)
        Me.Legacy_Cylator_LMP1.Name = "Legacy_Cylator_LMP1"
        Me.Legacy_Cylator_LMP1.Size = New System.Drawing.Size(569, 450)
        Me.Legacy_Cylator_LMP1.TabIndex = 0
        '
        'TabPage_TX_Protocol_BitSequence
        '
        Me.TabPage_TX_Protocol_BitSequence.Controls.Add(Me.Bit_Sequence_BSP1)
        Me.TabPage_TX_Protocol_BitSequence.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_TX_Protocol_BitSequence.Name = "TabPage_TX_Protocol_BitSequence"
        Me.TabPage_TX_Protocol_BitSequence.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_TX_Protocol_BitSequence.Size = New System.Drawing.Size(612, 414)
        Me.TabPage_TX_Protocol_BitSequence.TabIndex = 4
        Me.TabPage_TX_Protocol_BitSequence.Text = "Bit Sequence BSP"
        Me.TabPage_TX_Protocol_BitSequence.UseVisualStyleBackColor = True
        '
        'Bit_Sequence_BSP1
        '
        Me.Bit_Sequence_BSP1.Location = New System.Drawing.Point(24, 13)
        Me.Bit_Sequence_BSP1.Margin = New System.Windows.Forms.Padding(4)
        Me.Bit_Sequence_BSP1.Name = "Bit_Sequence_BSP1"
        Me.Bit_Sequence_BSP1.Size = New System.Drawing.Size(569, 450)
        Me.Bit_Sequence_BSP1.TabIndex = 0
        '
        'TabPage_TX_Protocol_EasyCodeMode
        '
        Me.TabPage_TX_Protocol_EasyCodeMode.Controls.Add(Me.Easy_Code_Mode1)
        Me.TabPage_TX_Protocol_EasyCodeMode.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_TX_Protocol_EasyCodeMode.Name = "TabPage_TX_Protocol_EasyCodeMode"
        Me.TabPage_TX_Protocol_EasyCodeMode.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_TX_Protocol_EasyCodeMode.Size = New System.Drawing.Size(612, 414)
        Me.TabPage_TX_Protocol_EasyCodeMode.TabIndex = 1
        Me.TabPage_TX_Protocol_EasyCodeMode.Text = "Easy Code Mode ECM"
        Me.TabPage_TX_Protocol_EasyCodeMode.UseVisualStyleBackColor = True
        '
        'Easy_Code_Mode1
        '
        Me.Easy_Code_Mode1.Location = New System.Drawing.Point(24, 20)
        Me.Easy_Code_Mode1.Margin = New System.Windows.Forms.Padding(4)
        Me.Easy_Code_Mode1.Name = "Easy_Code_Mode1"
        Me.Easy_Code_Mode1.Size = New System.Drawing.Size(569, 348)
        Me.Easy_Code_Mode1.TabIndex = 0
        '
        'TabPage_TX_Protocol_SetupMode
        '
        Me.TabPage_TX_Protocol_SetupMode.Controls.Add(Me.Setup_Mode1)
        Me.TabPage_TX_Protocol_SetupMode.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_TX_Protocol_SetupMode.Name = "TabPage_TX_Protocol_SetupMode"
        Me.TabPage_TX_Protocol_SetupMode.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_TX_Protocol_SetupMode.Size = New System.Drawing.Size(612, 414)
        Me.TabPage_TX_Protocol_SetupMode.TabIndex = 2
        Me.TabPage_TX_Protocol_SetupMode.Text = "Setup Mode SM"
        Me.TabPage_TX_Protocol_SetupMode.UseVisualStyleBackColor = True
        '
        'Setup_Mode1
        '
        Me.Setup_Mode1.Location = New System.Drawing.Point(24, 14)
        Me.Setup_Mode1.Margin = New System.Windows.Forms.Padding(4)
        Me.Setup_Mode1.Name = "Setup_Mode1"
        Me.Setup_Mode1.Size = New System.Drawing.Size(569, 402)
        Me.Setup_Mode1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_Xon)
        Me.GroupBox1.Controls.Add(Me.Button_Xoff)
        Me.GroupBox1.Controls.Add(Me.Button_Send)
        Me.GroupBox1.Controls.Add(Me.TB_MR_RX_Data)
        Me.GroupBox1.Controls.Add(Me.TB_MR_TX_Data)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(634, 271)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(364, 178)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Cylator Communication"
        '
        'Button_Xon
        '
        Me.Button_Xon.Location = New System.Drawing.Point(267, 134)
        Me.Button_Xon.Name = "Button_Xon"
        Me.Button_Xon.Size = New System.Drawing.Size(34, 23)
        Me.Button_Xon.TabIndex = 35
        Me.Button_Xon.Text = "Xon"
        Me.Button_Xon.UseVisualStyleBackColor = True
        '
        'Button_Xoff
        '
        Me.Button_Xoff.Location = New System.Drawing.Point(307, 134)
        Me.Button_Xoff.Name = "Button_Xoff"
        Me.Button_Xoff.Size = New System.Drawing.Size(34, 23)
        Me.Button_Xoff.TabIndex = 34
        Me.Button_Xoff.Text = "Xoff"
        Me.Button_Xoff.UseVisualStyleBackColor = True
        '
        'Button_Send
        '
        Me.Button_Send.Location = New System.Drawing.Point(104, 134)
        Me.Button_Send.Name = "Button_Send"
        Me.Button_Send.Size = New System.Drawing.Size(101, 23)
        Me.Button_Send.TabIndex = 33
        Me.Button_Send.Text = "Send Protocol Data"
        Me.Button_Send.UseVisualStyleBackColor = True
        '
        'TB_MR_RX_Data
        '
        Me.TB_MR_RX_Data.Location = New System.Drawing.Point(28, 91)
        Me.TB_MR_RX_Data.Name = "TB_MR_RX_Data"
        Me.TB_MR_RX_Data.Size = New System.Drawing.Size(313, 20)
        Me.TB_MR_RX_Data.TabIndex = 3
        Me.TB_MR_RX_Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_MR_TX_Data
        '
        Me.TB_MR_TX_Data.Location = New System.Drawing.Point(29, 46)
        Me.TB_MR_TX_Data.Name = "TB_MR_TX_Data"
        Me.TB_MR_TX_Data.Size = New System.Drawing.Size(312, 20)
        Me.TB_MR_TX_Data.TabIndex = 2
        Me.TB_MR_TX_Data.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "TX Data (binary)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "RX Data (binary)"
        '
        'TabPage_Reader_Debug
        '
        Me.TabPage_Reader_Debug.Controls.Add(Me.PictureBox3)
        Me.TabPage_Reader_Debug.Controls.Add(Me.Button_Reader_Xon)
        Me.TabPage_Reader_Debug.Controls.Add(Me.Button_Reader_Xoff)
        Me.TabPage_Reader_Debug.Controls.Add(Me.Button_Reader_Clear)
        Me.TabPage_Reader_Debug.Controls.Add(Me.Label25)
        Me.TabPage_Reader_Debug.Controls.Add(Me.Label24)
        Me.TabPage_Reader_Debug.Controls.Add(Me.Label23)
        Me.TabPage_Reader_Debug.Controls.Add(Me.Label13)
        Me.TabPage_Reader_Debug.Controls.Add(Me.PictureBox1)
        Me.TabPage_Reader_Debug.Controls.Add(Me.CB_Reader_AddBCC)
        Me.TabPage_Reader_Debug.Controls.Add(Me.CB_Reader_Calc_Length)
        Me.TabPage_Reader_Debug.Controls.Add(Me.TB_Reader_RX)
        Me.TabPage_Reader_Debug.Controls.Add(Me.TB_Reader_TX)
        Me.TabPage_Reader_Debug.Controls.Add(Me.TB_Reader_Command)
        Me.TabPage_Reader_Debug.Controls.Add(Me.Button_Reader_Send)
        Me.TabPage_Reader_Debug.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Reader_Debug.Name = "TabPage_Reader_Debug"
        Me.TabPage_Reader_Debug.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Reader_Debug.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage_Reader_Debug.TabIndex = 2
        Me.TabPage_Reader_Debug.Text = "Reader"
        Me.TabPage_Reader_Debug.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(519, 39)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(387, 289)
        Me.PictureBox3.TabIndex = 38
        Me.PictureBox3.TabStop = False
        '
        'Button_Reader_Xon
        '
        Me.Button_Reader_Xon.Location = New System.Drawing.Point(858, 623)
        Me.Button_Reader_Xon.Name = "Button_Reader_Xon"
        Me.Button_Reader_Xon.Size = New System.Drawing.Size(34, 23)
        Me.Button_Reader_Xon.TabIndex = 37
        Me.Button_Reader_Xon.Text = "Xon"
        Me.Button_Reader_Xon.UseVisualStyleBackColor = True
        '
        'Button_Reader_Xoff
        '
        Me.Button_Reader_Xoff.Location = New System.Drawing.Point(898, 623)
        Me.Button_Reader_Xoff.Name = "Button_Reader_Xoff"
        Me.Button_Reader_Xoff.Size = New System.Drawing.Size(34, 23)
        Me.Button_Reader_Xoff.TabIndex = 36
        Me.Button_Reader_Xoff.Text = "Xoff"
        Me.Button_Reader_Xoff.UseVisualStyleBackColor = True
        '
        'Button_Reader_Clear
        '
        Me.Button_Reader_Clear.Location = New System.Drawing.Point(716, 541)
        Me.Button_Reader_Clear.Name = "Button_Reader_Clear"
        Me.Button_Reader_Clear.Size = New System.Drawing.Size(89, 23)
        Me.Button_Reader_Clear.TabIndex = 11
        Me.Button_Reader_Clear.Text = "Clear Window"
        Me.Button_Reader_Clear.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(298, 361)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(155, 13)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Binary Communication Protocoll"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(181, 507)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(114, 13)
        Me.Label24.TabIndex = 9
        Me.Label24.Text = "Received from Reader"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(181, 428)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 13)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Send to Reader"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(181, 402)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(92, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Reader Command"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(87, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(383, 284)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'CB_Reader_AddBCC
        '
        Me.CB_Reader_AddBCC.AutoSize = True
        Me.CB_Reader_AddBCC.Location = New System.Drawing.Point(858, 401)
        Me.CB_Reader_AddBCC.Name = "CB_Reader_AddBCC"
        Me.CB_Reader_AddBCC.Size = New System.Drawing.Size(69, 17)
        Me.CB_Reader_AddBCC.TabIndex = 5
        Me.CB_Reader_AddBCC.Text = "Add BCC"
        Me.CB_Reader_AddBCC.UseVisualStyleBackColor = True
        '
        'CB_Reader_Calc_Length
        '
        Me.CB_Reader_Calc_Length.AutoSize = True
        Me.CB_Reader_Calc_Length.Location = New System.Drawing.Point(716, 401)
        Me.CB_Reader_Calc_Length.Name = "CB_Reader_Calc_Length"
        Me.CB_Reader_Calc_Length.Size = New System.Drawing.Size(106, 17)
        Me.CB_Reader_Calc_Length.TabIndex = 4
        Me.CB_Reader_Calc_Length.Text = "Calculate Length"
        Me.CB_Reader_Calc_Length.UseVisualStyleBackColor = True
        '
        'TB_Reader_RX
        '
        Me.TB_Reader_RX.Location = New System.Drawing.Point(301, 504)
        Me.TB_Reader_RX.Multiline = True
        Me.TB_Reader_RX.Name = "TB_Reader_RX"
        Me.TB_Reader_RX.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_Reader_RX.Size = New System.Drawing.Size(375, 142)
        Me.TB_Reader_RX.TabIndex = 3
        Me.TB_Reader_RX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_Reader_TX
        '
        Me.TB_Reader_TX.Location = New System.Drawing.Point(301, 425)
        Me.TB_Reader_TX.Name = "TB_Reader_TX"
        Me.TB_Reader_TX.ReadOnly = True
        Me.TB_Reader_TX.Size = New System.Drawing.Size(375, 20)
        Me.TB_Reader_TX.TabIndex = 2
        Me.TB_Reader_TX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_Reader_Command
        '
        Me.TB_Reader_Command.Location = New System.Drawing.Point(301, 399)
        Me.TB_Reader_Command.Name = "TB_Reader_Command"
        Me.TB_Reader_Command.Size = New System.Drawing.Size(375, 20)
        Me.TB_Reader_Command.TabIndex = 1
        Me.TB_Reader_Command.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button_Reader_Send
        '
        Me.Button_Reader_Send.Location = New System.Drawing.Point(716, 623)
        Me.Button_Reader_Send.Name = "Button_Reader_Send"
        Me.Button_Reader_Send.Size = New System.Drawing.Size(89, 23)
        Me.Button_Reader_Send.TabIndex = 0
        Me.Button_Reader_Send.Text = "Send"
        Me.Button_Reader_Send.UseVisualStyleBackColor = True
        '
        'TabPage_Script
        '
        Me.TabPage_Script.Controls.Add(Me.GroupBox27)
        Me.TabPage_Script.Controls.Add(Me.GroupBox26)
        Me.TabPage_Script.Controls.Add(Me.Label37)
        Me.TabPage_Script.Controls.Add(Me.Button_TabPage_Script_Clear_In)
        Me.TabPage_Script.Controls.Add(Me.Button_TabPage_Script_Clear_Out)
        Me.TabPage_Script.Controls.Add(Me.Label5)
        Me.TabPage_Script.Controls.Add(Me.Label4)
        Me.TabPage_Script.Controls.Add(Me.TB_Script_Out)
        Me.TabPage_Script.Controls.Add(Me.TB_Script_In)
        Me.TabPage_Script.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Script.Name = "TabPage_Script"
        Me.TabPage_Script.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Script.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage_Script.TabIndex = 4
        Me.TabPage_Script.Text = "Script"
        Me.TabPage_Script.UseVisualStyleBackColor = True
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Button_TabPage_Script_Save_File)
        Me.GroupBox27.Controls.Add(Me.Button_TabPage_Script_Open_File)
        Me.GroupBox27.Location = New System.Drawing.Point(45, 18)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(200, 78)
        Me.GroupBox27.TabIndex = 12
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Datei"
        '
        'Button_TabPage_Script_Save_File
        '
        Me.Button_TabPage_Script_Save_File.Location = New System.Drawing.Point(54, 42)
        Me.Button_TabPage_Script_Save_File.Name = "Button_TabPage_Script_Save_File"
        Me.Button_TabPage_Script_Save_File.Size = New System.Drawing.Size(100, 23)
        Me.Button_TabPage_Script_Save_File.TabIndex = 10
        Me.Button_TabPage_Script_Save_File.Text = "Save Script"
        Me.Button_TabPage_Script_Save_File.UseVisualStyleBackColor = True
        '
        'Button_TabPage_Script_Open_File
        '
        Me.Button_TabPage_Script_Open_File.Location = New System.Drawing.Point(54, 13)
        Me.Button_TabPage_Script_Open_File.Name = "Button_TabPage_Script_Open_File"
        Me.Button_TabPage_Script_Open_File.Size = New System.Drawing.Size(100, 23)
        Me.Button_TabPage_Script_Open_File.TabIndex = 11
        Me.Button_TabPage_Script_Open_File.Text = "Open Script"
        Me.Button_TabPage_Script_Open_File.UseVisualStyleBackColor = True
        '
        'GroupBox26
        '
        Me.GroupBox26.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox26.Controls.Add(Me.Button_TabPage_Script_Execute)
        Me.GroupBox26.Controls.Add(Me.Button_TabPage_Script_Step)
        Me.GroupBox26.Location = New System.Drawing.Point(295, 18)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(200, 78)
        Me.GroupBox26.TabIndex = 9
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Control"
        '
        'Button_TabPage_Script_Execute
        '
        Me.Button_TabPage_Script_Execute.Location = New System.Drawing.Point(50, 13)
        Me.Button_TabPage_Script_Execute.Name = "Button_TabPage_Script_Execute"
        Me.Button_TabPage_Script_Execute.Size = New System.Drawing.Size(100, 23)
        Me.Button_TabPage_Script_Execute.TabIndex = 2
        Me.Button_TabPage_Script_Execute.Text = "Run Script"
        Me.Button_TabPage_Script_Execute.UseVisualStyleBackColor = True
        '
        'Button_TabPage_Script_Step
        '
        Me.Button_TabPage_Script_Step.Location = New System.Drawing.Point(50, 42)
        Me.Button_TabPage_Script_Step.Name = "Button_TabPage_Script_Step"
        Me.Button_TabPage_Script_Step.Size = New System.Drawing.Size(100, 23)
        Me.Button_TabPage_Script_Step.TabIndex = 8
        Me.Button_TabPage_Script_Step.Text = "Single Step"
        Me.Button_TabPage_Script_Step.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(42, 639)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(434, 39)
        Me.Label37.TabIndex = 7
        Me.Label37.Text = "Comments can be added and must start with ""//""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A delay can be added with the comm" & _
            "and ""<DLYnnnn>"" with nnnn as delay in milliseconds." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Empty lines are allowed."
        '
        'Button_TabPage_Script_Clear_In
        '
        Me.Button_TabPage_Script_Clear_In.Location = New System.Drawing.Point(224, 600)
        Me.Button_TabPage_Script_Clear_In.Name = "Button_TabPage_Script_Clear_In"
        Me.Button_TabPage_Script_Clear_In.Size = New System.Drawing.Size(50, 23)
        Me.Button_TabPage_Script_Clear_In.TabIndex = 6
        Me.Button_TabPage_Script_Clear_In.Text = "Clear"
        Me.Button_TabPage_Script_Clear_In.UseVisualStyleBackColor = True
        '
        'Button_TabPage_Script_Clear_Out
        '
        Me.Button_TabPage_Script_Clear_Out.Location = New System.Drawing.Point(724, 600)
        Me.Button_TabPage_Script_Clear_Out.Name = "Button_TabPage_Script_Clear_Out"
        Me.Button_TabPage_Script_Clear_Out.Size = New System.Drawing.Size(50, 23)
        Me.Button_TabPage_Script_Clear_Out.TabIndex = 5
        Me.Button_TabPage_Script_Clear_Out.Text = "Clear"
        Me.Button_TabPage_Script_Clear_Out.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(519, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Script Output"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Script Input"
        '
        'TB_Script_Out
        '
        Me.TB_Script_Out.Location = New System.Drawing.Point(522, 128)
        Me.TB_Script_Out.Multiline = True
        Me.TB_Script_Out.Name = "TB_Script_Out"
        Me.TB_Script_Out.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TB_Script_Out.Size = New System.Drawing.Size(450, 466)
        Me.TB_Script_Out.TabIndex = 1
        Me.TB_Script_Out.WordWrap = False
        '
        'TB_Script_In
        '
        Me.TB_Script_In.Location = New System.Drawing.Point(45, 128)
        Me.TB_Script_In.Multiline = True
        Me.TB_Script_In.Name = "TB_Script_In"
        Me.TB_Script_In.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TB_Script_In.Size = New System.Drawing.Size(450, 466)
        Me.TB_Script_In.TabIndex = 0
        Me.TB_Script_In.WordWrap = False
        '
        'TabPage_Reader_Status
        '
        Me.TabPage_Reader_Status.Controls.Add(Me.GroupBox4)
        Me.TabPage_Reader_Status.Controls.Add(Me.GroupBox3)
        Me.TabPage_Reader_Status.Controls.Add(Me.TB_Reader_Config)
        Me.TabPage_Reader_Status.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Reader_Status.Name = "TabPage_Reader_Status"
        Me.TabPage_Reader_Status.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Reader_Status.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage_Reader_Status.TabIndex = 3
        Me.TabPage_Reader_Status.Text = " Reader Configuration"
        Me.TabPage_Reader_Status.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button_Read_Reader_Status_from_XML)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Location = New System.Drawing.Point(774, 215)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(216, 87)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        '
        'Button_Read_Reader_Status_from_XML
        '
        Me.Button_Read_Reader_Status_from_XML.Location = New System.Drawing.Point(73, 43)
        Me.Button_Read_Reader_Status_from_XML.Name = "Button_Read_Reader_Status_from_XML"
        Me.Button_Read_Reader_Status_from_XML.Size = New System.Drawing.Size(75, 20)
        Me.Button_Read_Reader_Status_from_XML.TabIndex = 3
        Me.Button_Read_Reader_Status_from_XML.Text = "Display"
        Me.Button_Read_Reader_Status_from_XML.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(47, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Display Configuration File"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Button_Restore_Reader_Status_to_XML)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Button_Write_Reader_Status_to_XML)
        Me.GroupBox3.Controls.Add(Me.Button_Get_Reader_Status)
        Me.GroupBox3.Location = New System.Drawing.Point(774, 353)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(216, 279)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(37, 205)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Get Configuration from Reader"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Save Reader Configuration to File"
        '
        'Button_Restore_Reader_Status_to_XML
        '
        Me.Button_Restore_Reader_Status_to_XML.Enabled = False
        Me.Button_Restore_Reader_Status_to_XML.Location = New System.Drawing.Point(75, 143)
        Me.Button_Restore_Reader_Status_to_XML.Name = "Button_Restore_Reader_Status_to_XML"
        Me.Button_Restore_Reader_Status_to_XML.Size = New System.Drawing.Size(75, 23)
        Me.Button_Restore_Reader_Status_to_XML.TabIndex = 4
        Me.Button_Restore_Reader_Status_to_XML.Text = "Restore"
        Me.Button_Restore_Reader_Status_to_XML.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 121)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(189, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Restore Reader Configuration from File"
        '
        'Button_Write_Reader_Status_to_XML
        '
        Me.Button_Write_Reader_Status_to_XML.Location = New System.Drawing.Point(75, 59)
        Me.Button_Write_Reader_Status_to_XML.Name = "Button_Write_Reader_Status_to_XML"
        Me.Button_Write_Reader_Status_to_XML.Size = New System.Drawing.Size(75, 23)
        Me.Button_Write_Reader_Status_to_XML.TabIndex = 2
        Me.Button_Write_Reader_Status_to_XML.Text = "Save"
        Me.Button_Write_Reader_Status_to_XML.UseVisualStyleBackColor = True
        '
        'Button_Get_Reader_Status
        '
        Me.Button_Get_Reader_Status.Location = New System.Drawing.Point(75, 227)
        Me.Button_Get_Reader_Status.Name = "Button_Get_Reader_Status"
        Me.Button_Get_Reader_Status.Size = New System.Drawing.Size(75, 23)
        Me.Button_Get_Reader_Status.TabIndex = 0
        Me.Button_Get_Reader_Status.Text = "Get"
        Me.Button_Get_Reader_Status.UseVisualStyleBackColor = True
        '
        'TB_Reader_Config
        '
        Me.TB_Reader_Config.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Reader_Config.Location = New System.Drawing.Point(26, 16)
        Me.TB_Reader_Config.Multiline = True
        Me.TB_Reader_Config.Name = "TB_Reader_Config"
        Me.TB_Reader_Config.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_Reader_Config.Size = New System.Drawing.Size(731, 617)
        Me.TB_Reader_Config.TabIndex = 1
        '
        'TabPage1_EMV
        '
        Me.TabPage1_EMV.Controls.Add(Me.Label17)
        Me.TabPage1_EMV.Controls.Add(Me.ComboBox_EMV_SelectCommand)
        Me.TabPage1_EMV.Controls.Add(Me.CheckBox_EMV_FirstResponseReference)
        Me.TabPage1_EMV.Controls.Add(Me.GroupBox6)
        Me.TabPage1_EMV.Controls.Add(Me.GroupBox5)
        Me.TabPage1_EMV.Controls.Add(Me.Label15)
        Me.TabPage1_EMV.Controls.Add(Me.TB_EMV_Reader_RX_Reference)
        Me.TabPage1_EMV.Controls.Add(Me.Label11)
        Me.TabPage1_EMV.Controls.Add(Me.Label14)
        Me.TabPage1_EMV.Controls.Add(Me.PictureBox2)
        Me.TabPage1_EMV.Controls.Add(Me.TB_EMV_Reader_RX)
        Me.TabPage1_EMV.Controls.Add(Me.TB_EMV_Reader_Command)
        Me.TabPage1_EMV.Controls.Add(Me.Button_EMV_Reader_Send)
        Me.TabPage1_EMV.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1_EMV.Name = "TabPage1_EMV"
        Me.TabPage1_EMV.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1_EMV.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage1_EMV.TabIndex = 5
        Me.TabPage1_EMV.Text = "EMV"
        Me.TabPage1_EMV.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(114, 420)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(96, 13)
        Me.Label17.TabIndex = 36
        Me.Label17.Text = "Select default Cmd"
        '
        'ComboBox_EMV_SelectCommand
        '
        Me.ComboBox_EMV_SelectCommand.FormattingEnabled = True
        Me.ComboBox_EMV_SelectCommand.Items.AddRange(New Object() {"User defined", "Charge only read", "HDX+ read page 3"})
        Me.ComboBox_EMV_SelectCommand.Location = New System.Drawing.Point(233, 417)
        Me.ComboBox_EMV_SelectCommand.Name = "ComboBox_EMV_SelectCommand"
        Me.ComboBox_EMV_SelectCommand.Size = New System.Drawing.Size(375, 21)
        Me.ComboBox_EMV_SelectCommand.TabIndex = 35
        '
        'CheckBox_EMV_FirstResponseReference
        '
        Me.CheckBox_EMV_FirstResponseReference.AutoSize = True
        Me.CheckBox_EMV_FirstResponseReference.Checked = True
        Me.CheckBox_EMV_FirstResponseReference.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_EMV_FirstResponseReference.Location = New System.Drawing.Point(233, 586)
        Me.CheckBox_EMV_FirstResponseReference.Name = "CheckBox_EMV_FirstResponseReference"
        Me.CheckBox_EMV_FirstResponseReference.Size = New System.Drawing.Size(172, 17)
        Me.CheckBox_EMV_FirstResponseReference.TabIndex = 33
        Me.CheckBox_EMV_FirstResponseReference.Text = "Use first response as reference"
        Me.CheckBox_EMV_FirstResponseReference.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Location = New System.Drawing.Point(116, 93)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(332, 214)
        Me.GroupBox6.TabIndex = 32
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Help"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(34, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(273, 156)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = resources.GetString("Label12.Text")
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CB_EMV_Reader_StopOnError)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.TB_EMV_LoopCount)
        Me.GroupBox5.Controls.Add(Me.TB_EMV_ErrorCount)
        Me.GroupBox5.Controls.Add(Me.CB_EMV_Reader_Continuous)
        Me.GroupBox5.Location = New System.Drawing.Point(689, 390)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(190, 211)
        Me.GroupBox5.TabIndex = 30
        Me.GroupBox5.TabStop = False
        '
        'CB_EMV_Reader_StopOnError
        '
        Me.CB_EMV_Reader_StopOnError.AutoSize = True
        Me.CB_EMV_Reader_StopOnError.Location = New System.Drawing.Point(45, 58)
        Me.CB_EMV_Reader_StopOnError.Name = "CB_EMV_Reader_StopOnError"
        Me.CB_EMV_Reader_StopOnError.Size = New System.Drawing.Size(88, 17)
        Me.CB_EMV_Reader_StopOnError.TabIndex = 30
        Me.CB_EMV_Reader_StopOnError.Text = "Stop on Error"
        Me.CB_EMV_Reader_StopOnError.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(45, 146)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "Error Count"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(45, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Loop Count"
        '
        'TB_EMV_LoopCount
        '
        Me.TB_EMV_LoopCount.Location = New System.Drawing.Point(48, 108)
        Me.TB_EMV_LoopCount.Name = "TB_EMV_LoopCount"
        Me.TB_EMV_LoopCount.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_EMV_LoopCount.Size = New System.Drawing.Size(100, 20)
        Me.TB_EMV_LoopCount.TabIndex = 27
        Me.TB_EMV_LoopCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_EMV_ErrorCount
        '
        Me.TB_EMV_ErrorCount.Location = New System.Drawing.Point(48, 161)
        Me.TB_EMV_ErrorCount.Name = "TB_EMV_ErrorCount"
        Me.TB_EMV_ErrorCount.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_EMV_ErrorCount.Size = New System.Drawing.Size(100, 20)
        Me.TB_EMV_ErrorCount.TabIndex = 26
        Me.TB_EMV_ErrorCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_EMV_Reader_Continuous
        '
        Me.CB_EMV_Reader_Continuous.AutoSize = True
        Me.CB_EMV_Reader_Continuous.Location = New System.Drawing.Point(45, 31)
        Me.CB_EMV_Reader_Continuous.Name = "CB_EMV_Reader_Continuous"
        Me.CB_EMV_Reader_Continuous.Size = New System.Drawing.Size(109, 17)
        Me.CB_EMV_Reader_Continuous.TabIndex = 25
        Me.CB_EMV_Reader_Continuous.Text = "Continuous Mode"
        Me.CB_EMV_Reader_Continuous.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(113, 554)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(112, 13)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Compare Response to"
        '
        'TB_EMV_Reader_RX_Reference
        '
        Me.TB_EMV_Reader_RX_Reference.Location = New System.Drawing.Point(233, 551)
        Me.TB_EMV_Reader_RX_Reference.Name = "TB_EMV_Reader_RX_Reference"
        Me.TB_EMV_Reader_RX_Reference.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_EMV_Reader_RX_Reference.Size = New System.Drawing.Size(375, 20)
        Me.TB_EMV_Reader_RX_Reference.TabIndex = 23
        Me.TB_EMV_Reader_RX_Reference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(113, 522)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(93, 13)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Reader Response"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(113, 449)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Reader Command"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(504, 55)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(375, 284)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 18
        Me.PictureBox2.TabStop = False
        '
        'TB_EMV_Reader_RX
        '
        Me.TB_EMV_Reader_RX.Location = New System.Drawing.Point(233, 519)
        Me.TB_EMV_Reader_RX.Name = "TB_EMV_Reader_RX"
        Me.TB_EMV_Reader_RX.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_EMV_Reader_RX.Size = New System.Drawing.Size(375, 20)
        Me.TB_EMV_Reader_RX.TabIndex = 15
        Me.TB_EMV_Reader_RX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TB_EMV_Reader_Command
        '
        Me.TB_EMV_Reader_Command.Location = New System.Drawing.Point(233, 446)
        Me.TB_EMV_Reader_Command.Name = "TB_EMV_Reader_Command"
        Me.TB_EMV_Reader_Command.Size = New System.Drawing.Size(375, 20)
        Me.TB_EMV_Reader_Command.TabIndex = 13
        Me.TB_EMV_Reader_Command.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button_EMV_Reader_Send
        '
        Me.Button_EMV_Reader_Send.Location = New System.Drawing.Point(748, 620)
        Me.Button_EMV_Reader_Send.Name = "Button_EMV_Reader_Send"
        Me.Button_EMV_Reader_Send.Size = New System.Drawing.Size(89, 23)
        Me.Button_EMV_Reader_Send.TabIndex = 12
        Me.Button_EMV_Reader_Send.Text = "Start"
        Me.Button_EMV_Reader_Send.UseVisualStyleBackColor = True
        '
        'TabPage_DSTAES
        '
        Me.TabPage_DSTAES.Controls.Add(Me.GroupBox17)
        Me.TabPage_DSTAES.Controls.Add(Me.GroupBox12)
        Me.TabPage_DSTAES.Controls.Add(Me.GroupBox11)
        Me.TabPage_DSTAES.Controls.Add(Me.GroupBox10)
        Me.TabPage_DSTAES.Controls.Add(Me.GroupBox7)
        Me.TabPage_DSTAES.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage_DSTAES.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_DSTAES.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_DSTAES.Name = "TabPage_DSTAES"
        Me.TabPage_DSTAES.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage_DSTAES.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage_DSTAES.TabIndex = 6
        Me.TabPage_DSTAES.Text = "DST-AES"
        Me.TabPage_DSTAES.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label26)
        Me.GroupBox17.Location = New System.Drawing.Point(658, 12)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(324, 443)
        Me.GroupBox17.TabIndex = 34
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Help"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(15, 33)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(303, 195)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = resources.GetString("Label26.Text")
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label20)
        Me.GroupBox12.Controls.Add(Me.Label19)
        Me.GroupBox12.Controls.Add(Me.Button_DSTAES_SetupSOF)
        Me.GroupBox12.Controls.Add(Me.Button_DSTAES_Send)
        Me.GroupBox12.Location = New System.Drawing.Point(322, 12)
        Me.GroupBox12.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox12.Size = New System.Drawing.Size(307, 158)
        Me.GroupBox12.TabIndex = 33
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Control"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(107, 33)
        Me.Label20.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 13)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "( SOF Pattern )"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(79, 20)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(134, 13)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "Setup Reader for DSTAES"
        '
        'Button_DSTAES_SetupSOF
        '
        Me.Button_DSTAES_SetupSOF.BackColor = System.Drawing.Color.Transparent
        Me.Button_DSTAES_SetupSOF.Location = New System.Drawing.Point(94, 58)
        Me.Button_DSTAES_SetupSOF.Margin = New System.Windows.Forms.Padding(2)
        Me.Button_DSTAES_SetupSOF.Name = "Button_DSTAES_SetupSOF"
        Me.Button_DSTAES_SetupSOF.Size = New System.Drawing.Size(105, 25)
        Me.Button_DSTAES_SetupSOF.TabIndex = 20
        Me.Button_DSTAES_SetupSOF.Text = "Setup"
        Me.Button_DSTAES_SetupSOF.UseVisualStyleBackColor = False
        '
        'Button_DSTAES_Send
        '
        Me.Button_DSTAES_Send.Location = New System.Drawing.Point(94, 115)
        Me.Button_DSTAES_Send.Margin = New System.Windows.Forms.Padding(2)
        Me.Button_DSTAES_Send.Name = "Button_DSTAES_Send"
        Me.Button_DSTAES_Send.Size = New System.Drawing.Size(105, 25)
        Me.Button_DSTAES_Send.TabIndex = 19
        Me.Button_DSTAES_Send.Text = "Send Protocol"
        Me.Button_DSTAES_Send.UseVisualStyleBackColor = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TB_DSTAES_Reader_Cmd)
        Me.GroupBox11.Controls.Add(Me.Label_DSTAES_Reader_Cmd)
        Me.GroupBox11.Location = New System.Drawing.Point(8, 405)
        Me.GroupBox11.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox11.Size = New System.Drawing.Size(620, 50)
        Me.GroupBox11.TabIndex = 32
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Reader Communication"
        '
        'TB_DSTAES_Reader_Cmd
        '
        Me.TB_DSTAES_Reader_Cmd.Location = New System.Drawing.Point(153, 20)
        Me.TB_DSTAES_Reader_Cmd.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_Reader_Cmd.Name = "TB_DSTAES_Reader_Cmd"
        Me.TB_DSTAES_Reader_Cmd.Size = New System.Drawing.Size(442, 20)
        Me.TB_DSTAES_Reader_Cmd.TabIndex = 19
        Me.TB_DSTAES_Reader_Cmd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label_DSTAES_Reader_Cmd
        '
        Me.Label_DSTAES_Reader_Cmd.AutoSize = True
        Me.Label_DSTAES_Reader_Cmd.Location = New System.Drawing.Point(60, 23)
        Me.Label_DSTAES_Reader_Cmd.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_Reader_Cmd.Name = "Label_DSTAES_Reader_Cmd"
        Me.Label_DSTAES_Reader_Cmd.Size = New System.Drawing.Size(92, 13)
        Me.Label_DSTAES_Reader_Cmd.TabIndex = 21
        Me.Label_DSTAES_Reader_Cmd.Text = "Reader Command"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.GroupBox9)
        Me.GroupBox10.Controls.Add(Me.GroupBox8)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 176)
        Me.GroupBox10.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox10.Size = New System.Drawing.Size(620, 224)
        Me.GroupBox10.TabIndex = 31
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Transponder Communication"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TB_DSTAES_ReadStatusDescription)
        Me.GroupBox9.Controls.Add(Me.Label_DSTAES_StartByte)
        Me.GroupBox9.Controls.Add(Me.TB_DSTAES_StartByte)
        Me.GroupBox9.Controls.Add(Me.Label_DSTAES_KeyNr)
        Me.GroupBox9.Controls.Add(Me.TB_DSTAES_KeyNr)
        Me.GroupBox9.Controls.Add(Me.Label_DSTAES_ReadData)
        Me.GroupBox9.Controls.Add(Me.TB_DSTAES_ReadData)
        Me.GroupBox9.Controls.Add(Me.Label_DSTAES_ReadFrameBCC)
        Me.GroupBox9.Controls.Add(Me.TB_DSTAES_ReadFrameBCC)
        Me.GroupBox9.Controls.Add(Me.Label_DSTAES_ReadAddressExt)
        Me.GroupBox9.Controls.Add(Me.TB_DSTAES_ReadAddressExt)
        Me.GroupBox9.Controls.Add(Me.Label_DSTAES_ReadAddress)
        Me.GroupBox9.Controls.Add(Me.TB_DSTAES_ReadAddress)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.TB_DSTAES_Transponder_Uplink)
        Me.GroupBox9.Location = New System.Drawing.Point(314, 24)
        Me.GroupBox9.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox9.Size = New System.Drawing.Size(296, 188)
        Me.GroupBox9.TabIndex = 30
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Uplink"
        '
        'TB_DSTAES_ReadStatusDescription
        '
        Me.TB_DSTAES_ReadStatusDescription.Location = New System.Drawing.Point(14, 108)
        Me.TB_DSTAES_ReadStatusDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_ReadStatusDescription.Name = "TB_DSTAES_ReadStatusDescription"
        Me.TB_DSTAES_ReadStatusDescription.Size = New System.Drawing.Size(264, 20)
        Me.TB_DSTAES_ReadStatusDescription.TabIndex = 39
        '
        'Label_DSTAES_StartByte
        '
        Me.Label_DSTAES_StartByte.AutoSize = True
        Me.Label_DSTAES_StartByte.Location = New System.Drawing.Point(46, 28)
        Me.Label_DSTAES_StartByte.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_StartByte.Name = "Label_DSTAES_StartByte"
        Me.Label_DSTAES_StartByte.Size = New System.Drawing.Size(53, 13)
        Me.Label_DSTAES_StartByte.TabIndex = 38
        Me.Label_DSTAES_StartByte.Text = "Start Byte"
        '
        'TB_DSTAES_StartByte
        '
        Me.TB_DSTAES_StartByte.Location = New System.Drawing.Point(14, 26)
        Me.TB_DSTAES_StartByte.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_StartByte.Name = "TB_DSTAES_StartByte"
        Me.TB_DSTAES_StartByte.Size = New System.Drawing.Size(29, 20)
        Me.TB_DSTAES_StartByte.TabIndex = 37
        '
        'Label_DSTAES_KeyNr
        '
        Me.Label_DSTAES_KeyNr.AutoSize = True
        Me.Label_DSTAES_KeyNr.Location = New System.Drawing.Point(142, 28)
        Me.Label_DSTAES_KeyNr.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_KeyNr.Name = "Label_DSTAES_KeyNr"
        Me.Label_DSTAES_KeyNr.Size = New System.Drawing.Size(35, 13)
        Me.Label_DSTAES_KeyNr.TabIndex = 36
        Me.Label_DSTAES_KeyNr.Text = "Key #"
        '
        'TB_DSTAES_KeyNr
        '
        Me.TB_DSTAES_KeyNr.Location = New System.Drawing.Point(110, 26)
        Me.TB_DSTAES_KeyNr.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_KeyNr.Name = "TB_DSTAES_KeyNr"
        Me.TB_DSTAES_KeyNr.Size = New System.Drawing.Size(29, 20)
        Me.TB_DSTAES_KeyNr.TabIndex = 35
        '
        'Label_DSTAES_ReadData
        '
        Me.Label_DSTAES_ReadData.AutoSize = True
        Me.Label_DSTAES_ReadData.Location = New System.Drawing.Point(142, 51)
        Me.Label_DSTAES_ReadData.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_ReadData.Name = "Label_DSTAES_ReadData"
        Me.Label_DSTAES_ReadData.Size = New System.Drawing.Size(59, 13)
        Me.Label_DSTAES_ReadData.TabIndex = 34
        Me.Label_DSTAES_ReadData.Text = "Read Data"
        '
        'TB_DSTAES_ReadData
        '
        Me.TB_DSTAES_ReadData.Location = New System.Drawing.Point(14, 49)
        Me.TB_DSTAES_ReadData.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_ReadData.Name = "TB_DSTAES_ReadData"
        Me.TB_DSTAES_ReadData.Size = New System.Drawing.Size(124, 20)
        Me.TB_DSTAES_ReadData.TabIndex = 33
        '
        'Label_DSTAES_ReadFrameBCC
        '
        Me.Label_DSTAES_ReadFrameBCC.AutoSize = True
        Me.Label_DSTAES_ReadFrameBCC.Location = New System.Drawing.Point(262, 74)
        Me.Label_DSTAES_ReadFrameBCC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_ReadFrameBCC.Name = "Label_DSTAES_ReadFrameBCC"
        Me.Label_DSTAES_ReadFrameBCC.Size = New System.Drawing.Size(28, 13)
        Me.Label_DSTAES_ReadFrameBCC.TabIndex = 32
        Me.Label_DSTAES_ReadFrameBCC.Text = "BCC"
        '
        'TB_DSTAES_ReadFrameBCC
        '
        Me.TB_DSTAES_ReadFrameBCC.Location = New System.Drawing.Point(220, 72)
        Me.TB_DSTAES_ReadFrameBCC.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_ReadFrameBCC.Name = "TB_DSTAES_ReadFrameBCC"
        Me.TB_DSTAES_ReadFrameBCC.Size = New System.Drawing.Size(38, 20)
        Me.TB_DSTAES_ReadFrameBCC.TabIndex = 31
        '
        'Label_DSTAES_ReadAddressExt
        '
        Me.Label_DSTAES_ReadAddressExt.AutoSize = True
        Me.Label_DSTAES_ReadAddressExt.Location = New System.Drawing.Point(142, 74)
        Me.Label_DSTAES_ReadAddressExt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_ReadAddressExt.Name = "Label_DSTAES_ReadAddressExt"
        Me.Label_DSTAES_ReadAddressExt.Size = New System.Drawing.Size(76, 13)
        Me.Label_DSTAES_ReadAddressExt.TabIndex = 30
        Me.Label_DSTAES_ReadAddressExt.Text = "Read Adr. Ext."
        '
        'TB_DSTAES_ReadAddressExt
        '
        Me.TB_DSTAES_ReadAddressExt.Location = New System.Drawing.Point(110, 72)
        Me.TB_DSTAES_ReadAddressExt.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_ReadAddressExt.Name = "TB_DSTAES_ReadAddressExt"
        Me.TB_DSTAES_ReadAddressExt.Size = New System.Drawing.Size(29, 20)
        Me.TB_DSTAES_ReadAddressExt.TabIndex = 29
        '
        'Label_DSTAES_ReadAddress
        '
        Me.Label_DSTAES_ReadAddress.AutoSize = True
        Me.Label_DSTAES_ReadAddress.Location = New System.Drawing.Point(46, 74)
        Me.Label_DSTAES_ReadAddress.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_ReadAddress.Name = "Label_DSTAES_ReadAddress"
        Me.Label_DSTAES_ReadAddress.Size = New System.Drawing.Size(55, 13)
        Me.Label_DSTAES_ReadAddress.TabIndex = 28
        Me.Label_DSTAES_ReadAddress.Text = "Read Adr."
        '
        'TB_DSTAES_ReadAddress
        '
        Me.TB_DSTAES_ReadAddress.Location = New System.Drawing.Point(14, 72)
        Me.TB_DSTAES_ReadAddress.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_ReadAddress.Name = "TB_DSTAES_ReadAddress"
        Me.TB_DSTAES_ReadAddress.Size = New System.Drawing.Size(29, 20)
        Me.TB_DSTAES_ReadAddress.TabIndex = 27
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 141)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 13)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Transponder Uplink"
        '
        'TB_DSTAES_Transponder_Uplink
        '
        Me.TB_DSTAES_Transponder_Uplink.Location = New System.Drawing.Point(14, 158)
        Me.TB_DSTAES_Transponder_Uplink.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_Transponder_Uplink.Name = "TB_DSTAES_Transponder_Uplink"
        Me.TB_DSTAES_Transponder_Uplink.Size = New System.Drawing.Size(264, 20)
        Me.TB_DSTAES_Transponder_Uplink.TabIndex = 23
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TB_DSTAES_CRC)
        Me.GroupBox8.Controls.Add(Me.Label_DSTAES_BCC)
        Me.GroupBox8.Controls.Add(Me.TB_DSTAES_WriteAddress)
        Me.GroupBox8.Controls.Add(Me.TB_DSTAES_WriteAddressExt)
        Me.GroupBox8.Controls.Add(Me.TB_DSTAES_Transponder_Data)
        Me.GroupBox8.Controls.Add(Me.Label_DSTAES_Transponder_Downlink)
        Me.GroupBox8.Controls.Add(Me.Label_DSTAES_Write_Address)
        Me.GroupBox8.Controls.Add(Me.Label_DSTAES_WriteAddressExt)
        Me.GroupBox8.Location = New System.Drawing.Point(10, 24)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Size = New System.Drawing.Size(296, 188)
        Me.GroupBox8.TabIndex = 29
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Downlink"
        '
        'TB_DSTAES_CRC
        '
        Me.TB_DSTAES_CRC.Location = New System.Drawing.Point(14, 72)
        Me.TB_DSTAES_CRC.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_CRC.Name = "TB_DSTAES_CRC"
        Me.TB_DSTAES_CRC.Size = New System.Drawing.Size(38, 20)
        Me.TB_DSTAES_CRC.TabIndex = 26
        '
        'Label_DSTAES_BCC
        '
        Me.Label_DSTAES_BCC.AutoSize = True
        Me.Label_DSTAES_BCC.Location = New System.Drawing.Point(56, 74)
        Me.Label_DSTAES_BCC.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_BCC.Name = "Label_DSTAES_BCC"
        Me.Label_DSTAES_BCC.Size = New System.Drawing.Size(28, 13)
        Me.Label_DSTAES_BCC.TabIndex = 27
        Me.Label_DSTAES_BCC.Text = "BCC"
        '
        'TB_DSTAES_WriteAddress
        '
        Me.TB_DSTAES_WriteAddress.Location = New System.Drawing.Point(14, 26)
        Me.TB_DSTAES_WriteAddress.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_WriteAddress.Name = "TB_DSTAES_WriteAddress"
        Me.TB_DSTAES_WriteAddress.Size = New System.Drawing.Size(38, 20)
        Me.TB_DSTAES_WriteAddress.TabIndex = 20
        '
        'TB_DSTAES_WriteAddressExt
        '
        Me.TB_DSTAES_WriteAddressExt.Location = New System.Drawing.Point(142, 26)
        Me.TB_DSTAES_WriteAddressExt.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_WriteAddressExt.Name = "TB_DSTAES_WriteAddressExt"
        Me.TB_DSTAES_WriteAddressExt.Size = New System.Drawing.Size(38, 20)
        Me.TB_DSTAES_WriteAddressExt.TabIndex = 21
        '
        'TB_DSTAES_Transponder_Data
        '
        Me.TB_DSTAES_Transponder_Data.Location = New System.Drawing.Point(14, 158)
        Me.TB_DSTAES_Transponder_Data.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_Transponder_Data.Name = "TB_DSTAES_Transponder_Data"
        Me.TB_DSTAES_Transponder_Data.Size = New System.Drawing.Size(264, 20)
        Me.TB_DSTAES_Transponder_Data.TabIndex = 22
        '
        'Label_DSTAES_Transponder_Downlink
        '
        Me.Label_DSTAES_Transponder_Downlink.AutoSize = True
        Me.Label_DSTAES_Transponder_Downlink.Location = New System.Drawing.Point(12, 141)
        Me.Label_DSTAES_Transponder_Downlink.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_Transponder_Downlink.Name = "Label_DSTAES_Transponder_Downlink"
        Me.Label_DSTAES_Transponder_Downlink.Size = New System.Drawing.Size(114, 13)
        Me.Label_DSTAES_Transponder_Downlink.TabIndex = 25
        Me.Label_DSTAES_Transponder_Downlink.Text = "Transponder Downlink"
        '
        'Label_DSTAES_Write_Address
        '
        Me.Label_DSTAES_Write_Address.AutoSize = True
        Me.Label_DSTAES_Write_Address.Location = New System.Drawing.Point(56, 28)
        Me.Label_DSTAES_Write_Address.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_Write_Address.Name = "Label_DSTAES_Write_Address"
        Me.Label_DSTAES_Write_Address.Size = New System.Drawing.Size(73, 13)
        Me.Label_DSTAES_Write_Address.TabIndex = 23
        Me.Label_DSTAES_Write_Address.Text = "Write Address"
        '
        'Label_DSTAES_WriteAddressExt
        '
        Me.Label_DSTAES_WriteAddressExt.AutoSize = True
        Me.Label_DSTAES_WriteAddressExt.Location = New System.Drawing.Point(184, 28)
        Me.Label_DSTAES_WriteAddressExt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_WriteAddressExt.Name = "Label_DSTAES_WriteAddressExt"
        Me.Label_DSTAES_WriteAddressExt.Size = New System.Drawing.Size(94, 13)
        Me.Label_DSTAES_WriteAddressExt.TabIndex = 24
        Me.Label_DSTAES_WriteAddressExt.Text = "Write Address Ext."
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TB_DSTAES_Param2)
        Me.GroupBox7.Controls.Add(Me.CB_DSTAES_Command)
        Me.GroupBox7.Controls.Add(Me.TB_DSTAES_Param1)
        Me.GroupBox7.Controls.Add(Me.TB_DSTAES_Param3)
        Me.GroupBox7.Controls.Add(Me.TB_DSTAES_Param4)
        Me.GroupBox7.Controls.Add(Me.Label_DSTAES_Param1)
        Me.GroupBox7.Controls.Add(Me.Label_DSTAES_Param2)
        Me.GroupBox7.Controls.Add(Me.Label_DSTAES_Param3)
        Me.GroupBox7.Controls.Add(Me.Label_DSTAES_Param4)
        Me.GroupBox7.Controls.Add(Me.Label_DSTAES_Cmd)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 12)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox7.Size = New System.Drawing.Size(306, 158)
        Me.GroupBox7.TabIndex = 28
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "DSTAES Command"
        '
        'TB_DSTAES_Param2
        '
        Me.TB_DSTAES_Param2.Location = New System.Drawing.Point(25, 78)
        Me.TB_DSTAES_Param2.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_Param2.Name = "TB_DSTAES_Param2"
        Me.TB_DSTAES_Param2.Size = New System.Drawing.Size(110, 20)
        Me.TB_DSTAES_Param2.TabIndex = 7
        Me.TB_DSTAES_Param2.Text = "0"
        '
        'CB_DSTAES_Command
        '
        Me.CB_DSTAES_Command.FormattingEnabled = True
        Me.CB_DSTAES_Command.Location = New System.Drawing.Point(25, 21)
        Me.CB_DSTAES_Command.Margin = New System.Windows.Forms.Padding(2)
        Me.CB_DSTAES_Command.Name = "CB_DSTAES_Command"
        Me.CB_DSTAES_Command.Size = New System.Drawing.Size(224, 21)
        Me.CB_DSTAES_Command.TabIndex = 5
        '
        'TB_DSTAES_Param1
        '
        Me.TB_DSTAES_Param1.Location = New System.Drawing.Point(25, 55)
        Me.TB_DSTAES_Param1.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_Param1.Name = "TB_DSTAES_Param1"
        Me.TB_DSTAES_Param1.Size = New System.Drawing.Size(110, 20)
        Me.TB_DSTAES_Param1.TabIndex = 6
        Me.TB_DSTAES_Param1.Text = "0"
        '
        'TB_DSTAES_Param3
        '
        Me.TB_DSTAES_Param3.Location = New System.Drawing.Point(25, 101)
        Me.TB_DSTAES_Param3.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_Param3.Name = "TB_DSTAES_Param3"
        Me.TB_DSTAES_Param3.Size = New System.Drawing.Size(110, 20)
        Me.TB_DSTAES_Param3.TabIndex = 8
        Me.TB_DSTAES_Param3.Text = "0"
        '
        'TB_DSTAES_Param4
        '
        Me.TB_DSTAES_Param4.Location = New System.Drawing.Point(25, 124)
        Me.TB_DSTAES_Param4.Margin = New System.Windows.Forms.Padding(2)
        Me.TB_DSTAES_Param4.Name = "TB_DSTAES_Param4"
        Me.TB_DSTAES_Param4.Size = New System.Drawing.Size(110, 20)
        Me.TB_DSTAES_Param4.TabIndex = 9
        Me.TB_DSTAES_Param4.Text = "0"
        '
        'Label_DSTAES_Param1
        '
        Me.Label_DSTAES_Param1.AutoSize = True
        Me.Label_DSTAES_Param1.Location = New System.Drawing.Point(137, 58)
        Me.Label_DSTAES_Param1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_Param1.Name = "Label_DSTAES_Param1"
        Me.Label_DSTAES_Param1.Size = New System.Drawing.Size(45, 13)
        Me.Label_DSTAES_Param1.TabIndex = 10
        Me.Label_DSTAES_Param1.Text = "Label18"
        '
        'Label_DSTAES_Param2
        '
        Me.Label_DSTAES_Param2.AutoSize = True
        Me.Label_DSTAES_Param2.Location = New System.Drawing.Point(138, 80)
        Me.Label_DSTAES_Param2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_Param2.Name = "Label_DSTAES_Param2"
        Me.Label_DSTAES_Param2.Size = New System.Drawing.Size(45, 13)
        Me.Label_DSTAES_Param2.TabIndex = 11
        Me.Label_DSTAES_Param2.Text = "Label19"
        '
        'Label_DSTAES_Param3
        '
        Me.Label_DSTAES_Param3.AutoSize = True
        Me.Label_DSTAES_Param3.Location = New System.Drawing.Point(138, 103)
        Me.Label_DSTAES_Param3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_Param3.Name = "Label_DSTAES_Param3"
        Me.Label_DSTAES_Param3.Size = New System.Drawing.Size(45, 13)
        Me.Label_DSTAES_Param3.TabIndex = 12
        Me.Label_DSTAES_Param3.Text = "Label20"
        '
        'Label_DSTAES_Param4
        '
        Me.Label_DSTAES_Param4.AutoSize = True
        Me.Label_DSTAES_Param4.Location = New System.Drawing.Point(137, 126)
        Me.Label_DSTAES_Param4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_Param4.Name = "Label_DSTAES_Param4"
        Me.Label_DSTAES_Param4.Size = New System.Drawing.Size(45, 13)
        Me.Label_DSTAES_Param4.TabIndex = 13
        Me.Label_DSTAES_Param4.Text = "Label21"
        '
        'Label_DSTAES_Cmd
        '
        Me.Label_DSTAES_Cmd.AutoSize = True
        Me.Label_DSTAES_Cmd.Location = New System.Drawing.Point(252, 24)
        Me.Label_DSTAES_Cmd.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label_DSTAES_Cmd.Name = "Label_DSTAES_Cmd"
        Me.Label_DSTAES_Cmd.Size = New System.Drawing.Size(54, 13)
        Me.Label_DSTAES_Cmd.TabIndex = 14
        Me.Label_DSTAES_Cmd.Text = "Command"
        '
        'TabPage_DSTAES_Memory
        '
        Me.TabPage_DSTAES_Memory.Controls.Add(Me.TabControl_DSTAES_Mem)
        Me.TabPage_DSTAES_Memory.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage_DSTAES_Memory.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_DSTAES_Memory.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPage_DSTAES_Memory.Name = "TabPage_DSTAES_Memory"
        Me.TabPage_DSTAES_Memory.Padding = New System.Windows.Forms.Padding(2)
        Me.TabPage_DSTAES_Memory.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage_DSTAES_Memory.TabIndex = 7
        Me.TabPage_DSTAES_Memory.Text = "DST-AES Memory"
        Me.TabPage_DSTAES_Memory.UseVisualStyleBackColor = True
        '
        'TabControl_DSTAES_Mem
        '
        Me.TabControl_DSTAES_Mem.Controls.Add(Me.TabPage_DSTAES_Mem_Bank3)
        Me.TabControl_DSTAES_Mem.Controls.Add(Me.TabPage_DSTAES_Mem_Bank7)
        Me.TabControl_DSTAES_Mem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl_DSTAES_Mem.Location = New System.Drawing.Point(16, 20)
        Me.TabControl_DSTAES_Mem.Name = "TabControl_DSTAES_Mem"
        Me.TabControl_DSTAES_Mem.SelectedIndex = 0
        Me.TabControl_DSTAES_Mem.Size = New System.Drawing.Size(971, 654)
        Me.TabControl_DSTAES_Mem.TabIndex = 8
        '
        'TabPage_DSTAES_Mem_Bank3
        '
        Me.TabPage_DSTAES_Mem_Bank3.Controls.Add(Me.DataGridView_DSTAES_Bank3)
        Me.TabPage_DSTAES_Mem_Bank3.Controls.Add(Me.GroupBox13)
        Me.TabPage_DSTAES_Mem_Bank3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage_DSTAES_Mem_Bank3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_DSTAES_Mem_Bank3.Name = "TabPage_DSTAES_Mem_Bank3"
        Me.TabPage_DSTAES_Mem_Bank3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_DSTAES_Mem_Bank3.Size = New System.Drawing.Size(963, 628)
        Me.TabPage_DSTAES_Mem_Bank3.TabIndex = 0
        Me.TabPage_DSTAES_Mem_Bank3.Text = "Bank3"
        Me.TabPage_DSTAES_Mem_Bank3.UseVisualStyleBackColor = True
        '
        'DataGridView_DSTAES_Bank3
        '
        Me.DataGridView_DSTAES_Bank3.AllowUserToAddRows = False
        Me.DataGridView_DSTAES_Bank3.AllowUserToDeleteRows = False
        Me.DataGridView_DSTAES_Bank3.AllowUserToResizeColumns = False
        Me.DataGridView_DSTAES_Bank3.AllowUserToResizeRows = False
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView_DSTAES_Bank3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView_DSTAES_Bank3.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_DSTAES_Bank3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView_DSTAES_Bank3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_DSTAES_Bank3.Location = New System.Drawing.Point(28, 22)
        Me.DataGridView_DSTAES_Bank3.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView_DSTAES_Bank3.Name = "DataGridView_DSTAES_Bank3"
        Me.DataGridView_DSTAES_Bank3.RowTemplate.Height = 24
        Me.DataGridView_DSTAES_Bank3.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DataGridView_DSTAES_Bank3.Size = New System.Drawing.Size(713, 348)
        Me.DataGridView_DSTAES_Bank3.TabIndex = 0
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label21)
        Me.GroupBox13.Controls.Add(Me.GroupBox15)
        Me.GroupBox13.Controls.Add(Me.Button_DSTAES_Memory_Write_Bank3)
        Me.GroupBox13.Controls.Add(Me.Button_DSTAES_Memory_Read_Bank3)
        Me.GroupBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(757, 14)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(189, 356)
        Me.GroupBox13.TabIndex = 6
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Control"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(29, 225)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(129, 26)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Program and Lock affects" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "only enabled pages"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.CheckBox_DSTAES_Bank3_Lock_Bit2)
        Me.GroupBox15.Controls.Add(Me.CheckBox_DSTAES_Bank3_Lock_Bit1)
        Me.GroupBox15.Controls.Add(Me.CheckBox_DSTAES_Bank3_Lock_Bit0)
        Me.GroupBox15.Controls.Add(Me.Button_DSTAES_Memory_Lock_Bank3)
        Me.GroupBox15.Location = New System.Drawing.Point(17, 20)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(157, 147)
        Me.GroupBox15.TabIndex = 12
        Me.GroupBox15.TabStop = False
        '
        'CheckBox_DSTAES_Bank3_Lock_Bit2
        '
        Me.CheckBox_DSTAES_Bank3_Lock_Bit2.AutoSize = True
        Me.CheckBox_DSTAES_Bank3_Lock_Bit2.Location = New System.Drawing.Point(26, 69)
        Me.CheckBox_DSTAES_Bank3_Lock_Bit2.Name = "CheckBox_DSTAES_Bank3_Lock_Bit2"
        Me.CheckBox_DSTAES_Bank3_Lock_Bit2.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox_DSTAES_Bank3_Lock_Bit2.TabIndex = 9
        Me.CheckBox_DSTAES_Bank3_Lock_Bit2.Text = "Page Mutual"
        Me.CheckBox_DSTAES_Bank3_Lock_Bit2.UseVisualStyleBackColor = True
        '
        'CheckBox_DSTAES_Bank3_Lock_Bit1
        '
        Me.CheckBox_DSTAES_Bank3_Lock_Bit1.AutoSize = True
        Me.CheckBox_DSTAES_Bank3_Lock_Bit1.Location = New System.Drawing.Point(26, 46)
        Me.CheckBox_DSTAES_Bank3_Lock_Bit1.Name = "CheckBox_DSTAES_Bank3_Lock_Bit1"
        Me.CheckBox_DSTAES_Bank3_Lock_Bit1.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox_DSTAES_Bank3_Lock_Bit1.TabIndex = 8
        Me.CheckBox_DSTAES_Bank3_Lock_Bit1.Text = "LF off / SPI only"
        Me.CheckBox_DSTAES_Bank3_Lock_Bit1.UseVisualStyleBackColor = True
        '
        'CheckBox_DSTAES_Bank3_Lock_Bit0
        '
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.AutoSize = True
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.Checked = True
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.Location = New System.Drawing.Point(26, 23)
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.Name = "CheckBox_DSTAES_Bank3_Lock_Bit0"
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.TabIndex = 7
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.Text = "Program Lock"
        Me.CheckBox_DSTAES_Bank3_Lock_Bit0.UseVisualStyleBackColor = True
        '
        'Button_DSTAES_Memory_Lock_Bank3
        '
        Me.Button_DSTAES_Memory_Lock_Bank3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DSTAES_Memory_Lock_Bank3.Location = New System.Drawing.Point(26, 101)
        Me.Button_DSTAES_Memory_Lock_Bank3.Name = "Button_DSTAES_Memory_Lock_Bank3"
        Me.Button_DSTAES_Memory_Lock_Bank3.Size = New System.Drawing.Size(100, 23)
        Me.Button_DSTAES_Memory_Lock_Bank3.TabIndex = 6
        Me.Button_DSTAES_Memory_Lock_Bank3.Text = "Lock"
        Me.Button_DSTAES_Memory_Lock_Bank3.UseVisualStyleBackColor = True
        '
        'Button_DSTAES_Memory_Write_Bank3
        '
        Me.Button_DSTAES_Memory_Write_Bank3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DSTAES_Memory_Write_Bank3.Location = New System.Drawing.Point(46, 185)
        Me.Button_DSTAES_Memory_Write_Bank3.Name = "Button_DSTAES_Memory_Write_Bank3"
        Me.Button_DSTAES_Memory_Write_Bank3.Size = New System.Drawing.Size(100, 23)
        Me.Button_DSTAES_Memory_Write_Bank3.TabIndex = 5
        Me.Button_DSTAES_Memory_Write_Bank3.Text = "Program"
        Me.Button_DSTAES_Memory_Write_Bank3.UseVisualStyleBackColor = True
        '
        'Button_DSTAES_Memory_Read_Bank3
        '
        Me.Button_DSTAES_Memory_Read_Bank3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DSTAES_Memory_Read_Bank3.Location = New System.Drawing.Point(43, 298)
        Me.Button_DSTAES_Memory_Read_Bank3.Name = "Button_DSTAES_Memory_Read_Bank3"
        Me.Button_DSTAES_Memory_Read_Bank3.Size = New System.Drawing.Size(100, 23)
        Me.Button_DSTAES_Memory_Read_Bank3.TabIndex = 1
        Me.Button_DSTAES_Memory_Read_Bank3.Text = "Read Bank 3"
        Me.Button_DSTAES_Memory_Read_Bank3.UseVisualStyleBackColor = True
        '
        'TabPage_DSTAES_Mem_Bank7
        '
        Me.TabPage_DSTAES_Mem_Bank7.Controls.Add(Me.DataGridView_DSTAES_Bank7)
        Me.TabPage_DSTAES_Mem_Bank7.Controls.Add(Me.GroupBox14)
        Me.TabPage_DSTAES_Mem_Bank7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_DSTAES_Mem_Bank7.Name = "TabPage_DSTAES_Mem_Bank7"
        Me.TabPage_DSTAES_Mem_Bank7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_DSTAES_Mem_Bank7.Size = New System.Drawing.Size(963, 628)
        Me.TabPage_DSTAES_Mem_Bank7.TabIndex = 1
        Me.TabPage_DSTAES_Mem_Bank7.Text = "Bank7"
        Me.TabPage_DSTAES_Mem_Bank7.UseVisualStyleBackColor = True
        '
        'DataGridView_DSTAES_Bank7
        '
        Me.DataGridView_DSTAES_Bank7.AllowUserToAddRows = False
        Me.DataGridView_DSTAES_Bank7.AllowUserToDeleteRows = False
        Me.DataGridView_DSTAES_Bank7.AllowUserToResizeColumns = False
        Me.DataGridView_DSTAES_Bank7.AllowUserToResizeRows = False
        Me.DataGridView_DSTAES_Bank7.BackgroundColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_DSTAES_Bank7.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView_DSTAES_Bank7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_DSTAES_Bank7.DefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView_DSTAES_Bank7.Location = New System.Drawing.Point(23, 20)
        Me.DataGridView_DSTAES_Bank7.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView_DSTAES_Bank7.Name = "DataGridView_DSTAES_Bank7"
        Me.DataGridView_DSTAES_Bank7.RowTemplate.Height = 24
        Me.DataGridView_DSTAES_Bank7.Size = New System.Drawing.Size(728, 590)
        Me.DataGridView_DSTAES_Bank7.TabIndex = 0
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.GroupBox16)
        Me.GroupBox14.Controls.Add(Me.Button_DSTAES_Memory_Write_Bank7)
        Me.GroupBox14.Controls.Add(Me.Label22)
        Me.GroupBox14.Controls.Add(Me.Button_DSTAES_Memory_Read_Bank7)
        Me.GroupBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(766, 14)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(189, 356)
        Me.GroupBox14.TabIndex = 7
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Control"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CheckBox_DSTAES_Bank7_Lock_Bit2)
        Me.GroupBox16.Controls.Add(Me.CheckBox_DSTAES_Bank7_Lock_Bit1)
        Me.GroupBox16.Controls.Add(Me.CheckBox_DSTAES_Bank7_Lock_Bit0)
        Me.GroupBox16.Controls.Add(Me.Button_DSTAES_Memory_Lock_Bank7)
        Me.GroupBox16.Location = New System.Drawing.Point(17, 20)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(157, 147)
        Me.GroupBox16.TabIndex = 16
        Me.GroupBox16.TabStop = False
        '
        'CheckBox_DSTAES_Bank7_Lock_Bit2
        '
        Me.CheckBox_DSTAES_Bank7_Lock_Bit2.AutoSize = True
        Me.CheckBox_DSTAES_Bank7_Lock_Bit2.Location = New System.Drawing.Point(26, 69)
        Me.CheckBox_DSTAES_Bank7_Lock_Bit2.Name = "CheckBox_DSTAES_Bank7_Lock_Bit2"
        Me.CheckBox_DSTAES_Bank7_Lock_Bit2.Size = New System.Drawing.Size(86, 17)
        Me.CheckBox_DSTAES_Bank7_Lock_Bit2.TabIndex = 9
        Me.CheckBox_DSTAES_Bank7_Lock_Bit2.Text = "Page Mutual"
        Me.CheckBox_DSTAES_Bank7_Lock_Bit2.UseVisualStyleBackColor = True
        '
        'CheckBox_DSTAES_Bank7_Lock_Bit1
        '
        Me.CheckBox_DSTAES_Bank7_Lock_Bit1.AutoSize = True
        Me.CheckBox_DSTAES_Bank7_Lock_Bit1.Location = New System.Drawing.Point(26, 46)
        Me.CheckBox_DSTAES_Bank7_Lock_Bit1.Name = "CheckBox_DSTAES_Bank7_Lock_Bit1"
        Me.CheckBox_DSTAES_Bank7_Lock_Bit1.Size = New System.Drawing.Size(103, 17)
        Me.CheckBox_DSTAES_Bank7_Lock_Bit1.TabIndex = 8
        Me.CheckBox_DSTAES_Bank7_Lock_Bit1.Text = "LF off / SPI only"
        Me.CheckBox_DSTAES_Bank7_Lock_Bit1.UseVisualStyleBackColor = True
        '
        'CheckBox_DSTAES_Bank7_Lock_Bit0
        '
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.AutoSize = True
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.Checked = True
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.Location = New System.Drawing.Point(26, 23)
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.Name = "CheckBox_DSTAES_Bank7_Lock_Bit0"
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.TabIndex = 7
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.Text = "Program Lock"
        Me.CheckBox_DSTAES_Bank7_Lock_Bit0.UseVisualStyleBackColor = True
        '
        'Button_DSTAES_Memory_Lock_Bank7
        '
        Me.Button_DSTAES_Memory_Lock_Bank7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DSTAES_Memory_Lock_Bank7.Location = New System.Drawing.Point(26, 101)
        Me.Button_DSTAES_Memory_Lock_Bank7.Name = "Button_DSTAES_Memory_Lock_Bank7"
        Me.Button_DSTAES_Memory_Lock_Bank7.Size = New System.Drawing.Size(100, 23)
        Me.Button_DSTAES_Memory_Lock_Bank7.TabIndex = 6
        Me.Button_DSTAES_Memory_Lock_Bank7.Text = "Lock"
        Me.Button_DSTAES_Memory_Lock_Bank7.UseVisualStyleBackColor = True
        '
        'Button_DSTAES_Memory_Write_Bank7
        '
        Me.Button_DSTAES_Memory_Write_Bank7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DSTAES_Memory_Write_Bank7.Location = New System.Drawing.Point(46, 185)
        Me.Button_DSTAES_Memory_Write_Bank7.Name = "Button_DSTAES_Memory_Write_Bank7"
        Me.Button_DSTAES_Memory_Write_Bank7.Size = New System.Drawing.Size(100, 23)
        Me.Button_DSTAES_Memory_Write_Bank7.TabIndex = 15
        Me.Button_DSTAES_Memory_Write_Bank7.Text = "Program"
        Me.Button_DSTAES_Memory_Write_Bank7.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(29, 225)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(129, 26)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Program and Lock affects" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "only enabled pages"
        '
        'Button_DSTAES_Memory_Read_Bank7
        '
        Me.Button_DSTAES_Memory_Read_Bank7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DSTAES_Memory_Read_Bank7.Location = New System.Drawing.Point(43, 298)
        Me.Button_DSTAES_Memory_Read_Bank7.Name = "Button_DSTAES_Memory_Read_Bank7"
        Me.Button_DSTAES_Memory_Read_Bank7.Size = New System.Drawing.Size(100, 23)
        Me.Button_DSTAES_Memory_Read_Bank7.TabIndex = 2
        Me.Button_DSTAES_Memory_Read_Bank7.Text = "Read Bank 7"
        Me.Button_DSTAES_Memory_Read_Bank7.UseVisualStyleBackColor = True
        '
        'TabPage_ESR
        '
        Me.TabPage_ESR.Controls.Add(Me.Label38)
        Me.TabPage_ESR.Controls.Add(Me.GroupBox25)
        Me.TabPage_ESR.Controls.Add(Me.GroupBox24)
        Me.TabPage_ESR.Controls.Add(Me.GroupBox23)
        Me.TabPage_ESR.Controls.Add(Me.GroupBox22)
        Me.TabPage_ESR.Controls.Add(Me.GroupBox20)
        Me.TabPage_ESR.Controls.Add(Me.GroupBox19)
        Me.TabPage_ESR.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_ESR.Name = "TabPage_ESR"
        Me.TabPage_ESR.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_ESR.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage_ESR.TabIndex = 8
        Me.TabPage_ESR.Text = "External SR"
        Me.TabPage_ESR.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.ForeColor = System.Drawing.Color.Red
        Me.Label38.Location = New System.Drawing.Point(41, 18)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(232, 13)
        Me.Label38.TabIndex = 29
        Me.Label38.Text = "This function requires a special firmware version"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.Label34)
        Me.GroupBox25.Controls.Add(Me.Label35)
        Me.GroupBox25.Controls.Add(Me.TB_ESR_DataIn_0xE3)
        Me.GroupBox25.Controls.Add(Me.TB_ESR_DataOut_0xE3)
        Me.GroupBox25.Controls.Add(Me.Button_ESR_SendCmd_0xE3)
        Me.GroupBox25.Location = New System.Drawing.Point(44, 439)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(411, 100)
        Me.GroupBox25.TabIndex = 28
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Access External Shift Register ( Cmd 0xE3 )"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(299, 67)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(108, 13)
        Me.Label34.TabIndex = 31
        Me.Label34.Text = "Received Data Word"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(299, 31)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(87, 13)
        Me.Label35.TabIndex = 30
        Me.Label35.Text = "Send Data Word"
        '
        'TB_ESR_DataIn_0xE3
        '
        Me.TB_ESR_DataIn_0xE3.Location = New System.Drawing.Point(238, 64)
        Me.TB_ESR_DataIn_0xE3.Name = "TB_ESR_DataIn_0xE3"
        Me.TB_ESR_DataIn_0xE3.ReadOnly = True
        Me.TB_ESR_DataIn_0xE3.Size = New System.Drawing.Size(55, 20)
        Me.TB_ESR_DataIn_0xE3.TabIndex = 29
        '
        'TB_ESR_DataOut_0xE3
        '
        Me.TB_ESR_DataOut_0xE3.Location = New System.Drawing.Point(238, 28)
        Me.TB_ESR_DataOut_0xE3.Name = "TB_ESR_DataOut_0xE3"
        Me.TB_ESR_DataOut_0xE3.Size = New System.Drawing.Size(55, 20)
        Me.TB_ESR_DataOut_0xE3.TabIndex = 28
        Me.TB_ESR_DataOut_0xE3.Text = "0000"
        '
        'Button_ESR_SendCmd_0xE3
        '
        Me.Button_ESR_SendCmd_0xE3.Location = New System.Drawing.Point(45, 38)
        Me.Button_ESR_SendCmd_0xE3.Name = "Button_ESR_SendCmd_0xE3"
        Me.Button_ESR_SendCmd_0xE3.Size = New System.Drawing.Size(110, 23)
        Me.Button_ESR_SendCmd_0xE3.TabIndex = 16
        Me.Button_ESR_SendCmd_0xE3.Text = "Send Command"
        Me.Button_ESR_SendCmd_0xE3.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label33)
        Me.GroupBox24.Controls.Add(Me.TB_ESR_DataIn_0xE2)
        Me.GroupBox24.Controls.Add(Me.Button_ESR_SendCmd_0xE2)
        Me.GroupBox24.Location = New System.Drawing.Point(44, 319)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(411, 100)
        Me.GroupBox24.TabIndex = 27
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Get SIG_IN_n Signals ( Command 0xE2 )"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(282, 49)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(103, 13)
        Me.Label33.TabIndex = 32
        Me.Label33.Text = "Received Data Byte"
        '
        'TB_ESR_DataIn_0xE2
        '
        Me.TB_ESR_DataIn_0xE2.Location = New System.Drawing.Point(238, 46)
        Me.TB_ESR_DataIn_0xE2.Name = "TB_ESR_DataIn_0xE2"
        Me.TB_ESR_DataIn_0xE2.ReadOnly = True
        Me.TB_ESR_DataIn_0xE2.Size = New System.Drawing.Size(38, 20)
        Me.TB_ESR_DataIn_0xE2.TabIndex = 29
        '
        'Button_ESR_SendCmd_0xE2
        '
        Me.Button_ESR_SendCmd_0xE2.Location = New System.Drawing.Point(45, 44)
        Me.Button_ESR_SendCmd_0xE2.Name = "Button_ESR_SendCmd_0xE2"
        Me.Button_ESR_SendCmd_0xE2.Size = New System.Drawing.Size(110, 23)
        Me.Button_ESR_SendCmd_0xE2.TabIndex = 25
        Me.Button_ESR_SendCmd_0xE2.Text = "Send Command"
        Me.Button_ESR_SendCmd_0xE2.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label32)
        Me.GroupBox23.Controls.Add(Me.Label31)
        Me.GroupBox23.Controls.Add(Me.TB_ESR_DataIn_0xE1)
        Me.GroupBox23.Controls.Add(Me.TB_ESR_DataOut_0xE1)
        Me.GroupBox23.Controls.Add(Me.Button_ESR_SendCmd_0xE1)
        Me.GroupBox23.Location = New System.Drawing.Point(44, 200)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(411, 100)
        Me.GroupBox23.TabIndex = 26
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Set SIG_OUT_n Signals ( Cmd 0xE1 )"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(282, 67)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(103, 13)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "Received Data Byte"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(282, 31)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(82, 13)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "Send Data Byte"
        '
        'TB_ESR_DataIn_0xE1
        '
        Me.TB_ESR_DataIn_0xE1.Location = New System.Drawing.Point(238, 64)
        Me.TB_ESR_DataIn_0xE1.Name = "TB_ESR_DataIn_0xE1"
        Me.TB_ESR_DataIn_0xE1.ReadOnly = True
        Me.TB_ESR_DataIn_0xE1.Size = New System.Drawing.Size(38, 20)
        Me.TB_ESR_DataIn_0xE1.TabIndex = 29
        '
        'TB_ESR_DataOut_0xE1
        '
        Me.TB_ESR_DataOut_0xE1.Location = New System.Drawing.Point(238, 28)
        Me.TB_ESR_DataOut_0xE1.Name = "TB_ESR_DataOut_0xE1"
        Me.TB_ESR_DataOut_0xE1.Size = New System.Drawing.Size(38, 20)
        Me.TB_ESR_DataOut_0xE1.TabIndex = 28
        Me.TB_ESR_DataOut_0xE1.Text = "00"
        '
        'Button_ESR_SendCmd_0xE1
        '
        Me.Button_ESR_SendCmd_0xE1.Location = New System.Drawing.Point(45, 38)
        Me.Button_ESR_SendCmd_0xE1.Name = "Button_ESR_SendCmd_0xE1"
        Me.Button_ESR_SendCmd_0xE1.Size = New System.Drawing.Size(110, 23)
        Me.Button_ESR_SendCmd_0xE1.TabIndex = 16
        Me.Button_ESR_SendCmd_0xE1.Text = "Send Command"
        Me.Button_ESR_SendCmd_0xE1.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.GroupBox21)
        Me.GroupBox22.Controls.Add(Me.GroupBox18)
        Me.GroupBox22.Location = New System.Drawing.Point(44, 52)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(411, 130)
        Me.GroupBox22.TabIndex = 24
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Setup External Shift Register ( Cmd 0xE0 )"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.RadioButton_ESR_WithClock)
        Me.GroupBox21.Controls.Add(Me.RadioButton_ESR_NoClock)
        Me.GroupBox21.Location = New System.Drawing.Point(18, 31)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(200, 81)
        Me.GroupBox21.TabIndex = 23
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Clock Mode ( for Cmd 0xE1 & 0xE2 )"
        '
        'RadioButton_ESR_WithClock
        '
        Me.RadioButton_ESR_WithClock.AutoSize = True
        Me.RadioButton_ESR_WithClock.Location = New System.Drawing.Point(56, 50)
        Me.RadioButton_ESR_WithClock.Name = "RadioButton_ESR_WithClock"
        Me.RadioButton_ESR_WithClock.Size = New System.Drawing.Size(77, 17)
        Me.RadioButton_ESR_WithClock.TabIndex = 22
        Me.RadioButton_ESR_WithClock.Text = "With Clock"
        Me.RadioButton_ESR_WithClock.UseVisualStyleBackColor = True
        '
        'RadioButton_ESR_NoClock
        '
        Me.RadioButton_ESR_NoClock.AutoSize = True
        Me.RadioButton_ESR_NoClock.Checked = True
        Me.RadioButton_ESR_NoClock.Location = New System.Drawing.Point(56, 27)
        Me.RadioButton_ESR_NoClock.Name = "RadioButton_ESR_NoClock"
        Me.RadioButton_ESR_NoClock.Size = New System.Drawing.Size(69, 17)
        Me.RadioButton_ESR_NoClock.TabIndex = 21
        Me.RadioButton_ESR_NoClock.TabStop = True
        Me.RadioButton_ESR_NoClock.Text = "No Clock"
        Me.RadioButton_ESR_NoClock.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.RadioButton_ESR_Length_16)
        Me.GroupBox18.Controls.Add(Me.RadioButton_ESR_Length_8)
        Me.GroupBox18.Location = New System.Drawing.Point(238, 31)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(154, 81)
        Me.GroupBox18.TabIndex = 18
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Shift Register Length"
        '
        'RadioButton_ESR_Length_16
        '
        Me.RadioButton_ESR_Length_16.AutoSize = True
        Me.RadioButton_ESR_Length_16.Location = New System.Drawing.Point(56, 47)
        Me.RadioButton_ESR_Length_16.Name = "RadioButton_ESR_Length_16"
        Me.RadioButton_ESR_Length_16.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton_ESR_Length_16.TabIndex = 17
        Me.RadioButton_ESR_Length_16.Text = "16 Bit"
        Me.RadioButton_ESR_Length_16.UseVisualStyleBackColor = True
        '
        'RadioButton_ESR_Length_8
        '
        Me.RadioButton_ESR_Length_8.AutoSize = True
        Me.RadioButton_ESR_Length_8.Checked = True
        Me.RadioButton_ESR_Length_8.Location = New System.Drawing.Point(56, 27)
        Me.RadioButton_ESR_Length_8.Name = "RadioButton_ESR_Length_8"
        Me.RadioButton_ESR_Length_8.Size = New System.Drawing.Size(46, 17)
        Me.RadioButton_ESR_Length_8.TabIndex = 16
        Me.RadioButton_ESR_Length_8.TabStop = True
        Me.RadioButton_ESR_Length_8.Text = "8 Bit"
        Me.RadioButton_ESR_Length_8.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.Color.GhostWhite
        Me.GroupBox20.Controls.Add(Me.Label36)
        Me.GroupBox20.Controls.Add(Me.Label30)
        Me.GroupBox20.Controls.Add(Me.TB_ESR_CommandByte)
        Me.GroupBox20.Controls.Add(Me.Button_ESR_SendCommand)
        Me.GroupBox20.Controls.Add(Me.TB_ESR_LCD_Text)
        Me.GroupBox20.Controls.Add(Me.Button_ESR_SendText)
        Me.GroupBox20.Controls.Add(Me.Button_ESR_ClearDisplay)
        Me.GroupBox20.Location = New System.Drawing.Point(477, 52)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(478, 248)
        Me.GroupBox20.TabIndex = 20
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "LCD_Commands ( uses Cmd 0xE3 16 bIt Mode )"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(36, 177)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(332, 52)
        Me.Label36.TabIndex = 16
        Me.Label36.Text = resources.GetString("Label36.Text")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(230, 133)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 13)
        Me.Label30.TabIndex = 15
        Me.Label30.Text = "Command Byte Hex"
        '
        'TB_ESR_CommandByte
        '
        Me.TB_ESR_CommandByte.Location = New System.Drawing.Point(186, 130)
        Me.TB_ESR_CommandByte.Name = "TB_ESR_CommandByte"
        Me.TB_ESR_CommandByte.Size = New System.Drawing.Size(38, 20)
        Me.TB_ESR_CommandByte.TabIndex = 4
        Me.TB_ESR_CommandByte.Text = "00"
        '
        'Button_ESR_SendCommand
        '
        Me.Button_ESR_SendCommand.Location = New System.Drawing.Point(31, 130)
        Me.Button_ESR_SendCommand.Name = "Button_ESR_SendCommand"
        Me.Button_ESR_SendCommand.Size = New System.Drawing.Size(110, 23)
        Me.Button_ESR_SendCommand.TabIndex = 3
        Me.Button_ESR_SendCommand.Text = "Send Command"
        Me.Button_ESR_SendCommand.UseVisualStyleBackColor = True
        '
        'TB_ESR_LCD_Text
        '
        Me.TB_ESR_LCD_Text.Location = New System.Drawing.Point(186, 83)
        Me.TB_ESR_LCD_Text.Name = "TB_ESR_LCD_Text"
        Me.TB_ESR_LCD_Text.Size = New System.Drawing.Size(262, 20)
        Me.TB_ESR_LCD_Text.TabIndex = 2
        Me.TB_ESR_LCD_Text.Text = "Hello World"
        '
        'Button_ESR_SendText
        '
        Me.Button_ESR_SendText.Location = New System.Drawing.Point(31, 81)
        Me.Button_ESR_SendText.Name = "Button_ESR_SendText"
        Me.Button_ESR_SendText.Size = New System.Drawing.Size(110, 23)
        Me.Button_ESR_SendText.TabIndex = 1
        Me.Button_ESR_SendText.Text = "Send Text"
        Me.Button_ESR_SendText.UseVisualStyleBackColor = True
        '
        'Button_ESR_ClearDisplay
        '
        Me.Button_ESR_ClearDisplay.Location = New System.Drawing.Point(31, 32)
        Me.Button_ESR_ClearDisplay.Name = "Button_ESR_ClearDisplay"
        Me.Button_ESR_ClearDisplay.Size = New System.Drawing.Size(110, 23)
        Me.Button_ESR_ClearDisplay.TabIndex = 0
        Me.Button_ESR_ClearDisplay.Text = "Clear Display"
        Me.Button_ESR_ClearDisplay.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.AliceBlue
        Me.GroupBox19.Controls.Add(Me.Label29)
        Me.GroupBox19.Controls.Add(Me.Label28)
        Me.GroupBox19.Controls.Add(Me.TB_ESR_RX_Data)
        Me.GroupBox19.Controls.Add(Me.TB_ESR_TX_Data)
        Me.GroupBox19.Location = New System.Drawing.Point(477, 319)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(478, 100)
        Me.GroupBox19.TabIndex = 19
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Reader Communication"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(318, 60)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(140, 13)
        Me.Label29.TabIndex = 15
        Me.Label29.Text = "RX (Response from Reader)"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(318, 34)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(105, 13)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "TX (Send to Reader)"
        '
        'TB_ESR_RX_Data
        '
        Me.TB_ESR_RX_Data.Location = New System.Drawing.Point(31, 60)
        Me.TB_ESR_RX_Data.Name = "TB_ESR_RX_Data"
        Me.TB_ESR_RX_Data.ReadOnly = True
        Me.TB_ESR_RX_Data.Size = New System.Drawing.Size(281, 20)
        Me.TB_ESR_RX_Data.TabIndex = 2
        '
        'TB_ESR_TX_Data
        '
        Me.TB_ESR_TX_Data.Location = New System.Drawing.Point(31, 31)
        Me.TB_ESR_TX_Data.Name = "TB_ESR_TX_Data"
        Me.TB_ESR_TX_Data.ReadOnly = True
        Me.TB_ESR_TX_Data.Size = New System.Drawing.Size(281, 20)
        Me.TB_ESR_TX_Data.TabIndex = 1
        '
        'TabPage_ISO18000
        '
        Me.TabPage_ISO18000.Controls.Add(Me.ClsLegacy_Cylator_LMP1)
        Me.TabPage_ISO18000.Controls.Add(Me.GroupBox32)
        Me.TabPage_ISO18000.Controls.Add(Me.GroupBox31)
        Me.TabPage_ISO18000.Controls.Add(Me.GroupBox30)
        Me.TabPage_ISO18000.Controls.Add(Me.GroupBox29)
        Me.TabPage_ISO18000.Controls.Add(Me.GroupBox28)
        Me.TabPage_ISO18000.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_ISO18000.Name = "TabPage_ISO18000"
        Me.TabPage_ISO18000.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_ISO18000.Size = New System.Drawing.Size(1008, 715)
        Me.TabPage_ISO18000.TabIndex = 9
        Me.TabPage_ISO18000.Text = "HDX+ ISO18000-2"
        Me.TabPage_ISO18000.UseVisualStyleBackColor = True
        '
        'ClsLegacy_Cylator_LMP1
        '
        Me.ClsLegacy_Cylator_LMP1.Location = New System.Drawing.Point(916, 512)
        Me.ClsLegacy_Cylator_LMP1.Name = "ClsLegacy_Cylator_LMP1"
        Me.ClsLegacy_Cylator_LMP1.Size = New System.Drawing.Size(8, 8)
        Me.ClsLegacy_Cylator_LMP1.TabIndex = 11
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.RadioButton_ISO18_DM64)
        Me.GroupBox32.Controls.Add(Me.RadioButton_ISO18_DM80)
        Me.GroupBox32.Location = New System.Drawing.Point(689, 329)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(134, 330)
        Me.GroupBox32.TabIndex = 10
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Data Mode"
        '
        'RadioButton_ISO18_DM64
        '
        Me.RadioButton_ISO18_DM64.AutoSize = True
        Me.RadioButton_ISO18_DM64.Checked = True
        Me.RadioButton_ISO18_DM64.Location = New System.Drawing.Point(25, 146)
        Me.RadioButton_ISO18_DM64.Name = "RadioButton_ISO18_DM64"
        Me.RadioButton_ISO18_DM64.Size = New System.Drawing.Size(99, 17)
        Me.RadioButton_ISO18_DM64.TabIndex = 1
        Me.RadioButton_ISO18_DM64.TabStop = True
        Me.RadioButton_ISO18_DM64.Text = "64 Bit with CRC"
        Me.RadioButton_ISO18_DM64.UseVisualStyleBackColor = True
        '
        'RadioButton_ISO18_DM80
        '
        Me.RadioButton_ISO18_DM80.AutoSize = True
        Me.RadioButton_ISO18_DM80.Location = New System.Drawing.Point(25, 112)
        Me.RadioButton_ISO18_DM80.Name = "RadioButton_ISO18_DM80"
        Me.RadioButton_ISO18_DM80.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton_ISO18_DM80.TabIndex = 0
        Me.RadioButton_ISO18_DM80.Text = "80 Bit"
        Me.RadioButton_ISO18_DM80.UseVisualStyleBackColor = True
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.Label46)
        Me.GroupBox31.Controls.Add(Me.Label45)
        Me.GroupBox31.Controls.Add(Me.CheckBox_ISO18_DispLowBitFreq)
        Me.GroupBox31.Controls.Add(Me.TextBox_ISO18_LowBitFreq)
        Me.GroupBox31.Controls.Add(Me.Label44)
        Me.GroupBox31.Controls.Add(Me.Label42)
        Me.GroupBox31.Controls.Add(Me.Label_ISO18_ReadCRC_Help)
        Me.GroupBox31.Controls.Add(Me.Label_ISO18_ReadData_Help)
        Me.GroupBox31.Controls.Add(Me.Label_ISO18_ReadCRC)
        Me.GroupBox31.Controls.Add(Me.TextBox_ISO18_ReadCRC)
        Me.GroupBox31.Controls.Add(Me.Label43)
        Me.GroupBox31.Controls.Add(Me.TextBox_ISO18_ReadData)
        Me.GroupBox31.Controls.Add(Me.Button_ISO18_Read)
        Me.GroupBox31.Location = New System.Drawing.Point(162, 476)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(507, 183)
        Me.GroupBox31.TabIndex = 9
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Charge Only Read"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(166, 143)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(95, 13)
        Me.Label46.TabIndex = 16
        Me.Label46.Text = "Low-Bit Frequency"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(318, 143)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(26, 13)
        Me.Label45.TabIndex = 15
        Me.Label45.Text = "kHz"
        '
        'CheckBox_ISO18_DispLowBitFreq
        '
        Me.CheckBox_ISO18_DispLowBitFreq.AutoSize = True
        Me.CheckBox_ISO18_DispLowBitFreq.Checked = True
        Me.CheckBox_ISO18_DispLowBitFreq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_ISO18_DispLowBitFreq.Location = New System.Drawing.Point(362, 142)
        Me.CheckBox_ISO18_DispLowBitFreq.Name = "CheckBox_ISO18_DispLowBitFreq"
        Me.CheckBox_ISO18_DispLowBitFreq.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox_ISO18_DispLowBitFreq.TabIndex = 14
        Me.CheckBox_ISO18_DispLowBitFreq.Text = "Display Low-Bit Freq."
        Me.CheckBox_ISO18_DispLowBitFreq.UseVisualStyleBackColor = True
        '
        'TextBox_ISO18_LowBitFreq
        '
        Me.TextBox_ISO18_LowBitFreq.Location = New System.Drawing.Point(268, 140)
        Me.TextBox_ISO18_LowBitFreq.Name = "TextBox_ISO18_LowBitFreq"
        Me.TextBox_ISO18_LowBitFreq.Size = New System.Drawing.Size(44, 20)
        Me.TextBox_ISO18_LowBitFreq.TabIndex = 13
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(384, 25)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(27, 13)
        Me.Label44.TabIndex = 12
        Me.Label44.Text = "LSB"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(265, 25)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(30, 13)
        Me.Label42.TabIndex = 12
        Me.Label42.Text = "MSB"
        '
        'Label_ISO18_ReadCRC_Help
        '
        Me.Label_ISO18_ReadCRC_Help.AutoSize = True
        Me.Label_ISO18_ReadCRC_Help.Location = New System.Drawing.Point(323, 79)
        Me.Label_ISO18_ReadCRC_Help.Name = "Label_ISO18_ReadCRC_Help"
        Me.Label_ISO18_ReadCRC_Help.Size = New System.Drawing.Size(69, 13)
        Me.Label_ISO18_ReadCRC_Help.TabIndex = 10
        Me.Label_ISO18_ReadCRC_Help.Text = "Hex (2 bytes)"
        '
        'Label_ISO18_ReadData_Help
        '
        Me.Label_ISO18_ReadData_Help.AutoSize = True
        Me.Label_ISO18_ReadData_Help.Location = New System.Drawing.Point(417, 44)
        Me.Label_ISO18_ReadData_Help.Name = "Label_ISO18_ReadData_Help"
        Me.Label_ISO18_ReadData_Help.Size = New System.Drawing.Size(70, 13)
        Me.Label_ISO18_ReadData_Help.TabIndex = 9
        Me.Label_ISO18_ReadData_Help.Text = "Hex (8 Bytes)"
        '
        'Label_ISO18_ReadCRC
        '
        Me.Label_ISO18_ReadCRC.AutoSize = True
        Me.Label_ISO18_ReadCRC.Location = New System.Drawing.Point(232, 79)
        Me.Label_ISO18_ReadCRC.Name = "Label_ISO18_ReadCRC"
        Me.Label_ISO18_ReadCRC.Size = New System.Drawing.Size(29, 13)
        Me.Label_ISO18_ReadCRC.TabIndex = 8
        Me.Label_ISO18_ReadCRC.Text = "CRC"
        '
        'TextBox_ISO18_ReadCRC
        '
        Me.TextBox_ISO18_ReadCRC.Location = New System.Drawing.Point(268, 76)
        Me.TextBox_ISO18_ReadCRC.Name = "TextBox_ISO18_ReadCRC"
        Me.TextBox_ISO18_ReadCRC.Size = New System.Drawing.Size(49, 20)
        Me.TextBox_ISO18_ReadCRC.TabIndex = 7
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(232, 44)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(30, 13)
        Me.Label43.TabIndex = 6
        Me.Label43.Text = "Data"
        '
        'TextBox_ISO18_ReadData
        '
        Me.TextBox_ISO18_ReadData.Location = New System.Drawing.Point(268, 41)
        Me.TextBox_ISO18_ReadData.Name = "TextBox_ISO18_ReadData"
        Me.TextBox_ISO18_ReadData.Size = New System.Drawing.Size(143, 20)
        Me.TextBox_ISO18_ReadData.TabIndex = 4
        '
        'Button_ISO18_Read
        '
        Me.Button_ISO18_Read.Location = New System.Drawing.Point(45, 59)
        Me.Button_ISO18_Read.Name = "Button_ISO18_Read"
        Me.Button_ISO18_Read.Size = New System.Drawing.Size(102, 26)
        Me.Button_ISO18_Read.TabIndex = 3
        Me.Button_ISO18_Read.Text = "Read"
        Me.Button_ISO18_Read.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.TextBox_ISO18_ProgStatus)
        Me.GroupBox30.Controls.Add(Me.Label50)
        Me.GroupBox30.Controls.Add(Me.Label49)
        Me.GroupBox30.Controls.Add(Me.Label_ISO18_ProgCRC_Help)
        Me.GroupBox30.Controls.Add(Me.Label_ISO18_Prog_Data_Help)
        Me.GroupBox30.Controls.Add(Me.Label_ISO18_ProgCRC)
        Me.GroupBox30.Controls.Add(Me.Label41)
        Me.GroupBox30.Controls.Add(Me.TextBox_ISO18_ProgCRC)
        Me.GroupBox30.Controls.Add(Me.TextBox_ISO18_ProgData)
        Me.GroupBox30.Controls.Add(Me.Button_ISO18_Prog)
        Me.GroupBox30.Location = New System.Drawing.Point(162, 329)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(507, 129)
        Me.GroupBox30.TabIndex = 8
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Program R/W Data"
        '
        'TextBox_ISO18_ProgStatus
        '
        Me.TextBox_ISO18_ProgStatus.Location = New System.Drawing.Point(45, 85)
        Me.TextBox_ISO18_ProgStatus.Name = "TextBox_ISO18_ProgStatus"
        Me.TextBox_ISO18_ProgStatus.ReadOnly = True
        Me.TextBox_ISO18_ProgStatus.Size = New System.Drawing.Size(102, 20)
        Me.TextBox_ISO18_ProgStatus.TabIndex = 12
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(384, 24)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(27, 13)
        Me.Label50.TabIndex = 11
        Me.Label50.Text = "LSB"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(265, 24)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(30, 13)
        Me.Label49.TabIndex = 10
        Me.Label49.Text = "MSB"
        '
        'Label_ISO18_ProgCRC_Help
        '
        Me.Label_ISO18_ProgCRC_Help.AutoSize = True
        Me.Label_ISO18_ProgCRC_Help.Location = New System.Drawing.Point(323, 88)
        Me.Label_ISO18_ProgCRC_Help.Name = "Label_ISO18_ProgCRC_Help"
        Me.Label_ISO18_ProgCRC_Help.Size = New System.Drawing.Size(69, 13)
        Me.Label_ISO18_ProgCRC_Help.TabIndex = 9
        Me.Label_ISO18_ProgCRC_Help.Text = "Hex (2 bytes)"
        '
        'Label_ISO18_Prog_Data_Help
        '
        Me.Label_ISO18_Prog_Data_Help.AutoSize = True
        Me.Label_ISO18_Prog_Data_Help.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label_ISO18_Prog_Data_Help.Location = New System.Drawing.Point(417, 43)
        Me.Label_ISO18_Prog_Data_Help.Name = "Label_ISO18_Prog_Data_Help"
        Me.Label_ISO18_Prog_Data_Help.Size = New System.Drawing.Size(70, 13)
        Me.Label_ISO18_Prog_Data_Help.TabIndex = 8
        Me.Label_ISO18_Prog_Data_Help.Text = "Hex (8 Bytes)"
        '
        'Label_ISO18_ProgCRC
        '
        Me.Label_ISO18_ProgCRC.AutoSize = True
        Me.Label_ISO18_ProgCRC.Location = New System.Drawing.Point(233, 88)
        Me.Label_ISO18_ProgCRC.Name = "Label_ISO18_ProgCRC"
        Me.Label_ISO18_ProgCRC.Size = New System.Drawing.Size(29, 13)
        Me.Label_ISO18_ProgCRC.TabIndex = 6
        Me.Label_ISO18_ProgCRC.Text = "CRC"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(232, 43)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(30, 13)
        Me.Label41.TabIndex = 5
        Me.Label41.Text = "Data"
        '
        'TextBox_ISO18_ProgCRC
        '
        Me.TextBox_ISO18_ProgCRC.Location = New System.Drawing.Point(268, 85)
        Me.TextBox_ISO18_ProgCRC.Name = "TextBox_ISO18_ProgCRC"
        Me.TextBox_ISO18_ProgCRC.Size = New System.Drawing.Size(49, 20)
        Me.TextBox_ISO18_ProgCRC.TabIndex = 4
        '
        'TextBox_ISO18_ProgData
        '
        Me.TextBox_ISO18_ProgData.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox_ISO18_ProgData.Location = New System.Drawing.Point(268, 40)
        Me.TextBox_ISO18_ProgData.Name = "TextBox_ISO18_ProgData"
        Me.TextBox_ISO18_ProgData.Size = New System.Drawing.Size(143, 20)
        Me.TextBox_ISO18_ProgData.TabIndex = 3
        Me.TextBox_ISO18_ProgData.Text = "1234567890ABCDEF"
        '
        'Button_ISO18_Prog
        '
        Me.Button_ISO18_Prog.Enabled = False
        Me.Button_ISO18_Prog.Location = New System.Drawing.Point(45, 40)
        Me.Button_ISO18_Prog.Name = "Button_ISO18_Prog"
        Me.Button_ISO18_Prog.Size = New System.Drawing.Size(102, 26)
        Me.Button_ISO18_Prog.TabIndex = 2
        Me.Button_ISO18_Prog.Text = "Prog. Data"
        Me.Button_ISO18_Prog.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.TextBox_ISO18_ConfigStatus)
        Me.GroupBox29.Controls.Add(Me.RadioButton_ISO18_IS18native)
        Me.GroupBox29.Controls.Add(Me.RadioButton_ISO18_IS18notRW)
        Me.GroupBox29.Controls.Add(Me.RadioButton_ISO18_RW)
        Me.GroupBox29.Controls.Add(Me.RadioButton_ISO18_RO)
        Me.GroupBox29.Controls.Add(Me.Button_ISO18_ConfigISO18000)
        Me.GroupBox29.Location = New System.Drawing.Point(162, 173)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(661, 141)
        Me.GroupBox29.TabIndex = 7
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Config ISO18000-2"
        '
        'TextBox_ISO18_ConfigStatus
        '
        Me.TextBox_ISO18_ConfigStatus.Location = New System.Drawing.Point(45, 96)
        Me.TextBox_ISO18_ConfigStatus.Name = "TextBox_ISO18_ConfigStatus"
        Me.TextBox_ISO18_ConfigStatus.ReadOnly = True
        Me.TextBox_ISO18_ConfigStatus.Size = New System.Drawing.Size(102, 20)
        Me.TextBox_ISO18_ConfigStatus.TabIndex = 6
        '
        'RadioButton_ISO18_IS18native
        '
        Me.RadioButton_ISO18_IS18native.AutoSize = True
        Me.RadioButton_ISO18_IS18native.Checked = True
        Me.RadioButton_ISO18_IS18native.Location = New System.Drawing.Point(268, 30)
        Me.RadioButton_ISO18_IS18native.Name = "RadioButton_ISO18_IS18native"
        Me.RadioButton_ISO18_IS18native.Size = New System.Drawing.Size(85, 17)
        Me.RadioButton_ISO18_IS18native.TabIndex = 5
        Me.RadioButton_ISO18_IS18native.TabStop = True
        Me.RadioButton_ISO18_IS18native.Text = "ISO18000-2 "
        Me.RadioButton_ISO18_IS18native.UseVisualStyleBackColor = True
        '
        'RadioButton_ISO18_IS18notRW
        '
        Me.RadioButton_ISO18_IS18notRW.AutoSize = True
        Me.RadioButton_ISO18_IS18notRW.Location = New System.Drawing.Point(268, 99)
        Me.RadioButton_ISO18_IS18notRW.Name = "RadioButton_ISO18_IS18notRW"
        Me.RadioButton_ISO18_IS18notRW.Size = New System.Drawing.Size(228, 17)
        Me.RadioButton_ISO18_IS18notRW.TabIndex = 4
        Me.RadioButton_ISO18_IS18notRW.Text = "ISO1800-2 ( no change to R/W possible ! )"
        Me.RadioButton_ISO18_IS18notRW.UseVisualStyleBackColor = True
        '
        'RadioButton_ISO18_RW
        '
        Me.RadioButton_ISO18_RW.AutoSize = True
        Me.RadioButton_ISO18_RW.Location = New System.Drawing.Point(268, 76)
        Me.RadioButton_ISO18_RW.Name = "RadioButton_ISO18_RW"
        Me.RadioButton_ISO18_RW.Size = New System.Drawing.Size(119, 17)
        Me.RadioButton_ISO18_RW.TabIndex = 3
        Me.RadioButton_ISO18_RW.Text = "changed to TI R/W"
        Me.RadioButton_ISO18_RW.UseVisualStyleBackColor = True
        '
        'RadioButton_ISO18_RO
        '
        Me.RadioButton_ISO18_RO.AutoSize = True
        Me.RadioButton_ISO18_RO.Location = New System.Drawing.Point(268, 53)
        Me.RadioButton_ISO18_RO.Name = "RadioButton_ISO18_RO"
        Me.RadioButton_ISO18_RO.Size = New System.Drawing.Size(189, 17)
        Me.RadioButton_ISO18_RO.TabIndex = 2
        Me.RadioButton_ISO18_RO.Text = "changed to RO Industrial Standard"
        Me.RadioButton_ISO18_RO.UseVisualStyleBackColor = True
        '
        'Button_ISO18_ConfigISO18000
        '
        Me.Button_ISO18_ConfigISO18000.Enabled = False
        Me.Button_ISO18_ConfigISO18000.Location = New System.Drawing.Point(45, 44)
        Me.Button_ISO18_ConfigISO18000.Name = "Button_ISO18_ConfigISO18000"
        Me.Button_ISO18_ConfigISO18000.Size = New System.Drawing.Size(102, 26)
        Me.Button_ISO18_ConfigISO18000.TabIndex = 1
        Me.Button_ISO18_ConfigISO18000.Text = "Config"
        Me.Button_ISO18_ConfigISO18000.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.CheckBox_ISO18_Discharge)
        Me.GroupBox28.Controls.Add(Me.TB_ISO18_TrpType)
        Me.GroupBox28.Controls.Add(Me.Label40)
        Me.GroupBox28.Controls.Add(Me.Button_ISO18_CheckType)
        Me.GroupBox28.Controls.Add(Me.Label39)
        Me.GroupBox28.Controls.Add(Me.TB_ISO18_TrpLC)
        Me.GroupBox28.Location = New System.Drawing.Point(162, 30)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(661, 128)
        Me.GroupBox28.TabIndex = 6
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Type Check"
        '
        'CheckBox_ISO18_Discharge
        '
        Me.CheckBox_ISO18_Discharge.AutoSize = True
        Me.CheckBox_ISO18_Discharge.Enabled = False
        Me.CheckBox_ISO18_Discharge.Location = New System.Drawing.Point(446, 75)
        Me.CheckBox_ISO18_Discharge.Name = "CheckBox_ISO18_Discharge"
        Me.CheckBox_ISO18_Discharge.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox_ISO18_Discharge.TabIndex = 6
        Me.CheckBox_ISO18_Discharge.Text = "Discharge"
        Me.CheckBox_ISO18_Discharge.UseVisualStyleBackColor = True
        '
        'TB_ISO18_TrpType
        '
        Me.TB_ISO18_TrpType.Location = New System.Drawing.Point(268, 37)
        Me.TB_ISO18_TrpType.Name = "TB_ISO18_TrpType"
        Me.TB_ISO18_TrpType.Size = New System.Drawing.Size(252, 20)
        Me.TB_ISO18_TrpType.TabIndex = 1
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(209, 76)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(53, 13)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Life Cycle"
        '
        'Button_ISO18_CheckType
        '
        Me.Button_ISO18_CheckType.Location = New System.Drawing.Point(45, 51)
        Me.Button_ISO18_CheckType.Name = "Button_ISO18_CheckType"
        Me.Button_ISO18_CheckType.Size = New System.Drawing.Size(102, 26)
        Me.Button_ISO18_CheckType.TabIndex = 0
        Me.Button_ISO18_CheckType.Text = "Check Type"
        Me.Button_ISO18_CheckType.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(168, 40)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(94, 13)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "Transponder Type"
        '
        'TB_ISO18_TrpLC
        '
        Me.TB_ISO18_TrpLC.Location = New System.Drawing.Point(268, 73)
        Me.TB_ISO18_TrpLC.Name = "TB_ISO18_TrpLC"
        Me.TB_ISO18_TrpLC.Size = New System.Drawing.Size(106, 20)
        Me.TB_ISO18_TrpLC.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Cylator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 766)
        Me.Controls.Add(Me.TabControl_Main)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Cylator"
        Me.Text = "Mircoreader MRD2 Protocol Debugger"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl_Main.ResumeLayout(False)
        Me.TabPage_TX_Protocol.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox_Low_Bit_Frequency.ResumeLayout(False)
        Me.GroupBox_Low_Bit_Frequency.PerformLayout()
        Me.GroupBox_LMR_Response_Decode.ResumeLayout(False)
        Me.GroupBox_LMR_Response_Decode.PerformLayout()
        Me.TabControl_TX_Protocol_Selection.ResumeLayout(False)
        Me.TabPage_TX_Protocol_LegacyCylator.ResumeLayout(False)
        Me.TabPage_TX_Protocol_BitSequence.ResumeLayout(False)
        Me.TabPage_TX_Protocol_EasyCodeMode.ResumeLayout(False)
        Me.TabPage_TX_Protocol_SetupMode.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage_Reader_Debug.ResumeLayout(False)
        Me.TabPage_Reader_Debug.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_Script.ResumeLayout(False)
        Me.TabPage_Script.PerformLayout()
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.TabPage_Reader_Status.ResumeLayout(False)
        Me.TabPage_Reader_Status.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage1_EMV.ResumeLayout(False)
        Me.TabPage1_EMV.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage_DSTAES.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage_DSTAES_Memory.ResumeLayout(False)
        Me.TabControl_DSTAES_Mem.ResumeLayout(False)
        Me.TabPage_DSTAES_Mem_Bank3.ResumeLayout(False)
        CType(Me.DataGridView_DSTAES_Bank3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPage_DSTAES_Mem_Bank7.ResumeLayout(False)
        CType(Me.DataGridView_DSTAES_Bank7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabPage_ESR.ResumeLayout(False)
        Me.TabPage_ESR.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.TabPage_ISO18000.ResumeLayout(False)
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox32.PerformLayout()
        Me.GroupBox31.ResumeLayout(False)
        Me.GroupBox31.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.GroupBox30.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
