''' <summary>
''' One test a job of the GPRSim window, through frmSim as the program creates it.
''' </summary>
Public Class JobTests
    <Fact>
    Sub StartSimulatesTheDefaultModel()
        Using form = Open()
            ' Open has already run the default four-layer model, so a trace exists without any
            ' click; its largest value, the surface echo, stands at sample 64.
            Dim surface As Integer = Peak(form)
            Assert.Equal(64, surface)
            ' Layer 1: epsilon 2, 0.5 m thick, 4.72 ns two-way at 0.1 ns a sample.
            Assert.Equal(surface + 48, Peak(form, surface + 16))
            ' The default model gives four echoes, one for each of its four layers.
            Assert.Equal(4, Echoes(form))
        End Using
    End Sub

    <Fact>
    Sub SimulateRereadsTheModelClampsTheFrequencyAndRefillsTheLists()
        Using form = Open()
            form.txtDepth_1.Text = "1"
            form.txtDelta_1.Text = "0.02"
            form.SimulateToolStripMenuItem.PerformClick()
            ' A 1 m layer at epsilon 2 takes 2 x 1 x sqrt 2 / 0.2998 m/ns = 9.43 ns, which is 94.3
            ' samples rounded up to 95; searching from 80 passes the surface echo at 64.
            Assert.Equal(64 + 95, Peak(form, 80))
            ' ListBox1 lists each layer's loss as entered in S/m; ListBox2 lists the loss tangent
            ' that gives at 750 MHz, about 0.24 for 0.02 S/m at epsilon 2.
            Assert.Equal(0.02, CDbl(form.ListBox1.Items(1)), 6)
            Assert.Equal(0.02 / (2 * Math.PI * 750000000.0 * 8.85419E-12 * 2), CDbl(form.ListBox2.Items(1)), 4)
            form.txtFreq.Text = "100"
            form.SimulateToolStripMenuItem.PerformClick()
            ' Simulate holds the frequency between 200 and 2000 MHz, raising 100 and lowering
            ' 3000.
            Assert.Equal("200", form.txtFreq.Text)
            form.txtFreq.Text = "3000"
            form.SimulateToolStripMenuItem.PerformClick()
            Assert.Equal("2000", form.txtFreq.Text)
        End Using
    End Sub

    <Fact>
    Sub SimulateReportsWrongInputAndStaysUsable()
        Using form = Open()
            form.txtEps_2.Text = "0"
            ' A zero and an empty epsilon give the same message; Answer returns it with a closing
            ' line feed.
            Assert.Equal("Wrong Eps Input for layer N: 2" & vbLf, Answer(AddressOf form.Button1.PerformClick))
            form.txtEps_2.Text = ""
            Assert.Equal("Wrong Eps Input for layer N: 2" & vbLf, Answer(AddressOf form.Button1.PerformClick))
            form.txtEps_2.Text = "3"
            ' Delete empties the layer count, which takes no typing.
            form.cmbAL.Text = ""
            Assert.Equal("Wrong Amount of layer Input" & vbLf, Answer(AddressOf form.Button1.PerformClick))
            form.cmbAL.Text = "4"
            form.txtFreq.Text = "750abc"
            Assert.Equal("Wrong Frequency Input" & vbLf, Answer(AddressOf form.Button1.PerformClick))
            form.txtFreq.Text = "750"
            form.txtDepth_1.Text = "1"
            ' Once every box is valid, no dialog opens and the new 1 m depth reaches the trace.
            Assert.Equal("", Answer(AddressOf form.Button1.PerformClick))
            Assert.Equal(64 + 95, Peak(form, 80))
        End Using
    End Sub

    <Fact>
    Sub LayerCountMovesTheBottomLayerBothWays()
        Using form = Open()
            Dim key As New KeyPressEventArgs("7"c)
            ' The typed digit is marked handled, so the layer count can change only by choosing an
            ' item.
            Raise(form.cmbAL, "OnKeyPress", key)
            Assert.True(key.Handled)

            ' Index 4 means six layers, as index 1 gives three and index 2 four below. The old
            ' bottom, layer 4, gets a finite 0.5 m depth, layer 6 becomes the infinite bottom with
            ' its epsilon still open, and layer 7 is off.
            form.cmbAL.SelectedIndex = 4
            Assert.Equal("0.5", form.txtDepth_4.Text)
            Assert.True(form.txtDepth_4.Enabled)
            Assert.Equal("Infinite", form.txtDepth_6.Text)
            Assert.False(form.txtDepth_6.Enabled)
            Assert.True(form.txtEps_6.Enabled)
            Assert.False(form.txtEps_7.Enabled)
            form.Button1.PerformClick()
            ' The echo count follows the layer count.
            Assert.Equal(6, Echoes(form))

            ' Going down to three layers makes layer 3 the bottom, and box 6 is refilled with 0.05
            ' rather than left at Infinite.
            form.cmbAL.SelectedIndex = 1
            Assert.Equal("Infinite", form.txtDepth_3.Text)
            Assert.False(form.txtDepth_3.Enabled)
            Assert.False(form.txtEps_4.Enabled)
            Assert.Equal("0.05", form.txtDepth_6.Text)
            form.Button1.PerformClick()
            Assert.Equal(3, Echoes(form))

            ' An empty frequency box does not keep the old bottom layer.
            form.txtFreq.Text = ""
            form.cmbAL.SelectedIndex = 2
            Assert.Equal("Infinite", form.txtDepth_4.Text)
            Assert.False(form.txtDepth_4.Enabled)
            Assert.True(form.txtDepth_3.Enabled)
        End Using
    End Sub

    <Fact>
    Sub UnitSwitchConvertsTheLossColumnAndKeepsTheModel()
        Using form = Open()
            ' The trace is copied before any switch; change gives the largest difference of any
            ' sample from that copy.
            Dim trace As Double() = CType(Field(form, "output"), Double()).Clone()
            Dim change = Function() trace.Zip(CType(Field(form, "output"), Double()), Function(a, b) Math.Abs(a - b)).Max()
            ' A second round checks that converting back and forth does not drift: it must again
            ' show exactly 0.01.
            For round As Integer = 1 To 2
                form.rbTan.PerformClick()
                ' tan delta = sigma / (omega eps0 eps_r), layer 1: 0.01 S/m, epsilon 2, 750 MHz.
                Assert.Equal(0.01 / (2 * Math.PI * 750000000.0 * 8.85419E-12 * 2), CDbl(form.txtDelta_1.Text), 6)
                Assert.Equal("tanδ", form.lblAlfa.Text)
                Assert.True(form.picTan.Visible)
                Assert.False(form.picSigma.Visible)
                ' The switch changes only how loss is shown, so the trace stays within 1e-6.
                Assert.InRange(change(), 0, 0.000001)

                form.rbSM.PerformClick()
                Assert.Equal("0.01", form.txtDelta_1.Text)
                Assert.Equal("Siem/m.", form.lblAlfa.Text)
                Assert.True(form.picSigma.Visible)
                Assert.InRange(change(), 0, 0.000001)
            Next
        End Using
    End Sub

    <Fact>
    Sub FrequencyEditKeepsTheLossTangentAndNarrowsThePulse()
        Using form = Open()
            ' At 750 MHz, sample 65, one past the surface peak at 64, is still above half.
            Assert.InRange(CType(Field(form, "output"), Double())(65), 0.5, 1)
            form.txtFreq.Text = "1000"
            ' The S/m value scales with frequency so that the tangent is kept: layer 3 goes from
            ' 0.001 at 750 to 0.0013333 at 1000 and 0.002 at 1500.
            Assert.Equal("0.0013333", form.txtDelta_3.Text)
            form.txtFreq.Text = "1500"
            Assert.Equal("0.02", form.txtDelta_1.Text)
            Assert.Equal("0.002", form.txtDelta_3.Text)
            form.Button1.PerformClick()
            ' ListBox2 still shows the tangent of 0.01 S/m at 750 MHz, although the box now reads
            ' 0.02.
            Assert.Equal(0.01 / (2 * Math.PI * 750000000.0 * 8.85419E-12 * 2), CDbl(form.ListBox2.Items(1)), 4)
            ' The higher frequency narrows the pulse, so sample 65 falls below half.
            Assert.InRange(CType(Field(form, "output"), Double())(65), 0, 0.5)
        End Using
    End Sub

    <Fact>
    Sub ViewDividesTheTimeSpan()
        Using form = Open()
            Dim span As Double = CDbl(form.lblEtime.Text)
            ' DoEvents lets the view change finish before the labels are read.
            form.One3.PerformClick()
            Application.DoEvents()
            Assert.Equal({False, False, True, False}, {form.One.Checked, form.One2.Checked, form.One3.Checked, form.One4.Checked})
            Assert.Equal("Time view 1:3", form.Xsc.Text)
            Assert.Equal(span / 3, CDbl(form.lblEtime.Text), 1)
            ' lblTime_2 marks a quarter of the shown span, so at 1:3 it reads span / 3 / 4 = span
            ' / 12.
            Assert.Equal(span / 12, CDbl(form.lblTime_2.Text), 1)
            form.One.PerformClick()
            Application.DoEvents()
            Assert.Equal({True, False, False, False}, {form.One.Checked, form.One2.Checked, form.One3.Checked, form.One4.Checked})
            Assert.Equal(span, CDbl(form.lblEtime.Text), 2)
        End Using
    End Sub

    <Fact>
    Sub DraggingShowsTheCursorReadOuts()
        Using form = Open()
            ' Half way across, the cursor reads what the axis number under the middle line says.
            Mouse(form.picTime_B, "OnMouseDown", 10)
            Mouse(form.picTime_B, "OnMouseMove", form.picTime_B.Width \ 2)
            Assert.StartsWith(" Time : ", form.Time.Text)
            ' " Time : " is eight characters long, so Substring(8) without "nS" leaves the number,
            ' which must match the middle axis label to whole units.
            Assert.Equal(CDbl(form.lblTime_3.Text), CDbl(form.Time.Text.Substring(8).Replace("nS", "")), 0)
            Mouse(form.picTime_B, "OnMouseUp", form.picTime_B.Width \ 2)
            Assert.Equal("", form.Time.Text)

            Mouse(form.picFFT, "OnMouseDown", 10)
            Mouse(form.picFFT, "OnMouseMove", form.picFFT.Width \ 2)
            Assert.StartsWith(" Freq : ", form.FFT.Text)
            ' The frequency read-out must fall within 20 MHz of the middle label.
            Assert.InRange(CDbl(form.FFT.Text.Substring(8).Replace("MHz", "")) - CDbl(form.lblFr2.Text), -20, 20)
            Mouse(form.picFFT, "OnMouseUp", form.picFFT.Width \ 2)
            Assert.Equal("", form.FFT.Text)
        End Using
    End Sub

    <Fact>
    Sub ResizeLaysOutThePlotsAndButtons()
        Using form = Open()
            ' DoEvents lets the resize layout run before anything is measured.
            form.Size = New Size(1000, 800)
            Application.DoEvents()
            ' A form 1000 wide gives a plot 960 wide with the trace box 80 narrower; the plot ends
            ' 37 above the status strip and the buttons sit 5 below it.
            Assert.Equal(960, form.PictureBox2.Width)
            Assert.Equal(880, form.picTime_B.Width)
            Assert.Equal(form.StatusStrip1.Top - 37, form.PictureBox2.Bottom)
            Assert.Equal(form.PictureBox2.Bottom + 5, form.Button1.Top)
            ' Button2 ends at 980, and Button1 ends 20 to the left of it.
            Assert.Equal(980, form.Button2.Right)
            Assert.Equal(form.Button2.Left - 20, form.Button1.Right)
            Assert.Equal(980, form.PictureBox3.Right)
            Assert.Equal(form.PictureBox3.Width - 50, form.picFFT.Width)
        End Using
    End Sub

    <Fact>
    Sub AboutShowsItsPictureAndCloses()
        Using form = Open()
            ' About is not a message box, so Answer returns its title and keeps the dialog in
            ' Shown.
            Assert.Equal("About GPRSim.net" & vbLf, Answer(AddressOf form.AboutToolStripMenuItem.PerformClick))
            Assert.NotNull(Shown.Controls.OfType(Of PictureBox).Single().Image)
            ' The dialog holds a picture with an image, and it was hidden once Answer closed it.
            Assert.False(Shown.Visible)
        End Using
    End Sub

    <Fact>
    Sub ExitAndEscCloseTheWindow()
        ' No Using here: closing disposes the shown form, which is what the test checks.
        Dim form = Open()
        form.ExitToolStripMenuItem.PerformClick()
        Assert.True(form.IsDisposed)
        form = Open()
        ' Escape is sent through ProcessDialogKey as a key press would be.
        Raise(form, "ProcessDialogKey", Keys.Escape)
        Assert.True(form.IsDisposed)
    End Sub
End Class
