' Stand-in for AxMathLibX.AxFFTX, the ActiveX wrapper of the MathLibX FFTX control, which is a
' Windows COM component that can't be had here. It hosts an FFTXClass and hands each call on to
' it through the MathLibX._FFTX interface, as the real wrapper hands it to the control.
Public Class AxFFTX
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Private ReadOnly ocx As MathLibX._FFTX = New FFTXClass()

    ''' <summary>
    ''' The saved state of the control that the designer sets; the stand-in keeps no state.
    ''' </summary>
    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    Public Overridable Function CFFT(ByRef Datareal As Double, ByRef Dataimaginary As Double, ByVal number_of_data As Integer) As Integer
        Return ocx.CFFT(Datareal, Dataimaginary, number_of_data)
    End Function

    Public Overridable Function ICFFT(ByRef Datareal As Double, ByRef Dataimaginary As Double, ByVal number_of_data As Integer) As Integer
        Return ocx.ICFFT(Datareal, Dataimaginary, number_of_data)
    End Function
End Class
