Imports System.Globalization

Module ModulAPI

    ''' <summary>
    ''' Settings folder path ending in a separator; it stays empty until PutiFailovSohranenia fills
    ''' it.
    ''' </summary>
    Public PutPapkaSaveOpenINI As String = ""
    Public PutPapkaProfil As String = ""
    Public FilePolniiPutLang As String = ""

    ' Imena i znachenia, kotorie chitaiut moduli programmi
    Public Const LangProgramaRus As String = "吒吴吱"
    ''' <summary>
    ''' Backslash appended to folder paths, as in PutiFailovSohranenia.
    ''' </summary>
    Public Const RazdelitelPuti As String = "\"
    Public Const FilePDF As String = ".pdf"
    Public Const FormatPDFA As String = "_PDFA.pdf"
    Public Const FilterSaveAsPDF As String = "PDF (*.pdf)|*.pdf"
    Public Const FilterAllFiles As String = "All files (*.*)|*.*"
    Public Const Password As String = ""
    Public Const NazvanieFailDA As String = "DA"
    Public Const NameMsgError As String = "Error"
    ''' <summary>
    ''' Message fragments joined around an error code, as in SubSplit: "Error" &amp; " 000140, code
    ''' " &amp; 2 &amp; ". " &amp; text gives "Error 000140, code 2. text".
    ''' </summary>
    Public Const MSGNumberSystem000139 As String = " 000139, code "
    Public Const MSGNumberSystem000140 As String = " 000140, code "
    Public Const MSGNumberSystem000141 As String = ". "
    Public Const MSGNumberSystem000143 As String = " 000143, code "
    Public Const PutINIFileProgramm As String = "NumberPDF.ini"

    ' FOknoParentScaleModulINI
    Public Const ProfilOknoParentScaleIni As String = "FOknoParentScale.ini"
    Public Const ProfilOknoParentScaleSekcia As String = "FOknoParentScale"
    Public Const ProfilOknoParentScaleFileAll As String = "Option_FileAll"
    Public Const ProfilOknoParentScaleFileActiv As String = "Option_FileActiv"
    Public Const ProfilOknoParentScaleAllPage As String = "Option_AllPage"
    Public Const ProfilOknoParentScaleViborPage As String = "Option_ViborPage"
    Public Const ProfilOknoParentScaleViborPageString As String = "Text_ViborPage"
    Public Const ProfilOknoParentScaleFormat As String = "Combo_ScaleFormat"
    Public Const ProfilOknoParentScaleCenter As String = "Check_ScaleCenter"

    ' FOknoParentExportModulINI
    Public Const ProfilOknoParentExportIni As String = "FOknoParentExport.ini"
    Public Const ProfilOknoParentExportSekcia As String = "FOknoParentExport"
    Public Const ProfilOknoParentExportFileAll As String = "Option_FileAll"
    Public Const ProfilOknoParentExportFileActiv As String = "Option_FileActiv"
    Public Const ProfilOknoParentExportAllPage As String = "Option_AllPage"
    Public Const ProfilOknoParentExportViborPage As String = "Option_ViborPage"
    Public Const ProfilOknoParentExportViborPageString As String = "Text_ViborPage"
    Public Const ProfilOknoParentExportExportBMP As String = "Option_ExportBMP"
    Public Const ProfilOknoParentExportExportJPEG As String = "Option_ExportJPEG"
    Public Const ProfilOknoParentExportExportWMF As String = "Option_ExportWMF"
    Public Const ProfilOknoParentExportExportEMF As String = "Option_ExportEMF"
    Public Const ProfilOknoParentExportExportEPS As String = "Option_ExportEPS"
    Public Const ProfilOknoParentExportExportPNG As String = "Option_ExportPNG"
    Public Const ProfilOknoParentExportExportGIF As String = "Option_ExportGIF"
    Public Const ProfilOknoParentExportExportTIFF As String = "Option_ExportTIFF"
    Public Const ProfilOknoParentExportKachestvo As String = "Slider_KachestvoExport"

    ' Razdelitel drobnoi chasti - zapiataia?
    Public Sub UstanovitRazdelitel()
        ' True when the current culture writes decimals with a comma (1,5), False for a point
        ' (1.5). The culture is read only when this runs, so a later culture change needs another
        ' call.
        RazdelitelTochZapiat = (CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator = ",")
    End Sub

    Public Function GetBit3264() As String
        ' IntPtr is 8 bytes in a 64-bit process and 4 in a 32-bit one; GetLib stores the returned
        ' text in PDFBit.
        If IntPtr.Size = 8 Then Return "64"
        Return "32"
    End Function

    ' Papka dlia sohranenia nastroek
    Public Sub PutiFailovSohranenia()
        ' The roaming application-data folder is joined with NamePapkaINISaveOpen and a backslash,
        ' so file names such as NumberPDF.ini can be appended directly.
        PutPapkaSaveOpenINI = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & NamePapkaINISaveOpen & RazdelitelPuti
        ' The folder is created up front so that later settings writes have a place to go.
        UnicodeSozdatFolder(PutPapkaSaveOpenINI)
    End Sub

End Module
