' Holds the webcam form's constructor and its disposal of designer components, plus per-form state
' fields, number format masks and callback delegates used by the class's other methods.
Partial Public Class FormWebcam
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is true; the Finally still disposes the base
        ' form if that release throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.

#Region " Felder und Konstanten "

    ''' <summary>
    ''' Format mask showing at most three decimals, e.g. 1.23456 becomes "1.235" and 2 becomes "2".
    ''' </summary>
    Private MaskDec3 As String = "0.###"
    Private Zoomvalue As Double = 1.0
    Private PanoDx As Integer = 0
    Private PanoDy As Integer = 0
    Private RawRequested As Boolean = False

    Private DeleteActive As Boolean = False
    Private ExifList As New ArrayList

    Private Starttime As DateTime = DateTime.Now

    ' füar die neue Messmethode:
    Public NeuesBildDa As Boolean = False

    ''' <summary>
    ''' VB array bounds are inclusive, so this holds 101 by 101 values.
    ''' </summary>
    Private Lum(100, 100) As Single

    ''' <summary>
    ''' Like MaskDec3 but with at most one or two decimals.
    ''' </summary>
    Private Mask1D As String = "0.#"
    Private Mask2D As String = "0.##"
#End Region

#Region " Callbacktargets "
    ''' <summary>
    ''' Each delegate is created once with the form, so the same instance stays referenced for the
    ''' form's lifetime.
    ''' </summary>
    Public delCaptureCallBack As New CallBackDelegate(AddressOf CaptureCallbackTarget)         ' fuer CaptureCallback
    Public delErrorCallBack As New CallBackDelegate(AddressOf ErrorCallbackTarget) ' fuer ErrorCallback
    Public delframeCallBack As New CallBackDelegate(AddressOf FrameCallbackTarget) ' fuer frameCallback
#End Region

End Class
