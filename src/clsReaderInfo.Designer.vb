<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsReaderInfo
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
        Me.Button_ReaderRev_Ok = New System.Windows.Forms.Button()
        Me.TB_ReaderRev_SWMajor = New System.Windows.Forms.TextBox()
        Me.TB_ReaderRev_SWMinor = New System.Windows.Forms.TextBox()
        Me.TB_ReaderRev_HWType = New System.Windows.Forms.TextBox()
        Me.TB_ReaderRev_HWVer = New System.Windows.Forms.TextBox()
        Me.Label_ReaderRev_SW = New System.Windows.Forms.Label()
        Me.Label_ReaderRev_HW = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button_ReaderRev_Ok
        '
        Me.Button_ReaderRev_Ok.Location = New System.Drawing.Point(91, 253)
        Me.Button_ReaderRev_Ok.Name = "Button_ReaderRev_Ok"
        Me.Button_ReaderRev_Ok.Size = New System.Drawing.Size(75, 23)
        Me.Button_ReaderRev_Ok.TabIndex = 0
        Me.Button_ReaderRev_Ok.Text = "Ok"
        Me.Button_ReaderRev_Ok.UseVisualStyleBackColor = True
        '
        'TB_ReaderRev_SWMajor
        '
        Me.TB_ReaderRev_SWMajor.Location = New System.Drawing.Point(149, 49)
        Me.TB_ReaderRev_SWMajor.Name = "TB_ReaderRev_SWMajor"
        Me.TB_ReaderRev_SWMajor.ReadOnly = True
        Me.TB_ReaderRev_SWMajor.Size = New System.Drawing.Size(38, 20)
        Me.TB_ReaderRev_SWMajor.TabIndex = 1
        '
        'TB_ReaderRev_SWMinor
        '
        Me.TB_ReaderRev_SWMinor.Location = New System.Drawing.Point(149, 75)
        Me.TB_ReaderRev_SWMinor.Name = "TB_ReaderRev_SWMinor"
        Me.TB_ReaderRev_SWMinor.ReadOnly = True
        Me.TB_ReaderRev_SWMinor.Size = New System.Drawing.Size(38, 20)
        Me.TB_ReaderRev_SWMinor.TabIndex = 2
        '
        'TB_ReaderRev_HWType
        '
        Me.TB_ReaderRev_HWType.Location = New System.Drawing.Point(149, 142)
        Me.TB_ReaderRev_HWType.Name = "TB_ReaderRev_HWType"
        Me.TB_ReaderRev_HWType.ReadOnly = True
        Me.TB_ReaderRev_HWType.Size = New System.Drawing.Size(38, 20)
        Me.TB_ReaderRev_HWType.TabIndex = 3
        '
        'TB_ReaderRev_HWVer
        '
        Me.TB_ReaderRev_HWVer.Location = New System.Drawing.Point(149, 168)
        Me.TB_ReaderRev_HWVer.Name = "TB_ReaderRev_HWVer"
        Me.TB_ReaderRev_HWVer.ReadOnly = True
        Me.TB_ReaderRev_HWVer.Size = New System.Drawing.Size(38, 20)
        Me.TB_ReaderRev_HWVer.TabIndex = 4
        '
        'Label_ReaderRev_SW
        '
        Me.Label_ReaderRev_SW.AutoSize = True
        Me.Label_ReaderRev_SW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ReaderRev_SW.Location = New System.Drawing.Point(67, 33)
        Me.Label_ReaderRev_SW.Name = "Label_ReaderRev_SW"
        Me.Label_ReaderRev_SW.Size = New System.Drawing.Size(83, 13)
        Me.Label_ReaderRev_SW.TabIndex = 5
        Me.Label_ReaderRev_SW.Text = "Software Info"
        '
        'Label_ReaderRev_HW
        '
        Me.Label_ReaderRev_HW.AutoSize = True
        Me.Label_ReaderRev_HW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ReaderRev_HW.Location = New System.Drawing.Point(67, 126)
        Me.Label_ReaderRev_HW.Name = "Label_ReaderRev_HW"
        Me.Label_ReaderRev_HW.Size = New System.Drawing.Size(87, 13)
        Me.Label_ReaderRev_HW.TabIndex = 6
        Me.Label_ReaderRev_HW.Text = "Hardware Info"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(67, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Major SW Rev."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(67, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Minor SW Rev."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(67, 148)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(67, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(42, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Version"
        '
        'clsReaderInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(260, 288)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_ReaderRev_HW)
        Me.Controls.Add(Me.Label_ReaderRev_SW)
        Me.Controls.Add(Me.TB_ReaderRev_HWVer)
        Me.Controls.Add(Me.TB_ReaderRev_HWType)
        Me.Controls.Add(Me.TB_ReaderRev_SWMinor)
        Me.Controls.Add(Me.TB_ReaderRev_SWMajor)
        Me.Controls.Add(Me.Button_ReaderRev_Ok)
        Me.Name = "clsReaderInfo"
        Me.Text = "Reader Revision Info"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button_ReaderRev_Ok As System.Windows.Forms.Button
    Friend WithEvents TB_ReaderRev_SWMajor As System.Windows.Forms.TextBox
    Friend WithEvents TB_ReaderRev_SWMinor As System.Windows.Forms.TextBox
    Friend WithEvents TB_ReaderRev_HWType As System.Windows.Forms.TextBox
    Friend WithEvents TB_ReaderRev_HWVer As System.Windows.Forms.TextBox
    Friend WithEvents Label_ReaderRev_SW As System.Windows.Forms.Label
    Friend WithEvents Label_ReaderRev_HW As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
