Public Class clsSetup_Mode
    Inherits UserControl
    Public Event SetupMode_Changed()
    Public ReadOnly Property ProtocolBytes As Object
        Get
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property ProtocolString As String
        Get
            Return ""
        End Get
    End Property
    Public WriteOnly Property ReturnValues As String
        Set(value As String)
        End Set
    End Property
End Class
