''' <summary>
''' Holds module-wide state shared with Complex: ComplexString writes RealPartOnly and ImagPartOnly,
''' then ComplexSquare reads them to set SqReal and SqImg, and MakeComplex takes its imaginary part
''' from Imag_Calc.
''' </summary>
Module Module1
    Public c(1) As Complex
    Public Eo As Double
    Public Mo As Double
    Public pi As Double
    Public Mr As Long
    Public Cc As Long
    Public Fa As Long
    Public AL As Short ' to test for yes(1) and No (0)
    Public r1 As Single
    Public r2 As Single
    Public r3 As Single
    Public r4 As Single
    Public rcn As Complex
    Public RealPartOnly As Double
    Public ImagPartOnly As Double
    Public Real_Calc As Double
    Public Imag_Calc As Double
    Public SqReal As Double
    Public SqImg As Double
End Module
