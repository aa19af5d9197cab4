' Holds the form-wide state shared across the Cylator partial class: helper objects, a data table,
' a control array, the selected protocol and script-execution flags, plus construction and
' disposal of the designer controls.
Imports System
Imports System.io
Imports System.Management

Partial Public Class Cylator
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Globals"
    Public SerialUtil As New clsSerialUtil
    Public DSTAES_Memory As New clsDSTAES_Memory
    Public ClsECM_Response_Display_short1 = New clsECM_Response_Display_short
    Public ClsECM_Response_Display_short2 = New clsECM_Response_Display_short
    Public MemInfoTable_SIC7999 As New DataTable
    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 21 control slots, indices 0 through 20.
    ''' </summary>
    Dim TB_Data_Array(20) As Control
    Dim HDX_Byte_Block As Boolean = False
    Private SelectedProtocol As ProtocolType = ProtocolType.LegacyMR
    Private FormLoaded As Boolean = False
    Private BuildCommandFieldsActive As Boolean = False
    Private Continuous_active As Boolean = False
    Private Script_Active_Line As Integer = 0
    Private Script_Single_Step As Boolean = False
    Private Script_Active As Boolean = False
    Private Script_Stop As Boolean = False
    Private Last_ISO18_Data80 As String = "12341234567890ABCDEF"
    Private Last_ISO18_Data64 As String = "1234567890ABCDEF"
#End Region

    ''' <summary>
    ''' InitializeComponent creates the designer controls, so it runs before any of them is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if releasing the designer
        ' components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
