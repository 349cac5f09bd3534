' Reads an image file into a byte array, returning an empty array for a missing path, a non-image
' extension or any read error.
Imports System.IO

Public Module FileExtensions
   <System.Runtime.CompilerServices.Extension>
   Public Function ToFileBytes(filePath As String) As Byte()
      Try

         Dim allowedExtensions As String() = {".jpg", ".jpeg", ".png", ".gif", ".bmp", ".tiff"}

         If String.IsNullOrWhiteSpace(filePath) OrElse Not IO.File.Exists(filePath) Then
            Return Array.Empty(Of Byte)()
         End If

         ' Lowercasing makes the extension check case-insensitive, so "PHOTO.JPG" passes.
         Dim fileExtension As String = Path.GetExtension(filePath).ToLowerInvariant()

         If allowedExtensions.Contains(fileExtension) Then
            Return IO.File.ReadAllBytes(filePath)
         End If

      Catch ex As Exception
      End Try
      Return Array.Empty(Of Byte)()
   End Function
End Module
