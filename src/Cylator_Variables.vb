Module Cylator_Variables

    ''' <summary>
    ''' The protocol chosen on the TX Protocol tab. EMV_ECM, DCM_ASY, SYM_DST and PSA are the same
    ''' four values under the names the Xon/Xoff handlers use.
    ''' </summary>
    Public Enum ProtocolType
        LegacyMR = 0
        BitSequence = 1
        EasyCodeMode = 2
        SetupMode = 3
        EMV_ECM = LegacyMR
        DCM_ASY = BitSequence
        SYM_DST = EasyCodeMode
        PSA = SetupMode
    End Enum

End Module
