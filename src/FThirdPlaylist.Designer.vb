<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FThirdPlaylist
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
        Me.dgvPlayList = New System.Windows.Forms.DataGridView()
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvPlayList
        '
        Me.dgvPlayList.AllowUserToAddRows = False
        Me.dgvPlayList.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPlayList.ColumnHeadersVisible = False
        Me.dgvPlayList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvPlayList.Location = New System.Drawing.Point(0, 0)
        Me.dgvPlayList.Name = "dgvPlayList"
        Me.dgvPlayList.ReadOnly = True
        Me.dgvPlayList.RowHeadersVisible = False
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvPlayList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.dgvPlayList.RowTemplate.Height = 27
        Me.dgvPlayList.Size = New System.Drawing.Size(1200, 480)
        Me.dgvPlayList.TabIndex = 0
        '
        'FThirdPlaylist
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 480)
        Me.Controls.Add(Me.dgvPlayList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(2600, 192)
        Me.Name = "FThirdPlaylist"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvPlayList As System.Windows.Forms.DataGridView
End Class
