''' <summary>
''' Shows the idle image idle1.png as a layered window sized for the chosen aspect, and records its
''' presence in FLoading.lbl_formmuncul. On load it sizes and centres the form, then loads the
''' image. Next it sets the label to 3 and draws through SelectBitmap. Closing the form resets the
''' label to 0, so the label's value follows this form's lifetime.
''' </summary>
Public Class Fidlejalan
    Dim idleImage As String = Application.StartupPath & "\source\image\idle1.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim params As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' WS_EX_LAYERED must be present for the UpdateLayeredWindow call in SelectBitmap to
            ' succeed.
            params.ExStyle = (params.ExStyle Or &H80000)
            Return params
        End Get
    End Property
    ''' <summary>
    ''' Pushes a 32bpp ARGB bitmap to the screen as the window's content at its current position.
    ''' Along the way it creates and then frees a screen DC, a memory DC and a GDI copy of the
    ''' bitmap.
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

    Private Sub Fidlejalan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        FLoading.lbl_formmuncul.Text = 0
    End Sub


    Private Sub Fidlejalan_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If (FLoading.lbl_resolusi.Text = "4:3") Then
            Me.Size = New Size(1024, 768)
            ' Centring happens before drawing because SelectBitmap reads Left and Top to place the
            ' layered window.
            Me.CenterToScreen()
        Else
            Me.Size = New Size(1280, 720)
            Me.CenterToScreen()
        End If
        Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.idleImage)
        ' The label is set before drawing, so if SelectBitmap rejects the bitmap, the label is
        ' already 3 while the exception propagates.
        FLoading.lbl_formmuncul.Text = 3
        SelectBitmap(CType(Me.BackgroundImage, Bitmap))
        Me.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
End Class
