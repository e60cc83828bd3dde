Imports ThoughtWorks.QRCode.Codec

Public Class FQCode
    ''' <summary>
    ''' Encodes the text of all, wrapped in braces, in byte mode at version 10 with error correction
    ''' H. It saves a copy as QRCode.jpg in the working directory, and the picture box loads that
    ''' file by path, so both bitmaps can be disposed before display. Each call overwrites the same
    ''' file.
    ''' </summary>
    Private Sub MakeQRCode()
        Dim d As Bitmap
        Dim qr As QRCodeEncoder = New QRCodeEncoder()
        qr.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
        qr.QRCodeScale = 2
        qr.QRCodeVersion = 10
        qr.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.H
        d = qr.Encode("{" + all.Text + "}")

        Dim b As Bitmap
        b = New Bitmap(d)
        b.Save("QRCode.jpg")
        b.Dispose()
        d.Dispose()
        PictureBox1.ImageLocation = "QRCode.jpg"
    End Sub

    ''' <summary>
    ''' Same as MakeQRCode except for scale 3, so each module is drawn 3 pixels wide instead of 2.
    ''' </summary>
    Private Sub MakeQRCode3Screen()
        Dim d As Bitmap
        Dim qr As QRCodeEncoder = New QRCodeEncoder()
        qr.QRCodeEncodeMode = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ENCODE_MODE.BYTE
        qr.QRCodeScale = 3
        qr.QRCodeVersion = 10
        qr.QRCodeErrorCorrect = ThoughtWorks.QRCode.Codec.QRCodeEncoder.ERROR_CORRECTION.H
        d = qr.Encode("{" + all.Text + "}")

        Dim b As Bitmap
        b = New Bitmap(d)
        b.Save("QRCode.jpg")
        b.Dispose()
        d.Dispose()
        PictureBox1.ImageLocation = "QRCode.jpg"
    End Sub

    Private Sub FQCode_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' txtScreen is compared as a number. Mode 1 returns focus to PlayerBody's search box, and
        ' any other mode returns it to PlayerDouble's.
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.Enabled = True
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.Enabled = True
            PlayerDouble.txtSearchSong.Focus()
        End If

        FLoading.lbl_formmuncul.Text = 0
        Me.Dispose()
    End Sub

    Private Sub FQCode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Placement depends on the aspect ratio, the screen mode and, in modes 2 and 3,
        ' lbl_activeandroid. Mode 2 without it also starts Timer1 so the form closes itself, and
        ' mode 3 without it keeps the default location.
        StartPosition = FormStartPosition.Manual
        If FLoading.lbl_resolusi.Text = "4:3" Then
            If FLoading.txtScreen.Text = 1 Then
                Me.Location = New Point(0, 640)
            ElseIf FLoading.txtScreen.Text = 2 Then
                Me.Location = New Point(872, 605)
            End If
        Else
            If FLoading.txtScreen.Text = 1 Then
                Me.Location = New Point(0, 598)
            ElseIf FLoading.txtScreen.Text = 2 Then
                If FLoading.lbl_activeandroid.Text = 1 Then
                    Me.Location = New Point(1010, 570)
                Else
                    Me.Location = New Point(1285, 580)
                    Timer1.Start()
                End If
            ElseIf FLoading.txtScreen.Text = 3 Then
                If FLoading.lbl_activeandroid.Text = 1 Then
                    Me.Width = 185
                    Me.Height = 185
                    PictureBox1.Width = 185
                    PictureBox1.Height = 185
                    Me.Location = New Point(3550, 575)
                End If
            End If
        End If
        ' qcard runs before txtQRpass is read. A nonzero pass draws the code right away, and a
        ' pass of 0 leaves the drawing to Timer2.
        FLoading.qcard()
        If FLoading.txtQRpass.Text <> 0 Then
            all.Text = Label1.Text + FLoading.txtIdroom.Text + Label2.Text + FLoading.txtcatroom.Text + Label3.Text + FLoading.txt_netserver.Text + Label4.Text + FLoading.txtQRpass.Text + Label5.Text
            MakeQRCode()
        Else
            Timer2.Start()
        End If
        ' Mode 1 gets Timer1, which closes the form after one interval. Any other mode starts
        ' Timer2, which draws the code once more even if it was drawn just above.
        If FLoading.txtScreen.Text = 1 Then
            Timer1.Start()
        Else
            Timer2.Start()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopped first so the tick cannot fire again while the form closes.
        Timer1.Stop()
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Both branches build the same text and stop the timer, so it ticks only once. A pass of 0
        ' first gets one more qcard call. Modes below 3 use scale 2, and mode 3 and up use scale
        ' 3.
        If FLoading.txtQRpass.Text = "0" Then
            FLoading.qcard()
            all.Text = Label1.Text + FLoading.txtIdroom.Text + Label2.Text + FLoading.txtcatroom.Text + Label3.Text + FLoading.txt_netserver.Text + Label4.Text + FLoading.txtQRpass.Text + Label5.Text
            If FLoading.txtScreen.Text < 3 Then
                MakeQRCode()
            Else
                MakeQRCode3Screen()
            End If
            Timer2.Stop()
        Else
            all.Text = Label1.Text + FLoading.txtIdroom.Text + Label2.Text + FLoading.txtcatroom.Text + Label3.Text + FLoading.txt_netserver.Text + Label4.Text + FLoading.txtQRpass.Text + Label5.Text
            If FLoading.txtScreen.Text < 3 Then
                MakeQRCode()
            Else
                MakeQRCode3Screen()
            End If
            Timer2.Stop()
        End If
    End Sub

End Class
