Imports System.Reflection

''' <summary>
''' Opens frmSim as the program does, reads the state that its private code computes and answers
''' the dialogs that it opens.
''' </summary>
Module Driver
    Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' The last dialog that Answer closed.
    ''' </summary>
    Public Shown As Form

    Function Open() As frmSim
        Dim form As New frmSim
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Function Field(ByVal form As frmSim, ByVal name As String) As Object
        Return GetType(frmSim).GetField(name, Hidden).GetValue(form)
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

    ''' <summary>
    ''' How many echoes the last simulation placed in the reflectivity series.
    ''' </summary>
    Function Echoes(ByVal form As frmSim) As Integer
        Return CType(Field(form, "composite"), Double()).Count(Function(v) v <> 0)
    End Function

    ''' <summary>
    ''' Calls a non-public method of target: an event raiser such as OnClick, as input would, or
    ''' a handler of frmSim.
    ''' </summary>
    Sub Raise(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object)
        target.GetType().GetMethod(name, Hidden).Invoke(target, args)
    End Sub

    ''' <summary>
    ''' Raises a mouse event (OnMouseDown, OnMouseMove, OnMouseUp) on a control at x.
    ''' </summary>
    Sub Mouse(ByVal control As Control, ByVal name As String, ByVal x As Integer)
        Raise(control, name, New MouseEventArgs(MouseButtons.Left, 1, x, 10, 0))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs action and closes each modal dialog that it opens, the first by reply where one is
    ''' given; returns their texts, a line each: the message of a message box, else the title.
    ''' </summary>
    Function Answer(ByVal action As Action, Optional ByVal reply As Action(Of Form) = Nothing) As String
        Dim texts As String = ""
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(open) open.Modal)
                If dialog IsNot Nothing Then
                    ' Mono's message box keeps its message in this field.
                    Dim message = dialog.GetType().GetField("msgbox_text", Hidden)
                    texts &= If(message Is Nothing, dialog.Text, message.GetValue(dialog)) & vbLf
                    Shown = dialog
                    If reply Is Nothing Then dialog.Close() Else reply(dialog)
                    reply = Nothing
                End If
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>
    ''' A reply that picks path in the open file dialog of form; Mono's dialog keeps its file name
    ''' box and Open button in these fields.
    ''' </summary>
    Function Choose(ByVal form As frmSim, ByVal path As String) As Action(Of Form)
        Return Sub(dialog)
                   CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(form.OPD), ComboBox).Text = path
                   CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(form.OPD), Button).PerformClick()
               End Sub
    End Function
End Module
