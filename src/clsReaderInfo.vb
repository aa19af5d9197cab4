''' <summary>
''' Dialog that shows a reader's revision: callers set RevisionString, then call GenReaderInfo,
''' which cuts four two-character fields at fixed 1-based positions into the text boxes.
''' HDXplusCompatible returns a flag that starts True.
''' </summary>
Public Class clsReaderInfo

    Dim RevStr As String
    Dim HDXplus As Boolean = True

    Private Sub Button_ReaderRev_Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_ReaderRev_Ok.Click
        Me.Close()
    End Sub

    Public Property RevisionString() As String
        Get
            RevisionString = RevStr
        End Get
        Set(ByVal RevStringDef As String)
            RevStr = RevStringDef
        End Set
    End Property

    Public ReadOnly Property HDXplusCompatible() As Boolean
        Get
            HDXplusCompatible = HDXplus
        End Get
    End Property

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Public Sub GenReaderInfo()
        ' For example, "xxxxxx01230405" shows SWMajor "01", SWMinor "23", HWType "04" and HWVer
        ' "05".
        TB_ReaderRev_SWMajor.Text = Mid(RevStr, 7, 2)
        TB_ReaderRev_SWMinor.Text = Mid(RevStr, 9, 2)
        TB_ReaderRev_HWType.Text = Mid(RevStr, 11, 2)
        TB_ReaderRev_HWVer.Text = Mid(RevStr, 13, 2)

        ' CInt throws if a slice is non-numeric, or empty because the string is too short.
        Dim intSWMajor As Integer = CInt(Mid(RevStr, 7, 2))
        Dim intSWMinor As Integer = CInt(Mid(RevStr, 9, 2))
        Dim intHWType As Integer = CInt(Mid(RevStr, 11, 2))
        Dim intHWVer As Integer = CInt(Mid(RevStr, 13, 2))
    End Sub
End Class
