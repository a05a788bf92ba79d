' A Windows Forms form holds references to its controls (radio buttons, menus, a status strip,
' labels, list boxes and picture boxes), builds them through InitializeComponent in the
' constructor, and releases its component container when disposed. It imports two native Win32
' functions, ShellExecute from shell32 and BitBlt from gdi32, with the SRCCOPY raster code. It
' also keeps form-level state shared by all of the form's methods: flags, scale factors, and
' twelve-slot arrays of numbers and text boxes.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSim
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code (создано в Дизайнере форм Windows) "
    ''' <summary>
    ''' Container for designer components; Dispose releases it only when it has been created.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive the controls' events,
    ''' and assigning a new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents rbSM As System.Windows.Forms.RadioButton
    Friend WithEvents rbTan As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents cmbN_am As System.Windows.Forms.ComboBox
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents One As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents One2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents One3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents One4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Xsc As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OPD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblFr1 As System.Windows.Forms.Label
    Friend WithEvents lblFr2 As System.Windows.Forms.Label
    Friend WithEvents lblFr3 As System.Windows.Forms.Label
    Friend WithEvents lblFr4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblY4 As System.Windows.Forms.Label
    Friend WithEvents lblY3 As System.Windows.Forms.Label
    Friend WithEvents lblY2 As System.Windows.Forms.Label
    Friend WithEvents lblY1 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents lblT_1 As System.Windows.Forms.Label
    Friend WithEvents lblT_2 As System.Windows.Forms.Label
    Friend WithEvents lblT_3 As System.Windows.Forms.Label
    Friend WithEvents lblT_4 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblPM As System.Windows.Forms.Label
    Friend WithEvents lblPMin As System.Windows.Forms.Label
    Friend WithEvents SimulateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents FFT As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Time As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents picTan As System.Windows.Forms.PictureBox
    Friend WithEvents lblAlfa As System.Windows.Forms.Label
    Friend WithEvents picSigma As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents DielectricsOfCommonMaterialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' InitializeComponent runs first, so the control fields are set up before any other code in
    ''' the constructor touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the components throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone because they may already have been finalized.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' GDI raster operation that copies source pixels directly to the destination when passed as
    ''' dwRop to BitBlt.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020
    ''' <summary>
    ''' Binds to the ANSI entry point, so strings are marshalled as ANSI. By Win32 convention, a
    ''' return value above 32 means success.
    ''' </summary>
    Private Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Int32, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Int32) As Int32
    ''' <summary>
    ''' Auto picks the ANSI or Unicode marshalling for the platform. BitBlt copies a rectangle of
    ''' pixels between two device contexts and returns False on failure.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As System.IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As System.IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
#Region "Variables"
    Private strFilePath As String
    Private lngFileFormat As System.Drawing.Imaging.ImageFormat
    Private bmp As System.Drawing.Bitmap
    ''' <summary>
    ''' Created when the form is constructed, and declared WithEvents so handlers such as one for
    ''' PrintPage can attach to it.
    ''' </summary>
    Private WithEvents docToPrint As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' At class level, Dim declares a private field, just like Private.
    ''' </summary>
    Dim PaperSett As System.Drawing.Printing.PageSettings

    ''' <summary>
    ''' Boolean fields start False, numeric fields start at zero, and String fields start as Nothing
    ''' until they are assigned.
    ''' </summary>
    Dim SiemMode As Boolean
    Dim ModeChang As Boolean
    ''' <summary>
    ''' In VB, a bound of 11 is the upper index, so each of these arrays has 12 elements, indexed 0
    ''' through 11.
    ''' </summary>
    Dim TanSiemArray(11) As Single
    Dim SiemTamArray(11) As Single
    Dim OpenNewFile As Boolean
    Dim RealAm As Integer
    Dim DoStart As Boolean
    Dim Pdf_name As String
    Dim ItWasLoad As Boolean

    ''' <summary>
    ''' Each array holds 12 TextBox references, all Nothing until they are filled in.
    ''' </summary>
    Dim txtEps(11) As TextBox
    Dim txtDelta(11) As TextBox
    Dim txtR(11) As TextBox
    ''' <summary>
    ''' Ao, Bo, Tp, ar and tross are Double while most neighbours are Single, so any arithmetic that
    ''' mixes them widens to Double.
    ''' </summary>
    Dim Ao(11) As Double
    Dim Bo(11) As Double
    Dim Eps(11) As Single
    Dim Conductivity(11) As Single
    Dim AttentArray(11) As Single ' затухание по всем средам
    Dim EtaArray(11) As Single
    Dim VelArray(11) As Single
    Dim ThicknArray(11) As Single
    ''' <summary>
    ''' Arrays declared with empty parentheses, such as this one and ft, LayerSurf, f, g, composite,
    ''' Fcomp, MultR, FFT_Array, tanArray and NoSimARray, are Nothing until ReDim or assignment.
    ''' Reading their Length or indexing them before that throws NullReferenceException.
    ''' </summary>
    Dim output() As Double
    Dim pf(11) As Single
    Dim tf(11) As Single
    Dim pr(11) As Single
    Dim tr(11) As Single
    Dim Tp(11) As Double
    Dim ar(11) As Double
    Dim tross(11) As Double
    Dim sloss(11) As Single
    Dim Offset As Integer
    Dim TimeScale As Double
    Dim N_am As Integer
    Dim LastT As Integer
    Dim ft() As Integer 'массив временых положений отражённых сигналов.
    Dim LayerSurf() As Double
    Dim Surfase As Single
    Dim f() As Double
    Dim g() As Double
    Dim GG As Integer
    Dim N_am_1 As Integer
    Dim max As Double
    Dim E_t As Double
    Dim composite() As Double
    Dim max_draw As Double
    Dim MyKof As Double
    Dim Os As Single
    Dim Fcomp() As Double
    Dim MultR() As Double
    Dim FFT_Array() As Double
    Dim TimeXScale As Double
    Dim tanArray() As Double
    Dim TanArrayExist As Boolean
    Dim ObjectArray_in As Boolean
    Dim XScaleKoff As Integer
    Dim DrawMe As Boolean
    Dim Samp2Time As Double
    Dim ShowTG(11) As Single
    Dim FFT_step As Single
    Dim MouseX As Integer
    Dim MouseT As Integer
    Dim DoCursor As Boolean
    Dim DoCursorT As Boolean
    Dim NoSimARray() As Double
    Dim StrText As String
    Dim Fr_change As Boolean

#End Region

End Class
