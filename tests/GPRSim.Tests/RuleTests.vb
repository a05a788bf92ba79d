''' <summary>
''' The complex arithmetic of Complex.vb as StartProgram and CalculateVelKoff use it: the real part
''' comes as the argument of MakeComplex, the imaginary part from Module1.Imag_Calc.
''' </summary>
Public Class ComplexTests
    Private Shared Function Make(ByVal re As Double, ByVal im As Double) As Complex
        Dim c As New Complex
        Imag_Calc = im
        c.MakeComplex(re)
        Return c
    End Function

    <Fact>
    Sub MultiplyAndDivide()
        Dim result As New Complex
        result.ComplexMultiply(Make(1, 2), Make(3, 4))
        Assert.Equal(-5.0, CDbl(result.RealPart), 4)
        Assert.Equal(10.0, CDbl(result.ImaginaryPart), 4)
        result.ComplexDivide(Make(1, 2), Make(3, 4))
        Assert.Equal(0.44, CDbl(result.RealPart), 4)
        Assert.Equal(0.08, CDbl(result.ImaginaryPart), 4)
    End Sub

    <Fact>
    Sub DivisionByZeroIsReportedAndGivesZero()
        Dim result = Make(7, 7)
        Assert.Equal("Division by zero." & vbLf, Answer(Sub() result.ComplexDivide(Make(1, 2), New Complex)))
        Assert.Equal(0.0, CDbl(result.RealPart), 4)
        Assert.Equal(0.0, CDbl(result.ImaginaryPart), 4)
    End Sub

    <Fact>
    Sub StringSetsThePartsAndTheSquareRoot()
        Assert.Equal("3+4i", Make(3, 4).ComplexString())
        Assert.Equal(3.0, RealPartOnly, 6)
        Assert.Equal(4.0, ImagPartOnly, 6)
        ' The square root of 3+4i is 2+i.
        Assert.Equal(2.0, SqReal, 4)
        Assert.Equal(1.0, SqImg, 4)
        Assert.Equal("3-4i", Make(3, -4).ComplexString())
        Assert.Equal(-4.0, ImagPartOnly, 6)
        ' The square root of 3-4i is 2-i.
        Assert.Equal(2.0, SqReal, 4)
        Assert.Equal(-1.0, SqImg, 4)
    End Sub
End Class

''' <summary>
''' The physics of StartProgram, CalculateKoff and CalculateVelKoff, read from frmSim after a run.
''' </summary>
Public Class ModelTests
    <Fact>
    Sub CoefficientsFollowTheLayerImpedances()
        Using form = Open()
            For Each box In {form.txtDelta_1, form.txtDelta_2, form.txtDelta_3, form.txtDelta_4}
                box.Text = "0"
            Next
            form.Button1.PerformClick()
            Dim eta As Single() = Field(form, "EtaArray")
            ' The impedance of free space, sqrt(mu0 / eps0).
            Assert.Equal(376.7, eta(0), 1)
            Dim n As Double() = {1, Math.Sqrt(2), Math.Sqrt(3), 2, Math.Sqrt(5)}
            For i As Integer = 1 To 4
                Dim down As Double = (n(i - 1) - n(i)) / (n(i - 1) + n(i))
                Assert.Equal(down, CType(Field(form, "pf"), Single())(i), 3)
                Assert.Equal(1 + down, CType(Field(form, "tf"), Single())(i), 3)
                Assert.Equal(-down, CType(Field(form, "pr"), Single())(i), 3)
                Assert.Equal(1 - down, CType(Field(form, "tr"), Single())(i), 3)
            Next
        End Using
    End Sub

    <Fact>
    Sub AttenuationOfALossyLayer()
        Using form = Open()
            ' Layer 1: 0.01 S/m, epsilon 2, 750 MHz.
            Dim omega As Double = 2 * Math.PI * 750000000.0
            Dim lossTangent As Double = 0.01 / (omega * 8.85419E-12 * 2)
            Dim alpha As Double = omega * Math.Sqrt(1.2566E-06 * 8.85419E-12 * 2 / 2) * Math.Sqrt(Math.Sqrt(1 + lossTangent ^ 2) - 1)
            Dim Ao As Double() = Field(form, "Ao")
            Assert.InRange(Ao(1) / alpha, 0.999, 1.001)
            Assert.Equal(0.0, Ao(0))
            Dim dB As Single() = Field(form, "AttentArray")
            Assert.Equal(8.686 * Ao(1), dB(1), 3)
            ' The echoes below layer 1 lose its attenuation over its 0.5 m.
            Assert.Equal(10 ^ (-0.5 * dB(1) / 20), CType(Field(form, "ar"), Double())(0), 5)
        End Using
    End Sub

    <Fact>
    Sub EchoesStandAtTheirTwoWayTimesOnAPowerOfTwoGrid()
        Using form = Open()
            ' Two-way times 2 d sqrt(eps_r) / c, summed down the layers, in 0.1 ns samples rounded up.
            Assert.Equal({48, 105, 172}, CType(Field(form, "ft"), Integer()).Take(3))
            Dim composite As Double() = Field(form, "composite")
            Assert.Equal({32, 80, 137, 204}, Enumerable.Range(0, composite.Length).Where(Function(k) composite(k) <> 0))
            ' The smallest power of two above 1.5 x (last arrival + 32).
            Assert.Equal(512, Field(form, "N_am"))
            form.txtDepth_3.Text = "2.5"
            form.Button1.PerformClick()
            Assert.Equal(439, CType(Field(form, "ft"), Integer())(2))
            Assert.Equal(1024, Field(form, "N_am"))
        End Using
    End Sub

    <Fact>
    Sub LossTangentInputIsTakenAsConductivity()
        Using form = Open()
            form.rbTan.PerformClick()
            form.txtDelta_1.Text = "0.05"
            form.Button1.PerformClick()
            ' sigma = tan delta x omega x eps0 x eps_r
            Dim sigma As Double = 0.05 * 2 * Math.PI * 750000000.0 * 8.85419E-12 * 2
            Assert.Equal(sigma, CType(Field(form, "Conductivity"), Single())(1), 6)
            form.rbSM.PerformClick()
            Assert.Equal(sigma, CDbl(form.txtDelta_1.Text), 6)
        End Using
    End Sub
End Class
