' Converts a .NET Image or Icon into an OLE IPictureDisp. The image is reduced to a GDI handle,
' which is stored in a sequentially laid out descriptor class. That descriptor is marshaled to
' OleCreatePictureIndirect, which builds the picture object and takes ownership of the handle.
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.Security.Permissions

Module PictureConverter
    ''' <summary>
    ''' With PreserveSig False, a failing HRESULT is raised as an exception, and the declared return
    ''' value is the interface written to the out pointer.
    ''' </summary>
    <DllImport("OleAut32.dll", EntryPoint:="OleCreatePictureIndirect", ExactSpelling:=True, PreserveSig:=False)>
    Private Function OleCreatePictureIndirect(<MarshalAs(UnmanagedType.AsAny)> ByVal pPictDesc As Object, ByRef riid As Guid, ByVal fOwn As Boolean) As stdole.IPictureDisp
    End Function
    Private InterfaceGuid As Guid = GetType(stdole.IPictureDisp).GUID
    ''' <summary>
    ''' Picture type codes written into the descriptor's type field, telling OLE whether the handle
    ''' is a bitmap or an icon.
    ''' </summary>
    Private Const BitmapType As Int16 = 1, IconType As Int16 = 3
    Private ReadOnly HC As New HandleCollector(ResourceDecoder.DecryptString(708600628), 1000)
#Region "Image Conversion"
    Private Function CreatePictureFromIcon(ByVal ZeIcon As Icon) As stdole.IPictureDisp
        Dim ZePackage As New NativeStructs.IconPictureDesc(ZeIcon)
        Return OleCreatePictureIndirect(ZePackage, InterfaceGuid, True)
    End Function
    ''' <summary>
    ''' IPictureDisp une interface de Image et un IDispatch d'Ole
    ''' </summary>
    Friend Function CreatePictureFromImage(ByVal zeImage As Image) As stdole.IPictureDisp
        ' Images that are not Bitmaps are copied into a new Bitmap so that GetHbitmap can be
        ' called.
        Dim z As Bitmap
        If TypeOf zeImage Is Bitmap Then
            z = CType(zeImage, Bitmap)
        Else
            z = New Bitmap(zeImage)
        End If
        Dim ZePackage As New NativeStructs.BitmapPictureDesc(z)
        ' GetHbitmap has already created a separate GDI handle, so a temporary copy can be
        ' disposed; the caller's own Bitmap is left alone.
        If z IsNot zeImage Then z.Dispose()
        ' fOwn True makes the picture object destroy the handle when it is released.
        Return OleCreatePictureIndirect(ZePackage, InterfaceGuid, True)
    End Function
    Private NotInheritable Class NativeStructs
        <StructLayout(LayoutKind.Sequential)> Friend NotInheritable Class IconPictureDesc
            Friend Size As Int32
            Friend PictureType As Int32
            Friend Handle As IntPtr
            Friend Reserved1 As Int32
            Friend Reserved2 As Int32
            Friend Sub New(ByVal ZeIcon As System.Drawing.Icon)
                ' The size field holds the descriptor's marshaled byte size.
                Size = Marshal.SizeOf(GetType(IconPictureDesc))
                PictureType = IconType
                Handle = IntPtr.Zero
                Reserved1 = 0
                Reserved2 = 0
                Handle = ZeIcon.ToBitmap().GetHicon
            End Sub
        End Class
        <StructLayout(LayoutKind.Sequential)> Friend NotInheritable Class BitmapPictureDesc
            Friend Size As Int32
            Friend PictureType As Int32
            Friend Handle As IntPtr
            Friend Palette As IntPtr
            Friend Reserved As Int32
            Friend Sub New(ByVal ZeBitmap As Bitmap)
                Size = Marshal.SizeOf(GetType(BitmapPictureDesc))
                PictureType = BitmapType
                Handle = IntPtr.Zero
                Palette = IntPtr.Zero
                Reserved = 0
                Handle = ZeBitmap.GetHbitmap
            End Sub
        End Class
    End Class


#End Region


End Module
