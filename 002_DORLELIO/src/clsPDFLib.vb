Imports System.IO
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO

''' <summary>
''' PDF helpers: shows a PDF file with the viewer the system has registered for it, and joins PDF
''' files into one (PDFsharp).
''' </summary>
Public Class clsPDFLib

    ''' <summary>Opens p_File in the system's PDF viewer and returns without waiting.</summary>
    Public Sub dispPDF(ByVal p_File As String)
        If String.IsNullOrEmpty(p_File) OrElse Not File.Exists(p_File) Then Exit Sub
        Dim psi As New ProcessStartInfo(p_File)
        psi.UseShellExecute = True
        Process.Start(psi)
    End Sub

    ''' <summary>Writes the pages of p_Files, in order, to p_Out. False when a file is missing or unreadable.</summary>
    Public Function conbinePDF(ByVal p_Files() As String, ByVal p_Out As String) As Boolean
        If p_Files Is Nothing OrElse p_Files.Length = 0 Then Return False
        Try
            Using outDoc As New PdfDocument
                For Each f As String In p_Files
                    If String.IsNullOrEmpty(f) OrElse Not File.Exists(f) Then Return False
                    Using inDoc As PdfDocument = PdfReader.Open(f, PdfDocumentOpenMode.Import)
                        For Each pg As PdfPage In inDoc.Pages
                            outDoc.AddPage(pg)
                        Next
                    End Using
                Next
                outDoc.Save(p_Out)
            End Using
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
