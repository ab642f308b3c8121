''' <summary>
''' Holds data layouts only, with no methods: a ten-byte status record, two records whose fields
''' follow the Windows video-capture CAPTUREPARMS and CAPSTATUS structures, and the POINTAPI pair
''' that CAPSTATUS embeds. Being structures, they are copied by value on assignment.
''' </summary>
Public Structure StrPecStatus
    Dim b0 As Byte
    Dim b1 As Byte
    Dim b2 As Byte
    Dim b3 As Byte
    Dim b4 As Byte
    ''' <summary>
    ''' Status, Pos1 and Pos2 sit at byte offsets 5, 6 and 7, and the other fields are named by
    ''' index, so b8 is the ninth byte.
    ''' </summary>
    Dim Status As Byte
    Dim Pos1 As Byte
    Dim Pos2 As Byte
    Dim b8 As Byte
    Dim b9 As Byte
End Structure


Public Structure CAPTUREPARMS
    ''' <summary>
    ''' Each field is a 32-bit Integer or a Boolean, which marshals as a four-byte value by default,
    ''' so the 24 fields span 96 bytes.
    ''' </summary>
    Dim dwRequestMicroSecPerFrame As Integer
    Dim fMakeUserHitOKToCapture As Boolean
    Dim wPercentDropForError As Integer
    Dim fYield As Boolean
    Dim dwIndexSize As Integer
    Dim wChunkGranularity As Integer
    Dim fUsingDOSMemory As Boolean
    Dim wNumVideoRequested As Integer
    Dim fCaptureAudio As Boolean
    Dim wNumAudioRequested As Integer
    Dim vKeyAbort As Integer
    Dim fAbortLeftMouse As Boolean
    Dim fAbortRightMouse As Boolean
    Dim fLimitEnabled As Boolean
    Dim wTimeLimit As Integer
    Dim fMCIControl As Boolean
    Dim fStepMCIDevice As Boolean
    Dim dwMCIStartTime As Integer
    Dim dwMCIStopTime As Integer
    Dim fStepCaptureAt2x As Boolean
    Dim wStepCaptureAverageFrames As Integer
    Dim dwAudioBufferSize As Integer
    Dim fDisableWriteCache As Boolean
    Dim AVStreamMaster As Integer
End Structure

Public Structure CAPSTATUS
    Dim uiImageWidth As Integer
    Dim uiImageHeight As Integer
    Dim fLiveWindow As Boolean
    Dim fOverlayWindow As Boolean
    Dim fScale As Boolean
    ''' <summary>
    ''' ptScroll is stored inline as two Integers because POINTAPI is a structure.
    ''' </summary>
    Dim ptScroll As POINTAPI
    Dim fUsingDefaultPalette As Boolean
    Dim fAudioHardware As Boolean
    Dim fCapFileExists As Boolean
    Dim dwCurrentVideoFrame As Integer
    Dim dwCurrentVideoFramesDropped As Integer
    Dim dwCurrentWaveSamples As Integer
    Dim dwCurrentTimeElapsedMS As Integer
    Dim hPalCurrent As Integer
    Dim fCapturingNow As Boolean
    Dim dwReturn As Integer
    Dim wNumVideoAllocated As Integer
    Dim wNumAudioAllocated As Integer
    Dim w As Integer
    Dim x As Integer
    Dim y As Integer
    Dim z As Integer
End Structure
Public Structure POINTAPI
    Dim x As Integer
    Dim y As Integer
End Structure
