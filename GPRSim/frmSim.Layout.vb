' Lays out the simulator form's plot boxes, axis labels and buttons from the current form size and
' status-bar position, and recomputes the FFT plot's horizontal step from N_am. Other handlers set
' XScaleKoff, keep txtFreq between 200 and 2000 while reading AL from cmbAL, or open the file
' named by Pdf_name.
Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.Runtime.InteropServices.Marshal


Partial Public Class frmSim
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inside the event handlers below, the parameter e hides this constant.
    ''' </summary>
    Private Const e As Double = 2.71

    ''' <summary>
    ''' Heights are set before widths because Y_middle needs picTime_B's final height.
    ''' </summary>
    Private Sub REsizeMe()
        PictureBox2.Height = StatusStrip1.Top - PictureBox2.Top - 37
        picTime_B.Height = PictureBox2.Height - 42 - 20
        picTime_B.Refresh()

        ' Y_middle is picTime_B's bottom edge, so the time labels sit one pixel below the plot.
        Dim Y_middle As Integer = picTime_B.Height + picTime_B.Top
        PictureBox2.Width = Me.Width - 40
        picTime_B.Width = PictureBox2.Width - 80

        lblTime_1.Top = Y_middle + 1
        lblTime_2.Top = Y_middle + 1
        lblTime_3.Top = Y_middle + 1
        lblTime_4.Top = Y_middle + 1
        lblEtime.Top = Y_middle + 1
        Label16.Top = Y_middle + 2 + lblTime_1.Height
        Label16.Left = CInt(PictureBox2.Width / 2 - Label16.Width / 2 + 50)

        lblMtime.Top = picTime_B.Top
        lblZeroTime.Top = CInt(picTime_B.Top + picTime_B.Height / 2 - lblZeroTime.Height / 2)
        lblMinTime.Top = CInt(Y_middle - lblZeroTime.Height / 2)



        Button1.Top = PictureBox2.Top + PictureBox2.Height + 5
        Button2.Top = PictureBox2.Top + PictureBox2.Height + 5

        Button2.Left = Me.Width - 20 - Button2.Width
        ' With equal widths W, Button2 ends at Width-20 and Button1 ends at Width-40-W, leaving a
        ' 20 px gap.
        Button1.Left = Me.Width - 40 - (Button2.Width * 2)

        PictureBox3.Width = Me.Width - PictureBox3.Left - 20
        picFFT.Width = PictureBox3.Width - 50
        ' Pixels per FFT bin over N_am/2 bins: a 500 px plot with N_am 1024 gives about 0.977.
        FFT_step = CSng(picFFT.Width / (N_am / 2))
        picFFT.Refresh()
        Label3.Left = CInt(picFFT.Left + (picFFT.Width / 2))
        LinkLabel1.Left = Me.Width - LinkLabel1.Width - 15
        PictureBox4.Left = Me.Width - PictureBox4.Width - 15
    End Sub


    Private Sub frmSim_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        REsizeMe()
        picTime_B.Refresh()
    End Sub


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        XScaleKoff = 6
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        XScaleKoff = 8
    End Sub

    Private Sub StatusStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

    End Sub

    Private Sub cmbAL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAL.TextChanged
        ' Non-numeric txtFreq text raises a conversion error in the comparison, which jumps to L0
        ' and leaves AL unchanged.
        On Error GoTo L0
        If txtFreq.Text < 200 Then txtFreq.Text = 200
        If txtFreq.Text > 2000 Then txtFreq.Text = 2000
        ' Val reads the leading number of the text, or 0 if there is none.
        AL = Val(cmbAL.Text)
L0:
    End Sub

    Private Sub cmbN_am_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbN_am.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Does the same clamp and AL update as cmbAL_TextChanged.
    ''' </summary>
    Private Sub cmbN_am_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbN_am.TextChanged
        On Error GoTo L0
        If txtFreq.Text < 200 Then txtFreq.Text = 200
        If txtFreq.Text > 2000 Then txtFreq.Text = 2000
        AL = Val(cmbAL.Text)
L0:
    End Sub


    Private Sub DielectricsOfCommonMaterialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DielectricsOfCommonMaterialToolStripMenuItem.Click
        ' Opens Pdf_name with the application associated with its file type.
        Process.Start(Pdf_name)
    End Sub

End Class
