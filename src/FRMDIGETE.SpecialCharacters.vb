' Replaces accented vowels in a string with their plain letters, one character at a time, keeping
' case and leaving every other character unchanged.
Imports System.Data.OleDb
Imports SytaVan.CLN__STD
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Convert

Partial Public Class FRMDIGETE
    Inherits FRM__CHIL

    Public Overridable Function ConvCaratteriSpeciali(ByVal strIn As String) As String

        ' The result is built in strOut, so it is cleared first to keep text from an earlier call
        ' out of this result.
        strOut = ""
        ' Mid is 1-based, so the loop runs from 1 to Len; an empty input skips the loop and
        ' returns "".
        For i As Integer = 1 To Len(strIn)
            ' Only grave and acute forms are mapped, so "Perché" becomes "Perche", while "ê" or
            ' "ü" fall through unchanged.
            Select Case Mid(strIn, i, 1)
                Case "À", "Á"
                    strOut = strOut & "A"
                Case "È", "É"
                    strOut = strOut & "E"
                Case "Ì", "Í"
                    strOut = strOut & "I"
                Case "Ò", "Ó"
                    strOut = strOut & "O"
                Case "Ù", "Ú"
                    strOut = strOut & "U"
                Case "à", "á"
                    strOut = strOut & "a"
                Case "è", "é"
                    strOut = strOut & "e"
                Case "ì", "í"
                    strOut = strOut & "i"
                Case "ò", "ó"
                    strOut = strOut & "o"
                Case "ù", "ú"
                    strOut = strOut & "u"
                Case Else
                    strOut = strOut & Mid(strIn, i, 1)
            End Select
        Next i
        Return strOut

    End Function

End Class
