''' <summary>
''' Gives a song-list overlay a look taken from a PNG with per-pixel transparency, and keeps it
''' stacked above PlayerDouble. CreateParams marks the window as layered. That is what lets
''' SelectBitmap push the image to the screen. Load reads the image, calls SelectBitmap, then fixes
''' position and size, sets the stacking and shows only the song-list panel. Clicking a grid cell
''' copies the current row index to a label on PlayerDouble.
''' </summary>
Public Class dgvForm

    ''' <summary>
    ''' Replace binds to the literal alone, so only the relative part's separators are swapped
    ''' before it is joined to the startup path.
    ''' </summary>
    Dim BgTransparent As String = Application.StartupPath & "\source\image\bgTransparent.png".Replace("\"c, IO.Path.DirectorySeparatorChar)

    Private Sub dgvForm_Leave(sender As Object, e As System.EventArgs) Handles Me.Leave
        ' Leaving the form puts it back on top, so focus moving elsewhere does not hide it behind
        ' PlayerDouble.
        Me.TopMost = True
        Me.BringToFront()
    End Sub

    Private Sub dgvForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.BackgroundImage = Image.FromFile(BgTransparent)
        SelectBitmap(Me.BackgroundImage)

        Me.Location = New Point(187, 215)

        Me.Width = 650
        Me.Height = 397

        Me.TopMost = True
        Me.BringToFront()
        PlayerDouble.SendToBack()
        PlayerDouble.TopMost = False
        pnlSonglist.Visible = True
        pnlPlaylist.Visible = False
        pnlMovie.Visible = False
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim Result As CreateParams
            Result = MyBase.CreateParams
            ' &H80000 is WS_EX_LAYERED, which UpdateLayeredWindow requires.
            Result.ExStyle = Result.ExStyle Or &H80000
            Return Result
        End Get
    End Property

    Private Sub SelectBitmap(bitmap As Bitmap)
        ' The PNG must load as 32bpp ARGB, or the alpha channel would be lost and loading fails
        ' here.
        If bitmap.PixelFormat <> Imaging.PixelFormat.Format32bppArgb Then
            Throw New ApplicationException("The bitmap must be 32bpp with alpha-channel.")
        End If
        Dim screenDc As IntPtr = APIHelp.GetDC(IntPtr.Zero)
        Dim memDc As IntPtr = APIHelp.CreateCompatibleDC(screenDc)
        Dim hBitmap As IntPtr = IntPtr.Zero
        Dim hOldBitmap As IntPtr = IntPtr.Zero
        hBitmap = bitmap.GetHbitmap(Drawing.Color.FromArgb(0))
        hOldBitmap = APIHelp.SelectObject(memDc, hBitmap)
        Dim size As New APIHelp.Size(bitmap.Width(), bitmap.Height())
        Dim pointSource As New APIHelp.Point(0, 0)
        Dim topPos As New APIHelp.Point(Me.Left, Me.Top)
        Dim blend As New APIHelp.BLENDFUNCTION()
        blend.BlendOp = 0
        blend.BlendFlags = 0
        blend.SourceConstantAlpha = 255
        blend.AlphaFormat = 1
        ' The final 2 (ULW_ALPHA), together with AlphaFormat 1, blends using each pixel's own
        ' alpha, left unscaled by constant alpha 255.
        APIHelp.UpdateLayeredWindow(Me.Handle, screenDc, topPos, size, memDc, pointSource, 0, blend, 2)
        APIHelp.ReleaseDC(IntPtr.Zero, screenDc)
        If hBitmap <> IntPtr.Zero Then
            ' The original object is selected back first because a bitmap still selected into a DC
            ' should not be deleted.
            APIHelp.SelectObject(memDc, hOldBitmap)
            APIHelp.DeleteObject(hBitmap)
        End If
        APIHelp.DeleteDC(memDc)
    End Sub

    Private Sub dgvSongList_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvSongList.CellClick
        ' Stores the zero-based index as text; an empty grid has no current row to store.
        If dgvSongList.CurrentRow IsNot Nothing Then PlayerDouble.lblLastRow.Text = dgvSongList.CurrentRow.Index
    End Sub

End Class
