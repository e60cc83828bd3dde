Imports MySql.Data.MySqlClient
Public Class FCategori
    'ambil data kategori ke grid
    Private Sub categori()
        Dim daAdapter As MySqlDataAdapter
        Dim mysqlConn As MySqlConnection

        mysqlConn = New MySqlConnection("server=" & FLoading.txtAddress1.Text & ";User Id=" & FLoading.lbl_user.Text & ";;password=" & FLoading.lbl_pass.Text & ";database=" & FLoading.lbl_db1.Text & "")
        mysqlConn.Open()

        Dim mytabel As New DataTable()
        daAdapter = New MySqlDataAdapter("SELECT cat_id, cat_name FROM t_category", mysqlConn)
        daAdapter.Fill(mytabel)
        dgvcategori.DataSource = mytabel
        dgvcategori.Refresh()

        mysqlConn.Close()
        mysqlConn.Dispose()

        'mengatur panjang kolom grid
        dgvcategori.Columns(0).Visible = False
        ' Columns exist only after DataSource is set, so this must follow the fill; cat_id stays
        ' hidden but is still read on OK.
        dgvcategori.Columns(1).Width = 200

    End Sub

    Private Sub FCategori_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If FLoading.txtScreen.Text = 1 Then
            PlayerBody.Activate()
            PlayerBody.Enabled = True
            PlayerBody.txtSearchSong.Focus()
        Else
            PlayerDouble.Activate()
            PlayerDouble.Enabled = True
            PlayerDouble.txtSearchSong.Focus()
        End If

        ' This resets the value Load sets to 6.
        FLoading.lbl_formmuncul.Text = 0
        Me.Dispose()
    End Sub

    Private Sub FCategori_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        'Keyboard
        Select Case e.KeyCode
            ' KeyPreview lets the form see Enter before the grid does.
            Case Keys.Enter : btn_ok.PerformClick()
            Case Keys.Down
                Try
                    If dgvcategori.CurrentCell.RowIndex > 0 Then
                        dgvcategori.CurrentCell = dgvcategori(dgvcategori.CurrentCell.ColumnIndex, dgvcategori.CurrentCell.RowIndex + 0)
                    End If
                Catch ex As Exception

                End Try
            Case Keys.Up
                Try
                    If dgvcategori.CurrentCell.RowIndex > 0 Then
                        dgvcategori.CurrentCell = dgvcategori(dgvcategori.CurrentCell.ColumnIndex, dgvcategori.CurrentCell.RowIndex - 0)
                    End If
                Catch ex As Exception

                End Try
        End Select

        'Remote program
        If e.Control And e.KeyCode = Keys.K Then
            ' For Ctrl+K, a lbl_remote of 1 ignores the key and 2 confirms the choice.
            If FLoading.lbl_remote.Text = 1 Then
                Exit Sub
            ElseIf FLoading.lbl_remote.Text = 2 Then
                btn_ok.PerformClick()
            End If
        End If
    End Sub

    Private Sub FCategori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'image background
        Dim filename As String = Application.StartupPath & "\source\image\cat.png".Replace("\"c, IO.Path.DirectorySeparatorChar)
        Me.BackgroundImage = System.Drawing.Image.FromFile(filename)

        FLoading.lbl_formmuncul.Text = 6
        categori()
        ' Loading first gives the grid rows to navigate.
        dgvcategori.Focus()
    End Sub

    Private Sub dg_cat_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        Dim pos As Integer
        pos = dgvcategori.CurrentRow.Index
        Label1.Text = dgvcategori.Item(0, pos).Value()
    End Sub


    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        ' With no current row the error is swallowed and the form stays open.
        Try
            ' Column 1 is cat_name and column 0 is cat_id, following the SELECT order, so Label1
            ' gets the name and Label2 the id.
            Label1.Text = dgvcategori.Item(1, dgvcategori.CurrentRow.Index).Value
            Label2.Text = dgvcategori.Item(0, dgvcategori.CurrentRow.Index).Value
            FLoading.txtcategory.Text = Label2.Text 'menampilkan cat_id di txtcategory di FLoading
            FLoading.lbl_categorinya.Text = Label1.Text 'menampilkan nama kategori di lbl_categorinya di FLoading

            ' A txtScreen of 1 selects the single-screen PlayerBody; any other value goes to
            ' PlayerDouble.
            If FLoading.txtScreen.Text = 1 Then
                PlayerBody.Enabled = True
                PlayerBody.txtCategory.Text = FLoading.txtcategory.Text
                PlayerBody.txt_cat.Text = FLoading.lbl_categorinya.Text
                PlayerBody.category()
                FLoading.txtcat.Text = "1" 'flash kategori
                PlayerBody.txtSearchSong.Enabled = True
                PlayerBody.txtSearchSong.Focus()
            Else
                PlayerDouble.Enabled = True
                PlayerDouble.txtCategory.Text = FLoading.txtcategory.Text
                ' The dual-screen view shows the category name through a Flash movie variable
                ' rather than a text box.
                PlayerDouble.AxShockwaveFlash1.SetVariable("txt_cat.text", FLoading.lbl_categorinya.Text)
                PlayerDouble.category()
                FLoading.txtcat.Text = "1" 'flash kategori
                PlayerDouble.txtSearchSong.Enabled = True
                PlayerDouble.txtSearchSong.Focus()
            End If
            Me.Close()

        Catch ex As Exception
        End Try
    End Sub
End Class
