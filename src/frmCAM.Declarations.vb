Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form

#Region "dichiarazione variabili"

	'Richiesto da Progettazione Windows Form

	'Dichiarazione delle variabili generiche
	Dim SoftwareRevision = "1.0"
	Public FormText = "Welvemex - HR820 SW r" & SoftwareRevision & " - CAM Mode"

	Public CambioLinguaInCorso As Boolean = False
	Dim ScreenDesignWidth = 1920
	Dim ScreenDesignHeight = 1040
	Dim ScreenScaleFactor = 1

	Dim TempCnt = 0


	'Dichiarazione delle variabili da utilizzare in frmCAM
	Dim IgnoreEvent As Boolean = True


	'Declare: Fonts Sizes
	Dim gFontSizeA As Integer = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height * 7) / 1080
	Dim gFontSizeB As Integer = (System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height * 6) / 1080

	'Declare: StringFormat for formatting Display Font
	Dim gformat1 As New StringFormat(StringFormatFlags.NoClip)
	Dim gformat2 As New StringFormat(StringFormatFlags.NoClip)

	Dim gRowHeaderWidth = 80
	Dim gColHeaderHeight = 30
	Public gColsNumber = 8
	Dim gRowsNumber = 32
	Dim gStartRowToShow = 0
	Dim gMidRowToShow = gRowsNumber \ 2              'In VB, backslash is integer division (it removes the modulo)
	Dim gEndRowToShow = gRowsNumber - 1

	'Colors
	Dim gOnColor As Color = Color.Green
	Dim gOnAngleColor As Color = Color.IndianRed
	Dim gOffColor As Color = Color.Gray
	Dim gOnSelectedColor As Color = Color.DarkCyan
	Dim gOffSelectedColor As Color = Color.Gray

	''' <summary>
	''' Sized once at construction, so indexes 0 to 8 give nine slots for eight columns. Changing
	''' gColsNumber later does not resize it.
	''' </summary>
	Dim WAY_ColorON(0 To CInt(gColsNumber)) As Color

	Public ModeAngleOn As Boolean = False

	Dim ArrayCellButton(0 To CInt(gRowsNumber), 0 To CInt(gColsNumber)) As Windows.Forms.Button
	Dim ArrayRowButton(0 To CInt(gRowsNumber)) As Windows.Forms.Button
	Public ArrayColButton(0 To CInt(gColsNumber)) As Windows.Forms.Button
	Dim ArrayColLabel(0 To CInt(gColsNumber)) As Windows.Forms.Label
	Dim ArrayWayLabelName(0 To CInt(gColsNumber)) As Windows.Forms.Label
	Dim ArrayWayLabelPin(0 To CInt(gColsNumber)) As Windows.Forms.Label


	Dim ArrayWayText() = {"A", "B", "C", "D", "E", "F", "G", "H", "/A", "/B", "/C", "/D", "/E", "/F"}

	''' <summary>
	''' Entries pair by index with ArrayWayText, so both lists must keep 14 items in the same order.
	''' </summary>
	Dim ArrayWayPin() = {3, 4, 7, 9, 10, 13, 15, 16, 5, 6, 8, 11, 12, 14}
	''' <summary>
	''' One entry per column A to H. The six True entries match the six negated names "/A" to "/F".
	''' </summary>
	Dim ArrayWayWithNegato() = {True, True, True, True, True, True, False, False} 'False: Demoltiplicatore, True: only Moltiplicat.

	Dim SelectionModeShift As Boolean = False
	Dim SelectedWay As Integer = 0
	Dim CELLClickMode As Integer = CELLClickModeNone


	Public RowsNumber As Integer = RowsNumber1
	''' <summary>
	''' First index covers RowsNumber rows (0 to RowsNumber1). Second is fixed at eight channels.
	''' </summary>
	Public EPROM_BIN(0 To RowsNumber1, 0 To 7) As Boolean
	Dim EPROM_BIN_WayCopy(0 To RowsNumber1) As Boolean
	Public EPROM_CUSTOM(0 To RowsNumber1) As Boolean
	Dim EPROM_GRAY(0 To RowsNumber1) As Byte

	''' <summary>
	''' Built from the colors at construction. Changing gOnColor or gOffColor afterwards does not
	''' affect these pens.
	''' </summary>
	Dim PenOn As System.Drawing.Pen = New System.Drawing.Pen(gOnColor)
	Dim PenOff As System.Drawing.Pen = New System.Drawing.Pen(gOffColor)
	Dim pbStartRowToShow As Integer = 0
	Dim pbMidRowToShow As Integer = RowsNumber \ 2              'In VB, backslash is integer division (it removes the modulo)
	Dim pbEndRowToShow As Integer = RowsNumber - 1
	Dim CAMZoom_MouseMove As Boolean = False
	Dim ZoomValue As Integer = ZoomValueMin
	Const ZoomValueMin As Integer = 100
	Dim ZoomValueMax = 3200
	Dim ZoomMouseMoveOn As Boolean = False

	Dim CH1_Leading = "AB"
	Dim CH1_Zero = 90
	Dim CH2_Leading = "AB"
	Dim CH2_Zero = 90
	Dim Zoom = 1

	Public Encoder_MaxPPR = 2048
	Public Encoder_MaxHALL = 64
	Public Encoder_MaxABS = 256
	Public Encoder_MaxBCD = 99

	''' <summary>
	''' 0 To 128 holds 129 values.
	''' </summary>
	Dim aPASS(0 To 128)

	Dim USB_RX(0 To 4)            'Used for working
	Dim USB_TX(0 To 4)           'Used for working
	Dim USB_RX_CAM(0 To 128)
	Dim USB_ReceivedCommand = 0
	Dim USB_ExpectedByte = 5

	Dim xPulse_ProgrammingTimeout = 200

	Private HR820_SW As Byte = 1

	Dim COMPort(0 To 10) As String

#End Region

#Region "Form initialization"

	Public Sub New()
		InitializeComponent()
	End Sub

	'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			' Runs even if disposing the components throws.
			MyBase.Dispose(disposing)
		End Try
	End Sub

#End Region


End Class
