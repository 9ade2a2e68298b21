Imports System.Runtime.InteropServices
Public Class Win32

    Public Shared Sub AddImageToImageList(ByVal ImageList As ImageList, ByVal Image As Bitmap)
        Try

            If Environment.OSVersion.Version.Major > 5 OrElse _
                (Environment.OSVersion.Version.Major = 5 AndAlso _
                Environment.OSVersion.Version.Minor >= 1) Then
                AddImageToImageListXP(ImageList, Image)
            Else
                AddImageToImageListLegacy(ImageList, Image)
            End If
        Catch ex As Exception
            ' Any failure in the DIB path falls back to the thresholded copy.
            AddImageToImageListLegacy(ImageList, Image)
        End Try
    End Sub

    Friend Shared Sub AddImageToImageListLegacy( _
       ByVal ImageList As ImageList, ByVal Image As Bitmap)

        Dim loBmp As Bitmap
        Dim lnRow, lnPoint As Integer
        Dim lnCol As Integer
        Dim loColor As Color
        Dim lnAlpha As Integer

        Try
            loBmp = Image.Clone( _
                New Rectangle(0, 0, Image.Width, Image.Height), _
                Image.PixelFormat)
            For lnRow = 0 To loBmp.Height - 1
                For lnCol = 0 To loBmp.Width - 1
                    ' Pixels are read from the source and written to the clone, so the source
                    ' stays unchanged.
                    loColor = Image.GetPixel(lnCol, lnRow)
                    lnAlpha = loColor.A
                    ' Alpha becomes all or nothing: below 144 is fully transparent and 144 or more
                    ' is fully opaque. For example, 143 becomes 0 and 200 becomes 255.
                    If lnAlpha < 144 Then
                        lnAlpha = 0
                    Else
                        lnAlpha = 255
                    End If
                    loColor = Color.FromArgb(lnAlpha, loColor)
                    loBmp.SetPixel(lnCol, lnRow, loColor)
                Next lnCol
            Next lnRow
            ImageList.Images.Add(loBmp)
        Catch ex As Exception
            ' If cloning or SetPixel fails, for instance on an indexed pixel format, the original
            ' image is added unchanged.
            ImageList.Images.Add(Image)
        End Try

    End Sub

    '********************************************************************
    '  Description: Adds the image to the current image list using
    '               native XP-support functions. 
    '********************************************************************
    <StructLayoutAttribute(LayoutKind.Explicit)> _
    Public Class BITMAPINFO
        ''' <summary>
        ''' Offsets follow the 40-byte native BITMAPINFOHEADER. Colors at offset 40 stands for the
        ''' first colour table entry.
        ''' </summary>
        <FieldOffsetAttribute(0)> Public biSize As Integer
        <FieldOffsetAttribute(4)> Public biWidth As Integer
        <FieldOffsetAttribute(8)> Public biHeight As Integer
        <FieldOffsetAttribute(12)> Public biPlanes As Short
        <FieldOffsetAttribute(14)> Public biBitCount As Short
        <FieldOffsetAttribute(16)> Public biCompression As Integer
        <FieldOffsetAttribute(20)> Public biSizeImage As Integer
        <FieldOffsetAttribute(24)> Public biXPelsPerMeter As Integer
        <FieldOffsetAttribute(28)> Public biYPelsPerMeter As Integer
        <FieldOffsetAttribute(32)> Public biClrUsed As Integer
        <FieldOffsetAttribute(36)> Public biClrImportant As Integer
        <FieldOffsetAttribute(40)> Public Colors As Integer
    End Class

    ''' <summary>
    ''' Passing no mask leaves transparency to the 32-bit alpha channel.
    ''' </summary>
    <DllImport("comctl32.dll", EntryPoint:="ImageList_Add")> _
    Public Shared Function ImageList_Add( _
       ByVal hImageList As IntPtr, ByVal hBitMap As IntPtr, _
       ByVal hMask As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' With usage 0 and no section handle, the system allocates the pixel memory and returns its
    ''' address in ppvBits.
    ''' </summary>
    <DllImport("gdi32.dll", EntryPoint:="CreateDIBSection")> _
    Public Shared Function CreateDIBSection( _
       ByVal hdc As IntPtr, <[In]()> _
       <MarshalAs(UnmanagedType.LPStruct)> ByVal pbmi As BITMAPINFO, _
       ByVal iUsage As Integer, _
       ByRef ppvBits As IntPtr, ByVal hSection As IntPtr, _
       ByVal dwOffset As Integer) As IntPtr
    End Function

    <DllImport("kernel32.dll", EntryPoint:="RtlMoveMemory")> _
    Public Shared Function RtlMoveMemory( _
       ByVal dest As IntPtr, ByVal source As IntPtr, _
       ByVal dwcount As Integer) As Boolean
    End Function

    <DllImport("gdi32.dll", EntryPoint:="DeleteObject")> _
    Private Shared Function DeleteObject(ByVal hObject As IntPtr) As Boolean
    End Function

    Friend Shared Sub AddImageToImageListXP( _
       ByVal ImageList As ImageList, ByVal Image As Bitmap)

        Dim loBMD As System.Drawing.Imaging.BitmapData
        Dim loBmpClone, loBmp As Bitmap
        Dim loBMI As BITMAPINFO
        Dim lhBmp, loBmpData, loBmpBuffer As IntPtr
        Dim loRect As Rectangle
        Dim lnRow, lnPoint As Integer
        Dim lnCol As Integer
        Dim loColor As Color
        Dim loTopColor, loBottomColor As Color

        loBmpClone = Image.Clone( _
            New Rectangle(0, 0, Image.Width, Image.Height), _
            Image.PixelFormat)
        ' Scaled to the list's ImageSize, so the DIB matches the list's image dimensions.
        loBmp = New Bitmap(loBmpClone, ImageList.ImageSize)
        loBmpClone.Dispose()

        ' Vertically inverse the bitmap. 
        ' Note: This is done to match the orientation
        ' of the bitmap in the original API-based sample code.
        ' This orientation does seem to work with the current
        ' color processing algorithm as the result is more
        ' expected (e.g. Yellow is light-blue and vice versa). 
        For lnRow = 0 To (loBmp.Height / 2) - 1
            ' A DIB with positive biHeight is stored bottom-up while LockBits yields top-down
            ' rows, so the rows are mirrored first. With height 15, rows 0 to 6 swap with rows 14
            ' to 8 and row 7 stays.
            For lnCol = 0 To loBmp.Width - 1
                loTopColor = loBmp.GetPixel(lnCol, lnRow)
                loBottomColor = loBmp.GetPixel( _
                   lnCol, loBmp.Height - 1 - lnRow)
                loBmp.SetPixel(lnCol, loBmp.Height - 1 - lnRow, _
                    loTopColor)
                loBmp.SetPixel(lnCol, lnRow, loBottomColor)
            Next lnCol
        Next lnRow

        ' Step 1: Initializes BITMAPINFO object
        loBMI = New BITMAPINFO
        loBMI.biSize = 40
        ' 32 bits per pixel with compression left at 0 matches Format32bppArgb. Each row is then
        ' Width * 4 bytes with no padding, so Height * Stride equals the DIB size; a 16 by 16
        ' image copies 1024 bytes.
        loBMI.biBitCount = 32
        loBMI.biPlanes = 1
        loBMI.biWidth = loBmp.Width
        loBMI.biHeight = loBmp.Height

        ' Step 2: Initializes the buffer (destination) bitmap,
        ' gets the pointer to the DIB buffer
        lhBmp = CreateDIBSection(New IntPtr(0), loBMI, _
            0, loBmpBuffer, _
            New IntPtr(0), 0)

        ' Step 3: Gets the image bits
        loRect = New Rectangle(0, 0, loBmp.Width, loBmp.Height)

        ' Step 4: Copies the 32bppArgb bitmap to the image 
        ' bitmap buffer (memory alloc in Step 2).
        loBMD = loBmp.LockBits(loRect, _
            Imaging.ImageLockMode.ReadOnly, _
            Imaging.PixelFormat.Format32bppArgb)

        ' Step 5: gets the bitmap data buffer position
        loBmpData = loBMD.Scan0

        ' Step 6: Copy the data to the new buffer
        RtlMoveMemory(loBmpBuffer, loBmpData, _
            loBmp.Height * loBMD.Stride)

        ' Scan0 is valid only while the bits are locked, so unlocking must follow the copy.
        loBmp.UnlockBits(loBMD)
        loBmp.Dispose()

        ' Step 7: Adds the new bitmap to the image list
        ImageList_Add(ImageList.Handle, lhBmp, New IntPtr(0))
        DeleteObject(lhBmp)

    End Sub
End Class
