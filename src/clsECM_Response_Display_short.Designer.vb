<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsECM_Response_Display_short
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
        Me.TextBox_RX_from_Reader = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_Status1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Status2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox_Data1 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data2 = New System.Windows.Forms.TextBox()
        Me.TextBox_Data3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Help_Data1 = New System.Windows.Forms.Label()
        Me.Help_Data2 = New System.Windows.Forms.Label()
        Me.Help_Data3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox_SelectionStatus = New System.Windows.Forms.TextBox()
        Me.TextBox_Status2_Description = New System.Windows.Forms.TextBox()
        Me.TextBox_Status1_Description = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_RX_from_Reader
        '
        Me.TextBox_RX_from_Reader.Location = New System.Drawing.Point(204, 73)
        Me.TextBox_RX_from_Reader.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_RX_from_Reader.Name = "TextBox_RX_from_Reader"
        Me.TextBox_RX_from_Reader.Size = New System.Drawing.Size(588, 22)
        Me.TextBox_RX_from_Reader.TabIndex = 0
        Me.TextBox_RX_from_Reader.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(80, 76)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Reader Response"
        '
        'TextBox_Status1
        '
        Me.TextBox_Status1.Location = New System.Drawing.Point(204, 117)
        Me.TextBox_Status1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Status1.Name = "TextBox_Status1"
        Me.TextBox_Status1.Size = New System.Drawing.Size(52, 22)
        Me.TextBox_Status1.TabIndex = 2
        Me.TextBox_Status1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Status2
        '
        Me.TextBox_Status2.Location = New System.Drawing.Point(204, 149)
        Me.TextBox_Status2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Status2.Name = "TextBox_Status2"
        Me.TextBox_Status2.Size = New System.Drawing.Size(52, 22)
        Me.TextBox_Status2.TabIndex = 3
        Me.TextBox_Status2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(135, 121)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Status 1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(135, 153)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Status 2"
        '
        'TextBox_Data1
        '
        Me.TextBox_Data1.Location = New System.Drawing.Point(204, 197)
        Me.TextBox_Data1.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Data1.Name = "TextBox_Data1"
        Me.TextBox_Data1.Size = New System.Drawing.Size(260, 22)
        Me.TextBox_Data1.TabIndex = 6
        Me.TextBox_Data1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data2
        '
        Me.TextBox_Data2.Location = New System.Drawing.Point(204, 229)
        Me.TextBox_Data2.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Data2.Name = "TextBox_Data2"
        Me.TextBox_Data2.Size = New System.Drawing.Size(260, 22)
        Me.TextBox_Data2.TabIndex = 7
        Me.TextBox_Data2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox_Data3
        '
        Me.TextBox_Data3.Location = New System.Drawing.Point(204, 261)
        Me.TextBox_Data3.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Data3.Name = "TextBox_Data3"
        Me.TextBox_Data3.Size = New System.Drawing.Size(260, 22)
        Me.TextBox_Data3.TabIndex = 8
        Me.TextBox_Data3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(135, 201)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Data 1"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(135, 233)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 17)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Data 2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(135, 265)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 17)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Data 3"
        '
        'Help_Data1
        '
        Me.Help_Data1.AutoSize = True
        Me.Help_Data1.Location = New System.Drawing.Point(473, 201)
        Me.Help_Data1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Help_Data1.Name = "Help_Data1"
        Me.Help_Data1.Size = New System.Drawing.Size(83, 17)
        Me.Help_Data1.TabIndex = 12
        Me.Help_Data1.Text = "Help Data 1"
        '
        'Help_Data2
        '
        Me.Help_Data2.AutoSize = True
        Me.Help_Data2.Location = New System.Drawing.Point(471, 233)
        Me.Help_Data2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Help_Data2.Name = "Help_Data2"
        Me.Help_Data2.Size = New System.Drawing.Size(83, 17)
        Me.Help_Data2.TabIndex = 13
        Me.Help_Data2.Text = "Help Data 2"
        '
        'Help_Data3
        '
        Me.Help_Data3.AutoSize = True
        Me.Help_Data3.Location = New System.Drawing.Point(473, 265)
        Me.Help_Data3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Help_Data3.Name = "Help_Data3"
        Me.Help_Data3.Size = New System.Drawing.Size(83, 17)
        Me.Help_Data3.TabIndex = 14
        Me.Help_Data3.Text = "Help Data 3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBox_SelectionStatus)
        Me.GroupBox1.Controls.Add(Me.TextBox_Status2_Description)
        Me.GroupBox1.Controls.Add(Me.TextBox_Status1_Description)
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
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(827, 298)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reader Response Decode"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(80, 31)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 17)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Protocol Status"
        '
        'TextBox_SelectionStatus
        '
        Me.TextBox_SelectionStatus.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox_SelectionStatus.Location = New System.Drawing.Point(204, 27)
        Me.TextBox_SelectionStatus.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_SelectionStatus.Name = "TextBox_SelectionStatus"
        Me.TextBox_SelectionStatus.ReadOnly = True
        Me.TextBox_SelectionStatus.Size = New System.Drawing.Size(588, 22)
        Me.TextBox_SelectionStatus.TabIndex = 25
        '
        'TextBox_Status2_Description
        '
        Me.TextBox_Status2_Description.Location = New System.Drawing.Point(265, 149)
        Me.TextBox_Status2_Description.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Status2_Description.Name = "TextBox_Status2_Description"
        Me.TextBox_Status2_Description.Size = New System.Drawing.Size(527, 22)
        Me.TextBox_Status2_Description.TabIndex = 24
        '
        'TextBox_Status1_Description
        '
        Me.TextBox_Status1_Description.Location = New System.Drawing.Point(265, 117)
        Me.TextBox_Status1_Description.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_Status1_Description.Name = "TextBox_Status1_Description"
        Me.TextBox_Status1_Description.Size = New System.Drawing.Size(527, 22)
        Me.TextBox_Status1_Description.TabIndex = 23
        '
        'clsECM_Response_Display_short
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "clsECM_Response_Display_short"
        Me.Size = New System.Drawing.Size(1327, 308)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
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
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_Status2_Description As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Status1_Description As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox_SelectionStatus As System.Windows.Forms.TextBox

End Class
