''' <summary>
''' Declares three records named after Windows capture-API types: driver capabilities, an
''' information chunk and a video buffer header. Sequential layout keeps their fields in declaration
''' order when marshaled.
''' </summary>
<System.Runtime.InteropServices.StructLayout( _
    System.Runtime.InteropServices.LayoutKind.Sequential)> _
Structure CAPDRIVERCAPS
    ''' <summary>
    ''' Each field is Private and a VB.NET Long, which is 64 bits wide, so these eleven fields span
    ''' 88 bytes.
    ''' </summary>
    Private wDeviceIndex As Long
    Private fHasOverlay As Long
    Private fHasDlgVideoSource As Long
    Private fHasDlgVideoFormat As Long
    Private fHasDlgVideoDisplay As Long
    Private fCaptureInitialized As Long
    Private fDriverSuppliesPalettes As Long
    Private hVideoIn As Long
    Private hVideoOut As Long
    Private hVideoExtIn As Long
    Private hVideoExtOut As Long
End Structure

<System.Runtime.InteropServices.StructLayout( _
    System.Runtime.InteropServices.LayoutKind.Sequential)> _
Structure CAPINFOCHUNK
    ''' <summary>
    ''' Three eight-byte fields give 24 bytes.
    ''' </summary>
    Private fccInfoID As Long
    Private lpData As Long
    Private cbData As Long
End Structure

<System.Runtime.InteropServices.StructLayout( _
    System.Runtime.InteropServices.LayoutKind.Sequential)> _
Structure VIDEOHDR
    ''' <summary>
    ''' Nine eight-byte fields give 72 bytes.
    ''' </summary>
    Private lpData As Long
    Private dwBufferLength As Long
    Private dwBytesUsed As Long
    Private dwTimeCaptured As Long
    Private dwUser As Long
    Private dwFlags As Long
    Private dwReserved1 As Long
    Private dwReserved2 As Long
    Private dwReserved3 As Long
End Structure
