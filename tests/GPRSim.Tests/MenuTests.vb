Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' File > Open, File > Print, the Help menu and the vendor link, through frmSim.
''' </summary>
Public Class MenuTests
    ''' <summary>
    ''' The test run's base directory, where data/sample.csv, dielectrics.pdf and gprsim.chm are
    ''' expected to be.
    ''' </summary>
    Private Shared ReadOnly Beside As String = AppDomain.CurrentDomain.BaseDirectory

    Private Shared Function Model(ByVal text As String) As String
        ' Appends .csv to a fresh temporary name; each caller deletes the file once Open has read
        ' it.
        Dim file As String = Path.GetTempFileName() & ".csv"
        IO.File.WriteAllText(file, text)
        Return file
    End Function

    <Fact>
    Sub OpenLoadsAModelInEitherUnit()
        Using form = Open()
            ' The open dialog's title, which Answer returns because that dialog is not a message
            ' box.
            Const Title As String = "GPRSim.net - open csv file " & vbLf
            ' Choose types the path into the dialog and presses its Open button.
            Assert.Equal(Title, Answer(AddressOf form.OpenToolStripMenuItem.PerformClick, Choose(form, Path.Combine(Beside, "data", "sample.csv"))))
            Assert.Equal("5", form.cmbAL.Text)
            Assert.Equal("500", form.txtFreq.Text)
            Assert.True(form.rbSM.Checked)
            Assert.Equal("25", form.txtEps_2.Text)
            Assert.Equal("Infinite", form.txtDepth_5.Text)
            Assert.False(form.txtDepth_5.Enabled)
            Assert.True(form.txtEps_5.Enabled)
            Assert.False(form.txtEps_6.Enabled)
            Assert.Equal(5, Echoes(form))
            ' Conductivity is held as Single, so layer 4's 0.01 is compared to six places.
            Assert.Equal(0.01, CType(Field(form, "Conductivity"), Single())(4), 6)
            ' Loss tangent converts the file's model: 0.0001 S/m, epsilon 4, 500 MHz.
            Dim trace As Double() = CType(Field(form, "output"), Double()).Clone()
            form.rbTan.PerformClick()
            ' The tangent shown must match 0.0001 S/m at epsilon 4 and 500 MHz to within 0.1%.
            Assert.InRange(CDbl(form.txtDelta_1.Text) / (0.0001 / (2 * Math.PI * 500000000.0 * 8.85419E-12 * 4)), 0.999, 1.001)
            ' Switching the unit must leave the loaded trace as it was.
            Assert.InRange(trace.Zip(CType(Field(form, "output"), Double()), Function(a, b) Math.Abs(a - b)).Max(), 0, 0.000001)
            form.rbSM.PerformClick()
            Assert.Equal("0.0001", form.txtDelta_1.Text)

            ' The header "tan" makes the loss values tangents. The second line sets three layers
            ' at 1000 MHz, and row 1 has epsilon 4 and loss 0.01, as the conductivity check below
            ' uses.
            Dim file As String = Model("tan" & vbCrLf & "3,1024,1000" & vbCrLf & "1,4,0.01,0.5" & vbCrLf & "2,9,0.02,1" & vbCrLf & "3,16,0.005,0.5" & vbCrLf)
            Assert.Equal(Title, Answer(AddressOf form.OpenToolStripMenuItem.PerformClick, Choose(form, file)))
            ' The file is deleted only after Open has loaded it.
            IO.File.Delete(file)
            Assert.True(form.rbTan.Checked)
            Assert.Equal("tanδ", form.lblAlfa.Text)
            Assert.Equal("Infinite", form.txtDepth_3.Text)
            Assert.False(form.txtEps_4.Enabled)
            ' Three echoes, since the file sets three layers.
            Assert.Equal(3, Echoes(form))
            ' sigma = tan delta x omega x eps0 x eps_r at 1000 MHz
            Assert.Equal(0.01 * 2 * Math.PI * 1000000000.0 * 8.85419E-12 * 4, CType(Field(form, "Conductivity"), Single())(1), 6)
        End Using
    End Sub

    <Fact>
    Sub OpenRefusesAWrongFileAndCancelKeepsTheModel()
        Using form = Open()
            ' The header promises three layers, yet only one row follows.
            Dim file As String = Model("sigma" & vbCrLf & "3,1024,1000" & vbCrLf & "1,4,0.01,0.5" & vbCrLf)
            ' EndsWith is used because the open dialog's title comes before the error in Answer's
            ' text.
            Assert.EndsWith("Wrong file format!" & vbLf, Answer(AddressOf form.OpenToolStripMenuItem.PerformClick, Choose(form, file)))
            IO.File.Delete(file)
            ' The refused file leaves the default four layers at 750 MHz.
            Assert.Equal("4", form.cmbAL.Text)
            Assert.Equal("750", form.txtFreq.Text)
            ' The frequency edit still keeps each layer's loss tangent.
            form.txtFreq.Text = "1500"
            Assert.Equal("0.02", form.txtDelta_1.Text)

            form.txtDepth_1.Text = "1"
            ' With no reply, Answer closes the file dialog without choosing a file.
            Answer(AddressOf form.OpenToolStripMenuItem.PerformClick)
            Assert.Equal("Infinite", form.txtDepth_4.Text)
            ' The echo at 64 + 95 shows that the trace now uses the edited 1 m layer.
            Assert.Equal(64 + 95, Peak(form, 80))
        End Using
    End Sub

    <Fact>
    Sub PrintPrintsOneLandscapePageOrDeletesTheImage()
        Using form = Open()
            Dim document As PrintDocument = Field(form, "_docToPrint")
            ' The preview controller lets the print run without a printer.
            document.PrintController = New PreviewPrintController
            Dim started As Integer = 0
            ' The page that PrintPage draws while the print runs, here on an A4 landscape sheet at
            ' 100 dpi.
            Dim page As New Bitmap(1169, 827)
            ' Each start of printing is counted, and the page is drawn onto the bitmap by calling
            ' document_PrintPage directly.
            AddHandler document.BeginPrint,
                Sub()
                    started += 1
                    Using graphics = Drawing.Graphics.FromImage(page)
                        graphics.Clear(Color.White)
                        Dim sheet As New Rectangle(0, 0, 1169, 827)
                        Raise(form, "document_PrintPage", document, New PrintPageEventArgs(graphics, sheet, sheet, document.DefaultPageSettings))
                    End Using
                End Sub

            ' Closing the print dialog without OK deletes the image file and starts no print.
            Answer(AddressOf form.PrintToolStripMenuItem.PerformClick)
            Assert.False(File.Exists(Field(form, "strFilePath")))
            Assert.Equal(0, started)

            ' This reply accepts the dialog with OK, so exactly one print runs.
            Answer(AddressOf form.PrintToolStripMenuItem.PerformClick, Sub(dialog) dialog.DialogResult = DialogResult.OK)
            Assert.Equal(1, started)
            Using page
                Dim red As Integer = 0, traceRight As Integer = 0, table As Integer = 0
                ' Every second pixel is sampled; strong red with little green counts as trace, and
                ' traceRight keeps its rightmost column.
                For x As Integer = 0 To page.Width - 1 Step 2
                    For y As Integer = 0 To page.Height - 1 Step 2
                        Dim pixel As Color = page.GetPixel(x, y)
                        If pixel.R > 200 AndAlso pixel.G < 80 Then red += 1 : traceRight = Math.Max(traceRight, x)
                    Next
                Next
                ' Dark pixels more than 20 px right of the trace count as the layer table and
                ' frequency text.
                For x As Integer = traceRight + 20 To page.Width - 1
                    For y As Integer = 0 To page.Height - 1
                        If page.GetPixel(x, y).GetBrightness() < 0.3 Then table += 1
                    Next
                Next
                ' The trace, and right of it the layer table and the frequency.
                Assert.InRange(red, 100, Integer.MaxValue)
                Assert.InRange(table, 100, Integer.MaxValue)
            End Using
        End Using
    End Sub

    <Fact>
    Sub DielectricsNamesThePdfBesideTheProgram()
        Using form = Open()
            Assert.EndsWith("\dielectrics.pdf", CStr(Field(form, "Pdf_name")))
            ' A PDF file starts with "%PDF".
            Assert.StartsWith("%PDF", File.ReadAllText(Path.Combine(Beside, "dielectrics.pdf")))
        End Using
    End Sub

    <Fact>
    Sub HelpHandsTheChmToTheHelpViewer()
        Using form = Open()
            ' Mono starts the viewer named by MONO_HELP_VIEWER, and says so where there is none.
            Assert.Contains("gprsim.chm", Answer(AddressOf form.HelpToolStripMenuItem1.PerformClick))
            ' A CHM file starts with "ITSF".
            Assert.StartsWith("ITSF", File.ReadAllText(Path.Combine(Beside, "gprsim.chm")))
        End Using
    End Sub

    <Fact>
    Sub VendorLinkFailsQuietlyWithoutShell32()
        Using form = Open()
            ' Clicking the link opens no dialog and leaves the window open.
            Assert.Equal("", Answer(Sub() Raise(form.LinkLabel1, "OnClick", EventArgs.Empty)))
            Assert.False(form.IsDisposed)
        End Using
    End Sub
End Class
