' Stand-in for the two clipboard members that frmVideoFoto calls through My.Computer.Clipboard:
' on Mono the clipboard gives no image back after SetImage, so the image is also kept here.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly mPortapapeles As New Portapapeles

        Public Shadows ReadOnly Property Clipboard() As Portapapeles
            Get
                Return mPortapapeles
            End Get
        End Property
    End Class

    Friend Class Portapapeles
        Private mImagen As Image

        Public Sub SetImage(ByVal image As Image)
            ' Like the clipboard, it keeps a copy and hands out a new image each time.
            mImagen = New Bitmap(image)
            Windows.Forms.Clipboard.SetImage(mImagen)
        End Sub

        Public Function GetImage() As Image
            Return New Bitmap(mImagen)
        End Function
    End Class

End Namespace
