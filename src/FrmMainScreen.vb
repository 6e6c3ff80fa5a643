''' <summary>
''' Captures the part of the screen covered by FrmCaptureWindow into PictureBox1, then lets the user
''' save it as a PNG, change how it is displayed, keep the form on top, or reset. btnArea shows the
''' capture window so the user can place it over an area. btnShoot hides that window, copies the
''' pixels under its bounds and shows it again. btnSave writes whatever image PictureBox1 holds at
''' that moment.
''' </summary>
Public Class FrmMainScreen
    Private Sub btnShoot_Click(sender As Object, e As EventArgs) Handles btnShoot.Click
        ' The capture window is hidden first so its own frame is not copied. DoEvents processes
        ' the hide, and the one-second sleep gives the screen time to redraw before the copy.
        FrmCaptureWindow.Hide()
        Application.DoEvents()
        Threading.Thread.Sleep(1000)
        Dim loc As Rectangle = FrmCaptureWindow.Bounds
        Dim bitmap As New Bitmap(Bounds.Width, Bounds.Height, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
        Dim graph As Graphics = Graphics.FromImage(bitmap)
        ' Copies screen pixels from the capture window's top-left corner, at its size, into the
        ' bitmap starting at the bitmap's origin.
        graph.CopyFromScreen(loc.X, loc.Y, 0, 0, loc.Size, CopyPixelOperation.SourceCopy)
        graph.Dispose()
        ' The old image is disposed before it is replaced to free its memory. On the first shot
        ' Image is Nothing, and the ?. operator skips the call.
        PictureBox1.Image?.Dispose()
        PictureBox1.Image = bitmap
        FrmCaptureWindow.Show()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Dim dialog As New SaveFileDialog()
        Dim fileName As String
        Dim Dte As String = Format(Now(), "dddd dd MMMM yyyy")
        ' Uses periods instead of colons, for example 14.05.09, because Windows file names cannot
        ' contain colons.
        Dim TimeNow As String = Format(Now(), "HH.mm.ss")
        fileName = "Screen Grab -  at " & TimeNow & " on " & Dte
        Try
            dialog.Title = ("Save File")
            dialog.FileName = fileName
            dialog.Filter = "png|*.png"
            If dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' Before any capture, Image is Nothing and this save ends in the Catch.
                PictureBox1.Image.Save(dialog.FileName, Imaging.ImageFormat.Png)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Image not saved", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Runs after the Try block, so the dialog is released whether the save worked, failed or
        ' was cancelled.
        dialog.Dispose()
    End Sub

    Private Sub btnArea_Click(sender As Object, e As EventArgs) Handles btnArea.Click
        FrmCaptureWindow.Show()
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        PictureBox1.Image = Nothing
        FrmCaptureWindow.Hide()
        ' The form shrinks to its smallest allowed size.
        Me.Height = MinimumSize.Height
        Me.Width = MinimumSize.Width
    End Sub

    Private Sub AOTOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AOTOnToolStripMenuItem.Click
        Me.TopMost = True
    End Sub

    Private Sub AOTOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AOTOffToolStripMenuItem.Click
        Me.TopMost = False
    End Sub

    Private Sub ImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImageToolStripMenuItem.Click

    End Sub

    Private Sub NormalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NormalToolStripMenuItem.Click
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
    End Sub

    Private Sub StretchImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StretchImageToolStripMenuItem.Click
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
    End Sub

    Private Sub AutoSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoSizeToolStripMenuItem.Click
        PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
    End Sub

    Private Sub CentreImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CentreImageToolStripMenuItem.Click
        PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
    End Sub

    Private Sub ZoomToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZoomToolStripMenuItem.Click
        PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
    End Sub

    ''' <summary>
    ''' End stops the process at once, so form closing events do not run.
    ''' </summary>
    Private Sub QuitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitToolStripMenuItem.Click
        End
    End Sub
End Class
