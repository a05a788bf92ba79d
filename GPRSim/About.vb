''' <summary>
''' Help > About: shows the About picture; OK, Enter or Esc closes it.
''' </summary>
Public Class About
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim Picture As New PictureBox
        Dim OK As New Button
        Picture.Image = My.Resources.About
        Picture.SizeMode = PictureBoxSizeMode.AutoSize
        OK.Text = "OK"
        OK.DialogResult = DialogResult.OK
        ' Placed 8 pixels below the picture, which AutoSize has already fitted to the image, so
        ' this line must follow the SizeMode setting.
        OK.Top = Picture.Bottom + 8
        Controls.Add(Picture)
        Controls.Add(OK)
        AcceptButton = OK
        CancelButton = OK
        ' Fits the wider of the picture and the button, and ends at the button's bottom edge; for
        ' example, a picture 200 pixels tall puts OK at 208.
        ClientSize = New Size(Math.Max(Picture.Width, OK.Width), OK.Bottom)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        Text = "About GPRSim.net"
    End Sub
End Class
