<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FPreset
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPreset))
        Me.FlashPreset = New AxShockwaveFlashObjects.AxShockwaveFlash()
        Me.txtPreset = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.FlashPreset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlashPreset
        '
        Me.FlashPreset.Enabled = True
        Me.FlashPreset.Location = New System.Drawing.Point(0, 0)
        Me.FlashPreset.Margin = New System.Windows.Forms.Padding(0)
        Me.FlashPreset.Name = "FlashPreset"
        Me.FlashPreset.OcxState = CType(resources.GetObject("FlashPreset.OcxState"), System.Windows.Forms.AxHost.State)
        Me.FlashPreset.Size = New System.Drawing.Size(207, 257)
        Me.FlashPreset.TabIndex = 76
        '
        'txtPreset
        '
        Me.txtPreset.Location = New System.Drawing.Point(12, 51)
        Me.txtPreset.Name = "txtPreset"
        Me.txtPreset.Size = New System.Drawing.Size(26, 20)
        Me.txtPreset.TabIndex = 77
        Me.txtPreset.Text = "1"
        Me.txtPreset.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 5000
        '
        'FPreset
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(207, 257)
        Me.Controls.Add(Me.txtPreset)
        Me.Controls.Add(Me.FlashPreset)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FPreset"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FPreset"
        Me.TopMost = True
        CType(Me.FlashPreset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlashPreset As AxShockwaveFlashObjects.AxShockwaveFlash
    Friend WithEvents txtPreset As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
