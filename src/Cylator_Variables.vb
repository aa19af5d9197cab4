Module Cylator_Variables

    ''' <summary>
    ''' The protocol chosen on the TX Protocol tab.
    ''' </summary>
    Public Enum ProtocolType
        LegacyMR = 0
        BitSequence = 1
        EasyCodeMode = 2
        SetupMode = 3
    End Enum

End Module
