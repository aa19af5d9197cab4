<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsSerialUtil
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.CB_Comport = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CB_Baudrate = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CHKB_DisplayPortDescription = New System.Windows.Forms.CheckBox()
        Me.CheckBox_ShowComWindow = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox_AlwaysOnTop = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(187, 177)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'CB_Comport
        '
        Me.CB_Comport.FormattingEnabled = True
        Me.CB_Comport.Location = New System.Drawing.Point(96, 34)
        Me.CB_Comport.Name = "CB_Comport"
        Me.CB_Comport.Size = New System.Drawing.Size(272, 21)
        Me.CB_Comport.TabIndex = 1
        Me.CB_Comport.Text = "Select Port"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "ComPort"
        '
        'CB_Baudrate
        '
        Me.CB_Baudrate.FormattingEnabled = True
        Me.CB_Baudrate.Items.AddRange(New Object() {"9600", "14400", "19200", "38400", "57600", "115200"})
        Me.CB_Baudrate.Location = New System.Drawing.Point(96, 74)
        Me.CB_Baudrate.Name = "CB_Baudrate"
        Me.CB_Baudrate.Size = New System.Drawing.Size(75, 21)
        Me.CB_Baudrate.TabIndex = 3
        Me.CB_Baudrate.Text = "9600"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(43, 77)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Baudrate"
        '
        'CHKB_DisplayPortDescription
        '
        Me.CHKB_DisplayPortDescription.AutoSize = True
        Me.CHKB_DisplayPortDescription.Checked = True
        Me.CHKB_DisplayPortDescription.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CHKB_DisplayPortDescription.Location = New System.Drawing.Point(224, 76)
        Me.CHKB_DisplayPortDescription.Name = "CHKB_DisplayPortDescription"
        Me.CHKB_DisplayPortDescription.Size = New System.Drawing.Size(138, 17)
        Me.CHKB_DisplayPortDescription.TabIndex = 7
        Me.CHKB_DisplayPortDescription.Text = "Display Port Description"
        Me.CHKB_DisplayPortDescription.UseVisualStyleBackColor = True
        '
        'CheckBox_ShowComWindow
        '
        Me.CheckBox_ShowComWindow.AutoSize = True
        Me.CheckBox_ShowComWindow.Location = New System.Drawing.Point(20, 28)
        Me.CheckBox_ShowComWindow.Name = "CheckBox_ShowComWindow"
        Me.CheckBox_ShowComWindow.Size = New System.Drawing.Size(179, 17)
        Me.CheckBox_ShowComWindow.TabIndex = 8
        Me.CheckBox_ShowComWindow.Text = "Show Serial Port Communication"
        Me.CheckBox_ShowComWindow.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox_AlwaysOnTop)
        Me.GroupBox1.Controls.Add(Me.CheckBox_ShowComWindow)
        Me.GroupBox1.Location = New System.Drawing.Point(46, 100)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(322, 62)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        '
        'CheckBox_AlwaysOnTop
        '
        Me.CheckBox_AlwaysOnTop.AutoSize = True
        Me.CheckBox_AlwaysOnTop.Location = New System.Drawing.Point(224, 28)
        Me.CheckBox_AlwaysOnTop.Name = "CheckBox_AlwaysOnTop"
        Me.CheckBox_AlwaysOnTop.Size = New System.Drawing.Size(92, 17)
        Me.CheckBox_AlwaysOnTop.TabIndex = 9
        Me.CheckBox_AlwaysOnTop.Text = "Always on top"
        Me.CheckBox_AlwaysOnTop.UseVisualStyleBackColor = True
        '
        'clsSerialUtil
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 212)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.CHKB_DisplayPortDescription)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CB_Baudrate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CB_Comport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "clsSerialUtil"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configure Serial Port"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents CB_Comport As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CB_Baudrate As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CHKB_DisplayPortDescription As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_ShowComWindow As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_AlwaysOnTop As System.Windows.Forms.CheckBox
End Class
