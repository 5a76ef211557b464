' A Windows Forms form whose constructor runs InitializeComponent and whose Dispose releases the
' designer's component container before the base form's own cleanup. The class then declares the
' form's controls as WithEvents fields and keeps per-form state fields, most of them fixed-size
' arrays for channels, LEDs, push buttons and time-division settings.
Imports system.IO
Imports System.Threading
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class industrial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every WithEvents control field below stays
    ''' Nothing until it is assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose (disposing True) and only if it
        ' exists; a finalizer-driven call skips it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose runs in every case, even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls; LineShape1 comes from
    ''' the Visual Basic Power Packs library.
    ''' </summary>
    Friend WithEvents lblY3 As System.Windows.Forms.Label
    Friend WithEvents lblY4 As System.Windows.Forms.Label
    Friend WithEvents lblY5 As System.Windows.Forms.Label
    Friend WithEvents txtTimeDiv As System.Windows.Forms.Label
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents comboTrigger As System.Windows.Forms.ComboBox
    Friend WithEvents txtTriggerlevel As System.Windows.Forms.TextBox
    Friend WithEvents comboChannel As System.Windows.Forms.ComboBox
    Friend WithEvents txtDelay As System.Windows.Forms.TextBox
    Friend WithEvents comboLevelSw As System.Windows.Forms.ComboBox
    Friend WithEvents txtSamples As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents pbWriting As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents txtHelp As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents picUSB As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so their handlers can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents Timer_chkJM60 As System.Windows.Forms.Timer
    Friend WithEvents Timer_openUSB As System.Windows.Forms.Timer

    Dim bVolatageValue As Boolean = False
    Dim bEndSof As Boolean = False
    Dim bHelp As Boolean
    ''' <summary>
    ''' VB array declarations give the upper bound, so bPB(3) has four elements, indices 0 to 3.
    ''' </summary>
    Dim bPB(3) As Boolean
    Dim xrefresh As Integer
    Dim yrefresh As Integer
    Dim bCuadricula As Boolean = True
    ''' <summary>
    ''' Each of these four arrays has 19 entries, indices 0 to 18.
    ''' </summary>
    Dim iaIndiceCorte(18) As Integer
    Dim saTxtTimeDiv(18) As String
    Dim saSampleRate(18) As String
    Dim iafreqSeconds(18) As Double

    Dim dNow As DateTime
    Dim lastbarvalue As Integer = 0

    Dim colorgrisoscuro As Color
    Dim bParaGraba As Boolean = False
    Dim bRecording As Boolean
    Dim dtSartCapture As DateTime
    Dim sSampleRate As String
    Dim sPrecision As String

    ''' <summary>
    ''' New String(1) {} creates two elements, both Nothing at first.
    ''' </summary>
    Dim muestrasText() As String = New String(1) {}
    Dim ContMuestras As Integer = 0

    Dim bGrabaE As Boolean = False
    Dim channelsselected(1) As Integer
    Dim sMasterADCRead(1) As String
    Dim sMasterADCReadG(1) As String
    Dim indicecorte As Integer
    Dim indicecont As Integer = 0
    Dim contgraficar As Integer = 0
    Dim cuentapuntos As Integer = 0
    Dim inicioarray As Integer = 0

    Dim iADCChannels As Integer	'Numero de canales activos del ADC

    Dim aLed(7) As Byte
    Dim entrar As Boolean = False
    ''' <summary>
    ''' These arrays have 14 entries each (0 to 13); LED arrays have 8 (0 to 7).
    ''' </summary>
    Dim ADCSelected(13) As Boolean
    Dim byPBoldValue As Byte = 0
    Dim bAdcChOn(13) As Boolean
    Dim bLedOn(7) As Boolean
    Dim btnSelectCh(13) As controles.ButtonArray
    Dim btnLed(7) As controles.ButtonArray
    Dim btnPB(3) As controles.ButtonArray
    Dim bADC_started As Boolean
    Dim bADCStart As Boolean = False
    Dim bADCStop As Boolean = False
    Dim bADCConfig As Boolean = False
    Dim bSetLEDs As Boolean = False
    Dim bValueLEDs As Byte = 0
    Dim byADCChannels(13) As Byte
    Dim coloresf(13) As Color
    Dim colores(13) As Pen
    Dim plot_channels As plotxy
    ''' <summary>
    ''' Fourteen Graphics slots are created, all Nothing until filled.
    ''' </summary>
    Dim graficar() As System.Drawing.Graphics = New Graphics(13) {}
    Dim graficar1 As System.Drawing.Graphics

End Class
