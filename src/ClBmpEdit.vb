' Holds one image as raw pixel arrays and edits them in place. PutBmp copies a bitmap's pixels
' into BmpArr24, and into BmpArr48 for 48-bit input, and records the width, height and row
' padding. The tone-curve, add/subtract, sharpness and demosaic routines then work on those
' arrays, and GetBmp24RGB or GetBmp48RGB build new bitmaps from them. Because every routine reads
' the shared size fields, PutBmp must run first and again whenever the image size changes. Pixel
' access turns an x, y, channel triple into a flat index that includes the per-row padding.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Public Class ClBmpEdit

    ''' <summary>
    ''' Filled only when PutBmp receives a 48bppRgb bitmap; holds width*height*3 16-bit samples
    ''' copied in one block from the first scan line address onward.
    ''' </summary>
    Public BmpArr48() As Short 'array for 48bppRGB
    ''' <summary>
    ''' Holds Stride*Height bytes, so each row ends with BmpWidthRest padding bytes; inside a pixel
    ''' the GDI+ 24bpp byte order is blue, green, red.
    ''' </summary>
    Public BmpArr24() As Byte  '24 bits rgb, top to bot, bmi topdown, col from left to right
    Private BmpWidth As Integer
    ''' <summary>
    ''' Padding bytes at the end of each 24-bit row: rows of 3*width bytes are rounded up to a
    ''' multiple of 4, which makes the padding equal width mod 4, e.g. width 5 gives 15 data bytes,
    ''' stride 16, rest 1.
    ''' </summary>
    Private BmpWidthRest As Integer
    Private BmpHeight As Integer
    ''' <summary>
    ''' Start time written by timestart and read by timestop.
    ''' </summary>
    Private ti As Date
    ''' <summary>
    ''' Full-scale value of the square-root curve in Sqr; the lookup table is filled only up to this
    ''' index.
    ''' </summary>
    Private Const Max48 As Short = 8192
    Private Hist24(255, 2) As Int64 'default=Zero
    Private Hist24Max(2) As Byte
    Private Hist24Min(2) As Byte
    Private Hist24p(255, 2) As Integer 'default=Zero, normalized to 65536

    ''' <summary>
    ''' Loads a bitmap into the arrays and returns its 24-bit form; every other member depends on
    ''' the size fields and arrays set here.
    ''' </summary>
    Public Function PutBmp(ByRef bmp As Bitmap) As Bitmap
        Dim rec As Rectangle
        Dim srcData As BitmapData
        Dim srcScan0 As IntPtr
        Dim Len As Integer
        Dim bmp24 As Bitmap

        BmpHeight = bmp.Height
        BmpWidth = bmp.Width
        ' Width mod 4 via Int, which is the 24-bit row padding used by the pixel index formula.
        BmpWidthRest = BmpWidth - 4 * Int(BmpWidth / 4)
        rec = New Rectangle(0, 0, bmp.Width, bmp.Height)
        ' Number of 16-bit samples for the 48-bit copy, without row padding.
        Len = bmp.Width * bmp.Height * 3

        If bmp.PixelFormat = PixelFormat.Format48bppRgb Then
            Dim srcData48 As BitmapData = bmp.LockBits(rec, ImageLockMode.ReadOnly, bmp.PixelFormat)
            Dim srcScan48 As IntPtr = srcData48.Scan0
            ReDim BmpArr48(Len - 1)
            Marshal.Copy(srcScan48, BmpArr48, 0, Len) 'copiert 3*w*h *16bit db in start adr 
            bmp.UnlockBits(srcData48)
        End If
        ' Bmp2RGB24 returns the same instance for 24-bit input, so the returned bitmap may be the
        ' caller's own object; for other formats it is a new bitmap owned by the caller.
        bmp24 = Bmp2RGB24(bmp)
        srcData = bmp24.LockBits(rec, ImageLockMode.ReadOnly, bmp24.PixelFormat)
        srcScan0 = srcData.Scan0
        ' Len is recomputed from Stride so the padding bytes are copied too, which keeps the
        ' GetPix24 index formula valid.
        Len = srcData.Stride * bmp24.Height
        ReDim BmpArr24(Len - 1)
        Marshal.Copy(srcScan0, BmpArr24, 0, Len) 'copiert stride*h 8bit db in start adr 
        bmp24.UnlockBits(srcData)
        Return bmp24
    End Function

    ''' <summary>
    ''' Builds a new 24-bit bitmap either from BmpArr24 directly or by going through a 48-bit bitmap
    ''' made from BmpArr48.
    ''' </summary>
    Public Function GetBmp24RGB(Optional ByVal From48RGB As Boolean = False) As Bitmap
        Dim rec As Rectangle
        Dim dstScan0 As IntPtr
        Const PF24 As PixelFormat = PixelFormat.Format24bppRgb
        Const PF48 As PixelFormat = PixelFormat.Format48bppRgb
        Dim Len As Integer
        Dim bmp, bmp3 As Bitmap
        Dim dstData As BitmapData

        rec = New Rectangle(0, 0, BmpWidth, BmpHeight)

        Len = BmpWidth * BmpHeight * 3 '*8bit d.h. 16bit, 3 pixel, w*h
        If From48RGB Then
            bmp = New Bitmap(BmpWidth, BmpHeight, PF48)
            dstData = bmp.LockBits(rec, ImageLockMode.WriteOnly, bmp.PixelFormat)
            dstScan0 = dstData.Scan0
            ' Needs BmpArr48 from a 48-bit PutBmp; if it is still Nothing, Marshal.Copy throws.
            Marshal.Copy(BmpArr48, 0, dstScan0, Len) 'copiert 3*w*h *16bit db in start adr 
            bmp.UnlockBits(dstData)
            bmp3 = Bmp2RGB24(bmp)
            ' For this 48-bit input Bmp2RGB24 drew into a new bitmap, so disposing the temporary
            ' does not affect bmp3.
            bmp.Dispose()
            Return bmp3
        Else
            bmp3 = New Bitmap(BmpWidth, BmpHeight, PF24)
            dstData = bmp3.LockBits(rec, ImageLockMode.WriteOnly, bmp3.PixelFormat)
            dstScan0 = dstData.Scan0
            ' Copies the whole array, padding included; it fits because the new bitmap has the
            ' same width, and so the same stride, as the one PutBmp read.
            Marshal.Copy(BmpArr24, 0, dstScan0, BmpArr24.Length) 'copiert stride*h 8bit db in start adr 
            bmp3.UnlockBits(dstData)
            Return bmp3
        End If
    End Function

    ''' <summary>
    ''' Builds a new 48bppRgb bitmap from BmpArr48 using the size recorded by PutBmp; the caller
    ''' owns and disposes it.
    ''' </summary>
    Public Function GetBmp48RGB() As Bitmap
        Dim rec As Rectangle
        Dim dstData As BitmapData
        Dim dstScan0 As IntPtr
        Const PF48 As PixelFormat = PixelFormat.Format48bppRgb
        Dim Len As Integer
        Dim bmp As Bitmap

        rec = New Rectangle(0, 0, BmpWidth, BmpHeight)

        Len = BmpWidth * BmpHeight * 3 '*16bit, 3 pixel, w*h
        bmp = New Bitmap(BmpWidth, BmpHeight, PF48)
        dstData = bmp.LockBits(rec, ImageLockMode.WriteOnly, bmp.PixelFormat)
        dstScan0 = dstData.Scan0
        Marshal.Copy(BmpArr48, 0, dstScan0, Len) 'copiert 3*w*h *16bit db in start adr 
        bmp.UnlockBits(dstData)
        Return bmp
    End Function

    ''' <summary>
    ''' Applies a square-root tone curve through lookup tables to either or both arrays; with Rgb48
    ''' True, BmpArr48 must have been filled by PutBmp, otherwise GetUpperBound throws.
    ''' </summary>
    Public Sub Sqr(Optional ByVal Rgb24 As Boolean = True, Optional ByVal Rgb48 As Boolean = True)
        Dim ptr As Integer
        Dim mul As Single
        Dim sqarr48(32767) As Single
        Dim Limit
        Dim mul24 As Single
        Dim sqarr24(255) As Single
        Dim Limit24
        Dim Ende24 As Integer
        Dim Ende48 As Integer
        Dim pr2 As Integer
        If Rgb48 Then
            ' mul equals sqrt(8192) ≈ 90.5, so each table entry is sqrt(t*8192): 2048 maps to 4096
            ' and 8192 to itself, keeping the end points and lifting the mid-tones.
            mul = CSng(Max48 / Math.Sqrt(Max48))
            Limit = sqarr48.GetUpperBound(0)
            For ptr = 0 To Max48
                sqarr48(ptr) = Math.Sqrt(ptr) * mul
            Next

            Ende48 = BmpArr48.GetUpperBound(0)
            For ptr = 0 To Ende48
                ' Each sample is used as a table index, so it must lie in 0..32767; the Single
                ' result is rounded when stored as Short.
                BmpArr48(ptr) = sqarr48(BmpArr48(ptr))
            Next

        End If

        If Rgb24 Then
            ' mul24 equals sqrt(255) ≈ 15.97, so 16 maps to 63.9 → 64, 64 to 127.7 → 128, and 255
            ' to 255.
            mul24 = CSng(255 / Math.Sqrt(255))
            Limit24 = sqarr24.GetUpperBound(0)
            For pr2 = 0 To Limit24
                sqarr24(pr2) = CSng(Math.Sqrt(pr2) * mul24)
            Next

            Ende24 = BmpArr24.GetUpperBound(0)
            For pr2 = 0 To Ende24
                ' Padding bytes go through the table too; a padding byte of 0 stays 0.
                BmpArr24(pr2) = sqarr24(BmpArr24(pr2))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Subtracts another byte array element by element, clamped at 0, e.g. 40 - 100 gives 0. It
    ''' returns False when the upper bounds differ or any exception occurs, such as a Nothing
    ''' argument.
    ''' </summary>
    Public Function Subtract24(ByVal Array24() As Byte) As Boolean
        Dim ptr As Integer
        Dim Val As Integer
        Try
            If Array24.GetUpperBound(0) = BmpArr24.GetUpperBound(0) Then
                Const Min As Integer = 0
                For ptr = 0 To BmpArr24.GetUpperBound(0)
                    ' Val is an Integer so the difference can go negative before clamping instead
                    ' of overflowing Byte.
                    Val = BmpArr24(ptr)
                    Val = Math.Max(Val - Array24(ptr), Min)
                    BmpArr24(ptr) = Val
                Next
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds another byte array element by element, capped at 255, e.g. 200 + 100 gives 255. It
    ''' returns False on a size mismatch; there is no Try, so a Nothing argument throws.
    ''' </summary>
    Public Function Add24(ByVal Array24() As Byte) As Boolean
        Dim ptr As Integer
        Dim Val As Integer
        If Array24.GetUpperBound(0) = BmpArr24.GetUpperBound(0) Then
            Const Max As Integer = 255
            For ptr = 0 To BmpArr24.GetUpperBound(0)
                Val = BmpArr24(ptr)
                Val = Math.Min(Val + Array24(ptr), Max)
                BmpArr24(ptr) = Val
            Next
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Computes a sharpness score from the green byte of BmpArr24. For each pixel it sums the
    ''' absolute differences to the pixels 1, 2 and 3 steps to the right and below, weights each
    ''' distance by 1/i, and scales the total to a 640x480 image, so a higher value means more local
    ''' contrast.
    ''' </summary>
    Public Function Schaerfe() As Integer
        Dim xptr, yptr, i As Integer
        Dim res As Int64
        Dim req As Integer
        Dim LT As Integer
        Const Resol As Integer = 3
        Dim diff() As Integer

        ' Width minus 4, so x + 3 stays inside the row; the height limit works the same way for y
        ' + 3.
        Dim w As Integer = BmpWidth - Resol - 1
        Dim h As Integer = BmpHeight - Resol - 1

        ReDim diff(Resol)
        LT = BmpWidth
        For xptr = 0 To w
            For yptr = 0 To h
                ' Channel 1 is the green byte in the B,G,R pixel order.
                req = GetPix24(xptr, yptr, 1)
                For i = 1 To Resol
                    diff(i) = diff(i) + Math.Abs(req - GetPix24(xptr + i, yptr, 1)) _
                               + Math.Abs(req - GetPix24(xptr, yptr + i, 1))
                Next
            Next
        Next

        res = 0
        For i = 1 To Resol
            ' Distance i counts 1/i, e.g. a summed difference of 300 at distance 3 adds 100.
            res = res + diff(i) / i
        Next

        ' Normalises to 640x480 pixels, e.g. a 1280x960 image is multiplied by 0.25.
        res = res * 640 * 480 / BmpWidth / BmpHeight

        ' CInt throws OverflowException if the scaled score exceeds the Integer range.
        Return CInt(res)
    End Function

    ''' <summary>
    ''' Returns a 24bppRgb bitmap: the same object for 24-bit input, a newly drawn copy for any
    ''' other format, and Nothing for Nothing.
    ''' </summary>
    Public Function Bmp2RGB24(ByVal bmp As Bitmap) As Bitmap
        If bmp IsNot Nothing Then
            If bmp.PixelFormat = PixelFormat.Format24bppRgb Then 'gleichwertiges Bmp rausgeben
                ' Same instance, not a copy, so disposing the result also disposes the argument.
                Return bmp
            Else 'konvertieren, aus 48bpp -> 24bpp bzw RGB565
                Dim bmpRgb24
                Dim srcSourceGraphics As Graphics
                Dim dstDestination_rect As Rectangle
                bmpRgb24 = New Bitmap(bmp.Width, bmp.Height, PixelFormat.Format24bppRgb)
                ' Create a destination rectangle based on your image's dimensions
                dstDestination_rect = New Rectangle(0, 0, bmp.Width, bmp.Height)
                ' DrawImage into a rectangle of the source size copies the picture while GDI+
                ' converts it to the destination's pixel format.
                srcSourceGraphics = Graphics.FromImage(bmpRgb24)
                ' Resize the image and place it into the destination rectangle
                srcSourceGraphics.DrawImage(bmp, dstDestination_rect)
                srcSourceGraphics.Dispose()
                Return bmpRgb24
            End If
        Else
            Return bmp 'kein bmp
        End If
    End Function

    ''' <summary>
    ''' Counterpart of Bmp2RGB24 for 48bppRgb: returns the same object for 48-bit input, a drawn
    ''' copy otherwise, and Nothing for Nothing.
    ''' </summary>
    Public Function Bmp2RGB48(ByVal bmp As Bitmap) As Bitmap
        If bmp IsNot Nothing Then
            If bmp.PixelFormat = PixelFormat.Format48bppRgb Then 'gleichwertiges Bmp rausgeben
                Return bmp
            Else 'konvertieren, aus 24bpp -> 48bpp
                Dim bmpRgb48
                Dim srcSourceGraphics As Graphics
                Dim dstDestination_rect As Rectangle
                bmpRgb48 = New Bitmap(bmp.Width, bmp.Height, PixelFormat.Format48bppRgb)
                ' Create a destination rectangle based on your image's dimensions
                dstDestination_rect = New Rectangle(0, 0, bmp.Width, bmp.Height)
                srcSourceGraphics = Graphics.FromImage(bmpRgb48)
                ' Resize the image and place it into the destination rectangle
                srcSourceGraphics.DrawImage(bmp, dstDestination_rect)
                srcSourceGraphics.Dispose()
                Return bmpRgb48
            End If
        Else
            Return bmp 'kein bmp
        End If
    End Function

    ''' <summary>
    ''' Uses the GetPix24 index formula, with its per-row BmpWidthRest term, on BmpArr48.
    ''' </summary>
    Private Function GetPix48(ByVal x As Integer, ByVal y As Integer, ByVal c As Byte) As Integer
        Return BmpArr48((3 * (y * BmpWidth + x) + c) + (y * BmpWidthRest))
    End Function

    ''' <summary>
    ''' Flat index into BmpArr24: e.g. width 5 (rest 1), pixel (2,1), channel 1 gives 3*(5+2)+1+1 =
    ''' 23, which is row start 16 plus 6 plus 1.
    ''' </summary>
    Private Function GetPix24(ByVal x As Integer, ByVal y As Integer, ByVal c As Byte) As Short
        Return BmpArr24((3 * (y * BmpWidth + x) + c) + (y * BmpWidthRest))
    End Function

    ''' <summary>
    ''' Writes val into BmpArr48 at the GetPix48 index; returns 1, or 0 when the index is out of
    ''' range or val does not fit a Short.
    ''' </summary>
    Private Function SetPix48(ByVal x As Integer, ByVal y As Integer, ByVal c As Byte, ByVal val As Integer, ByVal arr() As Short) As Byte
        Try
            Dim pos As Integer = (3 * (y * BmpWidth + x) + c) + (y * BmpWidthRest)
            BmpArr48(pos) = CShort(val)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Writes val into arr at the GetPix24 index. An out-of-range index, or CByte on a value
    ''' outside 0..255, is caught and gives 0; Cfa2Rgb24P ignores this result.
    ''' </summary>
    Private Function SetPix24(ByVal x As Integer, ByVal y As Integer, ByVal c As Byte, ByVal val As Integer, ByVal arr() As Byte) As Byte
        Try
            Dim pos As Integer = (3 * (y * BmpWidth + x) + c) + (y * BmpWidthRest)
            arr(pos) = CByte(val)
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Demosaics a colour-filter image whose raw sample sits in byte 0 of each pixel, writing full
    ''' colour into a new array through bilinear neighbour averages. mode picks one of four sample
    ''' layouts. It returns True and replaces BmpArr24 on success, or False with BmpArr24 unchanged.
    ''' </summary>
    Public Function Cfa2Rgb24P(ByVal mode) As Object
        Const cR As Byte = 2 'R,G,Gl,B
        Const cG As Byte = 1
        Const cGl As Byte = 0
        Dim cX As Byte
        Dim cY As Byte
        Dim cZ As Byte

        cX = cR : cY = cG : cZ = cGl
        ' Modes 2 and 4 swap which output byte, 2 or 0, receives the cX and cZ samples; green
        ' always goes to byte 1.
        If mode = 2 Or mode = 4 Then cX = cGl : cZ = cR

        Try
            Dim Raw24 As Integer
            Dim Raw24P() As Byte
            Dim Rw2 As Integer
            Dim Rw1 As Integer
            Dim xptr As Integer
            Dim yptr As Integer
            Dim yA As Integer
            Dim yB As Integer
            timestart()
            ' The output array matches the input size; padding bytes and any pixel not written
            ' below stay 0.
            ReDim Raw24P(BmpArr24.GetUpperBound(0))
            ' Below mode 3, cX samples lie at even x/even y and cZ at odd x/odd y; from mode 3 up,
            ' cX lies at even x/odd y and cZ at odd x/even y; all other sites are green.
            If mode < 3 Then
                'copy first row
                Raw24 = GetPix24(0, 0, 0)
                ' The four corners are set one by one since each has neighbours on two sides only;
                ' e.g. at (0,0) green averages the right and lower samples, and cZ takes the
                ' diagonal (1,1).
                SetPix24(0, 0, cX, Raw24, Raw24P)
                Rw1 = CInt((GetPix24(1, 0, 0) + GetPix24(0, 1, 0)) / 2)
                SetPix24(0, 0, cY, Rw1, Raw24P)
                Rw2 = GetPix24(1, 1, 0)
                SetPix24(0, 0, cZ, Rw2, Raw24P)

                Raw24 = GetPix24(BmpWidth - 2, 0, 0)
                SetPix24(BmpWidth - 1, 0, cX, Raw24, Raw24P)
                Rw1 = GetPix24(BmpWidth - 1, 0, 0)
                SetPix24(BmpWidth - 1, 0, cY, Rw1, Raw24P)
                Rw2 = GetPix24(BmpWidth - 1, 1, 0)
                SetPix24(BmpWidth - 1, 0, cZ, Rw2, Raw24P)

                Raw24 = GetPix24(BmpWidth - 2, BmpHeight - 2, 0)
                SetPix24(BmpWidth - 1, BmpHeight - 1, cX, Raw24, Raw24P)
                Rw1 = CInt((GetPix24(BmpWidth - 2, BmpHeight - 1, 0) + GetPix24(BmpWidth - 1, BmpHeight - 2, 0)) / 2)
                SetPix24(BmpWidth - 1, BmpHeight - 1, cY, Rw1, Raw24P)
                Rw2 = GetPix24(BmpWidth - 1, BmpHeight - 1, 0)
                SetPix24(BmpWidth - 1, BmpHeight - 1, cZ, Rw2, Raw24P)

                'copy last row
                Raw24 = GetPix24(0, BmpHeight - 2, 0)
                SetPix24(0, BmpHeight - 1, cX, Raw24, Raw24P)
                Rw1 = GetPix24(0, BmpHeight - 1, 0)
                SetPix24(0, BmpHeight - 1, cY, Rw1, Raw24P)
                Rw2 = GetPix24(1, BmpHeight - 1, 0)
                SetPix24(0, BmpHeight - 1, cZ, Rw2, Raw24P)

                ' Top row, columns 1..W-2 in pairs, using row 1 in place of the missing row above.
                For xptr = 1 To BmpWidth - 3 Step 2
                    Raw24 = Raw24H(xptr, 0)
                    SetPix24(xptr, 0, cX, Raw24, Raw24P)
                    Rw1 = Raw24O(xptr, 0)
                    SetPix24(xptr, 0, cY, Rw1, Raw24P)
                    Rw2 = Raw24O(xptr, 1)
                    SetPix24(xptr, 0, cZ, Rw2, Raw24P)
                    Raw24 = Raw24O(xptr + 1, 0)
                    SetPix24(xptr + 1, 0, cX, Raw24, Raw24P)
                    Rw1 = Raw24H(xptr + 1, 0)
                    SetPix24(xptr + 1, 0, cY, Rw1, Raw24P)
                    Rw2 = Raw24H(xptr + 1, 1)
                    SetPix24(xptr + 1, 0, cZ, Rw2, Raw24P)
                Next
                ' The bottom row is handled here only for an even height, where row H-1 lies just
                ' past the last pair the interior loop covers.
                If Int(BmpHeight / 2) * 2 = BmpHeight Then
                    yptr = BmpHeight - 1
                    For xptr = 1 To BmpWidth - 3 Step 2
                        Raw24 = Raw24H(xptr, yptr - 1)
                        SetPix24(xptr, yptr, cX, Raw24, Raw24P)
                        Rw1 = Raw24H(xptr, yptr)
                        SetPix24(xptr, yptr, cY, Rw1, Raw24P)
                        Rw2 = Raw24O(xptr, yptr)
                        SetPix24(xptr, yptr, cZ, Rw2, Raw24P)
                        Raw24 = Raw24O(xptr + 1, yptr - 1)
                        SetPix24(xptr + 1, yptr, cX, Raw24, Raw24P)
                        Rw1 = Raw24O(xptr + 1, yptr)
                        SetPix24(xptr + 1, yptr, cY, Rw1, Raw24P)
                        Rw2 = Raw24H(xptr + 1, yptr)
                        SetPix24(xptr + 1, yptr, cZ, Rw2, Raw24P)
                    Next
                End If
                ' Left column, rows 1..H-2 in pairs, using column 1 as the only horizontal
                ' neighbour.
                For yptr = 1 To BmpHeight - 3 Step 2
                    Raw24 = Raw24V(0, yptr)
                    SetPix24(0, yptr, cX, Raw24, Raw24P)
                    Rw1 = Raw24O(0, yptr)
                    SetPix24(0, yptr, cY, Rw1, Raw24P)
                    Rw2 = Raw24O(1, yptr)
                    SetPix24(0, yptr, cZ, Rw2, Raw24P)
                    Raw24 = Raw24O(0, yptr + 1)
                    SetPix24(0, yptr + 1, cX, Raw24, Raw24P)
                    Rw1 = Raw24V(0, yptr + 1)
                    SetPix24(0, yptr + 1, cY, Rw1, Raw24P)
                    Rw2 = Raw24V(1, yptr + 1)
                    SetPix24(0, yptr + 1, cZ, Rw2, Raw24P)
                Next
                'copy last col
                xptr = BmpWidth - 1
                ' Right column, mirroring the left one with column W-2 as the only horizontal
                ' neighbour.
                For yptr = 1 To BmpHeight - 3 Step 2
                    Raw24 = Raw24V(xptr - 1, yptr)
                    SetPix24(xptr, yptr, cX, Raw24, Raw24P)
                    Rw1 = Raw24V(xptr, yptr)
                    SetPix24(xptr, yptr, cY, Rw1, Raw24P)
                    Rw2 = Raw24O(xptr, yptr)
                    SetPix24(xptr, yptr, cZ, Rw2, Raw24P)
                    Raw24 = Raw24O(xptr - 1, yptr + 1)
                    SetPix24(xptr, yptr + 1, cX, Raw24, Raw24P)
                    Rw1 = Raw24O(xptr, yptr + 1)
                    SetPix24(xptr, yptr + 1, cY, Rw1, Raw24P)
                    Rw2 = Raw24V(xptr, yptr + 1)
                    SetPix24(xptr, yptr + 1, cZ, Rw2, Raw24P)
                Next
            Else
                'copy first row
                Raw24 = GetPix24(0, 1, 0)
                ' In this layout the corner's cX sample comes from row 1 and its cZ from column 1,
                ' because (0,0) itself is green.
                SetPix24(0, 0, cX, Raw24, Raw24P)
                Rw1 = GetPix24(0, 0, 0)
                SetPix24(0, 0, cY, Rw1, Raw24P)
                Rw2 = GetPix24(1, 0, 0)
                SetPix24(0, 0, cZ, Rw2, Raw24P)

                Raw24 = GetPix24(BmpWidth - 2, 1, 0)
                SetPix24(BmpWidth - 1, 0, cX, Raw24, Raw24P)
                Rw1 = CInt((GetPix24(BmpWidth - 2, 0, 0) + GetPix24(BmpWidth - 1, 1, 0)) / 2)
                SetPix24(BmpWidth - 1, 0, cY, Rw1, Raw24P)
                Rw2 = GetPix24(BmpWidth - 1, 0, 0)
                SetPix24(BmpWidth - 1, 0, cZ, Rw2, Raw24P)

                Raw24 = GetPix24(BmpWidth - 2, BmpHeight - 1, 0)
                SetPix24(BmpWidth - 1, BmpHeight - 1, cX, Raw24, Raw24P)
                Rw1 = GetPix24(BmpWidth - 1, BmpHeight - 1, 0)
                SetPix24(BmpWidth - 1, BmpHeight - 1, cY, Rw1, Raw24P)
                Rw2 = GetPix24(BmpWidth - 1, BmpHeight - 2, 0)
                SetPix24(BmpWidth - 1, BmpHeight - 1, cZ, Rw2, Raw24P)

                'copy last row
                Raw24 = GetPix24(0, BmpHeight - 1, 0)
                SetPix24(0, BmpHeight - 1, cX, Raw24, Raw24P)
                Rw1 = CInt((GetPix24(0, BmpHeight - 2, 0) + GetPix24(1, BmpHeight - 1, 0)) / 2)
                SetPix24(0, BmpHeight - 1, cY, Rw1, Raw24P)
                Rw2 = GetPix24(1, BmpHeight - 2, 0)
                SetPix24(0, BmpHeight - 1, cZ, Rw2, Raw24P)

                ' Top row for this layout: odd columns are green and even columns carry cZ.
                For xptr = 1 To BmpWidth - 3 Step 2
                    Raw24 = Raw24H(xptr, 1)
                    SetPix24(xptr, 0, cX, Raw24, Raw24P)
                    Rw1 = Raw24H(xptr, 0)
                    SetPix24(xptr, 0, cY, Rw1, Raw24P)
                    Rw2 = Raw24O(xptr, 0)
                    SetPix24(xptr, 0, cZ, Rw2, Raw24P)
                    Raw24 = Raw24O(xptr + 1, 1)
                    SetPix24(xptr + 1, 0, cX, Raw24, Raw24P)
                    Rw1 = Raw24O(xptr + 1, 0)
                    SetPix24(xptr + 1, 0, cY, Rw1, Raw24P)
                    Rw2 = Raw24H(xptr + 1, 0)
                    SetPix24(xptr + 1, 0, cZ, Rw2, Raw24P)
                Next
                If Int(BmpHeight / 2) * 2 = BmpHeight Then
                    yptr = BmpHeight - 1
                    For xptr = 1 To BmpWidth - 3 Step 2
                        Raw24 = Raw24H(xptr, yptr)
                        SetPix24(xptr, yptr, cX, Raw24, Raw24P)
                        Rw1 = Raw24O(xptr, yptr)
                        SetPix24(xptr, yptr, cY, Rw1, Raw24P)
                        Rw2 = Raw24O(xptr, yptr - 1)
                        SetPix24(xptr, yptr, cZ, Rw2, Raw24P)
                        Raw24 = Raw24O(xptr + 1, yptr)
                        SetPix24(xptr + 1, yptr, cX, Raw24, Raw24P)
                        Rw1 = Raw24H(xptr + 1, yptr)
                        SetPix24(xptr + 1, yptr, cY, Rw1, Raw24P)
                        Rw2 = Raw24H(xptr + 1, yptr - 1)
                        SetPix24(xptr + 1, yptr, cZ, Rw2, Raw24P)
                    Next
                End If
                For yptr = 1 To BmpHeight - 3 Step 2
                    Raw24 = Raw24O(0, yptr)
                    SetPix24(0, yptr, cX, Raw24, Raw24P)
                    Rw1 = Raw24V(0, yptr)
                    SetPix24(0, yptr, cY, Rw1, Raw24P)
                    Rw2 = Raw24V(1, yptr)
                    SetPix24(0, yptr, cZ, Rw2, Raw24P)
                    Raw24 = Raw24V(0, yptr + 1)
                    SetPix24(0, yptr + 1, cX, Raw24, Raw24P)
                    Rw1 = Raw24O(0, yptr + 1)
                    SetPix24(0, yptr + 1, cY, Rw1, Raw24P)
                    Rw2 = Raw24O(1, yptr + 1)
                    SetPix24(0, yptr + 1, cZ, Rw2, Raw24P)
                Next
                'copy last col
                xptr = BmpWidth - 1
                For yptr = 1 To BmpHeight - 3 Step 2
                    Raw24 = Raw24O(xptr - 1, yptr)
                    SetPix24(xptr, yptr, cX, Raw24, Raw24P)
                    Rw1 = Raw24O(xptr, yptr)
                    SetPix24(xptr, yptr, cY, Rw1, Raw24P)
                    Rw2 = Raw24V(xptr, yptr)
                    SetPix24(xptr, yptr, cZ, Rw2, Raw24P)
                    Raw24 = Raw24V(xptr - 1, yptr + 1)
                    SetPix24(xptr, yptr + 1, cX, Raw24, Raw24P)
                    Rw1 = Raw24V(xptr, yptr + 1)
                    SetPix24(xptr, yptr + 1, cY, Rw1, Raw24P)
                    Rw2 = Raw24O(xptr, yptr + 1)
                    SetPix24(xptr, yptr + 1, cZ, Rw2, Raw24P)
                Next
            End If

            ' xM and yM choose which row of each pair is yA, the row where odd x carries cZ; yB is
            ' the row where even x carries cX.
            Dim xM, yM As Byte
            If mode < 3 Then
                xM = 0
                yM = 1
            Else
                xM = 1
                yM = 0
            End If

            ' Interior pass in 2x2 blocks over columns xptr, xptr+1 and rows yA, yB, e.g. width
            ' and height 6 give xptr and yptr 1 and 3, covering rows and columns 1..4. At each
            ' site X, T, O, V or H is chosen by which colour the site holds.
            For yptr = 1 To BmpHeight - 3 Step 2
                yA = yptr + xM
                yB = yptr + yM
                For xptr = 1 To BmpWidth - 3 Step 2
                    ' At a cZ site, cX is the average of the four diagonals and green the average
                    ' of the four direct neighbours.
                    Raw24 = Raw24X(xptr, yA)
                    SetPix24(xptr, yA, cX, Raw24, Raw24P)
                    Rw1 = Raw24T(xptr, yA)
                    SetPix24(xptr, yA, cY, Rw1, Raw24P)
                    Rw2 = Raw24O(xptr, yA)
                    SetPix24(xptr, yA, cZ, Rw2, Raw24P)
                    ' Green site in the cZ row: cZ neighbours lie left and right (H), cX
                    ' neighbours above and below (V).
                    Raw24 = Raw24V(xptr + 1, yA)
                    SetPix24(xptr + 1, yA, cX, Raw24, Raw24P)
                    Rw1 = Raw24O(xptr + 1, yA)
                    SetPix24(xptr + 1, yA, cY, Rw1, Raw24P)
                    Rw2 = Raw24H(xptr + 1, yA)
                    SetPix24(xptr + 1, yA, cZ, Rw2, Raw24P)

                    ' Green site in the cX row: cX lies left and right (H), cZ above and below
                    ' (V).
                    Raw24 = Raw24H(xptr, yB)
                    SetPix24(xptr, yB, cX, Raw24, Raw24P)
                    Rw1 = Raw24O(xptr, yB)
                    SetPix24(xptr, yB, cY, Rw1, Raw24P)
                    Rw2 = Raw24V(xptr, yB)
                    SetPix24(xptr, yB, cZ, Rw2, Raw24P)
                    ' cX site: green from the four direct neighbours, cZ from the diagonals.
                    Raw24 = Raw24O(xptr + 1, yB)
                    SetPix24(xptr + 1, yB, cX, Raw24, Raw24P)
                    Rw1 = Raw24T(xptr + 1, yB)
                    SetPix24(xptr + 1, yB, cY, Rw1, Raw24P)
                    Rw2 = Raw24X(xptr + 1, yB)
                    SetPix24(xptr + 1, yB, cZ, Rw2, Raw24P)
                Next
            Next

            ' BmpArr24 is swapped only after the full pass, so every helper reads the raw samples
            ' and never values already written.
            Cfa2Rgb24P = True
            BmpArr24 = Raw24P
        Catch ex As Exception
            Cfa2Rgb24P = False
        End Try
    End Function

    ''' <summary>
    ''' Average of the four direct neighbours' byte 0; CByte rounds half to even.
    ''' </summary>
    Private Function Raw24T(ByVal x As Integer, ByVal y As Integer) As Byte
        Return CByte((GetPix24(x - 1, y, 0) + GetPix24(x + 1, y, 0) + GetPix24(x, y - 1, 0) + GetPix24(x, y + 1, 0)) / 4) 'T
    End Function

    ''' <summary>
    ''' Raw byte 0 of the pixel itself.
    ''' </summary>
    Private Function Raw24O(ByVal x As Integer, ByVal y As Integer) As Byte
        Return CByte(GetPix24(x, y, 0)) 'Original
    End Function

    ''' <summary>
    ''' Average of the four diagonal neighbours' byte 0.
    ''' </summary>
    Private Function Raw24X(ByVal x As Integer, ByVal y As Integer) As Byte
        Return CByte((GetPix24(x - 1, y - 1, 0) + GetPix24(x - 1, y + 1, 0) + GetPix24(x + 1, y - 1, 0) + GetPix24(x + 1, y + 1, 0)) / 4) 'X
    End Function

    ''' <summary>
    ''' Average of the left and right samples, e.g. 10 and 13 give 11.5 → 12, while 10 and 11 give
    ''' 10.5 → 10 under round-half-to-even.
    ''' </summary>
    Private Function Raw24H(ByVal x As Integer, ByVal y As Integer) As Byte
        Return CByte((GetPix24(x - 1, y, 0) + GetPix24(x + 1, y, 0)) / 2) 'H
    End Function

    ''' <summary>
    ''' Average of the samples above and below.
    ''' </summary>
    Private Function Raw24V(ByVal x As Integer, ByVal y As Integer) As Byte
        Return CByte((GetPix24(x, y - 1, 0) + GetPix24(x, y + 1, 0)) / 2) 'V
    End Function

    ''' <summary>
    ''' 48-bit counterparts of the Raw24 helpers; they read BmpArr48 and return Integer, so no byte
    ''' range applies.
    ''' </summary>
    Private Function Raw48T(ByVal x As Integer, ByVal y As Integer) As Integer
        Return CInt((GetPix48(x - 1, y, 0) + GetPix48(x + 1, y, 0) + GetPix48(x, y - 1, 0) + GetPix48(x, y + 1, 0)) / 4) 'T
    End Function

    Private Function Raw48O(ByVal x As Integer, ByVal y As Integer) As Integer
        Return GetPix48(x, y, 0) 'Original
    End Function

    Private Function Raw48X(ByVal x As Integer, ByVal y As Integer) As Integer
        Return CInt((GetPix48(x - 1, y - 1, 0) + GetPix48(x - 1, y + 1, 0) + GetPix48(x + 1, y - 1, 0) + GetPix48(x + 1, y + 1, 0)) / 4) 'X
    End Function

    Private Function Raw48H(ByVal x As Integer, ByVal y As Integer) As Integer
        Return CInt((GetPix48(x - 1, y, 0) + GetPix48(x + 1, y, 0)) / 2) 'H
    End Function

    Private Function Raw48V(ByVal x As Integer, ByVal y As Integer) As Integer
        Return CInt((GetPix48(x, y - 1, 0) + GetPix48(x, y + 1, 0)) / 2) 'V
    End Function

    ''' <summary>
    ''' Records the start time for timestop.
    ''' </summary>
    Private Sub timestart()
        ti = Date.Now
    End Sub

    ''' <summary>
    ''' Shows the milliseconds since timestart in the TssTest control of FormWebcam.
    ''' </summary>
    Private Sub timestop()
        Dim ts As TimeSpan = Date.Now - ti
        FormWebcam.TssTest.Text = "Dauer=" & ts.TotalMilliseconds.ToString("0")
    End Sub

End Class
