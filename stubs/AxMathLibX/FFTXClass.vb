' Stand-in for the FFTX object of the MathLibX COM library, which can't be had here. CFFT and
' ICFFT transform the caller's arrays in place through MathNet.Numerics. As over COM, the caller
' passes the first element of each array by reference and number_of_data elements follow it.
Imports System.Numerics
Imports System.Runtime.CompilerServices
Imports MathNet.Numerics.IntegralTransforms

Public Class FFTXClass
    Implements MathLibX._FFTX

    Public Function FFT(ByRef Data As Double, ByVal number_of_data As Integer) As Integer Implements MathLibX._FFTX.FFT
        Throw New NotImplementedException()
    End Function

    Public Function IFFT(ByRef Data As Double, ByVal number_of_data As Integer) As Integer Implements MathLibX._FFTX.IFFT
        Throw New NotImplementedException()
    End Function

    ''' <summary>
    ''' The forward transform, unscaled.
    ''' </summary>
    Public Function CFFT(ByRef Datareal As Double, ByRef Dataimaginary As Double, ByVal number_of_data As Integer) As Integer Implements MathLibX._FFTX.CFFT
        Return Transform(Datareal, Dataimaginary, number_of_data, True)
    End Function

    ''' <summary>
    ''' The inverse transform, scaled by 1 / number_of_data, so that it undoes CFFT.
    ''' </summary>
    Public Function ICFFT(ByRef Datareal As Double, ByRef Dataimaginary As Double, ByVal number_of_data As Integer) As Integer Implements MathLibX._FFTX.ICFFT
        Return Transform(Datareal, Dataimaginary, number_of_data, False)
    End Function

    Private Shared Function Transform(ByRef Datareal As Double, ByRef Dataimaginary As Double, ByVal number_of_data As Integer, ByVal forward As Boolean) As Integer
        Dim data(number_of_data - 1) As Complex
        For i As Integer = 0 To number_of_data - 1
            data(i) = New Complex(Unsafe.Add(Datareal, i), Unsafe.Add(Dataimaginary, i))
        Next
        If forward Then
            Fourier.Forward(data, FourierOptions.Matlab)
        Else
            Fourier.Inverse(data, FourierOptions.Matlab)
        End If
        For i As Integer = 0 To number_of_data - 1
            Unsafe.Add(Datareal, i) = data(i).Real
            Unsafe.Add(Dataimaginary, i) = data(i).Imaginary
        Next
        Return 0
    End Function
End Class
