''' <summary>
''' GetLib creates the shared PDFLib and records process bitness in PDFBit.
''' </summary>
Module ModulPDF

    Public PDFLib As PdfLibrary.PDFLibrary

    Public Sub GetLib()
        PDFLib = New PdfLibrary.PDFLibrary
        PDFBit = GetBit3264()
    End Sub

End Module
