<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FDgv2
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvSongList = New System.Windows.Forms.DataGridView()
        Me.Singer_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Title_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Path_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Volume_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Channel_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Category_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hits_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Popular_Song = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvSongList
        '
        Me.dgvSongList.AllowUserToAddRows = False
        Me.dgvSongList.AllowUserToDeleteRows = False
        Me.dgvSongList.AllowUserToResizeColumns = False
        Me.dgvSongList.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.dgvSongList.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvSongList.BackgroundColor = System.Drawing.Color.Maroon
        Me.dgvSongList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvSongList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvSongList.ColumnHeadersVisible = False
        Me.dgvSongList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Singer_Song, Me.Title_Song, Me.Path_Song, Me.Volume_Song, Me.Channel_Song, Me.Category_Song, Me.Hits_Song, Me.Popular_Song})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvSongList.EnableHeadersVisualStyles = False
        Me.dgvSongList.GridColor = System.Drawing.Color.Maroon
        Me.dgvSongList.Location = New System.Drawing.Point(0, 0)
        Me.dgvSongList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgvSongList.MultiSelect = False
        Me.dgvSongList.Name = "dgvSongList"
        Me.dgvSongList.ReadOnly = True
        Me.dgvSongList.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvSongList.RowHeadersVisible = False
        Me.dgvSongList.RowHeadersWidth = 33
        Me.dgvSongList.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvSongList.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Maroon
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgvSongList.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Purple
        Me.dgvSongList.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.dgvSongList.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Maroon
        Me.dgvSongList.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
        Me.dgvSongList.RowTemplate.Height = 33
        Me.dgvSongList.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvSongList.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgvSongList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvSongList.ShowCellErrors = False
        Me.dgvSongList.ShowCellToolTips = False
        Me.dgvSongList.ShowEditingIcon = False
        Me.dgvSongList.ShowRowErrors = False
        Me.dgvSongList.Size = New System.Drawing.Size(640, 312)
        Me.dgvSongList.TabIndex = 140
        '
        'Singer_Song
        '
        Me.Singer_Song.DataPropertyName = "singer1"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Singer_Song.DefaultCellStyle = DataGridViewCellStyle6
        Me.Singer_Song.HeaderText = "Singer"
        Me.Singer_Song.Name = "Singer_Song"
        Me.Singer_Song.ReadOnly = True
        Me.Singer_Song.Width = 325
        '
        'Title_Song
        '
        Me.Title_Song.DataPropertyName = "title1"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.DarkGray
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(5)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        Me.Title_Song.DefaultCellStyle = DataGridViewCellStyle7
        Me.Title_Song.HeaderText = "Title"
        Me.Title_Song.Name = "Title_Song"
        Me.Title_Song.ReadOnly = True
        Me.Title_Song.Width = 325
        '
        'Path_Song
        '
        Me.Path_Song.DataPropertyName = "path"
        Me.Path_Song.HeaderText = "Path"
        Me.Path_Song.Name = "Path_Song"
        Me.Path_Song.ReadOnly = True
        Me.Path_Song.Visible = False
        '
        'Volume_Song
        '
        Me.Volume_Song.DataPropertyName = "vol"
        Me.Volume_Song.HeaderText = "Volume"
        Me.Volume_Song.Name = "Volume_Song"
        Me.Volume_Song.ReadOnly = True
        Me.Volume_Song.Visible = False
        '
        'Channel_Song
        '
        Me.Channel_Song.DataPropertyName = "vocal"
        Me.Channel_Song.HeaderText = "Channel"
        Me.Channel_Song.Name = "Channel_Song"
        Me.Channel_Song.ReadOnly = True
        Me.Channel_Song.Visible = False
        '
        'Category_Song
        '
        Me.Category_Song.DataPropertyName = "category"
        Me.Category_Song.HeaderText = "Category"
        Me.Category_Song.Name = "Category_Song"
        Me.Category_Song.ReadOnly = True
        Me.Category_Song.Visible = False
        '
        'Hits_Song
        '
        Me.Hits_Song.DataPropertyName = "hits"
        Me.Hits_Song.HeaderText = "Hits"
        Me.Hits_Song.Name = "Hits_Song"
        Me.Hits_Song.ReadOnly = True
        Me.Hits_Song.Visible = False
        '
        'Popular_Song
        '
        Me.Popular_Song.DataPropertyName = "popular"
        Me.Popular_Song.HeaderText = "Popular"
        Me.Popular_Song.Name = "Popular_Song"
        Me.Popular_Song.ReadOnly = True
        Me.Popular_Song.Visible = False
        '
        'FDgv2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(640, 312)
        Me.Controls.Add(Me.dgvSongList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(27, 210)
        Me.Name = "FDgv2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "dgv2"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Maroon
        CType(Me.dgvSongList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvSongList As System.Windows.Forms.DataGridView
    Friend WithEvents Singer_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Title_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Path_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Volume_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Channel_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Category_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hits_Song As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Popular_Song As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
