<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsSetup_Mode
    Inherits UserControl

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
        Me.GroupBox_Register = New System.Windows.Forms.GroupBox
        Me.ComboBox_Register = New System.Windows.Forms.ComboBox
        Me.GroupBox_Access = New System.Windows.Forms.GroupBox
        Me.RadioButton_Read = New System.Windows.Forms.RadioButton
        Me.RadioButton_Write = New System.Windows.Forms.RadioButton
        Me.Label_Value = New System.Windows.Forms.Label
        Me.TextBox_Value = New System.Windows.Forms.TextBox
        Me.GroupBox_Reply = New System.Windows.Forms.GroupBox
        Me.Label_Reply = New System.Windows.Forms.Label
        Me.TextBox_Reply = New System.Windows.Forms.TextBox
        Me.Label_Decoded = New System.Windows.Forms.Label
        Me.TextBox_Decoded = New System.Windows.Forms.TextBox
        Me.GroupBox_Register.SuspendLayout()
        Me.GroupBox_Access.SuspendLayout()
        Me.GroupBox_Reply.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox_Register
        '
        Me.GroupBox_Register.Controls.Add(Me.ComboBox_Register)
        Me.GroupBox_Register.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox_Register.Name = "GroupBox_Register"
        Me.GroupBox_Register.Size = New System.Drawing.Size(480, 60)
        Me.GroupBox_Register.TabIndex = 0
        Me.GroupBox_Register.TabStop = False
        Me.GroupBox_Register.Text = "Setup Register"
        '
        'ComboBox_Register
        '
        Me.ComboBox_Register.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Register.FormattingEnabled = True
        Me.ComboBox_Register.Location = New System.Drawing.Point(16, 24)
        Me.ComboBox_Register.MaxDropDownItems = 16
        Me.ComboBox_Register.Name = "ComboBox_Register"
        Me.ComboBox_Register.Size = New System.Drawing.Size(300, 21)
        Me.ComboBox_Register.TabIndex = 0
        '
        'GroupBox_Access
        '
        Me.GroupBox_Access.Controls.Add(Me.RadioButton_Read)
        Me.GroupBox_Access.Controls.Add(Me.RadioButton_Write)
        Me.GroupBox_Access.Controls.Add(Me.Label_Value)
        Me.GroupBox_Access.Controls.Add(Me.TextBox_Value)
        Me.GroupBox_Access.Location = New System.Drawing.Point(0, 70)
        Me.GroupBox_Access.Name = "GroupBox_Access"
        Me.GroupBox_Access.Size = New System.Drawing.Size(480, 80)
        Me.GroupBox_Access.TabIndex = 1
        Me.GroupBox_Access.TabStop = False
        Me.GroupBox_Access.Text = "Read / Write"
        '
        'RadioButton_Read
        '
        Me.RadioButton_Read.AutoSize = True
        Me.RadioButton_Read.Checked = True
        Me.RadioButton_Read.Location = New System.Drawing.Point(16, 22)
        Me.RadioButton_Read.Name = "RadioButton_Read"
        Me.RadioButton_Read.Size = New System.Drawing.Size(51, 17)
        Me.RadioButton_Read.TabIndex = 0
        Me.RadioButton_Read.TabStop = True
        Me.RadioButton_Read.Text = "Read"
        Me.RadioButton_Read.UseVisualStyleBackColor = True
        '
        'RadioButton_Write
        '
        Me.RadioButton_Write.AutoSize = True
        Me.RadioButton_Write.Location = New System.Drawing.Point(16, 47)
        Me.RadioButton_Write.Name = "RadioButton_Write"
        Me.RadioButton_Write.Size = New System.Drawing.Size(150, 17)
        Me.RadioButton_Write.TabIndex = 1
        Me.RadioButton_Write.Text = "Write (1-byte registers)"
        Me.RadioButton_Write.UseVisualStyleBackColor = True
        '
        'Label_Value
        '
        Me.Label_Value.AutoSize = True
        Me.Label_Value.Location = New System.Drawing.Point(190, 49)
        Me.Label_Value.Name = "Label_Value"
        Me.Label_Value.Size = New System.Drawing.Size(64, 13)
        Me.Label_Value.TabIndex = 2
        Me.Label_Value.Text = "Value (hex)"
        '
        'TextBox_Value
        '
        Me.TextBox_Value.Enabled = False
        Me.TextBox_Value.Location = New System.Drawing.Point(270, 46)
        Me.TextBox_Value.MaxLength = 2
        Me.TextBox_Value.Name = "TextBox_Value"
        Me.TextBox_Value.Size = New System.Drawing.Size(46, 20)
        Me.TextBox_Value.TabIndex = 3
        Me.TextBox_Value.Text = "00"
        '
        'GroupBox_Reply
        '
        Me.GroupBox_Reply.Controls.Add(Me.Label_Reply)
        Me.GroupBox_Reply.Controls.Add(Me.TextBox_Reply)
        Me.GroupBox_Reply.Controls.Add(Me.Label_Decoded)
        Me.GroupBox_Reply.Controls.Add(Me.TextBox_Decoded)
        Me.GroupBox_Reply.Location = New System.Drawing.Point(0, 160)
        Me.GroupBox_Reply.Name = "GroupBox_Reply"
        Me.GroupBox_Reply.Size = New System.Drawing.Size(480, 200)
        Me.GroupBox_Reply.TabIndex = 2
        Me.GroupBox_Reply.TabStop = False
        Me.GroupBox_Reply.Text = "Reader Reply"
        '
        'Label_Reply
        '
        Me.Label_Reply.AutoSize = True
        Me.Label_Reply.Location = New System.Drawing.Point(16, 24)
        Me.Label_Reply.Name = "Label_Reply"
        Me.Label_Reply.Size = New System.Drawing.Size(57, 13)
        Me.Label_Reply.TabIndex = 0
        Me.Label_Reply.Text = "Data (hex)"
        '
        'TextBox_Reply
        '
        Me.TextBox_Reply.Location = New System.Drawing.Point(16, 40)
        Me.TextBox_Reply.Name = "TextBox_Reply"
        Me.TextBox_Reply.ReadOnly = True
        Me.TextBox_Reply.Size = New System.Drawing.Size(448, 20)
        Me.TextBox_Reply.TabIndex = 1
        '
        'Label_Decoded
        '
        Me.Label_Decoded.AutoSize = True
        Me.Label_Decoded.Location = New System.Drawing.Point(16, 70)
        Me.Label_Decoded.Name = "Label_Decoded"
        Me.Label_Decoded.Size = New System.Drawing.Size(51, 13)
        Me.Label_Decoded.TabIndex = 2
        Me.Label_Decoded.Text = "Decoded"
        '
        'TextBox_Decoded
        '
        Me.TextBox_Decoded.Location = New System.Drawing.Point(16, 86)
        Me.TextBox_Decoded.Multiline = True
        Me.TextBox_Decoded.Name = "TextBox_Decoded"
        Me.TextBox_Decoded.ReadOnly = True
        Me.TextBox_Decoded.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_Decoded.Size = New System.Drawing.Size(448, 100)
        Me.TextBox_Decoded.TabIndex = 3
        Me.TextBox_Decoded.WordWrap = False
        '
        'clsSetup_Mode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox_Register)
        Me.Controls.Add(Me.GroupBox_Access)
        Me.Controls.Add(Me.GroupBox_Reply)
        Me.Name = "clsSetup_Mode"
        Me.Size = New System.Drawing.Size(569, 402)
        Me.GroupBox_Register.ResumeLayout(False)
        Me.GroupBox_Access.ResumeLayout(False)
        Me.GroupBox_Access.PerformLayout()
        Me.GroupBox_Reply.ResumeLayout(False)
        Me.GroupBox_Reply.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox_Register As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_Register As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Access As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Read As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Write As System.Windows.Forms.RadioButton
    Friend WithEvents Label_Value As System.Windows.Forms.Label
    Friend WithEvents TextBox_Value As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox_Reply As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Reply As System.Windows.Forms.Label
    Friend WithEvents TextBox_Reply As System.Windows.Forms.TextBox
    Friend WithEvents Label_Decoded As System.Windows.Forms.Label
    Friend WithEvents TextBox_Decoded As System.Windows.Forms.TextBox
End Class
