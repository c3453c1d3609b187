''' <summary>
''' Gives the image shown for a file extension, or for "folder". There is no icon art yet, so
''' every image is a blank placeholder.
''' </summary>
Public Class IconController

    Public Function GetImageByExt(ByVal extension As String) As Image
        Return New Bitmap(32, 32)
    End Function
End Class
