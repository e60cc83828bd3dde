''' <summary>
''' Displays a layered window whose content is a per-pixel-alpha PNG chosen from a fixed set of
''' files under the startup folder. Two text boxes hold the state. txtBgName selects which list
''' image is drawn, and txtPanelStatus switches between that list image ("show") and an idle image
''' ("hide"). Changing either text triggers a redraw. Each redraw loads the file into
''' BackgroundImage, pushes it to the screen through SelectBitmap, then disposes the image it
''' replaced.
''' </summary>
Public Class BackgroundPlayer
    ''' <summary>
    ''' Member access binds tighter than &amp;, so Replace runs only on the literal, turning its
    ''' backslashes into the platform separator before the startup folder is prefixed.
    ''' </summary>
    Dim BgSonglist1 As String = Application.StartupPath & "\source\image\songlist.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Dim BgPlaylist1 As String = Application.StartupPath & "\source\image\playlist.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Dim BgMovielist1 As String = Application.StartupPath & "\source\image\movielist.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Dim BgHitlist1 As String = Application.StartupPath & "\source\image\hitlist.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Dim BgNewlist1 As String = Application.StartupPath & "\source\image\new.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Dim BgPopularlist1 As String = Application.StartupPath & "\source\image\popular.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
    Dim BgPanelIdle As String = Application.StartupPath & "\source\image\idle2.png".Replace("\"c, IO.Path.DirectorySeparatorChar)

    Private Sub BackgroundPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()

        ' The aspect label on FLoading picks the form size: "4:3" gives 1024x768, and any other
        ' text gives 1280x720.
        If (FLoading.lbl_resolusi.Text = "4:3") Then
            Me.Size = New Size(1024, 768)
        Else
            Me.Size = New Size(1280, 720)
        End If

        Try
            ' Setting the status to "show" raises txtPanelStatus_TextChanged only when the text
            ' actually changes, so the image for the current txtBgName may be drawn before the
            ' song list is drawn below.
            Me.txtPanelStatus.Text = "show"
            ' The text is converted and compared with 1, and any other value closes the form. A
            ' failure inside the Try block is caught and ignored, such as non-numeric text, a
            ' missing file or a bitmap that is not 32bpp ARGB.
            If (FLoading.txtScreen.Text = 1) Then
                Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgSonglist1)
                SelectBitmap(CType(Me.BackgroundImage, Bitmap))
                Me.BackgroundImageLayout = ImageLayout.Stretch
            Else
                Me.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim params As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ' &H80000 is the Win32 WS_EX_LAYERED extended style, which UpdateLayeredWindow in
            ' SelectBitmap requires on the window.
            params.ExStyle = (params.ExStyle Or &H80000)
            Return params
        End Get
    End Property
    ''' <summary>
    ''' Draws the bitmap as the window's entire surface with UpdateLayeredWindow, so its alpha
    ''' channel gives per-pixel transparency. Other pixel formats throw before any GDI handle is
    ''' created, so nothing is left to release.
    ''' </summary>
    Private Sub SelectBitmap(ByVal bitmap As Bitmap)
        If (bitmap.PixelFormat <> Drawing.Imaging.PixelFormat.Format32bppArgb) Then
            Throw New ApplicationException("The bitmap must be 32bpp with alpha-channel.")
        End If
        Dim screenDc As IntPtr = APIHelp.GetDC(IntPtr.Zero)
        Dim memDc As IntPtr = APIHelp.CreateCompatibleDC(screenDc)
        Dim hBitmap As IntPtr = IntPtr.Zero
        Dim hOldBitmap As IntPtr = IntPtr.Zero
        ' GetHbitmap builds a separate GDI bitmap from the image, using fully transparent black as
        ' the background colour. That handle is owned here and deleted below.
        hBitmap = bitmap.GetHbitmap(Color.FromArgb(0))
        hOldBitmap = APIHelp.SelectObject(memDc, hBitmap)
        Dim size As New APIHelp.Size(bitmap.Width, bitmap.Height)
        Dim pointSource As New APIHelp.Point(0, 0)
        ' The current Left and Top keep the window where it is, but the size passed is the
        ' bitmap's. A 1280x720 image therefore gives a 1280x720 window even under the 1024x768
        ' setting.
        Dim topPos As New APIHelp.Point(Me.Left, Me.Top)
        Dim blend As New APIHelp.BLENDFUNCTION
        blend.BlendOp = 0
        blend.BlendFlags = 0
        ' A constant alpha of 255 adds no overall fade. AlphaFormat 1 (AC_SRC_ALPHA) together with
        ' flag 2 (ULW_ALPHA) lets each pixel's own alpha decide its transparency.
        blend.SourceConstantAlpha = 255
        blend.AlphaFormat = 1
        APIHelp.UpdateLayeredWindow(Me.Handle, screenDc, topPos, size, memDc, pointSource, 0, blend, 2)
        APIHelp.ReleaseDC(IntPtr.Zero, screenDc)
        If (hBitmap <> IntPtr.Zero) Then
            ' The original bitmap is selected back into the memory DC before DeleteObject, because
            ' a bitmap still selected into a DC should not be deleted. The memory DC itself is
            ' freed last.
            APIHelp.SelectObject(memDc, hOldBitmap)
            APIHelp.DeleteObject(hBitmap)
        End If
        APIHelp.DeleteDC(memDc)
    End Sub


    ''' <summary>
    ''' Redraws with the list image named by the text, without consulting txtPanelStatus. A name
    ''' outside the six known ones loads nothing, so the current image stays and the disposal check
    ''' below skips it.
    ''' </summary>
    Private Sub txtBgName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBgName.TextChanged
        Dim oldImage As Image = Me.BackgroundImage
        If Me.txtBgName.Text = "songlist" Then
            Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgSonglist1)
            SelectBitmap(CType(Me.BackgroundImage, Bitmap))
        ElseIf Me.txtBgName.Text = "playlist" Then
            Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgPlaylist1)
            SelectBitmap(CType(Me.BackgroundImage, Bitmap))
        ElseIf Me.txtBgName.Text = "movielist" Then
            Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgMovielist1)
            SelectBitmap(CType(Me.BackgroundImage, Bitmap))
        ElseIf Me.txtBgName.Text = "hitlist" Then
            Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgHitlist1)
            SelectBitmap(CType(Me.BackgroundImage, Bitmap))
        ElseIf Me.txtBgName.Text = "popularlist" Then
            Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgPopularlist1)
            SelectBitmap(CType(Me.BackgroundImage, Bitmap))
        ElseIf Me.txtBgName.Text = "newlist" Then
            Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgNewlist1)
            SelectBitmap(CType(Me.BackgroundImage, Bitmap))
        End If
        ' The replaced image is released, so its file is not kept open.
        If oldImage IsNot Nothing AndAlso oldImage IsNot Me.BackgroundImage Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' "hide" draws the idle image, and "show" repeats the same six-name lookup on txtBgName. Any
    ''' other status leaves the current image in place.
    ''' </summary>
    Private Sub txtPanelStatus_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPanelStatus.TextChanged
        Dim oldImage As Image = Me.BackgroundImage
        If Me.txtPanelStatus.Text = "hide" Then
            Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgPanelIdle)
            SelectBitmap(CType(Me.BackgroundImage, Bitmap))
        ElseIf Me.txtPanelStatus.Text = "show" Then
            If Me.txtBgName.Text = "songlist" Then
                Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgSonglist1)
                SelectBitmap(CType(Me.BackgroundImage, Bitmap))
            ElseIf Me.txtBgName.Text = "playlist" Then
                Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgPlaylist1)
                SelectBitmap(CType(Me.BackgroundImage, Bitmap))
            ElseIf Me.txtBgName.Text = "movielist" Then
                Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgMovielist1)
                SelectBitmap(CType(Me.BackgroundImage, Bitmap))
            ElseIf Me.txtBgName.Text = "hitlist" Then
                Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgHitlist1)
                SelectBitmap(CType(Me.BackgroundImage, Bitmap))
            ElseIf Me.txtBgName.Text = "newlist" Then
                Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgNewlist1)
                SelectBitmap(CType(Me.BackgroundImage, Bitmap))
            ElseIf Me.txtBgName.Text = "popularlist" Then
                Me.BackgroundImage = System.Drawing.Bitmap.FromFile(Me.BgPopularlist1)
                SelectBitmap(CType(Me.BackgroundImage, Bitmap))
            End If
        End If
        ' Disposal happens only when a new image was loaded, so an image still shown after an
        ' unknown name or status is kept alive.
        If oldImage IsNot Nothing AndAlso oldImage IsNot Me.BackgroundImage Then oldImage.Dispose()

    End Sub
End Class
