<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class clsComWindow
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
        Me.DGV_SerPortCom = New System.Windows.Forms.DataGridView
        Me.DGV_TX_Data = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGV_RX_Data = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CheckBox_ByteView = New System.Windows.Forms.CheckBox
        Me.CheckBox_HideWindow = New System.Windows.Forms.CheckBox
        CType(Me.DGV_SerPortCom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGV_SerPortCom
        '
        Me.DGV_SerPortCom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGV_SerPortCom.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV_SerPortCom.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGV_TX_Data, Me.DGV_RX_Data})
        Me.DGV_SerPortCom.Location = New System.Drawing.Point(12, 12)
        Me.DGV_SerPortCom.Name = "DGV_SerPortCom"
        Me.DGV_SerPortCom.RowHeadersVisible = False
        Me.DGV_SerPortCom.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV_SerPortCom.Size = New System.Drawing.Size(581, 170)
        Me.DGV_SerPortCom.TabIndex = 7
        '
        'DGV_TX_Data
        '
        Me.DGV_TX_Data.HeaderText = "Data send to Port"
        Me.DGV_TX_Data.Name = "DGV_TX_Data"
        Me.DGV_TX_Data.Width = 250
        '
        'DGV_RX_Data
        '
        Me.DGV_RX_Data.HeaderText = "Data received from Port"
        Me.DGV_RX_Data.Name = "DGV_RX_Data"
        Me.DGV_RX_Data.Width = 250
        '
        'CheckBox_ByteView
        '
        Me.CheckBox_ByteView.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_ByteView.AutoSize = True
        Me.CheckBox_ByteView.Location = New System.Drawing.Point(30, 194)
        Me.CheckBox_ByteView.Name = "CheckBox_ByteView"
        Me.CheckBox_ByteView.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox_ByteView.TabIndex = 8
        Me.CheckBox_ByteView.Text = "Byte View"
        Me.CheckBox_ByteView.UseVisualStyleBackColor = True
        '
        'CheckBox_HideWindow
        '
        Me.CheckBox_HideWindow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBox_HideWindow.AutoSize = True
        Me.CheckBox_HideWindow.Location = New System.Drawing.Point(490, 194)
        Me.CheckBox_HideWindow.Name = "CheckBox_HideWindow"
        Me.CheckBox_HideWindow.Size = New System.Drawing.Size(90, 17)
        Me.CheckBox_HideWindow.TabIndex = 9
        Me.CheckBox_HideWindow.Text = "Hide Window"
        Me.CheckBox_HideWindow.UseVisualStyleBackColor = True
        '
        'clsComWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(605, 223)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox_HideWindow)
        Me.Controls.Add(Me.CheckBox_ByteView)
        Me.Controls.Add(Me.DGV_SerPortCom)
        Me.Name = "clsComWindow"
        Me.Text = "Serial Port Communication"
        Me.TopMost = True
        CType(Me.DGV_SerPortCom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV_SerPortCom As System.Windows.Forms.DataGridView
    Friend WithEvents DGV_TX_Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGV_RX_Data As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBox_ByteView As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_HideWindow As System.Windows.Forms.CheckBox
End Class
