' Draws the two result plots, handles the menu and mode commands, and loads, simulates and prints
' a model. picTime_B_Paint draws a quarter grid and time labels, and when DrawMe is set it plots
' output scaled to its peak; picFFT_Paint does the same for FFT_Array on a frequency axis. The
' picFFT mouse handlers set DoCursor and MouseX and invalidate, so the next paint draws a cursor
' line and readout. The scale items and mode radio buttons change shared fields such as
' XScaleKoff, SiemMode and ModeChang, then call StartProgram. Opening a CSV fills the layer boxes
' and runs Button1_Click; printing saves picTime_B to a temp file that document_PrintPage reads
' back and lays out.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports System.IO


Partial Public Class frmSim
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads Samp2Time, XScaleKoff, DrawMe, DoCursorT, MouseT, N_am, Offset and output, and leaves
    ''' GG, Os, max_draw and MyKof in form fields. The label texts it sets (lblT_1 to lblT_4,
    ''' lblMtime, lblMinTime) are what document_PrintPage prints, so this paint must have run before
    ''' printing.
    ''' </summary>
    Private Sub picTime_B_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picTime_B.Paint


        Dim Graph As Graphics = e.Graphics

        Dim i, i1 As Integer
        Dim EndTime As Double
        Dim y As Double

        Dim penRed As New Pen(Color.Red)
        Dim penLightGray As New Pen(Color.LightGray)
        Dim penLightBlack As New Pen(Color.Black)

        Dim YPixels As Integer = picTime_B.Height
        Dim XPixels As Integer = picTime_B.Width

        ' Despite the name this is pixels per grid quarter: a 400 px wide box gives 100, so grid
        ' lines fall at 100, 200 and 300.
        Dim m_dUnitsPerPixelsX As Single = XPixels / 4
        Dim m_dUnitsPerPixelsY As Single = YPixels / 4

        ' A quarter of the sampled window in nanoseconds, before XScaleKoff: Samp2Time 1e-7 gives
        ' 25, so with XScaleKoff 2 the first tick reads 12.50.
        EndTime = Samp2Time * (10 ^ 9) / 4

        Dim x1 As Integer
        Dim y1 As Integer
        Dim x2 As Single
        Dim y2 As Single

        If DoCursorT = True Then
            Graph.DrawLine(penLightBlack, MouseT, 0, MouseT, YPixels)
            Dim GetT As Double
            ' The cursor pixel as a fraction of the width times the visible span Samp2Time /
            ' XScaleKoff in ns: MouseT 200 on a 400 px box with Samp2Time 1e-7 and XScaleKoff 1
            ' reads 50.0 nS.
            GetT = (MouseT * (Samp2Time / XScaleKoff / XPixels) * 10 ^ 9)
            Time.Text = " Time : " + Format$(GetT, "###.0") + "nS"
        End If

        For i = 1 To 3
            x1 = CInt(m_dUnitsPerPixelsX * i)
            y1 = CInt(m_dUnitsPerPixelsY * i)
            Graph.DrawLine(penLightGray, x1, 0, x1, YPixels)
            Graph.DrawLine(penLightGray, 0, y1, XPixels, y1)
        Next i

     
        ' Each tick text is copied into the matching lblT_n, which is the copy the printed axis
        ' uses.
        lblTime_2.Text = Format$((EndTime * 1 / XScaleKoff), "##0.00")
        lblT_1.Text = lblTime_2.Text
        lblTime_3.Text = Format$((EndTime * 2 / XScaleKoff), "##0.00")
        lblT_2.Text = lblTime_3.Text
        lblTime_4.Text = Format$((EndTime * 3 / XScaleKoff), "##0.00")
        lblT_3.Text = lblTime_4.Text

        ' EndTime is reassigned to the full visible span, not a quarter: Samp2Time 1e-7 with
        ' XScaleKoff 2 shows 50.00 at the right edge.
        EndTime = Samp2Time * (10 ^ 9) / XScaleKoff
        lblEtime.Text = Format$(EndTime, "##0.00")
        lblT_4.Text = lblEtime.Text


        lblTime_2.Left = picTime_B.Left + m_dUnitsPerPixelsX - lblTime_2.Width / 2
        lblTime_3.Left = picTime_B.Left + m_dUnitsPerPixelsX * 2 - lblTime_3.Width / 2

        ' Labels that would touch their left neighbour on a narrow plot are hidden rather than
        ' overlapped; the end label gets the same test below.
        If lblTime_3.Left <= lblTime_2.Left + lblTime_2.Width Then
            lblTime_3.Visible = False
        Else
            lblTime_3.Visible = True
        End If

        lblTime_4.Left = picTime_B.Left + m_dUnitsPerPixelsX * 3 - lblTime_4.Width / 2
        lblEtime.Left = picTime_B.Left + picTime_B.Width - lblEtime.Width

        If lblEtime.Left <= lblTime_3.Left + lblTime_3.Width Then
            lblEtime.Visible = False
        Else
            lblEtime.Visible = True
        End If

        If DrawMe = True Then

            ' GG is the number of samples spread across the width, so a larger XScaleKoff zooms
            ' into the start of the trace: N_am 512 with XScaleKoff 2 plots 256 samples.
            GG = CInt(N_am / XScaleKoff)

            x1 = 0

            ' m_dUnitsPerPixelsX is reused here as pixels per sample.
            m_dUnitsPerPixelsX = picTime_B.Width / GG
            Os = picTime_B.Height / 2
            ' The peak is searched only over output(Offset) to output(N_am - 1), so samples before
            ' Offset never affect the scale.
            max_draw = -0.000000000000001
            Dim shum As Double = 0
            ' sr_shum is the mean of output(3) to output(Offset - 1); Offset must be greater than
            ' 3 for this mean to be finite.
            For i = 3 To Offset - 1
                shum = shum + output(i)
            Next i
            Dim sr_shum As Double = shum / (Offset - 3)
            For i1 = Offset To N_am - 1
                If output(i1) > max_draw Then
                    max_draw = output(i1)
                End If
            Next i1

            ' MyKof maps the peak to half the height, so the largest sample reaches the top edge:
            ' height 300 gives Os 150, and max_draw 0.5 gives MyKof 300.
            MyKof = Os / max_draw
            lblMtime.Text = Format$(max_draw, "##.#")
            ' These are the top and bottom values of the vertical axis, copied to lblPM and
            ' lblPMin when printing.
            lblMinTime.Text = -Format$(max_draw, "##.#")
            x1 = 0
            y1 = CInt(Os)


            ' The loop runs to GG inclusive so the last point lands at the full width; output must
            ' therefore hold index GG.
            For i1 = 0 To GG
                x2 = i1 * m_dUnitsPerPixelsX
                ' Samples up to Offset are drawn flat on the centre line. Later ones are flipped,
                ' because screen y grows downward, and shifted by half the scaled mean: Os 150,
                ' MyKof 300, output 0.2 and sr_shum 0 give y 90.
                If i1 <= Offset Then y = Os
                If i1 > Offset Then y = Os - output(i1) * MyKof + sr_shum * MyKof / 2
                y2 = CSng(y)

                Graph.DrawLine(penRed, x1, y1, x2, y2)
                ' The end point is rounded to whole pixels and becomes the start of the next
                ' segment.
                x1 = CInt(x2)
                y1 = CInt(y2)
            Next i1

        End If

        ' Pens are created on every paint, so they are disposed here each time.
        penLightGray.Dispose()
        penRed.Dispose()
        penLightBlack.Dispose()
    End Sub
    ''' <summary>
    ''' Releasing the button ends cursor mode and clears the readout; the invalidate repaints
    ''' without the line.
    ''' </summary>
    Private Sub picFFT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFFT.MouseUp
        DoCursor = False
        FFT.Text = ""
        picFFT.Invalidate()
    End Sub
    ''' <summary>
    ''' Pressing starts cursor tracking at the pointer; MouseMove then follows the pointer until
    ''' MouseUp.
    ''' </summary>
    Private Sub picFFT_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFFT.MouseDown
        DoCursor = True

        If DoCursor Then
            MouseX = e.X
            picFFT.Invalidate()
        End If

    End Sub
    Private Sub picFFT_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFFT.MouseMove
        If DoCursor Then
            MouseX = e.X
            picFFT.Invalidate()
        End If
    End Sub
    Private Sub picFFT_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picFFT.Paint

        Dim Graph As Graphics = e.Graphics

        Dim max_f1 As Double
        Dim i As Integer

        Dim PixY As Integer
        Dim i1 As Integer

        Dim Pen_FFT As New Pen(Color.Blue)
        Dim penLightGray As New Pen(Color.LightGray)
        Dim penLightBlack As New Pen(Color.Black)

        Dim fOsc_Unit As Double
        Dim FF_Ampl As Double

        ' FF_Ampl is the full frequency span of the axis in Hz and fOsc_Unit one quarter of it:
        ' N_am 544 and Samp2Time 1e-7 give 512 / 1e-7 / 2 = 2.56e9 Hz, so 640 MHz per quarter.
        FF_Ampl = (N_am - 32) / (Samp2Time) / 2
        fOsc_Unit = FF_Ampl / 4

        Dim YPixels As Integer = picFFT.Height
        Dim XPixels As Integer = picFFT.Width

        Dim m_dUnitsPerPixelsX As Single = XPixels / 4
        Dim m_dUnitsPerPixelsY As Single = YPixels / 4

        Dim x1 As Single
        Dim y1 As Single
        Dim x2 As Single
        Dim y2 As Single

        For i1 = 1 To 3
            x1 = CInt(m_dUnitsPerPixelsX * i1)
            y1 = CInt(m_dUnitsPerPixelsY * i1)
            Graph.DrawLine(penLightGray, x1, 0, x1, YPixels)
            Graph.DrawLine(penLightGray, 0, y1, XPixels, y1)
        Next i1

        If DoCursor = True Then
            Graph.DrawLine(penLightBlack, MouseX, 0, MouseX, YPixels)
            Dim GetT As Double
            ' The cursor pixel as a fraction of the width times the span, converted to MHz: 200 of
            ' 400 px with a 2.56e9 Hz span reads 1280.0 MHz.
            GetT = (MouseX * (FF_Ampl / XPixels) * (10 ^ (-6)))
            FFT.Text = " Freq : " + Format$(GetT, "###.0") + "MHz"
        End If

        lblFr1.Left = picFFT.Left + m_dUnitsPerPixelsX - lblFr1.Width / 2
        lblFr2.Left = picFFT.Left + m_dUnitsPerPixelsX * 2 - lblFr2.Width / 2
        lblFr3.Left = picFFT.Left + m_dUnitsPerPixelsX * 3 - lblFr3.Width / 2
        If DoCursor = False Then
            lblFr4.Left = picFFT.Left + m_dUnitsPerPixelsX * 4 - lblFr4.Width / 2
        End If

        ' The vertical labels are centred on the top edge and the three inner grid lines.
        lblY1.Top = picFFT.Top - lblY1.Height / 2
        lblY2.Top = picFFT.Top + m_dUnitsPerPixelsY - lblY2.Height / 2
        lblY3.Top = picFFT.Top + m_dUnitsPerPixelsY * 2 - lblY3.Height / 2
        lblY4.Top = picFFT.Top + m_dUnitsPerPixelsY * 3 - lblY4.Height / 2

        ' Half of N_am - 32 bins are plotted. This overwrites the GG left by picTime_B_Paint, so
        ' the field holds whichever plot painted last; N_am 544 gives 256.
        GG = (N_am - 32) / 2

        If DrawMe = True Then

            lblFr1.Text = Format((fOsc_Unit * 1) * 10 ^ (-6), "##.#")
            lblFr2.Text = Format$((fOsc_Unit * 2) * 10 ^ (-6), "##.#")
            lblFr3.Text = Format$((fOsc_Unit * 3) * 10 ^ (-6), "##.#")
            lblFr4.Text = Format$((fOsc_Unit * 4) * 10 ^ (-6), "##.#")


            lblFr1.Left = picFFT.Left + m_dUnitsPerPixelsX - lblFr1.Width / 2
            lblFr2.Left = picFFT.Left + m_dUnitsPerPixelsX * 2 - lblFr2.Width / 2

            If lblFr2.Left <= lblFr1.Left + lblFr1.Width Then
                lblFr2.Visible = False
            Else
                lblFr2.Visible = True
            End If

            lblFr3.Left = picFFT.Left + m_dUnitsPerPixelsX * 3 - lblFr3.Width / 2
            lblFr4.Left = picFFT.Left + picFFT.Width - lblFr4.Width

            If lblFr4.Left <= lblFr3.Left + lblFr3.Width Then
                lblFr4.Visible = False
            Else
                lblFr4.Visible = True
            End If

            x1 = 0

            max_f1 = -0.000001


            ' Bin 0 is neither drawn nor used for the scale.
            For i = 1 To GG - 1
                If FFT_Array(i) > max_f1 Then
                    max_f1 = FFT_Array(i)
                End If
            Next i

            ' The peak bin reaches the top edge: height 200 and max_f1 4 give MyKof 50, so a bin
            ' of 2 plots at y 100.
            MyKof = YPixels / max_f1
            FFT_step = picFFT.Width / GG
            x1 = 0
            y1 = YPixels
            ' The trace starts at the bottom-left corner and places bin i1 at i1 * FFT_step, so
            ' bin GG lands on the right edge.
            For i1 = 1 To GG
                x2 = i1 * FFT_step
                PixY = CInt(YPixels - FFT_Array(i1) * MyKof)
                y2 = PixY
                Graph.DrawLine(Pen_FFT, x1, y1, x2, y2)
                x1 = x2
                y1 = y2
            Next i1


        End If
        penLightGray.Dispose()
        Pen_FFT.Dispose()
        penLightBlack.Dispose()
    End Sub
    ''' <summary>
    ''' Selecting rbSM shows picSigma, sets SiemMode and the "Siem/m." heading, reruns StartProgram
    ''' once ItWasLoad is set, and refills txtDelta(1) to txtDelta(AL) from ListBox1.
    ''' </summary>
    Private Sub rbSM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSM.CheckedChanged

        ' Any runtime error, such as an index past ListBox1's items, jumps to the end and leaves
        ' the remaining boxes as they were.
        On Error GoTo mist

        ModeChang = False

        ' ModeChang is raised only when no file is being loaded and SiemMode was False on entry.
        If OpenNewFile = False Then
            If SiemMode = False Then ModeChang = True
        End If

        If rbSM.Checked Then
            lblAlfa.Text = "Siem/m."
            picSigma.Visible = True
            picTan.Visible = False
            SiemMode = True
        End If

        If ItWasLoad = True Then
            Call StartProgram()
        End If
        For i As Integer = 1 To AL
            txtDelta(i).Text = ListBox1.Items(i)
        Next
