' Declares the state and native entry points for a form that drives a Video for Windows capture
' window. capCreateCaptureWindow creates a child window whose handle is kept in VideoHandle. The
' WM_CAP_* messages, all offsets from WM_USER, are then sent to that handle through the
' SendMessage overloads to configure, preview, grab and query capture. The other fields hold
' recording counters, guide-star coordinates, bitmaps and shell file-operation flags for the
' form's handlers.
Imports System.Runtime.InteropServices

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormWebcam
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind to these designer controls through Handles clauses. If a field
    ''' is reassigned, the handlers move to the new instance.
    ''' </summary>
    Friend WithEvents CmBrennweite As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Ts1200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts300 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts135 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ts24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmPixel As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CmPixel1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmPixel2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CmPixel3 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A WinForms Timer raises Tick on the UI thread, so its handlers can touch controls directly
    ''' but block the form while they run.
    ''' </summary>
    Friend WithEvents TimerDslrGuideRausch As System.Windows.Forms.Timer
    Friend WithEvents MDeleteImage As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Process component declared WithEvents lets handlers react to its Exited or output events
    ''' instead of polling the external program.
    ''' </summary>
    Friend WithEvents PrExiftoolWrite As System.Diagnostics.Process
    Friend WithEvents TimerDrift As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NDeklination As System.Windows.Forms.NumericUpDown
    Friend WithEvents LbDeklination As System.Windows.Forms.Label

