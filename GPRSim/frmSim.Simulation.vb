' Models an electromagnetic pulse reflecting from a stack of one to ten layers and normalises the
' resulting time trace for display. Loading fills default layer values and runs StartProgram once,
' and Button1 runs it again. StartProgram checks the inputs and turns them into per-layer
' attenuation, impedance and velocity. It then calls CalculateKoff for the interface coefficients
' and CalculateVelKoff, which puts one weighted spike per interface at its two-way travel-time
' sample, convolves the spikes with a Gaussian-derived wavelet through FFT spectra and leaves
' output scaled to a peak of 1. The steps share class-level arrays indexed by layer, with index 0
' as the top medium, so they must run in that order.
Option Strict Off
Option Explicit On
Partial Public Class frmSim
	Inherits System.Windows.Forms.Form
    
	''' <summary>
	''' Sets the defaults and runs the first simulation. DoStart stays True and ItWasLoad stays
	''' False for all of this setup, including the first StartProgram call.
	''' </summary>
	Private Sub frmSim_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        DoStart = True
        ItWasLoad = False
        Dim Permittivity As Double
        Dim i As Integer
        Dim StrVal As String
        'Default value
        StrVal = "0.01"
        ' Val gives a Double, which is turned back into text under the current culture, so a
        ' comma-decimal locale shows 0,01. The later reads of these boxes replace commas with
        ' periods before calling Val.
        txtDelta_1.Text = Val(StrVal)
        txtDelta_2.Text = Val(StrVal)
        StrVal = "0.001"
        txtDelta_3.Text = Val(StrVal)
        txtDelta_4.Text = Val(StrVal)
        txtDelta_5.Text = Val(StrVal)
        txtDelta_6.Text = Val(StrVal)
        txtDelta_7.Text = Val(StrVal)
        txtDelta_8.Text = Val(StrVal)
        txtDelta_9.Text = Val(StrVal)
        txtDelta_10.Text = Val(StrVal)
        StrVal = "0.5"
        txtDepth_1.Text = Val(StrVal)
        txtDepth_2.Text = Val(StrVal)
        txtDepth_3.Text = Val(StrVal)
        txtDepth_4.Text = Val(StrVal)
        txtDepth_5.Text = Val(StrVal)
        txtDepth_6.Text = Val(StrVal)
        txtDepth_7.Text = Val(StrVal)
        txtDepth_8.Text = Val(StrVal)
        txtDepth_9.Text = Val(StrVal)
        txtDepth_10.Text = Val(StrVal)

        ' These are relative permittivities for layers 1 to 10. txtEps_0 keeps its designer text,
        ' and StartProgram reads it for layer 0's impedance and velocity.
        txtEps_1.Text = "2"
        txtEps_2.Text = "3"
        txtEps_3.Text = "4"
        txtEps_4.Text = "5"
        txtEps_5.Text = "3"
        txtEps_6.Text = "7"
        txtEps_7.Text = "2"
        txtEps_8.Text = "4"
        txtEps_9.Text = "2"
        txtEps_10.Text = "3"
        SiemMode = True
        ModeChang = False
        OpenNewFile = False
        Me.Height = 750
        Me.Width = 800

        Me.AcceptButton = Button1
        Me.CancelButton = Button2

        DrawMe = False
        TanArrayExist = False
        One.Checked = True
        ObjectArray_in = False
        XScaleKoff = 1
        rbSM.Checked = True
        ' Handle unit and convertion factor
        lblAlfa.Text = "Siem/m."
        ' The combo text becomes "4", so AL starts at 4 and LayerSurf is sized for indices 0 to 4.
        cmbAL.Text = 4
        'Amount of laayers
        StrText = cmbAL.Text
        StrVal = StrText.Replace(",", ".")
        AL = Val(StrVal)

        cmbN_am.Text = 1024
        ' Offset is the sample where the surface reflection and the wavelet centre sit, and every
        ' later arrival is shifted by it.
        Offset = 32
        TimeScale = 10000000000.0#
        FFT_step = picFFT.Width / (N_am / 2)
        E_t = 2.718281828

        ReDim LayerSurf(AL)
        ' These are SI constants: vacuum permittivity in F/m, vacuum permeability in H/m, relative
        ' permeability 1 and light speed rounded to 3e8 m/s. VelArray uses 299792458 instead.
        Eo = 0.00000000000885419
        pi = System.Math.PI
        Mo = 0.0000012566
        Mr = 1
        Cc = 300000000

        ' Init variable of complex number
        SetControlArray()
        ' c(0), c(1) and rcn hold the operands and the result of every complex division and
        ' multiplication in StartProgram and CalculateVelKoff.
        c(0) = New Complex
        c(1) = New Complex
        rcn = New Complex

        ' Boxes 5 to 10 start disabled to match the default four layers. This loop needs the
        ' txtEps, txtR and txtDelta arrays that SetControlArray has just filled.
        For i = 5 To 10
            txtEps(i).Enabled = False
            txtR(i).Enabled = False
            txtDelta(i).Enabled = False
        Next
        REsizeMe()

        'Start the application
        Call StartProgram()

        DoStart = False
        ' The deepest layer has no lower boundary, so its thickness box shows text. StartProgram
        ' reads thicknesses only for indices 0 to AL-1, so this text is never parsed.
        txtR(AL).Text = "Infinite"
        txtR(AL).Enabled = False
        'load ended
        ItWasLoad = True

        'List box of calculate ,paramiters
        Dim Omega As Double
        ' ListBox1 lists σ in S/m for layers 0 to AL, and ListBox2 lists the loss tangent σ/(ωε).
        ' Layer 0's tangent is 0 because StartProgram forces its conductivity to 0.
        Omega = 2.0# * System.Math.PI * Fa
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        For i = 0 To AL
            Permittivity = Eo * Eps(i)
            ListBox1.Items.Add(Conductivity(i))
            ListBox2.Items.Add(Conductivity(i) / (Omega * Permittivity))
        Next
    End Sub

    ''' <summary>
    ''' Maps the designer text boxes onto arrays indexed by layer, with 0 as the top medium, so the
    ''' loops can address them by number. txtR holds the txtDepth boxes, which are read as
    ''' thicknesses.
    ''' </summary>
    Private Sub SetControlArray()
        txtEps(0) = txtEps_0
        txtEps(1) = txtEps_1
        txtEps(2) = txtEps_2
        txtEps(3) = txtEps_3
        txtEps(4) = txtEps_4
        txtEps(5) = txtEps_5
        txtEps(6) = txtEps_6
        txtEps(7) = txtEps_7
        txtEps(8) = txtEps_8
        txtEps(9) = txtEps_9
        txtEps(10) = txtEps_10
        txtDelta(0) = txtDelta_0
        txtDelta(1) = txtDelta_1
        txtDelta(2) = txtDelta_2
        txtDelta(3) = txtDelta_3
        txtDelta(4) = txtDelta_4
        txtDelta(5) = txtDelta_5
        txtDelta(6) = txtDelta_6
        txtDelta(7) = txtDelta_7
        txtDelta(8) = txtDelta_8
        txtDelta(9) = txtDelta_9
        txtDelta(10) = txtDelta_10
        txtR(0) = txtDepth_0
        txtR(1) = txtDepth_1
        txtR(2) = txtDepth_2
        txtR(3) = txtDepth_3
        txtR(4) = txtDepth_4
        txtR(5) = txtDepth_5
        txtR(6) = txtDepth_6
        txtR(7) = txtDepth_7
        txtR(8) = txtDepth_8
        txtR(9) = txtDepth_9
        txtR(10) = txtDepth_10
        ObjectArray_in = True
    End Sub
	
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        ' The frequency is clamped to 200–2000 MHz before the run; StartProgram reports a
        ' non-numeric one.
        If IsNumeric(txtFreq.Text) AndAlso CDbl(txtFreq.Text) < 200 Then txtFreq.Text = 200
        If IsNumeric(txtFreq.Text) AndAlso CDbl(txtFreq.Text) > 2000 Then txtFreq.Text = 2000
        Dim Permittivity As Double
        Dim i As Integer
        'Amount of laayers
        AL = Val(cmbAL.Text)
        ' StartProgram recomputes Fa, Eps and Conductivity, so the list boxes below show the
        ' values of this run.
        Call StartProgram()
        Dim Omega As Double
        Omega = 2.0# * System.Math.PI * Fa
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        For i = 0 To AL
            Permittivity = Eo * Eps(i)
            ListBox1.Items.Add(Conductivity(i))
            ListBox2.Items.Add(Conductivity(i) / (Omega * Permittivity))
        Next
    End Sub

    ''' <summary>
    ''' Checks the inputs and derives per-layer constants from them. A rejected input shows a
    ''' message and returns before tanArray, TanArrayExist or any coefficient array changes.
    ''' </summary>
    Private Sub StartProgram()
        picTime_B.Refresh()
        picFFT.Refresh()
        Dim Sigma As Single
        Dim EpsVal As Double
        Dim Permittivity As Single
        Dim i As Short
        Dim Index As Short
        Dim Frequency As Long
        Dim Dfrek As Single
        Dim ev As Single
        Dim Zov As Single
        Dim Zvov As Single
        Dim tmpZ1(1) As Double
        Dim tmpdob(1) As Double
        Dim Kust As Single
        Dim StrVal As String
        Dim Omega As Single

        Pdf_name = Application.StartupPath & "\dielectrics.pdf"
        If Not IsNumeric(cmbAL.Text) OrElse CDbl(cmbAL.Text) > 10 OrElse CDbl(cmbAL.Text) < 1 Then
            MsgBox("Wrong Amount of layer Input", MsgBoxStyle.Critical, "GPRSim.net")
            Exit Sub
        End If
        If Not IsNumeric(txtFreq.Text) Then
            MsgBox("Wrong Frequency Input", MsgBoxStyle.Critical, "GPRSim.net")
            Exit Sub
        End If

        ' A negative frequency is made positive. Writing the text raises txtFreq's TextChanged
        ' handler before the run goes on.
        If CDbl(txtFreq.Text) < 0 Then txtFreq.Text = CDbl(txtFreq.Text) * -1
        For i = 1 To AL
            ' Zero is rejected because ε divides into the loss tangent and √εr divides into the
            ' velocity.
            If Not IsNumeric(txtEps(i).Text) OrElse CDbl(txtEps(i).Text) = 0 Then
                MsgBox("Wrong Eps Input for layer N: " & i, MsgBoxStyle.Critical, "GPRSim.net")
                Exit Sub
            End If
        Next
        ReDim tanArray(AL)
        ' CalculateVelKoff later replaces this FFT size with a power of two derived from the
        ' deepest arrival.
        N_am = cmbN_am.Text

        N_am_1 = N_am - 1
        StrText = txtFreq.Text
        StrVal = StrText.Replace(",", ".")
        ' Frequency is a Long, so the MHz value is rounded to a whole number before Fa turns it
        ' into Hz; for example, 450 gives Fa = 4.5e8.
        Frequency = Val(StrVal)
        Fa = Frequency * 1000000.0#

        'Get Eps inputs

        For i = 1 To AL
            StrText = txtEps(i).Text
            StrText = StrText.Replace(",", ".")
            Eps(i) = Val(StrText)
        Next
        ' This call must follow the Eps loop and the Fa assignment, because it converts between σ
        ' and loss tangent using ω and each layer's ε.
        Call UppdateConductivity()

        TanArrayExist = True

        ReDim LayerSurf(AL)

        ' In the attenuation loop, layer 0 is lossless with relative permittivity 1. EtaArray and
        ' VelArray below read txtEps(0) instead.
        Eps(0) = 1
        Conductivity(0) = 0
        ' Thickness text
        For i = 0 To AL - 1
            'it depends on komma or punct
            StrText = txtR(i).Text
            StrVal = StrText.Replace(",", ".")
            ThicknArray(i) = Val(StrVal)
        Next
        'Define constanta where Omega
        Omega = 2 * pi * Fa
        For i = 0 To AL
            Sigma = Conductivity(i)
            Permittivity = Eo * Eps(i)
            ' Dfrek is (σ/(ωε))², with Conductivity σ in S/m. Ao is then the
            ' attenuation constant ω·√(μ0·ε)·√((√(1+Dfrek)−1)/2) in Np/m. A lossless layer (σ=0)
            ' gives Ao=0.
            Dfrek = (Sigma / (Omega * Permittivity)) ^ 2
            ev = ((1 + Dfrek) ^ 0.5) - 1
            Zov = (ev / 2) ^ 0.5
            Zvov = ((Eps(i) * Mo * Eo) ^ 0.5) * Omega
            Ao(i) = Zvov * Zov
            ' Bo is the phase constant in rad/m, with +1 inside the root. For εr 4, σ 0 and 500
            ' MHz it is ω·√(μ0ε) ≈ 3.14e9 × 6.67e-9 ≈ 21 rad/m, which is 2π over a 0.3 m
            ' wavelength.
            Dfrek = (Sigma / (Omega * Permittivity)) ^ 2
            ev = ((1 + Dfrek) ^ 0.5) + 1
            Zov = (ev / 2) ^ 0.5
            Zvov = ((Eps(i) * Mo * Eo) ^ 0.5) * Omega
            Bo(i) = Zvov * Zov
        Next
        'Define Attent on metr
        AttentArray(0) = 0

        For i = 1 To AL
            ' 8.686 converts nepers to decibels, so AttentArray holds loss in dB/m, and layer 0 is
            ' held at 0.
            AttentArray(i) = Ao(i) * 8.686
        Next

        For i = 0 To AL
            tmpZ1(0) = 0
            ' The conductivity makes a round trip through text. Replacing the comma lets Val read
            ' it under a comma-decimal culture.
            StrText = Conductivity(i)
            StrVal = StrText.Replace(",", ".")
            tmpZ1(1) = Val(StrVal)

            StrText = txtEps(i).Text
            StrVal = StrText.Replace(",", ".")
            EpsVal = Val(StrVal)
            ' The numerator pair is (0, ωμ) and the denominator pair is (σ, ωε). EtaArray keeps
            ' the magnitude of SqReal/SqImg read after the division.
            tmpdob(0) = Omega * (Mr * Mo)
            tmpdob(1) = Omega * (Eo * EpsVal)

            For Index = 0 To 1
                'Assigning data values to function parameters
                Real_Calc = tmpZ1(Index)
                Imag_Calc = tmpdob(Index)

                ' A failed MakeComplex ends StartProgram, so CalculateKoff and CalculateVelKoff
                ' are skipped and output keeps its previous values.
                If Not c(Index).MakeComplex(Real_Calc) Then
                    Exit Sub
                End If
            Next Index
            rcn.ComplexDivide(c(0), c(1))
            Call rcn.ComplexString()
            EtaArray(i) = (SqReal ^ 2 + SqImg ^ 2) ^ 0.5
        Next
        For i = 0 To AL
            ' This is the phase velocity c/√εr in m/s, which CalculateVelKoff turns into two-way
            ' times; εr 4 gives about 1.5e8 m/s.
            StrText = txtEps(i).Text
            StrVal = StrText.Replace(",", ".")
            Kust = Val(StrVal)
            'Here calculates the velosity
            VelArray(i) = 299792458.0# / (Kust ^ 0.5)
        Next

        ' CalculateKoff needs EtaArray, and CalculateVelKoff needs the coefficients it produces,
        ' so this order is fixed.
        Call CalculateKoff()
        Call CalculateVelKoff()
        Xsc.Text = "Time view 1:" & XScaleKoff & ""
    End Sub

    Private Sub Fyllarrays()
    End Sub

    ''' <summary>
    ''' Builds interface coefficients from EtaArray: pf and tf for a wave going down from layer i-1
    ''' into layer i, pr and tr for one going back up. Entry 0 stays 0 because no interface lies
    ''' above layer 0. For 377 over 188.5, pf(1) = -188.5/565.5 ≈ -0.333, tf(1) ≈ 0.667 and tr(1) ≈
    ''' 1.333. Equal impedances give pf 0 and tf 1.
    ''' </summary>
    Private Sub CalculateKoff()
        Dim i As Integer

        pf(0) = 0 'First flat reflect-enhet

        'Koff
        For i = 1 To AL
            pf(i) = (EtaArray(i) - EtaArray(i - 1)) / (EtaArray(i) + EtaArray(i - 1))
        Next i

        tf(0) = 0
        For i = 1 To AL
            tf(i) = 2 * EtaArray(i) / (EtaArray(i) + EtaArray(i - 1))
        Next i

        pr(0) = 0
        For i = 1 To AL
            pr(i) = (EtaArray(i - 1) - EtaArray(i)) / (EtaArray(i) + EtaArray(i - 1))
        Next i

        tr(0) = 0
        For i = 1 To AL
            tr(i) = 2 * EtaArray(i - 1) / (EtaArray(i) + EtaArray(i - 1))
        Next i
    End Sub

    ''' <summary>
    ''' Turns the layer data into the normalised trace in output. Travel times place one spike per
    ''' interface in composite, a wavelet is built in g, and AxFFTX1 transforms both; the spectra
    ''' are multiplied and transformed back. It also sets N_am, Samp2Time, TimeXScale and FFT_Array,
    ''' sets DrawMe and refreshes both pictures.
    ''' </summary>
    Private Sub CalculateVelKoff()
        '12 Reduce Velocity in metr/nanosec
        'Reduce Time for two way run(Tp))
        Dim Attenuation As Double
        Dim TimeScale_1 As Decimal
        Dim forcefft() As Double
        Dim j() As Double
        Dim R() As Double
        Dim Time1 As Double
        Dim Y() As Single
        Dim X() As Single
        Dim B() As Double
        Dim Amp As Double
        Dim A() As Double
        Dim i As Integer
        Dim Index As Integer
        Dim Erg As Integer
        Dim PowK As Long
        Dim PulsWid As Double
        Dim Dsima As Integer
        Dim Vard As Single
        Dim Muli() As Double
        Dim TotalSample As Integer
        Dim k As Long
        Dim LayerCount As Integer = AL
        Dim Depth(LayerCount) As Single
        Dim tmpZ1() As Double
        Dim tmpdob() As Double
        Dim CeilTime As Decimal
        Dim Help1 As Double
        Dim Dfrek As Single
        Dim help1_1 As Double
        Dim StrVal As String
        Dim TimeSum As Double
        Dim Ns As Long
        Dim Transmission As Double
        Dim ReturnTransmission As Double
        Dim VelReduceArray(LayerCount) As Single
        Dim Surattv As Double

        For i = 0 To LayerCount
            VelReduceArray(i) = VelArray(i)
        Next
        ' Two-way travel time in seconds through each layer; 0.5 m at 1.5e8 m/s gives 6.67e-9 s.
        Tp(0) = (ThicknArray(0) * 2 / VelReduceArray(0))
        For i = 1 To LayerCount
            Tp(i) = (ThicknArray(i) * 2 / VelReduceArray(i))
        Next
        LastT = LayerCount
        ' Depth(i) runs from the top of layer 0 to the bottom of layer i, so it includes the air
        ' gap.
        Depth(0) = ThicknArray(0)

        For i = 1 To LayerCount
            Depth(i) = (Depth(i - 1) + ThicknArray(i))
        Next i
        For i = 0 To (LayerCount - 1)
            ' Surattv is the negated one-way dB loss across layer i+1 divided by 20, so ar(i) is
            ' that layer's amplitude factor; 0.5 m at 2 dB/m gives -0.05 and ar ≈ 0.891.
            Surattv = (ThicknArray(i + 1) * AttentArray(i + 1)) / 20 * -1
            ar(i) = (10 ^ Surattv)
            ' This spreading term falls with the fourth power of twice the depth; a depth of 1 m
            ' gives 2^-4 = 0.0625.
            sloss(i) = ((2 * Depth(i)) ^ -4)
        Next i
        For i = 0 To LayerCount
            tross(i) = (ar(i) * sloss(i))
        Next i
        'Used to invert FD to FT Compute sampling time interval (0ms Sec)

        TimeSum = 0
        ReDim ft(LastT)
        ' The running time starts from Tp(1), so the air gap Tp(0) never adds to arrival times.
        ' TimeScale 1e10 makes one sample 0.1 ns, so 6.67 ns ceils to sample 67. TotalSample keeps
        ' only the last, deepest arrival plus Offset.
        For i = 0 To (LastT - 1)
            TimeSum = TimeSum + Tp(i + 1)
            TimeScale_1 = TimeScale * TimeSum
            CeilTime = Decimal.Ceiling(TimeScale_1)
            ft(i) = System.Convert.ToInt32(CeilTime)
            TotalSample = (ft(i) + Offset)
        Next i

        'Optimum number of Ffts points.
        N_am = (TotalSample * 1.5)
        'Cecks for exact powers of 2. If not the next highest power is sort
        For i = 1 To 20
            ' Rounds N_am up to the next power of two, up to 2^20, and keeps an exact power
            ' unchanged. For TotalSample 99 the 1.5 margin gives about 148, so N_am becomes 256.
            PowK = (2 ^ i)
            If N_am < PowK Then N_am = PowK : Exit For
            If N_am = PowK Then Exit For
        Next i
        'This variable is calculated for the onoff signal
        TimeXScale = 0
        ' TimeXScale sums every Tp, including the air gap Tp(0), unlike the arrival times above.
        For i = 0 To LastT
            TimeXScale = (TimeXScale + Tp(i))
        Next i

        ' Seconds per sample, measured on the first layer: 6.67e-9 s over ft(0) = 67 gives about
        ' 9.96e-11 s. Samp2Time multiplies that by N_am to give the span of the whole window.
        Time1 = Tp(1) / ft(0)
        Samp2Time = (Time1 * N_am)

        ' Offset+ft must stay below N_am. This holds because ft grows with depth and N_am is at
        ' least 1.5×(last ft+Offset).
        ReDim composite(N_am)

        ' ReDim has zeroed composite, so it holds zeros except at the interface samples set here.
        Transmission = 1
        Attenuation = 1
        ReturnTransmission = 1
        Surfase = pf(1)
        composite(Offset) = Surfase
        LayerSurf(0) = Surfase
        ' For each deeper interface, the reflection pf(i+1) is scaled by the running products of
        ' the losses ar(0..i-1) and the down- and up-going transmissions through interfaces 1 to
        ' i. With AL 4 the spikes land at Offset, Offset+ft(0), Offset+ft(1) and Offset+ft(2).
        For i = 1 To (AL - 1)
            Attenuation = (Attenuation * ar(i - 1))
            Transmission = (Transmission * tf(i))
            ReturnTransmission = (ReturnTransmission * tr(i))
            LayerSurf(i) = (pf(i + 1) * Transmission * Attenuation * ReturnTransmission)
            Erg = Offset + ft(i - 1)
            composite(Erg) = LayerSurf(i)
        Next i

        ReDim f(N_am) 'from characteristics
        ReDim g(N_am) 'from characteristics

        StrText = txtFreq.Text
        StrVal = StrText.Replace(",", ".")
        Dfrek = Val(StrVal)
        'How many MHz on frequency generator
        Vard = (Dfrek / 2) ' Half value frequency
        ' Vard is half the entered MHz value, and PulsWid is the reciprocal of Vard after scaling
        ' by 0.001; 500 MHz gives Vard 250 and PulsWid 4.
        PulsWid = 1 / (Vard * 0.001) 'Source pulse width in nanosec.
        'Sourse amplitude
        Amp = 1 / ((2.50662827463100000#) * System.Math.Pow(PulsWid, 3))

        'Gaussian derivative impulse
        For Ns = 0 To (N_am - 1)
            ' g is -20·Amp·(1 - t²/w²)·e^(-t²/(2w²)), with t = Ns - Offset in samples and w =
            ' PulsWid, so its extreme of -20·Amp sits on the surface spike. Amp is 1/(√(2π)·w³),
            ' about 0.00623 for w = 4, and E_t stands in for e.
            help1_1 = (((Ns - Offset) ^ 2) / (2 * PulsWid ^ 2)) * -1
            Help1 = ((1 - ((Ns - Offset) ^ 2) / (PulsWid ^ 2)) * (E_t ^ help1_1))
            g(Ns) = (20 * Amp * Help1) * -1
        Next Ns

        ReDim R(N_am)
        ReDim j(N_am)
        ReDim X(N_am)
        ReDim Y(N_am)
        ReDim A(N_am)
        ReDim B(N_am)
        ReDim MultR(N_am)
        ReDim Muli(N_am)

        k = N_am
        ' Both spectra are divided by Dsima, which is √N_am stored as an Integer: 16 for 256, and
        ' 23 for 512 after rounding.
        Dsima = (N_am ^ 0.5)

        For i = 0 To k - 1
            R(i) = composite(i)
            j(i) = 0
        Next i

        ' The code reads the transform back in place from R and j, starting at element 0, for k
        ' points. The value returned into i is overwritten when the next loop reuses i.
        i = AxFFTX1.CFFT(R(0), j(0), k)

        For i = 0 To k - 1
            X(i) = (R(i) / Dsima)
            Y(i) = (j(i) / Dsima)
        Next i

        For i = 0 To k - 1
            R(i) = g(i)
            j(i) = 0
        Next i
        i = AxFFTX1.CFFT(R(0), j(0), k)
        For i = 0 To k - 1
            A(i) = (R(i) / Dsima)
            B(i) = (j(i) / Dsima)
        Next i

        ReDim tmpdob(1)
        ReDim tmpZ1(1)
        For i = 0 To k - 1
            tmpdob(0) = A(i)
            tmpdob(1) = X(i)

            tmpZ1(0) = B(i)
            tmpZ1(1) = Y(i)

            ' Operand 0 gets the wavelet spectrum A+jB and operand 1 gets the spike spectrum X+jY.
            For Index = 0 To 1
                'Assigning data values to function parameters
                Real_Calc = tmpdob(Index)
                Imag_Calc = tmpZ1(Index)

                If Not c(Index).MakeComplex(Real_Calc) Then
                    Exit Sub
                End If
            Next Index
            ' Multiplying the spectra bin by bin is circular convolution in time, so after the
            ' inverse transform each spike carries a copy of the wavelet.
            rcn.ComplexMultiply(c(0), c(1))
            Call rcn.ComplexString()

            MultR(i) = RealPartOnly
            Muli(i) = ImagPartOnly
        Next i
        ReDim FFT_Array(k)
        For i = 0 To k - 1
            ' FFT_Array keeps the magnitude of the product spectrum for each of the k bins.
            FFT_Array(i) = (((MultR(i) ^ 2) + (Muli(i) ^ 2)) ^ 0.5)
        Next i

        For i = 0 To k - 1
            R(i) = MultR(i)
            j(i) = Muli(i)
        Next i

        ' max starts just below zero, so any sample above -1e-9 replaces it in the search.
        max = -0.000000001
        ' Let's compute inverse transform
        i = AxFFTX1.ICFFT(R(0), j(0), k)

        'Assign inverse transform to forcefft(0 To k - 1)
        ReDim forcefft(N_am)
        For i = 0 To k - 1
            forcefft(i) = R(i) + 0.000001
        Next i

        For i = 0 To k - 1
            If forcefft(i) > max Then max = forcefft(i)
        Next i
        ReDim output(k)

        For i = 0 To k - 1
            ' Each sample is divided by the largest one, so the highest positive peak becomes 1.
            output(i) = (forcefft(i) / max)
        Next i
        ' DrawMe is set only after output is complete, just before both pictures repaint.
        DrawMe = True

        picTime_B.Refresh()
        picFFT.Refresh()

    End Sub

    ''' <summary>
    ''' Keeps Conductivity (σ in S/m) and tanArray (loss tangent) in step for layers 1 to AL, using
    ''' σ = ω·ε0·εr·tan. At 500 MHz and εr 4, σ = 0.01 S/m matches a tangent of about 0.0899. Fa and
    ''' Eps must be set first.
    ''' </summary>
    Private Sub UppdateConductivity()
        Dim Permittivity As Double
        Dim ErrorInput As Boolean
        Dim i As Integer
        Dim strat As String
        Dim Omega As Double

        Omega = 2.0# * System.Math.PI * Fa
        'Get layer number
        strat = cmbAL.Text
        AL = Val(strat)
        ErrorInput = False
        OpenNewFile = False
        ' When ModeChang is set, the boxes are not read. They are rewritten in the newly checked
        ' unit from the values saved while the other unit was active, and then the flag is
        ' cleared.
        If ModeChang = True Then
            If rbSM.Checked = True Then

                For i = 1 To AL
                    Permittivity = Eo * Eps(i)
                    tanArray(i) = TanSiemArray(i)
                    Conductivity(i) = Omega * tanArray(i) * Permittivity
                    ' The format ##0.####### shows up to seven decimals and drops trailing zeros.
                    txtDelta(i).Text = Format(Conductivity(i), "##0.#######")
                    SiemTamArray(i) = Conductivity(i)
                Next i
            End If
            If rbTan.Checked = True Then
                For i = 1 To AL
                    Permittivity = Eo * Eps(i)
                    tanArray(i) = SiemTamArray(i) / (Omega * Permittivity)
                    Conductivity(i) = SiemTamArray(i)
                    TanSiemArray(i) = Conductivity(i) / (Omega * Permittivity)
                    txtDelta(i).Text = Format(TanSiemArray(i), "##0.#######")
                Next i
            End If
            ModeChang = False
            Exit Sub
        End If
        ' After this block Conductivity always holds σ in S/m and tanArray always holds the loss
        ' tangent, whichever unit the boxes show.
        If ModeChang = False Then
            If rbSM.Checked = True Then
                For i = 1 To AL
                    'it depends on komma or punct
                    StrText = txtDelta(i).Text
                    strat = StrText.Replace(",", ".")
                    Conductivity(i) = Val(strat)
                    ' SiemTamArray keeps the last values entered in S/m, and TanSiemArray keeps
                    ' the last tangents entered. The ModeChang branch converts from these.
                    SiemTamArray(i) = Conductivity(i)
                Next i
                For i = 1 To AL
                    Permittivity = Eo * Eps(i)
                    tanArray(i) = (Conductivity(i)) / (Omega * Permittivity)
                Next i
            End If
            If rbTan.Checked = True Then
                For i = 1 To AL
                    Permittivity = Eo * Eps(i)
                    'it depends on komma or punct
                    StrText = txtDelta(i).Text
                    strat = StrText.Replace(",", ".")
                    tanArray(i) = (Val(strat))
                    Conductivity(i) = tanArray(i) * Omega * Permittivity
                    TanSiemArray(i) = tanArray(i)
                Next i
            End If
        End If
    End Sub


	''' <summary>
	''' Holds each loss tangent fixed and rescales σ to the new frequency, so the S/m boxes change
	''' while the tangent boxes stay as typed; going from 500 to 1000 MHz doubles 0.01 S/m to 0.02.
	''' Before the first run, TanArrayExist is False and nothing is recalculated.
	''' </summary>
	Private Sub txtFreq_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFreq.TextChanged
        Dim Permittivity As Double
        Dim i As Integer
        Dim StrVal As String
        Dim Omega As Double
        Omega = 2.0# * System.Math.PI * Fa
        Fr_change = True
        ' Returning here leaves Fr_change True. Every other path, including a runtime error, ends
        ' at FrError, which clears it.
        If OpenNewFile Then Exit Sub
        On Error GoTo FrError
        If txtFreq.Text <> "" Then
            If IsNumeric(txtFreq.Text) Then
                If TanArrayExist Then
                    Fa = Val(txtFreq.Text) * 1000000.0#
                    Omega = 2.0# * System.Math.PI * Fa
                    'Get layer number
                    StrText = cmbAL.Text
                    StrVal = StrText.Replace(",", ".")
                    AL = Val(StrVal)
                    ReDim NoSimARray(AL)
                    For i = 1 To AL
                        Permittivity = Eo * Eps(i)
                        Conductivity(i) = (Omega * tanArray(i) * Permittivity)
                        ' NoSimARray recovers the tangent from the new σ, so it equals
                        ' tanArray(i).
                        NoSimARray(i) = Conductivity(i) / (Omega * Permittivity)
                    Next i
                    If rbSM.Checked = True Then
                        For i = 1 To AL
                            txtDelta(i).Text = Format(Conductivity(i), "##0.#######")
                        Next i
                    End If
                End If
            End If
        End If

FrError:
        Fr_change = False
    End Sub

	''' <summary>
	''' A press starts the cursor and stores its x position, and MouseMove keeps updating it while
	''' DoCursorT is True. Each Invalidate requests a repaint of picTime_B.
	''' </summary>
	Private Sub picTime_B_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picTime_B.MouseDown
		DoCursorT = True
		If DoCursorT Then
			MouseT = eventArgs.X
            picTime_B.Invalidate()
		End If
		
	End Sub

	Private Sub picTime_B_MouseMove(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picTime_B.MouseMove
		If DoCursorT Then
			MouseT = eventArgs.X
			picTime_B.Invalidate()
		End If
		
	End Sub

	''' <summary>
	''' Releasing the button ends tracking, repaints once more and clears the Time label.
	''' </summary>
	Private Sub picTime_B_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles picTime_B.MouseUp
		DoCursorT = False
        picTime_B.Invalidate()
		Time.Text = ""
	End Sub

End Class
