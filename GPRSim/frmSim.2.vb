Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class frmSim
    Inherits System.Windows.Forms.Form

End Class
