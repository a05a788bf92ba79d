Imports System.Reflection

''' <summary>
''' Opens frmSim as the program does and reads the state that its private code computes.
''' </summary>
Module Driver
    Function Open() As frmSim
        Dim form As New frmSim
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Function Field(ByVal form As frmSim, ByVal name As String) As Object
        Return GetType(frmSim).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    ''' <summary>
    ''' The sample of the largest value of the trace from sample first on.
    ''' </summary>
    Function Peak(ByVal form As frmSim, Optional ByVal first As Integer = 0) As Integer
        Dim output As Double() = Field(form, "output")
        Dim best As Integer = first
        For i As Integer = first To CInt(Field(form, "N_am")) - 1
            If output(i) > output(best) Then best = i
        Next
        Return best
    End Function
End Module
