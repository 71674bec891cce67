' Declares the state for a Windows Forms form as a partial class, and this part contains no
' methods. The members fall into a few groups: language and resource settings, grid selection and
' cell click modes, zoom mouse positions, and channel settings. There is also a USB state code
' with its fifteen state constants, a set of command byte codes, and per-encoder settings kept as
' single bytes. Public constants can be read from outside as frmCAM members, while the private
' fields are visible to every declaration of this partial class.
Imports System.ComponentModel
Imports System.Threading
Imports System.Resources
Imports Microsoft.VisualBasic.FileIO.FileSystem

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCAM
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and
    ''' assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPWD As System.Windows.Forms.TextBox
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeutschToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EspañolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'Lingua
    ''' <summary>
    ''' Shared, so every instance of this form uses one language code.
    ''' </summary>
    Public Shared CodiceLingua As Byte
    '----------------------------------------------------------------
    Private myManager As ResourceManager
    '----------------------------------------------------------------
    'Font sulle CELLE
    'Font sulle LABEL
    'Etichette rows/cols
    ''' <summary>
    ''' In VB.NET an As clause covers every name in its list, so gRowHeight is an Integer as well,
    ''' unlike the untyped header fields on the line above.
    ''' </summary>
    Private gRowHeight, gColWidth As Integer
    'Colori
    '----------------------------------------------------------------
    ''' <summary>
    ''' All four are String and stay Nothing until assigned.
    ''' </summary>
    Private EtichettaMid, EtichettaMax, EtichettaMin, EtichettaSel As String
    '----------------------------------------------------------------
    'Bottoni WAY
    '----------------------------------------------------------------
    'ROW label
    'COL Bottone
    'COL label
    'WAY label
    '----------------------------------------------------------------
    '----------------------------------------------------------------
    '----------------------------------------------------------------
    Private EndSelectedRow As Integer
    ''' <summary>
    ''' Both end indexes are Integers that start at 0 until assigned.
    ''' </summary>
    Private EndSelectedCol As Integer
    '----------------------------------------------------------------
    Const CELLClickModeNone = 0
    ''' <summary>
    ''' With no As clause, these constants take Integer from their literals, and the four values 0
    ''' to 3 are distinct, so one variable can hold one mode at a time.
    ''' </summary>
    Const CELLClickModeSet = 1
    Const CELLClickModeClear = 2
    Const CELLClickModeToggle = 3
    '----------------------------------------------------------------
    Public Const RowsNumber1 = 8 * 1024
    ''' <summary>
    ''' RowsNumber1 above is folded at compile time to 8192, while RowsNumber2 is a fixed 1440, and
    ''' both are Public.
    ''' </summary>
    Public Const RowsNumber2 As Integer = 1440
    '----------------------------------------------------------------
    '----------------------------------------------------------------
    '----------------------------------------------------------------
    'PicturePad_HR820_SW
    '---------------------
    'Penna disegno
    '---------------------
    '---------------------
    Private CAMZoom_MouseStartPos As Single
    ''' <summary>
    ''' Start and end are Singles that begin at 0.0, so a zoom span computed before both are set has
    ''' length zero.
    ''' </summary>
    Private CAMZoom_MouseEndPos As Single
    '---------------------
    ''' <summary>
    ''' Equal to RowsNumber1 but declared separately, so changing one does not change the other.
    ''' </summary>
    Private Const Encoder_AbsoluteResolution = 8192
    '---------------------
    Private CH1_Resolution
    ''' <summary>
    ''' None of the four channel fields has an As clause, so each is typed Object and can hold a
    ''' value of any type.
    ''' </summary>
    Private CH1_Waveform
    Private CH2_Resolution
    Private CH2_Waveform
    '---------------------
    '----------------------------------------------------------------
    '----------------------------------------------------------------
    Private PASSWORD As UInt32
    ''' <summary>
    ''' NomeFile stays Nothing until assigned.
    ''' </summary>
    Private NomeFile As String
    '----------------------------------------------------------------
    '----------------------------------------------------------------
    Private USB_State
    '---------------------------------------------
    Public Const USB_NOT_CONNECTED = 0
    ''' <summary>
    ''' The states run without gaps from 0 to 14, and the explicit Integer on USB_KOM_OFF gives it
    ''' the same type the others infer.
    ''' </summary>
    Public Const USB_REQ_CONNECTION = 1
    Public Const USB_CONNECTED = 2
    Public Const USB_REQ_PAR1 = 3
    Public Const USB_REQ_PAR2 = 4
    Public Const USB_SEND_PAR1 = 5
    Public Const USB_SEND_PAR2 = 6
    Public Const USB_PROGRAMMING = 7
    Public Const USB_REQ_CAM = 8
    Public Const USB_EPROM_ERASE = 9
    Public Const USB_KOM_OFF As Integer = 10
    Public Const USB_KOM_ON = 11
    Public Const USB_CAM_SENDING = 12
    Public Const USB_REQ_PASSWORD = 13
    Public Const USB_TX_PASSWORD = 14
    '-------------------
    Private USB_RX_CAM_StartAddr
    ''' <summary>
    ''' Both start addresses are typed Object, having no As clause.
    ''' </summary>
    Private USB_TX_CAM_StartAddr
    '---------------------------------------------
    'Definizione COMANDI
    '---------------------------------------------
    Public Const CMD_TX_ReqConnection = 128         '0x80
    Public Const CMD_TX_ReqParameters1 = 129        '0x81
    ''' <summary>
    ''' 137 breaks the otherwise rising order, so the codes are not sorted by declaration; each
    ''' value from 128 to 148 is used exactly once, and a new code must avoid all of them.
    ''' </summary>
    Public Const CMD_TX_ReqParameters2 = 137        '0x89
    Public Const CMD_TX_StartProg = 130             '0x82
    Public Const CMD_TX_ENC1 = 131                  '0x83
    Public Const CMD_TX_ENC2 = 132                  '0x84
    Public Const CMD_RX_ENC1 = 133                  '0x85
    Public Const CMD_RX_ENC2 = 134                  '0x86
    Public Const CMD_RX_Connection = 135           '0x87
    Public Const CMD_RX_EndProg = 136               '0x88
    Public Const CMD_RX_ACK = 138                   '0x8A
    '----------------
    Public Const CMD_TX_ReqCAM = 139                '0x8B
    Public Const CMD_RX_EPROMtoUSB = 140            '0x8C
    Public Const CMD_TX_USBtoEPROM_16 = 141         '0x8D
    Public Const CMD_TX_EPROMClear = 142            '0x8E
    Public Const CMD_TX_KOM_OFF = 143               '0x8F
    Public Const CMD_TX_KOM_ON = 144                '0x90
    Public Const CMD_TX_USBtoEPROM_1 = 145          '0x91
    '---------------
    Public Const CMD_TX_Req_PASSWORD = 146  '0x92

    ''' <summary>
    ''' Receive and transmit password codes differ, 147 against 148, so a code's direction is fixed
    ''' by its value.
    ''' </summary>
    Public Const CMD_RX_PASSWORD = 147      '0x93 password
    Public Const CMD_TX_PASSWORD = 148      '0x94 password
    '---------------------------------------------
    Private xPulse_ProgrammingTime
    Private xPulse_ENC_DualChannel As Byte
    ''' <summary>
    ''' The As clause ends at the line before, so both fields here are Object, unlike the Booleans
    ''' below, where As Boolean covers both names.
    ''' </summary>
    Private xPulse_AbsResolution, HR820_SWResolution
    Private HR820_SW_Ratio As Double
    Private xPulse_Connected, xPulse_Search As Boolean
    Private COMPortID As Integer
    '-------------------------------------------------
    Private ENC1_IndexStr As String
    Private ENC1_LeadingStr As String
    Private ENC2_IndexStr As String
    Private ENC2_LeadingStr As String
    '---------------------------------------------
    '---------------------------------------------
    Private ENC1_ResolutionH As Byte
    ''' <summary>
    ''' A Byte holds 0 to 255, so a resolution such as 8192 fits only across two bytes: as high and
    ''' low bytes it would be 32 and 0, since 8192 = 32 * 256 + 0.
    ''' </summary>
    Private ENC1_ResolutionL As Byte
    Private ENC1_Zero As Byte
    Private ENC1_Lead As Byte
    Private ENC1_Target As Byte
    ''' <summary>
    ''' The ENC2 fields mirror ENC1 one for one, so a change to one channel's layout must be matched
    ''' in the other.
    ''' </summary>
    Private ENC2_ResolutionH As Byte
    Private ENC2_ResolutionL As Byte
    Private ENC2_Zero As Byte
    Private ENC2_Lead As Byte
    Private ENC2_Target As Byte
    '-------------------------------------------------
    '-------------------------------------------------
End Class
