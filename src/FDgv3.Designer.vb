<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FDgv3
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvPlayList = New System.Windows.Forms.DataGridView()
        Me.Singer_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Title_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Path_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Volume_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hits_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Popular_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Id_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Playlist_Play = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvPlayList
        '
        Me.dgvPlayList.AllowUserToAddRows = False
        Me.dgvPlayList.AllowUserToDeleteRows = False
        Me.dgvPlayList.AllowUserToResizeColumns = False
        Me.dgvPlayList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvPlayList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvPlayList.BackgroundColor = System.Drawing.Color.Maroon
        Me.dgvPlayList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPlayList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvPlayList.ColumnHeadersVisible = False
        Me.dgvPlayList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Singer_Play, Me.Title_Play, Me.Path_Play, Me.Volume_Play, Me.Channel_Play, Me.Category_Play, Me.Hits_Play, Me.Popular_Play, Me.Id_Play, Me.Playlist_Play})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPlayList.EnableHeadersVisualStyles = False
        Me.dgvPlayList.GridColor = System.Drawing.Color.Maroon
        Me.dgvPlayList.Location = New System.Drawing.Point(0, 0)
        Me.dgvPlayList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvPlayList.MultiSelect = False
        Me.dgvPlayList.Name = "dgvPlayList"
        Me.dgvPlayList.ReadOnly = True
        Me.dgvPlayList.RowHeadersVisible = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Maroon
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Yellow
        Me.dgvPlayList.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvPlayList.RowTemplate.Height = 33
        Me.dgvPlayList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlayList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvPlayList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPlayList.ShowCellErrors = False
        Me.dgvPlayList.ShowCellToolTips = False
        Me.dgvPlayList.ShowEditingIcon = False
        Me.dgvPlayList.ShowRowErrors = False
        Me.dgvPlayList.Size = New System.Drawing.Size(400, 300)
        Me.dgvPlayList.TabIndex = 0
        '
        'Singer_Play
        '
        Me.Singer_Play.DataPropertyName = "singer1"
        Me.Singer_Play.HeaderText = "Singer"
        Me.Singer_Play.Name = "Singer_Play"
        Me.Singer_Play.ReadOnly = True
        Me.Singer_Play.Width = 160
        '
        'Title_Play
        '
        Me.Title_Play.DataPropertyName = "title1"
        Me.Title_Play.HeaderText = "Title"
        Me.Title_Play.Name = "Title_Play"
        Me.Title_Play.ReadOnly = True
        Me.Title_Play.Width = 240
        '
        'Path_Play
        '
        Me.Path_Play.DataPropertyName = "path"
        Me.Path_Play.HeaderText = "Path"
        Me.Path_Play.Name = "Path_Play"
        Me.Path_Play.ReadOnly = True
        Me.Path_Play.Visible = False
        '
        'Volume_Play
        '
        Me.Volume_Play.DataPropertyName = "vol"
        Me.Volume_Play.HeaderText = "Volume"
        Me.Volume_Play.Name = "Volume_Play"
        Me.Volume_Play.ReadOnly = True
        Me.Volume_Play.Visible = False
        '
        'Channel_Play
        '
        Me.Channel_Play.DataPropertyName = "vocal"
        Me.Channel_Play.HeaderText = "Channel"
        Me.Channel_Play.Name = "Channel_Play"
        Me.Channel_Play.ReadOnly = True
        Me.Channel_Play.Visible = False
        '
        'Category_Play
        '
        Me.Category_Play.DataPropertyName = "category"
        Me.Category_Play.HeaderText = "Category"
        Me.Category_Play.Name = "Category_Play"
        Me.Category_Play.ReadOnly = True
        Me.Category_Play.Visible = False
        '
        'Hits_Play
        '
        Me.Hits_Play.DataPropertyName = "hits"
        Me.Hits_Play.HeaderText = "Hits"
        Me.Hits_Play.Name = "Hits_Play"
        Me.Hits_Play.ReadOnly = True
        Me.Hits_Play.Visible = False
        '
        'Popular_Play
        '
        Me.Popular_Play.DataPropertyName = "popular"
        Me.Popular_Play.HeaderText = "Popular"
        Me.Popular_Play.Name = "Popular_Play"
        Me.Popular_Play.ReadOnly = True
        Me.Popular_Play.Visible = False
        '
        'Id_Play
        '
        Me.Id_Play.DataPropertyName = "lagu_id"
        Me.Id_Play.HeaderText = "Id"
        Me.Id_Play.Name = "Id_Play"
        Me.Id_Play.ReadOnly = True
        Me.Id_Play.Visible = False
        '
        'Playlist_Play
        '
        Me.Playlist_Play.DataPropertyName = "playlist_id"
        Me.Playlist_Play.HeaderText = "Playlist"
        Me.Playlist_Play.Name = "Playlist_Play"
        Me.Playlist_Play.ReadOnly = True
        Me.Playlist_Play.Visible = False
        '
        'FDgv3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(400, 300)
        Me.Controls.Add(Me.dgvPlayList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(850, 215)
        Me.Name = "FDgv3"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        CType(Me.dgvPlayList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvPlayList As System.Windows.Forms.DataGridView
    Friend WithEvents Singer_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Path_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Volume_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Channel_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hits_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Popular_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Id_Play As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Playlist_Play As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
