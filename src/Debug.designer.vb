<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Debug
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.TextBox_ReaderSim_DataFromHost = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox_ReaderSim_DataToHost = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button_ReaderSim_OpenFile = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.RadioButton_ReaderSim_File = New System.Windows.Forms.RadioButton
        Me.RadioButton_ReaderSim_Direct = New System.Windows.Forms.RadioButton
        Me.TextBox_ReaderSim_DirectData = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox_ReaderSim_FileContent = New System.Windows.Forms.TextBox
        Me.RadioButton_ReaderSim_On = New System.Windows.Forms.RadioButton
        Me.RadioButton_ReaderSim_Off = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_ReaderSim_DataFromHost
        '
        Me.TextBox_ReaderSim_DataFromHost.Location = New System.Drawing.Point(101, 55)
        Me.TextBox_ReaderSim_DataFromHost.Name = "TextBox_ReaderSim_DataFromHost"
        Me.TextBox_ReaderSim_DataFromHost.Size = New System.Drawing.Size(353, 20)
        Me.TextBox_ReaderSim_DataFromHost.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Data from Host"
        '
        'TextBox_ReaderSim_DataToHost
        '
        Me.TextBox_ReaderSim_DataToHost.Location = New System.Drawing.Point(101, 81)
        Me.TextBox_ReaderSim_DataToHost.Name = "TextBox_ReaderSim_DataToHost"
        Me.TextBox_ReaderSim_DataToHost.Size = New System.Drawing.Size(353, 20)
        Me.TextBox_ReaderSim_DataToHost.TabIndex = 2
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Data to Host"
        '
        'Button_ReaderSim_OpenFile
        '
        Me.Button_ReaderSim_OpenFile.Location = New System.Drawing.Point(226, 475)
        Me.Button_ReaderSim_OpenFile.Name = "Button_ReaderSim_OpenFile"
        Me.Button_ReaderSim_OpenFile.Size = New System.Drawing.Size(75, 23)
        Me.Button_ReaderSim_OpenFile.TabIndex = 4
        Me.Button_ReaderSim_OpenFile.Text = "Open File"
        Me.Button_ReaderSim_OpenFile.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(86, 449)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(353, 20)
        Me.TextBox1.TabIndex = 6
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadioButton_ReaderSim_File
        '
        Me.RadioButton_ReaderSim_File.AutoSize = True
        Me.RadioButton_ReaderSim_File.Checked = True
        Me.RadioButton_ReaderSim_File.Location = New System.Drawing.Point(190, 79)
        Me.RadioButton_ReaderSim_File.Name = "RadioButton_ReaderSim_File"
        Me.RadioButton_ReaderSim_File.Size = New System.Drawing.Size(141, 17)
        Me.RadioButton_ReaderSim_File.TabIndex = 7
        Me.RadioButton_ReaderSim_File.TabStop = True
        Me.RadioButton_ReaderSim_File.Text = "Response Data from File"
        Me.RadioButton_ReaderSim_File.UseVisualStyleBackColor = True
        '
        'RadioButton_ReaderSim_Direct
        '
        Me.RadioButton_ReaderSim_Direct.AutoSize = True
        Me.RadioButton_ReaderSim_Direct.Location = New System.Drawing.Point(190, 56)
        Me.RadioButton_ReaderSim_Direct.Name = "RadioButton_ReaderSim_Direct"
        Me.RadioButton_ReaderSim_Direct.Size = New System.Drawing.Size(130, 17)
        Me.RadioButton_ReaderSim_Direct.TabIndex = 8
        Me.RadioButton_ReaderSim_Direct.Text = "Response Data Direct"
        Me.RadioButton_ReaderSim_Direct.UseVisualStyleBackColor = True
        '
        'TextBox_ReaderSim_DirectData
        '
        Me.TextBox_ReaderSim_DirectData.Location = New System.Drawing.Point(86, 30)
        Me.TextBox_ReaderSim_DirectData.Name = "TextBox_ReaderSim_DirectData"
        Me.TextBox_ReaderSim_DirectData.Size = New System.Drawing.Size(353, 20)
        Me.TextBox_ReaderSim_DirectData.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Direct Data"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox_ReaderSim_FileContent)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox_ReaderSim_DirectData)
        Me.GroupBox1.Controls.Add(Me.Button_ReaderSim_OpenFile)
        Me.GroupBox1.Controls.Add(Me.RadioButton_ReaderSim_Direct)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.RadioButton_ReaderSim_File)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 117)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(478, 504)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Response Data"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(26, 452)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "File Name"
        '
        'TextBox_ReaderSim_FileContent
        '
        Me.TextBox_ReaderSim_FileContent.Location = New System.Drawing.Point(86, 102)
        Me.TextBox_ReaderSim_FileContent.Multiline = True
        Me.TextBox_ReaderSim_FileContent.Name = "TextBox_ReaderSim_FileContent"
        Me.TextBox_ReaderSim_FileContent.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox_ReaderSim_FileContent.Size = New System.Drawing.Size(353, 332)
        Me.TextBox_ReaderSim_FileContent.TabIndex = 11
        Me.TextBox_ReaderSim_FileContent.WordWrap = False
        '
        'RadioButton_ReaderSim_On
        '
        Me.RadioButton_ReaderSim_On.AutoSize = True
        Me.RadioButton_ReaderSim_On.Location = New System.Drawing.Point(192, 13)
        Me.RadioButton_ReaderSim_On.Name = "RadioButton_ReaderSim_On"
        Me.RadioButton_ReaderSim_On.Size = New System.Drawing.Size(123, 17)
        Me.RadioButton_ReaderSim_On.TabIndex = 12
        Me.RadioButton_ReaderSim_On.Text = "Reader Simulator On"
        Me.RadioButton_ReaderSim_On.UseVisualStyleBackColor = True
        '
        'RadioButton_ReaderSim_Off
        '
        Me.RadioButton_ReaderSim_Off.AutoSize = True
        Me.RadioButton_ReaderSim_Off.Checked = True
        Me.RadioButton_ReaderSim_Off.Location = New System.Drawing.Point(35, 13)
        Me.RadioButton_ReaderSim_Off.Name = "RadioButton_ReaderSim_Off"
        Me.RadioButton_ReaderSim_Off.Size = New System.Drawing.Size(123, 17)
        Me.RadioButton_ReaderSim_Off.TabIndex = 13
        Me.RadioButton_ReaderSim_Off.TabStop = True
        Me.RadioButton_ReaderSim_Off.Text = "Reader Simulator Off"
        Me.RadioButton_ReaderSim_Off.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton_ReaderSim_On)
        Me.GroupBox2.Controls.Add(Me.RadioButton_ReaderSim_Off)
        Me.GroupBox2.Location = New System.Drawing.Point(98, 11)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(356, 38)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        '
        'Debug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 633)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBox_ReaderSim_DataToHost)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox_ReaderSim_DataFromHost)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Debug"
        Me.Text = "Reader_Simulator"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox_ReaderSim_DataFromHost As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_ReaderSim_DataToHost As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button_ReaderSim_OpenFile As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton_ReaderSim_File As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ReaderSim_Direct As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_ReaderSim_DirectData As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox_ReaderSim_FileContent As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RadioButton_ReaderSim_On As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_ReaderSim_Off As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
