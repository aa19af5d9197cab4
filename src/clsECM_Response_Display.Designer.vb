<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsECM_Response_Display
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TextBox_RX_from_Reader = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_Status1 = New System.Windows.Forms.TextBox
        Me.TextBox_Status2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox_Data1 = New System.Windows.Forms.TextBox
        Me.TextBox_Data2 = New System.Windows.Forms.TextBox
        Me.TextBox_Data3 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Help_Data1 = New System.Windows.Forms.Label
        Me.Help_Data2 = New System.Windows.Forms.Label
        Me.Help_Data3 = New System.Windows.Forms.Label
        Me.TextBox_Selected_Device = New System.Windows.Forms.TextBox
        Me.TextBox_Selected_Command = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBox_SelectionStatus = New System.Windows.Forms.TextBox
        Me.TextBox_Status2_Description = New System.Windows.Forms.TextBox
        Me.TextBox_Status1_Description = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Indicator_BCC = New System.Windows.Forms.Label
        Me.Indicator_LengthByte = New System.Windows.Forms.Label
        Me.Indicator_Startbyte = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_RX_from_Reader
        '
        Me.TextBox_RX_from_Reader.Location = New System.Drawing.Point(153, 96)
        Me.TextBox_RX_from_Reader.Name = "TextBox_RX_from_Reader"
        Me.TextBox_RX_from_Reader.Size = New System.Drawing.Size(465, 20)
        Me.TextBox_RX_from_Reader.TabIndex = 0
        Me.TextBox_RX_from_Reader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(64, 99)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "RX from Reader"
        '
        'TextBox_Status1
        '
        Me.TextBox_Status1.Location = New System.Drawing.Point(153, 136)
        Me.TextBox_Status1.Name = "TextBox_Status1"
        Me.TextBox_Status1.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Status1.TabIndex = 2
        Me.TextBox_Status1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Status2
        '
        Me.TextBox_Status2.Location = New System.Drawing.Point(153, 162)
        Me.TextBox_Status2.Name = "TextBox_Status2"
        Me.TextBox_Status2.Size = New System.Drawing.Size(40, 20)
        Me.TextBox_Status2.TabIndex = 3
        Me.TextBox_Status2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(101, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Status 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(101, 165)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Status 2"
        '
        'TextBox_Data1
        '
        Me.TextBox_Data1.Location = New System.Drawing.Point(153, 206)
        Me.TextBox_Data1.Name = "TextBox_Data1"
        Me.TextBox_Data1.Size = New System.Drawing.Size(196, 20)
        Me.TextBox_Data1.TabIndex = 6
        Me.TextBox_Data1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data2
        '
        Me.TextBox_Data2.Location = New System.Drawing.Point(153, 232)
        Me.TextBox_Data2.Name = "TextBox_Data2"
        Me.TextBox_Data2.Size = New System.Drawing.Size(196, 20)
        Me.TextBox_Data2.TabIndex = 7
        Me.TextBox_Data2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data3
        '
        Me.TextBox_Data3.Location = New System.Drawing.Point(153, 258)
        Me.TextBox_Data3.Name = "TextBox_Data3"
        Me.TextBox_Data3.Size = New System.Drawing.Size(196, 20)
        Me.TextBox_Data3.TabIndex = 8
        Me.TextBox_Data3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(101, 209)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Data 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(101, 235)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Data 2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(101, 261)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Data 3"
        '
        'Help_Data1
        '
        Me.Help_Data1.AutoSize = True
        Me.Help_Data1.Location = New System.Drawing.Point(355, 209)
        Me.Help_Data1.Name = "Help_Data1"
        Me.Help_Data1.Size = New System.Drawing.Size(64, 13)
        Me.Help_Data1.TabIndex = 12
        Me.Help_Data1.Text = "Help Data 1"
        '
        'Help_Data2
        '
        Me.Help_Data2.AutoSize = True
        Me.Help_Data2.Location = New System.Drawing.Point(353, 235)
        Me.Help_Data2.Name = "Help_Data2"
        Me.Help_Data2.Size = New System.Drawing.Size(64, 13)
        Me.Help_Data2.TabIndex = 13
        Me.Help_Data2.Text = "Help Data 2"
        '
        'Help_Data3
        '
        Me.Help_Data3.AutoSize = True
        Me.Help_Data3.Location = New System.Drawing.Point(355, 261)
        Me.Help_Data3.Name = "Help_Data3"
        Me.Help_Data3.Size = New System.Drawing.Size(64, 13)
        Me.Help_Data3.TabIndex = 14
        Me.Help_Data3.Text = "Help Data 3"
        '
        'TextBox_Selected_Device
        '
        Me.TextBox_Selected_Device.Location = New System.Drawing.Point(136, 22)
        Me.TextBox_Selected_Device.Name = "TextBox_Selected_Device"
        Me.TextBox_Selected_Device.ReadOnly = True
        Me.TextBox_Selected_Device.Size = New System.Drawing.Size(30, 20)
        Me.TextBox_Selected_Device.TabIndex = 15
        '
        'TextBox_Selected_Command
        '
        Me.TextBox_Selected_Command.Location = New System.Drawing.Point(277, 22)
        Me.TextBox_Selected_Command.Name = "TextBox_Selected_Command"
        Me.TextBox_Selected_Command.ReadOnly = True
        Me.TextBox_Selected_Command.Size = New System.Drawing.Size(30, 20)
        Me.TextBox_Selected_Command.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(44, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Selected Device"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(172, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Selected Command"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox_Status2_Description)
        Me.GroupBox1.Controls.Add(Me.TextBox_Status1_Description)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox_RX_from_Reader)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox_Status1)
        Me.GroupBox1.Controls.Add(Me.TextBox_Status2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Help_Data3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Help_Data2)
        Me.GroupBox1.Controls.Add(Me.TextBox_Data1)
        Me.GroupBox1.Controls.Add(Me.Help_Data1)
        Me.GroupBox1.Controls.Add(Me.TextBox_Data2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox_Data3)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(794, 294)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ECM and BSP Response Decode"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox_SelectionStatus)
        Me.GroupBox3.Controls.Add(Me.TextBox_Selected_Command)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.TextBox_Selected_Device)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(17, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(757, 61)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "From TX Command"
        '
        'TextBox_SelectionStatus
        '
        Me.TextBox_SelectionStatus.Location = New System.Drawing.Point(339, 22)
        Me.TextBox_SelectionStatus.Name = "TextBox_SelectionStatus"
        Me.TextBox_SelectionStatus.ReadOnly = True
        Me.TextBox_SelectionStatus.Size = New System.Drawing.Size(404, 20)
        Me.TextBox_SelectionStatus.TabIndex = 25
        '
        'TextBox_Status2_Description
        '
        Me.TextBox_Status2_Description.Location = New System.Drawing.Point(199, 162)
        Me.TextBox_Status2_Description.Name = "TextBox_Status2_Description"
        Me.TextBox_Status2_Description.Size = New System.Drawing.Size(419, 20)
        Me.TextBox_Status2_Description.TabIndex = 24
        '
        'TextBox_Status1_Description
        '
        Me.TextBox_Status1_Description.Location = New System.Drawing.Point(199, 136)
        Me.TextBox_Status1_Description.Name = "TextBox_Status1_Description"
        Me.TextBox_Status1_Description.Size = New System.Drawing.Size(419, 20)
        Me.TextBox_Status1_Description.TabIndex = 23
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Indicator_BCC)
        Me.GroupBox2.Controls.Add(Me.Indicator_LengthByte)
        Me.GroupBox2.Controls.Add(Me.Indicator_Startbyte)
        Me.GroupBox2.Location = New System.Drawing.Point(644, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(130, 86)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rersponse String"
        '
        'Indicator_BCC
        '
        Me.Indicator_BCC.AutoSize = True
        Me.Indicator_BCC.Location = New System.Drawing.Point(33, 66)
        Me.Indicator_BCC.Name = "Indicator_BCC"
        Me.Indicator_BCC.Size = New System.Drawing.Size(28, 13)
        Me.Indicator_BCC.TabIndex = 29
        Me.Indicator_BCC.Text = "BCC"
        '
        'Indicator_LengthByte
        '
        Me.Indicator_LengthByte.AutoSize = True
        Me.Indicator_LengthByte.Location = New System.Drawing.Point(33, 44)
        Me.Indicator_LengthByte.Name = "Indicator_LengthByte"
        Me.Indicator_LengthByte.Size = New System.Drawing.Size(64, 13)
        Me.Indicator_LengthByte.TabIndex = 28
        Me.Indicator_LengthByte.Text = "Length Byte"
        '
        'Indicator_Startbyte
        '
        Me.Indicator_Startbyte.AutoEllipsis = True
        Me.Indicator_Startbyte.AutoSize = True
        Me.Indicator_Startbyte.Location = New System.Drawing.Point(33, 22)
        Me.Indicator_Startbyte.Name = "Indicator_Startbyte"
        Me.Indicator_Startbyte.Size = New System.Drawing.Size(53, 13)
        Me.Indicator_Startbyte.TabIndex = 27
        Me.Indicator_Startbyte.Text = "Start Byte"
        '
        'clsECM_Response_Display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "clsECM_Response_Display"
        Me.Size = New System.Drawing.Size(800, 300)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox_RX_from_Reader As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Status1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Status2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Data1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Data3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Help_Data1 As System.Windows.Forms.Label
    Friend WithEvents Help_Data2 As System.Windows.Forms.Label
    Friend WithEvents Help_Data3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Selected_Device As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Selected_Command As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Status2_Description As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Status1_Description As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_SelectionStatus As System.Windows.Forms.TextBox
    Friend WithEvents Indicator_Startbyte As System.Windows.Forms.Label
    Friend WithEvents Indicator_BCC As System.Windows.Forms.Label
    Friend WithEvents Indicator_LengthByte As System.Windows.Forms.Label

End Class
