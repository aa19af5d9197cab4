<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label_ProductName = New System.Windows.Forms.Label()
        Me.Label_Version = New System.Windows.Forms.Label()
        Me.Label_Description = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_ProductName
        '
        Me.Label_ProductName.AutoSize = True
        Me.Label_ProductName.Location = New System.Drawing.Point(12, 15)
        Me.Label_ProductName.Name = "Label_ProductName"
        '
        'Label_Version
        '
        Me.Label_Version.AutoSize = True
        Me.Label_Version.Location = New System.Drawing.Point(12, 40)
        Me.Label_Version.Name = "Label_Version"
        '
        'Label_Description
        '
        Me.Label_Description.AutoSize = True
        Me.Label_Description.Location = New System.Drawing.Point(12, 65)
        Me.Label_Description.Name = "Label_Description"
        Me.Label_Description.Text = "Builds, sends and decodes protocol frames of the MRD2 reader."
        '
        'Button_OK
        '
        Me.Button_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_OK.Location = New System.Drawing.Point(297, 100)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(75, 23)
        Me.Button_OK.Text = "OK"
        '
        'AboutBox1
        '
        Me.AcceptButton = Me.Button_OK
        Me.ClientSize = New System.Drawing.Size(384, 135)
        Me.Controls.Add(Me.Label_ProductName)
        Me.Controls.Add(Me.Label_Version)
        Me.Controls.Add(Me.Label_Description)
        Me.Controls.Add(Me.Button_OK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_ProductName As System.Windows.Forms.Label
    Friend WithEvents Label_Version As System.Windows.Forms.Label
    Friend WithEvents Label_Description As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
End Class
