Option Strict Off
Option Explicit On
Imports System
Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Cylator
    Inherits System.Windows.Forms.Form

#Region "Designer Variables"
    ''' <summary>
    ''' Holds components created by the designer. It stays Nothing when the designer adds no
    ''' component needing a container.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each control below is declared WithEvents, so any handler naming the field in a Handles
    ''' clause is attached when the field is assigned and detached when it is set to another
    ''' instance or to Nothing; the handlers follow the field, not the old control object.
    ''' </summary>
    Friend WithEvents TabPage_ESR As System.Windows.Forms.TabPage
    Friend WithEvents Button_ESR_ClearDisplay As System.Windows.Forms.Button
    ''' <summary>
    ''' Being Friend, this field and TB_ESR_TX_Data can be read or written by any code in the same
    ''' assembly, not only by this form.
    ''' </summary>
    Friend WithEvents TB_ESR_RX_Data As System.Windows.Forms.TextBox
    Friend WithEvents TB_ESR_TX_Data As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These radio buttons are alternatives within their group box. Code reading them should find
    ''' exactly one checked.
    ''' </summary>
    Friend WithEvents RadioButton_ESR_Length_16 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ESR_Length_8 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A group box acts as a container for radio buttons: checking one clears only the others that
    ''' share the same Parent, so moving a radio button to another container changes which buttons
    ''' exclude it.
    ''' </summary>
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents TB_ESR_LCD_Text As System.Windows.Forms.TextBox
    Friend WithEvents Button_ESR_SendText As System.Windows.Forms.Button
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' With Option Strict Off, this Text can be converted to a number without a cast. Non-numeric
    ''' text then raises InvalidCastException at run time, and text such as "300" converted to Byte
    ''' raises OverflowException because a Byte holds only 0 to 255.
    ''' </summary>
    Friend WithEvents TB_ESR_CommandByte As System.Windows.Forms.TextBox
    Friend WithEvents Button_ESR_SendCommand As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' When one of these two buttons becomes checked and clears the other, CheckedChanged fires on
    ''' both, once for the button turning off and once for the one turning on. A handler bound to
    ''' both should read Checked rather than assume the event means selection.
    ''' </summary>
    Friend WithEvents RadioButton_ESR_WithClock As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ESR_NoClock As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' Whatever is typed here is a String. It needs parsing or conversion before use as binary
    ''' data, with the same run-time conversion errors as the command byte box.
    ''' </summary>
    Friend WithEvents TB_ESR_DataIn_0xE2 As System.Windows.Forms.TextBox
    Friend WithEvents Button_ESR_SendCmd_0xE2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents TB_ESR_DataIn_0xE1 As System.Windows.Forms.TextBox
    Friend WithEvents TB_ESR_DataOut_0xE1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_ESR_SendCmd_0xE1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TB_ESR_DataIn_0xE3 As System.Windows.Forms.TextBox
    Friend WithEvents TB_ESR_DataOut_0xE3 As System.Windows.Forms.TextBox
    Friend WithEvents Button_ESR_SendCmd_0xE3 As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is an ordinary Button. Its Click can also be raised from code through PerformClick,
    ''' which reaches the same handlers as a mouse click.
    ''' </summary>
    Friend WithEvents Button_TabPage_Script_Step As System.Windows.Forms.Button
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_TabPage_Script_Save_File As System.Windows.Forms.Button
    Friend WithEvents Button_TabPage_Script_Open_File As System.Windows.Forms.Button
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TabPage_ISO18000 As System.Windows.Forms.TabPage
    Friend WithEvents TB_ISO18_TrpType As System.Windows.Forms.TextBox
    Friend WithEvents Button_ISO18_CheckType As System.Windows.Forms.Button
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_ISO18_Read As System.Windows.Forms.Button
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_ISO18_Prog As System.Windows.Forms.Button
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButton_ISO18_IS18native is declared further down. Declaration order does not decide
    ''' which of these buttons exclude each other; only their shared Parent container does.
    ''' </summary>
    Friend WithEvents RadioButton_ISO18_IS18notRW As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ISO18_RW As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ISO18_RO As System.Windows.Forms.RadioButton
    Friend WithEvents Button_ISO18_ConfigISO18000 As System.Windows.Forms.Button
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TB_ISO18_TrpLC As System.Windows.Forms.TextBox
    Friend WithEvents Label_ISO18_ReadCRC As System.Windows.Forms.Label
    Friend WithEvents TextBox_ISO18_ReadCRC As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ISO18_ReadData As System.Windows.Forms.TextBox
    Friend WithEvents Label_ISO18_ProgCRC As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ISO18_ProgCRC As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_ISO18_ProgData As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_ISO18_IS18native As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A CheckBox is independent of the radio buttons around it. Checked is a plain Boolean, and
    ''' CheckState reaches Indeterminate only when ThreeState is enabled.
    ''' </summary>
    Friend WithEvents CheckBox_ISO18_Discharge As System.Windows.Forms.CheckBox
    Friend WithEvents Label_ISO18_ReadCRC_Help As System.Windows.Forms.Label
    Friend WithEvents Label_ISO18_ReadData_Help As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label_ISO18_ProgCRC_Help As System.Windows.Forms.Label
    Friend WithEvents Label_ISO18_Prog_Data_Help As System.Windows.Forms.Label
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These two radio buttons share GroupBox32 only if both have it as Parent. Code choosing
    ''' between them should handle the case where neither is checked, which occurs before the user
    ''' makes a choice unless one starts checked.
    ''' </summary>
    Friend WithEvents RadioButton_ISO18_DM64 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ISO18_DM80 As System.Windows.Forms.RadioButton
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    ''' <summary>
    ''' Reading Text from a TextBox returns an empty string rather than Nothing, even after Nothing
    ''' is assigned. Status checks can therefore compare against "" safely.
    ''' </summary>
    Friend WithEvents TextBox_ISO18_ProgStatus As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_ISO18_ConfigStatus As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Second field of type clsLegacy_Cylator_LMP. Its Handles bindings are independent of
    ''' Legacy_Cylator_LMP1.
    ''' </summary>
    Friend WithEvents ClsLegacy_Cylator_LMP1 As clsLegacy_Cylator_LMP
    Friend WithEvents Label45 As System.Windows.Forms.Label
    ''' <summary>
    ''' This check box and TextBox_ISO18_LowBitFreq are separate controls. Nothing in the
    ''' declarations links enabling one to the contents of the other.
    ''' </summary>
    Friend WithEvents CheckBox_ISO18_DispLowBitFreq As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Converting this Text implicitly to a number under Option Strict Off follows the current
    ''' culture's number format, so "1,5" and "1.5" may parse differently on different machines.
    ''' </summary>
    Friend WithEvents TextBox_ISO18_LowBitFreq As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label

#End Region
#Region "Module-Level Variable Declarations"

    ''' <summary>
    ''' Nothing until assigned. Script code that indexes it with Script_Active_Line needs it filled
    ''' first, and the index must stay below its Length.
    ''' </summary>
    Dim textBoxLines() As String
    ''' <summary>
    ''' Starts False until data has been checked.
    ''' </summary>
    Dim SIC_Data_Ok As Boolean

#End Region

End Class
