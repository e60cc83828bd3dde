''' <summary>
''' A form created with the layered extended style sizes itself on load for the aspect chosen on
''' FLoading, then moves to the screen's top-left corner. It has the same SelectBitmap routine as
''' the other layered forms. That routine draws a 32bpp ARGB image as the window's content at the
''' window's current position.
''' </summary>
Public Class FlashTransparent

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim params As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' WS_EX_LAYERED is applied at window creation so that UpdateLayeredWindow can later
            ' supply the window's pixels.
            params.ExStyle = (params.ExStyle Or &H80000)
            Return params
        End Get
    End Property
    ''' <summary>
    ''' Rejects non-ARGB bitmaps and then updates the layered window. All GDI handles are released
    ''' in reverse order of acquisition.
    ''' </summary>
    Private Sub SelectBitmap(ByVal bitmap As Bitmap)
        If (bitmap.PixelFormat <> Drawing.Imaging.PixelFormat.Format32bppArgb) Then
            Throw New ApplicationException("The bitmap must be 32bpp with alpha-channel.")
        End If
        Dim screenDc As IntPtr = APIHelp.GetDC(IntPtr.Zero)
        Dim memDc As IntPtr = APIHelp.CreateCompatibleDC(screenDc)
        Dim hBitmap As IntPtr = IntPtr.Zero
        Dim hOldBitmap As IntPtr = IntPtr.Zero
        hBitmap = bitmap.GetHbitmap(Color.FromArgb(0))
        hOldBitmap = APIHelp.SelectObject(memDc, hBitmap)
        Dim size As New APIHelp.Size(bitmap.Width, bitmap.Height)
        Dim pointSource As New APIHelp.Point(0, 0)
        Dim topPos As New APIHelp.Point(Me.Left, Me.Top)
        Dim blend As New APIHelp.BLENDFUNCTION
        blend.BlendOp = 0
        blend.BlendFlags = 0
        blend.SourceConstantAlpha = 255
        blend.AlphaFormat = 1
        APIHelp.UpdateLayeredWindow(Me.Handle, screenDc, topPos, size, memDc, pointSource, 0, blend, 2)
        APIHelp.ReleaseDC(IntPtr.Zero, screenDc)
        If (hBitmap <> IntPtr.Zero) Then
            APIHelp.SelectObject(memDc, hOldBitmap)
            APIHelp.DeleteObject(hBitmap)
        End If
        APIHelp.DeleteDC(memDc)
    End Sub

    Private Sub FlashTransparent_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "4:3" gives 1024x768, and any other label text gives 1280x720.
        If (FLoading.lbl_resolusi.Text = "4:3") Then
            Me.Size = New Size(1024, 768)
            Me.CenterToScreen()
        Else
            Me.Size = New Size(1280, 720)
            Me.CenterToScreen()
        End If
        ' Setting Location after centring overrides it, so the form always ends at screen
        ' coordinates 0,0 whatever its size.
        Me.Location = New Point(0, 0)
    End Sub
End Class