mist:
    End Sub
    ''' <summary>
    ''' Unlike rbSM_CheckedChanged, this handler calls StartProgram without the ItWasLoad check and
    ''' after the refill, and the refill takes txtDelta(0) to txtDelta(AL) from ListBox2.
    ''' </summary>
    Private Sub rbTan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTan.CheckedChanged

        On Error GoTo mist

        ModeChang = False

        If OpenNewFile = False Then
            If SiemMode = False Then ModeChang = True
        End If


        If rbTan.Checked Then
            lblAlfa.Text = "tanδ"
            picSigma.Visible = False
            picTan.Visible = True
            SiemMode = False
        End If

        For i As Integer = 0 To AL
            txtDelta(i).Text = ListBox2.Items(i)
        Next

        Call StartProgram()

mist:
    End Sub
    ''' <summary>
    ''' One, One2, One3 and One4 form an exclusive set. Each handler checks only its own item and
    ''' sets XScaleKoff to 1 to 4, which picTime_B_Paint divides into the visible span and sample
    ''' count; One4 shows the first quarter of the N_am samples.
    ''' </summary>
    Private Sub One2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles One2.Click
        One.Checked = False
        One2.Checked = True
        One3.Checked = False
        One4.Checked = False

        XScaleKoff = 2
        Call StartProgram()
    End Sub
    Private Sub One_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles One.Click
        One.Checked = True
        One2.Checked = False
        One3.Checked = False
        One4.Checked = False

        XScaleKoff = 1
        Call StartProgram()
    End Sub
    Private Sub One3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles One3.Click
        One.Checked = False
        One2.Checked = False
        One3.Checked = True
        One4.Checked = False

        XScaleKoff = 3
        Call StartProgram()
    End Sub
    Private Sub One4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles One4.Click
        One.Checked = False
        One2.Checked = False
        One3.Checked = False
        One4.Checked = True

        XScaleKoff = 4
        Call StartProgram()
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim FileName As String
        Dim fileReader As String

        OPD.InitialDirectory = Application.StartupPath + "\data"
        OPD.Title = "GPRSim.net - open csv file "
        OPD.Filter = "Comma Separated File|*.csv"
        OPD.FileName = ""
        ' On cancel FileName stays empty because it was cleared above, so parsing is skipped, but
        ' the code after the If still marks the last layer and runs Button1_Click.
        OPD.ShowDialog()
        ' OpenNewFile stays True while loading, so the radio handlers fired by setting Checked do
        ' not set ModeChang. It is reset at the end and when the file is refused.
        OpenNewFile = True
        If OPD.FileName <> "" Then

            ModeChang = False
            FileName = OPD.FileName
            OpenNewFile = True
            Dim SpLine() As String
            Dim Line As String
            Dim Numbers() As String
            Dim St As Integer
            Dim StrText_1 As String

            fileReader = My.Computer.FileSystem.ReadAllText(FileName)

            ' Lines are split on CR LF pairs, and St numbers them from 1 so that the line number
            ' selects the field group.
            SpLine = Split(fileReader, vbCrLf)

            St = 1

            For Each Line In SpLine

                Numbers = Line.Split(",")
                Dim word As String
                Dim num_str As Integer = 1
                For Each word In Numbers
                    If St = 1 Then
                        If word = "tan" Then
                            rbTan.Checked = True
                            lblAlfa.Text = "tanδ"
                            SiemMode = False
                        End If
                        If word = "siem" Then

                            rbSM.Checked = True
                            lblAlfa.Text = "Siem/m."
                            SiemMode = True
                        End If
                        If word <> "siem" And word <> "tan" Then
                            MsgBox("Wrong file format!")
                            OpenNewFile = False
                            Exit Sub
                        End If

                    End If

                    ' The layer count goes through cmbAL and then into AL via Val, which reads the
                    ' leading number, so "3" gives 3.
                    If St = 2 Then
                        If num_str = 1 Then
                            cmbAL.Text = word
                            StrText = cmbAL.Text

                            StrText_1 = StrText.Replace(",", ".")

                            AL = Val(StrText_1)
                        End If

                        If num_str = 2 Then
                            cmbN_am.Text = word
                        End If

                        If num_str = 3 Then
                            txtFreq.Text = word
                        End If
                    End If

                    If St = 3 Then
                        If num_str = 2 Then
                            txtEps(1).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(1).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(1).Text = word
                        End If
                    End If

                    If St = 4 Then
                        If num_str = 2 Then
                            txtEps(2).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(2).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(2).Text = word
                        End If
                    End If

                    If St = 5 Then
                        If num_str = 2 Then
                            txtEps(3).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(3).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(3).Text = word
                        End If
                    End If


                    If St = 6 Then
                        If num_str = 2 Then
                            txtEps(4).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(4).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(4).Text = word
                        End If
                    End If


                    If St = 7 Then
                        If num_str = 2 Then
                            txtEps(5).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(5).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(5).Text = word
                        End If
                    End If


                    If St = 8 Then
                        If num_str = 2 Then
                            txtEps(6).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(6).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(6).Text = word
                        End If
                    End If

                    If St = 9 Then
                        If num_str = 2 Then
                            txtEps(7).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(7).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(7).Text = word
                        End If
                    End If


                    If St = 10 Then
                        If num_str = 2 Then
                            txtEps(8).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(8).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(8).Text = word
                        End If
                    End If


                    If St = 11 Then
                        If num_str = 2 Then
                            txtEps(9).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(9).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(9).Text = word
                        End If
                    End If


                    If St = 12 Then
                        If num_str = 2 Then
                            txtEps(10).Text = word
                        End If
                        If num_str = 3 Then
                            txtDelta(10).Text = word
                        End If
                        If num_str = 4 Then
                            txtR(10).Text = word
                        End If
                    End If

                    ' Column counter within the current line; it restarts at 1 on each line.
                    num_str = num_str + 1

                Next 'word
                St = St + 1
            Next 'Line

            ' All ten layer rows are disabled and then the first AL are enabled, so AL has to lie
            ' between 1 and 10 for these loops and for txtR(AL) below.
            For i As Integer = 1 To 10
                txtEps(i).Enabled = False
                txtR(i).Enabled = False
                txtDelta(i).Enabled = False
            Next
            For i As Integer = 1 To AL
                txtEps(i).Enabled = True
                txtR(i).Enabled = True
                txtDelta(i).Enabled = True
            Next


        End If
        ' The last layer is given an "Infinite" thickness that cannot be edited, and then
        ' Button1_Click simulates with the loaded values.
        txtR(AL).Text = "Infinite"
        txtR(AL).Enabled = False
        Call Button1_Click(sender, e)
        OpenNewFile = False
    End Sub
    ''' <summary>
    ''' Every typed key is replaced by character 0 and marked handled, so the combo value can change
    ''' only by choosing from its list.
    ''' </summary>
    Private Sub cmbAL_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbAL.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    Private Sub cmbN_am_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles cmbN_am.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' cmbAL.Text is converted to a number implicitly; text that is not numeric raises an error
    ''' that jumps to the end. When ObjectArray_in is set, rows above the count are disabled, rows
    ''' within it are enabled, any "Infinite" thickness becomes 0.5 and the new last row becomes
    ''' "Infinite".
    ''' </summary>
    Private Sub cmbAL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAL.SelectedIndexChanged
        Dim i As Integer

        On Error GoTo mist

        If ObjectArray_in Then
            For i = cmbAL.Text + 1 To 10

                txtEps(i).Enabled = False
                txtR(i).Enabled = False
                txtDelta(i).Enabled = False

            Next

            For i = 1 To cmbAL.Text
                txtEps(i).Enabled = True
                txtR(i).Enabled = True
                If txtR(i).Text = "Infinite" Then
                    txtR(i).Text = "0.5"
                End If

                txtDelta(i).Enabled = True
            Next
            txtR(cmbAL.Text).Text = "Infinite"
            txtR(cmbAL.Text).Enabled = False
        End If
        ' Unused rows always get thickness 0.05. Going from 3 to 5 layers, row 3 changes from
        ' Infinite to 0.5, row 5 becomes Infinite, and rows 6 to 10 read 0.05.
        For i = cmbAL.Text + 1 To 10
            txtR(i).Text = "0.05"
        Next
        Exit Sub
mist:
    End Sub
    Private Sub picTime_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picTime_B.Click

    End Sub
    ''' <summary>
    ''' picTime_B is captured with DrawToBitmap into a temp file at strFilePath, which
    ''' document_PrintPage loads; the file is deleted after Print returns or when the dialog is
    ''' cancelled. With Resume Next, a failing step is skipped rather than stopping the handler.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        Dim result As DialogResult

        On Error Resume Next
        bmp = New Bitmap(picTime_B.Width, picTime_B.Height)
        picTime_B.DrawToBitmap(bmp, New Rectangle(0, 0, bmp.Width, bmp.Height))
        strFilePath = My.Computer.FileSystem.GetTempFileName()
        bmp.Save(strFilePath)
        bmp.Dispose()
        PrintDialog1.AllowSomePages = True
        PrintDialog1.ShowHelp = True
        PrintDialog1.Document = docToPrint
        result = PrintDialog1.ShowDialog()

        ' document_PrintPage takes its page bounds from this new landscape PageSettings, not from
        ' the printer event arguments.
        PaperSett = New PageSettings
        PaperSett.Landscape = True

        If result = Windows.Forms.DialogResult.OK Then
            docToPrint.DefaultPageSettings.Landscape = True
            docToPrint.Print()
            Kill(strFilePath)
        ElseIf result <> Windows.Forms.DialogResult.OK Then
            On Error Resume Next
            Kill(strFilePath)
            Exit Sub
        End If


    End Sub
    Private Sub document_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles docToPrint.PrintPage
        Dim TickStep As Single

        Dim ImageBottom As Integer
        Dim TableLeft, ImageWidth As Integer
        Dim ImageHeight As Integer

        Dim imgToPrint As Drawing.Image = Drawing.Image.FromFile(strFilePath)
        Dim PageHeight As Long
        Dim PageWidth As Long
        ' Landscape page bounds (Mono leaves PrintableArea empty). Example: an 1100 x 850 page gives
        ' an 800 wide, 550 high trace at (100, 150), and the layer table starts at x 900.
        PageWidth = PaperSett.Bounds.Width
        PageHeight = PaperSett.Bounds.Height

        Dim HoriInd As Integer = 100
        Dim VertInd As Integer = 150

        ImageWidth = PageWidth - HoriInd * 3

        ImageHeight = PageHeight - VertInd * 2
        TableLeft = HoriInd + ImageWidth
        ImageBottom = VertInd + ImageHeight
        e.Graphics.DrawImage(imgToPrint, HoriInd, VertInd, ImageWidth, ImageHeight)
        Dim lpX As Single
        Dim lpY As Single


        ' The PictureBox4 image is drawn at a fixed 410 by 49 size, 50 units from the top, and
        ' centred using the control's own width.
        lpX = (PageWidth / 2 - PictureBox4.Width / 2)
        lpY = 50
        e.Graphics.DrawImage(PictureBox4.Image, lpX, lpY, 410, 49)

        ' ShowTG is filled from all eleven delta boxes with Val. The table then prints rows 1 to
        ' AL of Eps, ShowTG and ThicknArray, 20 units apart, so AL 3 leaves RowTop at VertInd +
        ' 80.
        ShowTG(0) = Val(txtDelta_0.Text)
        ShowTG(1) = Val(txtDelta_1.Text)
        ShowTG(2) = Val(txtDelta_2.Text)
        ShowTG(3) = Val(txtDelta_3.Text)
        ShowTG(4) = Val(txtDelta_4.Text)
        ShowTG(5) = Val(txtDelta_5.Text)
        ShowTG(6) = Val(txtDelta_6.Text)
        ShowTG(7) = Val(txtDelta_7.Text)
        ShowTG(8) = Val(txtDelta_8.Text)
        ShowTG(9) = Val(txtDelta_9.Text)
        ShowTG(10) = Val(txtDelta_10.Text)

        Dim RowTop As Integer = VertInd + 20

        For i As Integer = 1 To AL

            e.Graphics.DrawString(Eps(i), New Font("Ariel", 10, FontStyle.Regular), Brushes.Black, TableLeft + 20, RowTop)
            e.Graphics.DrawString(ShowTG(i), New Font("Ariel", 10, FontStyle.Regular), Brushes.Black, TableLeft + 60, RowTop)
            e.Graphics.DrawString(ThicknArray(i), New Font("Ariel", 10, FontStyle.Regular), Brushes.Black, TableLeft + 120, RowTop)
            RowTop = RowTop + 20
        Next


        ' A rule runs under the column heads, and two column separators run from the heads down to
        ' the last row.
        e.Graphics.DrawLine(New Pen(Color.Black, 0.005), TableLeft + 20, VertInd + 15, TableLeft + 150, VertInd + 15)
        e.Graphics.DrawLine(New Pen(Color.Black, 0.005), TableLeft + 55, VertInd + 20, TableLeft + 55, RowTop)
        e.Graphics.DrawLine(New Pen(Color.Black, 0.005), TableLeft + 115, VertInd + 20, TableLeft + 115, RowTop)
        e.Graphics.DrawString("MHz", New Font("Ariel", 10, FontStyle.Regular), Brushes.Black, TableLeft + 20, VertInd)
        e.Graphics.DrawString(lblAlfa.Text, New Font("Ariel", 10, FontStyle.Regular), Brushes.Black, TableLeft + 60, VertInd)
        e.Graphics.DrawString("m", New Font("Ariel", 10, FontStyle.Regular), Brushes.Black, TableLeft + 120, VertInd)


        e.Graphics.DrawString("Frequency (MHz): " & txtFreq.Text, New Font("Ariel", 10, FontStyle.Regular), Brushes.Black, TableLeft + 20, RowTop + 60)
        ' The time labels reuse the texts set by picTime_B_Paint, centred on the quarter marks of
        ' the printed image using the on-screen label widths: an 800 wide image puts the marks at
        ' 300, 500, 700 and 900.
        TickStep = (ImageWidth / 4)
        Dim TextLeft1, TextLeft2, TextLeft3, TextLeft4, TitleLeft As Single
        TextLeft1 = HoriInd + TickStep - lblT_1.Width / 2
        TextLeft2 = HoriInd + TickStep * 2 - lblT_2.Width / 2
        TextLeft3 = HoriInd + TickStep * 3 - lblT_3.Width / 2
        TextLeft4 = HoriInd + TickStep * 4 - lblT_4.Width / 2
        TitleLeft = HoriInd + ImageWidth / 2 - Label18.Width / 2

        e.Graphics.DrawString(lblT_1.Text, New Font("Ariel", 12, FontStyle.Regular), Brushes.Black, TextLeft1, ImageBottom + 10)
        e.Graphics.DrawString(lblT_2.Text, New Font("Ariel", 12, FontStyle.Regular), Brushes.Black, TextLeft2, ImageBottom + 10)
        e.Graphics.DrawString(lblT_3.Text, New Font("Ariel", 12, FontStyle.Regular), Brushes.Black, TextLeft3, ImageBottom + 10)
        e.Graphics.DrawString(lblT_4.Text, New Font("Ariel", 12, FontStyle.Regular), Brushes.Black, TextLeft4, ImageBottom + 10)

        e.Graphics.DrawString("Time nS", New Font("Ariel", 12, FontStyle.Regular), Brushes.Black, TitleLeft, ImageBottom + 25)
        Dim ZeroTop As Single
        ' The "0" is drawn level with the image's vertical centre, which is the same centre line
        ' Os gives the trace, raised by 6.
        ZeroTop = ImageHeight / 2 + VertInd - 6
        e.Graphics.DrawString("0", New Font("Ariel", 12, FontStyle.Regular), Brushes.Black, HoriInd - 15, ZeroTop)
        ' The peak values are copied from the screen axis labels and right-aligned to the left of
        ' the image at its top and bottom edges.
        lblPM.Text = lblMtime.Text
        lblPMin.Text = lblMinTime.Text
        TextLeft1 = HoriInd - lblPM.Width - 10
        e.Graphics.DrawString(lblPM.Text, New Font("Ariel", 12, FontStyle.Regular), Brushes.Black, TextLeft1, VertInd - 6)
        TextLeft1 = HoriInd - lblPMin.Width - 10
        e.Graphics.DrawString(lblPMin.Text, New Font("Ariel", 12, FontStyle.Regular), Brushes.Black, TextLeft1, ImageBottom - 6)
        ' Disposing the image releases the file that Image.FromFile opened, so Kill can delete it
        ' after Print returns.
        imgToPrint.Dispose()
    End Sub

    ''' <summary>
    ''' LinkLabel1.Text is passed to ShellExecute with the "open" verb; any error just ends the
    ''' handler.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal eventsender As System.Object, ByVal eventArgs As System.EventArgs) Handles LinkLabel1.Click
        Dim retval
        retval = Nothing
        On Error GoTo ErrHandler
        ShellExecute(Me.Handle.ToInt32, "open", LinkLabel1.Text, vbNullString, vbNullString, retval)

