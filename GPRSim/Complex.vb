'
' This class contains members that manipulate complex numbers.
'
Class Complex
    Private cplxRealPart As Double
    Private cplxImaginaryPart As Double

    'Multiplies two complex numbers c1 and c2.
    Sub ComplexMultiply(ByRef c1 As Complex, ByRef c2 As Complex)
        Me.RealPart = c1.RealPart * c2.RealPart - c1.ImaginaryPart * c2.ImaginaryPart
        Me.ImaginaryPart = c2.RealPart * c1.ImaginaryPart + c1.RealPart * c2.ImaginaryPart
    End Sub

    Sub ComplexAdd(ByRef c1 As Complex, ByRef c2 As Complex)
        Me.RealPart = c1.RealPart + c2.RealPart
        Me.ImaginaryPart = c1.ImaginaryPart + c2.ImaginaryPart
    End Sub

    ''' <summary>
    ''' The imaginary part comes from the module-level Imag_Calc, so set it before calling. True
    ''' stored in a Short returns -1.
    ''' </summary>
    Public Function MakeComplex(ByRef Real_Calc As Double) As Short
        Me.RealPart = Real_Calc
        Me.ImaginaryPart = Imag_Calc
        MakeComplex = True
    End Function

    'Divides two complex numbers c1 and c2.
    Sub ComplexDivide(ByRef c1 As Complex, ByRef c2 As Complex)

        'One can only divide by something different than zero.
        Dim DenomFactor As Object
        ' Uses (a+bi)/(c+di) = ((ac+bd) + (bc-ad)i)/(c²+d²). For (1+2i)/(3+4i) the denominator is
        ' 25, giving 0.44+0.08i.
        DenomFactor = c2.RealPart ^ 2 + c2.ImaginaryPart ^ 2

        'DenomFactor can be zero if values were not filled in very well.
        'If this happens then pop up a message and clear the result.
        If DenomFactor = 0 Then
            ' A zero divisor shows a message box and returns normally instead of raising an error.
            Beep()
            MsgBox("Division by zero.")
            Me.RealPart = 0
            Me.ImaginaryPart = 0
        Else
            Me.RealPart = (c1.RealPart * c2.RealPart + c1.ImaginaryPart * c2.ImaginaryPart) / DenomFactor
            Me.ImaginaryPart = (c2.RealPart * c1.ImaginaryPart - c1.RealPart * c2.ImaginaryPart) / DenomFactor
        End If
    End Sub


    Public Property ImaginaryPart() As Object
        Get
            ImaginaryPart = cplxImaginaryPart
        End Get

        Set(ByVal Value As Object)
            cplxImaginaryPart = CDbl(Value)
        End Set
    End Property

    Public Property RealPart() As Object
        Get
            RealPart = cplxRealPart
        End Get

        Set(ByVal Value As Object)
            cplxRealPart = CDbl(Value)
        End Set
    End Property

    Private Sub Class_Initialize()
        cplxRealPart = 0
        cplxImaginaryPart = 0
    End Sub

    Sub New()
        MyBase.New()
        Class_Initialize()
    End Sub

    ''' <summary>
    ''' Besides returning the text, this sets RealPartOnly and ImagPartOnly and calls ComplexSquare.
    ''' SqReal and SqImg are only current after this runs.
    ''' </summary>
    Function ComplexString() As String

        Dim ComplexStringToSend As String
        ComplexStringToSend = ""

        Dim cplxVarType As Short

        cplxVarType = VarType(RealPart)

        ' If variable isn't a number then don't include it...
        Select Case cplxVarType
            Case vbEmpty, vbNull, vbString
                If RealPart = "" Then
                    ComplexStringToSend = ""
                    RealPartOnly = 0
                End If
            Case Else
                If RealPart = 0 Then
                    ComplexStringToSend = ""
                    RealPartOnly = 0
                Else
                    ComplexStringToSend = Trim(Str(RealPart))
                    RealPartOnly = Val(Trim(Str(RealPart)))
                End If
        End Select

        cplxVarType = VarType(ImaginaryPart)

        ' If variable isn't a number then don't include it...
        Select Case cplxVarType
            Case vbEmpty, vbNull, vbString
                If ImaginaryPart = "" Then
                    ImagPartOnly = 0
                End If
            Case Else
                If ImaginaryPart = 0 Then
                    ImagPartOnly = 0
                Else
                    ' The plus sign is added only after a real part was written. A negative
                    ' imaginary part brings its own minus sign from Str, as in 1-2i.
                    If ImaginaryPart > 0 And ComplexStringToSend <> "" Then
                        ComplexStringToSend = ComplexStringToSend & "+"
                    End If
                    ImagPartOnly = Val(Trim(Str(ImaginaryPart)))
                    ComplexStringToSend = ComplexStringToSend & Trim(Str(ImaginaryPart)) & "i"
                End If
        End Select

        ComplexString = ComplexStringToSend
        Call ComplexSquare()
    End Function

    Function ComplexSquare() As Double

        Dim Re As Double
        Dim Im As Double

        ' For 3+4i the modulus is 5, giving SqReal = 2 and SqImg = 1.
        Re = RealPartOnly
        Im = ImagPartOnly

        '  The formula for computing the square root of a complex number
        ' x+yi came from the following source:
        ' " "     [3]
        SqReal = (((Re ^ 2 + Im ^ 2) ^ (1 / 2) + Re) / 2) ^ (1 / 2)
        SqImg = (((Re ^ 2 + Im ^ 2) ^ (1 / 2) - Re) / 2) ^ (1 / 2)
        If Im < 0 Then SqImg = -SqImg

    End Function

End Class
