' Stand-in for stdole's IPictureDisp (the OLE picture that GrFingerXCtrl.CapRawImageToHandle hands back).
' The served stdole package types Handle as a 32-bit OLE_HANDLE, which cannot carry a GDI+ bitmap
' handle under 64-bit Mono; here Handle is 64 bits wide, so New IntPtr(picture.Handle) works unchanged.
Namespace stdole

    Public Interface IPictureDisp
        ReadOnly Property Handle As Long
    End Interface

    ''' <summary>
    ''' A picture whose Handle comes from its bitmap's GetHbitmap().
    ''' </summary>
    Friend Class StdPicture
        Implements IPictureDisp

        Private ReadOnly _Handle As Long

        Public Sub New(ByVal image As Bitmap)
            _Handle = image.GetHbitmap().ToInt64()
        End Sub

        Public ReadOnly Property Handle As Long Implements IPictureDisp.Handle
            Get
                Return _Handle
            End Get
        End Property
    End Class

End Namespace