ErrHandler:
    End Sub
    ''' <summary>
    ''' Copies the form's client area from the screen with BitBlt into a bitmap of the same size.
    ''' Both device contexts are released before their Graphics objects are disposed, and the caller
    ''' owns the returned bitmap.
    ''' </summary>
    Private Function GetFormImage() As Bitmap

        Dim theBitmap As Bitmap
        Dim theGraphics As Graphics
        Dim theOutputGraphics As Graphics
        Dim theBitmapHandle As IntPtr
        Dim theGraphicsHandle As IntPtr

        theOutputGraphics = Me.CreateGraphics
        theBitmap = New Bitmap(Me.ClientSize.Width, Me.ClientSize.Height, theOutputGraphics)
        theGraphics = Graphics.FromImage(theBitmap)
        theBitmapHandle = theGraphics.GetHdc
        theGraphicsHandle = theOutputGraphics.GetHdc
        BitBlt(theBitmapHandle, 0, 0, Me.ClientSize.Width, Me.ClientSize.Height, theGraphicsHandle, 0, 0, SRCCOPY)
        theOutputGraphics.ReleaseHdc(theGraphicsHandle)
        theGraphics.ReleaseHdc(theBitmapHandle)
        theGraphics.Dispose()
        theOutputGraphics.Dispose()

        Return theBitmap

    End Function

    
    ''' <summary>
    ''' The Simulate menu item runs exactly what Button1 runs.
    ''' </summary>
    Private Sub SimulateToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimulateToolStripMenuItem.Click
        Call Button1_Click(sender, e)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub
    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        ' The help file is looked up as gprsim.chm in the application's startup folder.
        Help.ShowHelp(Me, Application.StartupPath + "\gprsim.chm")
    End Sub
End Class
