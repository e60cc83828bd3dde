<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMember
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMember))
        txt_id = New System.Windows.Forms.TextBox()
        dg_member = New System.Windows.Forms.DataGridView()
        DataGridView1 = New System.Windows.Forms.DataGridView()
        DataGridView2 = New System.Windows.Forms.DataGridView()
        AxShockwaveFlash1 = New AxShockwaveFlashObjects.AxShockwaveFlash()
        CType(dg_member, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_id
        '
        txt_id.BorderStyle = System.Windows.Forms.BorderStyle.None
        txt_id.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txt_id.Location = New System.Drawing.Point(39, 51)
        txt_id.Name = "txt_id"
        txt_id.Size = New System.Drawing.Size(321, 28)
        txt_id.TabIndex = 1
        txt_id.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dg_member
        '
        dg_member.AllowUserToDeleteRows = False
        dg_member.AllowUserToResizeColumns = False
        dg_member.AllowUserToResizeRows = False
        dg_member.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        dg_member.Location = New System.Drawing.Point(326, 8)
        dg_member.Name = "dg_member"
        dg_member.Size = New System.Drawing.Size(62, 28)
        dg_member.TabIndex = 3
        dg_member.Visible = False
        '
        'DataGridView1
        '
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AllowUserToDeleteRows = False
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.AllowUserToResizeRows = False
        DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView1.Location = New System.Drawing.Point(298, 42)
        DataGridView1.Name = "DataGridView1"
        DataGridView1.Size = New System.Drawing.Size(30, 18)
        DataGridView1.TabIndex = 4
        DataGridView1.Visible = False
        '
        'DataGridView2
        '
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AllowUserToDeleteRows = False
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.AllowUserToResizeRows = False
        DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridView2.Location = New System.Drawing.Point(341, 42)
        DataGridView2.Name = "DataGridView2"
        DataGridView2.Size = New System.Drawing.Size(47, 23)
        DataGridView2.TabIndex = 5
        DataGridView2.Visible = False
        '
        'AxShockwaveFlash1
        '
        AxShockwaveFlash1.Enabled = True
        AxShockwaveFlash1.Location = New System.Drawing.Point(0, 0)
        AxShockwaveFlash1.Name = "AxShockwaveFlash1"
        AxShockwaveFlash1.OcxState = CType(resources.GetObject("AxShockwaveFlash1.OcxState"), System.Windows.Forms.AxHost.State)
        AxShockwaveFlash1.Size = New System.Drawing.Size(56, 36)
        AxShockwaveFlash1.TabIndex = 145
        '
        'FMember
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 100)
        Me.Controls.Add(txt_id)
        Me.Controls.Add(AxShockwaveFlash1)
        Me.Controls.Add(DataGridView2)
        Me.Controls.Add(DataGridView1)
        Me.Controls.Add(dg_member)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "FMember"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FMember"
        CType(dg_member, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(AxShockwaveFlash1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_id As System.Windows.Forms.TextBox
    Friend WithEvents dg_member As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents AxShockwaveFlash1 As AxShockwaveFlashObjects.AxShockwaveFlash
End Class