#Region " Variablen "

    ''' <summary>
    ''' Both path converters write into the caller's string, so it must be pre-sized, for example
    ''' Space(260), with intBufferLen matching. The return value is the number of characters
    ''' written, or 0 on failure, and the result must be cut to that length.
    ''' </summary>
    Private Declare Function PInvokeGetShortPathName Lib "kernel32" Alias "GetShortPathNameA" (ByVal strLongPath As String, ByVal strShortPath As String, ByVal intBufferLen As Integer) As Integer
    Private Declare Function PInvokeGetLongPathName Lib "kernel32" Alias "GetLongPathNameA" (ByVal strShortPath As String, ByVal strLongPath As String, ByVal intBufferLen As Integer) As Integer
    ''' <summary>
    ''' Each SendMessage variant binds the same ANSI entry point but marshals lParam differently.
    ''' The compiler picks one by argument types: Integer for flags and sizes, String for paths,
    ''' Object for arbitrary blocks, and a delegate for callbacks.
    ''' </summary>
    Private Declare Auto Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As System.IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' Ansi marshalling keeps the string encoding consistent with the A entry point, for example
    ''' when passing a file name with WM_CAP_FILE_SET_CAPTURE_FILE.
    ''' </summary>
    Private Declare Ansi Function SendMessageS Lib "user32" Alias "SendMessageA" (ByVal hwnd As System.IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    Public Declare Function SendMessageO Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal Msg As Integer, ByVal wParam As Integer, <MarshalAs(UnmanagedType.AsAny)> ByVal lParam As Object) As Integer
    ''' <summary>
    ''' The delegate is handed to native code as a function pointer. The managed delegate must stay
    ''' referenced in a field for as long as it is registered, or the garbage collector can free it
    ''' while the driver still calls it.
    ''' </summary>
    Public Declare Function SendMessageD Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As IntPtr, ByVal lParam As CallBackDelegate) As IntPtr

    Private TargetX, TargetY As Double

    Private Oldxm As Integer
    Private Oldym As Integer
    Private Filenames() As String

    Public Fps As Double
    Private CaptureAktiv As Boolean
    Private CaptureCheck As Boolean
    Private FramesCount As Integer

    ''' <summary>
    ''' Bitmaps own GDI handles, so an old image should be disposed before the field is given a new
    ''' one.
    ''' </summary>
    Private BmpDark As Bitmap ' <-- Bitmap
    Private BmpDisplay As Bitmap ' <-- Bitmap

#Region "Save Video"
    ''' <summary>
    ''' As a .NET custom format string, "0" prints a number with no decimals and at least one digit.
    ''' For example, 3.6 becomes "4".
    ''' </summary>
    Private Const Integermask As String = "0"
    Private VRecFrame As Integer
    Private VrecFrameNok As Integer
    Private VRecFramePlan As Integer
    Private VrecPicPlan As Integer
    Private VRecDirName As String
    Private VrecDirIndex As Integer ' Index für Dateiname
    Private VRecFilename As String
    Private VRecNrVid As Integer
    Private VRecNrVidPlan As Integer
    Private LzbCountdown As Single
    Private RawFile As String
    Private TempTiff As String
#End Region

#Region "Pano"
    Private PanoPic As Boolean
#End Region
    Private MeText As String

#Region "Canon DCRAW"
#End Region

    Private Currentfile As String

#Region "Dcop"
    Private XMoveStart, YMoveStart As Integer
    Private XPosStart, YPosStart As Integer
    Private MouseDownEvent As MouseEventArgs
#End Region

#Region "Guiding"
    Private StarX, StarY As Double
    Private LStarX, LStarY As Double
    ' Star position when the last guide pulse started
    Private h, a As Double
    Public GuideCount As Integer
#End Region
    Private Duration As TimeSpan

#Region "Darkanalyse"
    Public Xmean, Ymean As Double
#End Region


    ' Für DSLR

#End Region

#Region " Windows API "

    Private Const EM_LINEFROMCHAR = &HC9
    Private Const EM_LINEINDEX = &HBB
    ''' <summary>
    ''' Or-ing WS_CHILD and WS_VISIBLE gives &amp;H50000000. Passed as dwStyle to
    ''' capCreateCaptureWindow, it embeds the capture window inside the parent and shows it at once.
    ''' </summary>
    Private Const WS_CHILD = &H40000000
    Private Const WS_VISIBLE = &H10000000
    ''' <summary>
    ''' Every capture message is WM_USER plus an offset. For example, WM_CAP_DRIVER_CONNECT is
    ''' &amp;H400 + 10 = &amp;H40A (1034), with the driver index passed as wParam.
    ''' </summary>
    Public Const WM_USER = &H400
    Public Const WM_CAP_START = WM_USER
    Public Const WM_CAP_GET_CAPSTREAMPTR = WM_CAP_START + 1
    Public Const WM_CAP_SET_CALLBACK_ERROR = WM_CAP_START + 2
    Public Const WM_CAP_SET_CALLBACK_STATUS = WM_CAP_START + 3
    Public Const WM_CAP_SET_CALLBACK_YIELD = WM_CAP_START + 4
    ''' <summary>
    ''' The callback-registration messages take the callback in lParam, which is what the
    ''' delegate-typed SendMessageD overload is for.
    ''' </summary>
    Public Const WM_CAP_SET_CALLBACK_FRAME = WM_CAP_START + 5
    Public Const WM_CAP_SET_CALLBACK_VIDEOSTREAM = WM_CAP_START + 6
    Public Const WM_CAP_SET_CALLBACK_WAVESTREAM = WM_CAP_START + 7
    Public Const WM_CAP_GET_USER_DATA = WM_CAP_START + 8
    Public Const WM_CAP_SET_USER_DATA = WM_CAP_START + 9
    Public Const WM_CAP_DRIVER_CONNECT = WM_CAP_START + 10
    Public Const WM_CAP_DRIVER_DISCONNECT = WM_CAP_START + 11
    Public Const WM_CAP_DRIVER_GET_NAME = WM_CAP_START + 12
    Public Const WM_CAP_DRIVER_GET_VERSION = WM_CAP_START + 13
    Public Const WM_CAP_DRIVER_GET_CAPS = WM_CAP_START + 14
    ''' <summary>
    ''' Constants without As take their type from the initialising expression, which is Integer
    ''' here, so the explicit As Integer on some lines changes nothing.
    ''' </summary>
    Public Const WM_CAP_FILE_SET_CAPTURE_FILE As Integer = WM_CAP_START + 20
    Public Const WM_CAP_FILE_GET_CAPTURE_FILE = WM_CAP_START + 21
    Public Const WM_CAP_FILE_ALLOCATE = WM_CAP_START + 22
    Public Const WM_CAP_FILE_SAVEAS = WM_CAP_START + 23
    Public Const WM_CAP_FILE_SET_INFOCHUNK = WM_CAP_START + 24
    Public Const WM_CAP_FILE_SAVEDIB = WM_CAP_START + 25
    Public Const WM_CAP_EDIT_COPY = WM_CAP_START + 30
    Public Const WM_CAP_SET_AUDIOFORMAT = WM_CAP_START + 35
    Public Const WM_CAP_GET_AUDIOFORMAT = WM_CAP_START + 36
    Public Const WM_CAP_DLG_VIDEOFORMAT = WM_CAP_START + 41
    Public Const WM_CAP_DLG_VIDEOSOURCE = WM_CAP_START + 42
    Public Const WM_CAP_DLG_VIDEODISPLAY = WM_CAP_START + 43
    Public Const WM_CAP_GET_VIDEOFORMAT = WM_CAP_START + 44
    Public Const WM_CAP_SET_VIDEOFORMAT = WM_CAP_START + 45
    Public Const WM_CAP_DLG_VIDEOCOMPRESSION = WM_CAP_START + 46
    Public Const WM_CAP_SET_PREVIEW = WM_CAP_START + 50
    Public Const WM_CAP_SET_OVERLAY = WM_CAP_START + 51
    Public Const WM_CAP_SET_PREVIEWRATE = WM_CAP_START + 52
    Public Const WM_CAP_SET_SCALE = WM_CAP_START + 53
    ''' <summary>
    ''' Used with the CAPSTATUS overload, with wParam set to the structure's size in bytes so the
    ''' driver knows how much it may fill.
    ''' </summary>
    Public Const WM_CAP_GET_STATUS As Integer = WM_CAP_START + 54
    Public Const WM_CAP_SET_SCROLL = WM_CAP_START + 55
    Public Const WM_CAP_GRAB_FRAME = WM_CAP_START + 60
    Public Const WM_CAP_GRAB_FRAME_NOSTOP = WM_CAP_START + 61
    Public Const WM_CAP_SEQUENCE = WM_CAP_START + 62
    Public Const WM_CAP_SEQUENCE_NOFILE = WM_CAP_START + 63
    Public Const WM_CAP_SET_SEQUENCE_SETUP = WM_CAP_START + 64
    Public Const WM_CAP_GET_SEQUENCE_SETUP = WM_CAP_START + 65
    Public Const WM_CAP_SET_MCI_DEVICE = WM_CAP_START + 66
    Public Const WM_CAP_GET_MCI_DEVICE = WM_CAP_START + 67
    Public Const WM_CAP_STOP = WM_CAP_START + 68
    Public Const WM_CAP_ABORT = WM_CAP_START + 69
    Public Const WM_CAP_SINGLE_FRAME_OPEN As Integer = WM_CAP_START + 70
    Public Const WM_CAP_SINGLE_FRAME_CLOSE As Integer = WM_CAP_START + 71
    Public Const WM_CAP_SINGLE_FRAME As Integer = WM_CAP_START + 72
    Public Const WM_CAP_PAL_OPEN = WM_CAP_START + 80
    Public Const WM_CAP_PAL_SAVE = WM_CAP_START + 81
    Public Const WM_CAP_PAL_PASTE = WM_CAP_START + 82
    Public Const WM_CAP_PAL_AUTOCREATE = WM_CAP_START + 83
    Public Const WM_CAP_PAL_MANUALCREATE = WM_CAP_START + 84
    Public Const WM_CAP_SET_CALLBACK_CAPCONTROL = WM_CAP_START + 85
    ''' <summary>
    ''' WM_CAP_END marks the top of the capture message range: &amp;H400 + 85 = &amp;H455 (1109).
    ''' </summary>
    Public Const WM_CAP_END = WM_CAP_SET_CALLBACK_CAPCONTROL
    ''' <summary>
    ''' The IDS_CAP_* values are not messages. They are identifiers that the capture window passes
    ''' to the error and status callbacks to say which condition occurred.
    ''' </summary>
    Public Const IDS_CAP_BEGIN = 300
    Public Const IDS_CAP_END = 301
    Public Const IDS_CAP_INFO = 401
    Public Const IDS_CAP_OUTOFMEM = 402
    Public Const IDS_CAP_FILEEXISTS = 403
    Public Const IDS_CAP_ERRORPALOPEN = 404
    Public Const IDS_CAP_ERRORPALSAVE = 405
    Public Const IDS_CAP_ERRORDIBSAVE = 406
    Public Const IDS_CAP_DEFAVIEXT = 407
    Public Const IDS_CAP_DEFPALEXT = 408
    Public Const IDS_CAP_CANTOPEN = 409
    Public Const IDS_CAP_SEQ_MSGSTART = 410
    Public Const IDS_CAP_SEQ_MSGSTOP = 411
    Public Const IDS_CAP_VIDEDITERR = 412
    Public Const IDS_CAP_READONLYFILE = 413
    Public Const IDS_CAP_WRITEERROR = 414
    Public Const IDS_CAP_NODISKSPACE = 415
    Public Const IDS_CAP_SETFILESIZE = 416
    Public Const IDS_CAP_SAVEASPERCENT = 417
    Public Const IDS_CAP_DRIVER_ERROR = 418
    Public Const IDS_CAP_WAVE_OPEN_ERROR = 419
    Public Const IDS_CAP_WAVE_ALLOC_ERROR = 420
    Public Const IDS_CAP_WAVE_PREPARE_ERROR = 421
    Public Const IDS_CAP_WAVE_ADD_ERROR = 422
    Public Const IDS_CAP_WAVE_SIZE_ERROR = 423
    Public Const IDS_CAP_VIDEO_OPEN_ERROR = 424
    Public Const IDS_CAP_VIDEO_ALLOC_ERROR = 425
    Public Const IDS_CAP_VIDEO_PREPARE_ERROR = 426
    Public Const IDS_CAP_VIDEO_ADD_ERROR = 427
    Public Const IDS_CAP_VIDEO_SIZE_ERROR = 428
    Public Const IDS_CAP_FILE_OPEN_ERROR = 429
    Public Const IDS_CAP_FILE_WRITE_ERROR = 430
    Public Const IDS_CAP_RECORDING_ERROR = 431
    Public Const IDS_CAP_RECORDING_ERROR2 = 432
    Public Const IDS_CAP_AVI_INIT_ERROR = 433
    Public Const IDS_CAP_NO_FRAME_CAP_ERROR = 434
    Public Const IDS_CAP_NO_PALETTE_WARN = 435
    Public Const IDS_CAP_MCI_CONTROL_ERROR = 436
    Public Const IDS_CAP_MCI_CANT_STEP_ERROR = 437
    Public Const IDS_CAP_NO_AUDIO_CAP_ERROR = 438
    Public Const IDS_CAP_AVI_DRAWDIB_ERROR = 439
    Public Const IDS_CAP_COMPRESSOR_ERROR = 440
    Public Const IDS_CAP_AUDIO_DROP_ERROR = 441
    Public Const IDS_CAP_STAT_LIVE_MODE = 500
    Public Const IDS_CAP_STAT_OVERLAY_MODE = 501
    Public Const IDS_CAP_STAT_CAP_INIT = 502
    Public Const IDS_CAP_STAT_CAP_FINI = 503
    Public Const IDS_CAP_STAT_PALETTE_BUILD = 504
    Public Const IDS_CAP_STAT_OPTPAL_BUILD = 505
    Public Const IDS_CAP_STAT_I_FRAMES = 506
    Public Const IDS_CAP_STAT_L_FRAMES = 507
    Public Const IDS_CAP_STAT_CAP_L_FRAMES = 508
    Public Const IDS_CAP_STAT_CAP_AUDIO = 509
    Public Const IDS_CAP_STAT_VIDEOCURRENT = 510
    Public Const IDS_CAP_STAT_VIDEOAUDIO = 511
    Public Const IDS_CAP_STAT_VIDEOONLY = 512
    ''' <summary>
    ''' These overloads take hwnd as Integer, so an IntPtr handle such as VideoHandle must be
    ''' converted, for example with ToInt32, before calling them. Passing the structure ByRef lets
    ''' the native side fill it in place.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As CAPTUREPARMS) As Integer
    ''' <summary>
    ''' The Boolean return maps the native nonzero or zero result to True or False, so False means
    ''' the status could not be read.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As CAPSTATUS) As Boolean
    ''' <summary>
    ''' Reusable receive buffer for WM_CAP_GET_STATUS. Its contents are only current right after a
    ''' successful call.
    ''' </summary>
    Private lCapStatus As CAPSTATUS
    Private VideoHandle As IntPtr
    ''' <summary>
    ''' Returns the new window's handle, or IntPtr.Zero on failure, which should be checked before
    ''' sending any WM_CAP_* message to it.
    ''' </summary>
    Private Declare Auto Function capCreateCaptureWindow Lib "avicap32.dll" (ByVal lpszWindowName As String, ByVal dwStyle As Integer, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hWndParent As IntPtr, ByVal nID As Integer) As IntPtr

#End Region

#Region "Filecopy"
    ''' <summary>
    ''' The ANSI shell copy/move/delete call expects each source and target path list to end in two
    ''' null characters, for example path &amp; vbNullChar &amp; vbNullChar. With a single
    ''' terminator, the shell reads past the string.
    ''' </summary>
    Private Declare Function SHFileOperation Lib "shell32.dll" Alias "SHFileOperationA" (ByRef lpFileOp As SHFILEOPSTRUCT) As Integer

    ''' <summary>
    ''' Exactly one of these FO_* codes goes into the operation field to choose copy, delete, move
    ''' or rename.
    ''' </summary>
    Private Const FO_COPY As Short = &H2S
    Private Const FO_DELETE As Short = &H3S
    Private Const FO_MOVE As Short = &H1S
    Private Const FO_RENAME As Short = &H4S

    ''' <summary>
    ''' The FOF_* flags are bit values combined with Or. For example, FOF_SILENT Or
    ''' FOF_NOCONFIRMATION = &amp;H14 runs without a progress dialog or confirmation prompts. They
    ''' are Short because the structure's flag field is a 16-bit WORD.
    ''' </summary>
    Private Const FOF_ALLOWUNDO As Short = &H40S
    Private Const FOF_SILENT As Short = &H4S
    Private Const FOF_NOCONFIRMATION As Short = &H10S
    Private Const FOF_RENAMEONCOLLISION As Short = &H8S
    Private Const FOF_NOCONFIRMMKDIR As Short = &H200S
    Private Const FOF_FILESONLY As Short = &H80S
#End Region


End Class
