<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormStandby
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormStandby))
        Me.FlashMainStandby = New AxShockwaveFlashObjects.AxShockwaveFlash()
        CType(Me.FlashMainStandby, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlashMainStandby
        '
        Me.FlashMainStandby.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlashMainStandby.Enabled = True
        Me.FlashMainStandby.Location = New System.Drawing.Point(0, 0)
        Me.FlashMainStandby.Name = "FlashMainStandby"
        Me.FlashMainStandby.OcxState = CType(resources.GetObject("FlashMainStandby.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FlashMainStandby.Size = New System.Drawing.Size(1024, 768)
        Me.FlashMainStandby.TabIndex = 3
        '
        'FormStandby
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.Controls.Add(Me.FlashMainStandby)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormStandby"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FormStandby"
        CType(Me.FlashMainStandby, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlashMainStandby As AxShockwaveFlashObjects.AxShockwaveFlash
End Class
