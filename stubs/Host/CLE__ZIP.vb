' Stand-in for the host ERP's zip helper.
Imports System.IO
Imports System.IO.Compression

Public Class CLE__ZIP
  ''' <summary>Writes the files of strFolder into the archive strZipFile (replaced when it exists).</summary>
  Public Function Zip(ByVal strZipFile As String, ByVal strFolder As String) As Boolean
    If File.Exists(strZipFile) Then File.Delete(strZipFile)
    ZipFile.CreateFromDirectory(strFolder, strZipFile)
    Return True
  End Function
End Class
