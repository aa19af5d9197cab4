Module ProtocolEngine

    ''' <summary>
    ''' Device codes of the Easy Code Mode device byte (bits 0-5), as clsEasy_Code_Mode sends them.
    ''' </summary>
    Public Enum B128Device
        RO = &H0
        RW = &H1
        MPT = &H2
        HDXplus = &H3
        HDXplus_Advanced = &H4
        PaLFI = &H7
        RW_256Bit_Advanced = &H11
    End Enum

    ''' <summary>
    ''' Command bytes of the Easy Code Mode frame, as clsEasy_Code_Mode sends them. Names of
    ''' different devices share values.
    ''' </summary>
    Public Enum B128Command
        RO_ReadBlock = &H0
        RW_ReadBlock = &H0
        Fast_Read_Data = &H15
        RW_ReadMultiPage = &H11
        Read_Page = &H0
        MPT_Read_Page = &H1
        MPT_Read_Multipage = &H11
        MPT_Read_Page_with_External_Timing = &H20
        HDXPlus_Select_Tag = &H0
        HDXPlus_Read_Block_32Bit = &H1
        HDXPlush_Write_Transponder = &H2
        HDXplus_Read_Multiblock_32Bit = &H3
        HDXplus_Write_Multiblock = &H4
        HDXPlus_Get_Transponder_UID = &H5
        HDXplush_Read_Multiblock_8Bit = &H6
        HXDPlush_Set_HT_Mode = &H16
        HDXPLus_Read_Page = &H17
        HDXplush_Read_Multipage = &H18
        HDXPLUs_Trimm = &H19
        HDXPlush_End_of_Sequence = &H11
        HDXPlush_Read_Config_Byte = &H12
        HDXPLus_Write_Config_Byte = &H13
        HDXPlus_Get_Transponder_PID = &H14
        HDXPLUs_Set_Block_Lock = &H20
        HDXplus_Initialize = &H22
        PaLFI_Select_Tag_48Bit_Data = &H1
        PaLFI_Select_Tag_Index_8_Bit = &H2
        PaLFI_Compare_48Bit_Data = &H11
        PaLFI_Compare_Index_8Bit = &H12
        PaLFI_Read_48Bit_Data = &H20
        PaLFI_Write_48Bit_Data = &H22
        PaLFI_Read_8Bit_Index = &H23
        PaLFI_Write_8Bit_Index = &H24
        PaLFI_LFI_OnOff = &H35
        PaLFI_Set_Delay_Times = &H33
        PaLFI_Set_Button_On_Time = &H34
    End Enum

End Module
