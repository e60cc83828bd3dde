<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackgroundPlayer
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
        Me.txtBgName = New System.Windows.Forms.TextBox()
        Me.txtPanelStatus = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtBgName
        '
        Me.txtBgName.Location = New System.Drawing.Point(32, 23)
        Me.txtBgName.Name = "txtBgName"
        Me.txtBgName.Size = New System.Drawing.Size(100, 20)
        Me.txtBgName.TabIndex = 0
        Me.txtBgName.Visible = False
        '
        'txtPanelStatus
        '
        Me.txtPanelStatus.Location = New System.Drawing.Point(138, 23)
        Me.txtPanelStatus.Name = "txtPanelStatus"
        Me.txtPanelStatus.Size = New System.Drawing.Size(100, 20)
        Me.txtPanelStatus.TabIndex = 1
        Me.txtPanelStatus.Visible = False
        '
        'BackgroundPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.txtBgName)
        Me.Controls.Add(Me.txtPanelStatus)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "BackgroundPlayer"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtBgName As System.Windows.Forms.TextBox
    Friend WithEvents txtPanelStatus As System.Windows.Forms.TextBox
End Class
