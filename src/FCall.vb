''' <summary>
''' Shows a notice picture from the startup folder's source\image, its name given by the overridable
''' Picture so a subclass changes only the image. Load starts Timer1, whose first tick stops it,
''' brings the player of the current screen mode to the front and closes the form. The FormClosed
''' handler then activates PlayerBody or PlayerDouble, chosen by txtScreen as in the tick, and
''' focuses its song search box.
''' </summary>
Public Class FCall
    ''' <summary>
    ''' The "waiter called" notice (FTeknisi is the technician's); it closes itself about two
    ''' seconds after loading.
    ''' </summary>
    Protected Overridable ReadOnly Property Picture As String
        Get
            Return "call.png"
        End Get
    End Property

    Private Sub FCall_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.txtSearchSong.Focus()
        End If
        Me.Dispose()
    End Sub
    Private Sub FCall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = Image.FromFile(Application.StartupPath & ("\source\image\" & Picture).Replace("\"c, IO.Path.DirectorySeparatorChar))
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        If FLoading.txtScreen.Text = "1" Then
            PlayerBody.TopMost = True
        Else
            FDgv3.TopMost = True
            PlayerDouble.Focus()
            PlayerDouble.Activate()
        End If
        Close()
        Me.Dispose()
    End Sub
End Class
